' Copies chosen bundle lines into one clipboard shared by the process. GewaehltePosInZWKopieren
' keeps the display rows of a selection, sorts them by Pos and passes them to
' PositionenInZWKopieren. That method builds a copy of each line and either appends the copies to
' the existing entry headed "Pos" or replaces every entry with one new "Pos" entry. Views learn of
' the change through the PropertyChanged raised for AblagenErste.
Option Compare Text
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class clsZwischenAblageHandling
    ''' <summary>
    ''' Items of the selection that are not display rows are skipped; VorherLöschen True replaces
    ''' the clipboard content, False appends to it.
    ''' </summary>
    Public Shared Sub GewaehltePosInZWKopieren(ByVal VorherLöschen As Boolean, SelectedItems As IList)
        Dim bSort As Boolean = False
        Dim ObserCo As New SortableObservableCollection

        Dim Pos As clsDaten_ArtikelMakros_Row_Anzeige

        For Each objPos In SelectedItems
            Pos = TryCast(objPos, clsDaten_ArtikelMakros_Row_Anzeige)
            If Pos IsNot Nothing Then ObserCo.Add(Pos)
        Next
        ' Pos is compared as text, so "10" comes before "2".
        ObserCo.Sort()
        PositionenInZWKopieren(ObserCo, VorherLöschen)

    End Sub
    Protected Shared Sub PositionenInZWKopieren(ByVal PosCol As Collection(Of clsDaten_ArtikelMakros_Row_Anzeige), ByVal VorherLöschen As Boolean)
        If PosCol IsNot Nothing AndAlso PosCol.Count > 0 Then
            Dim PosArray(0 To PosCol.Count - 1) As Object
            Dim ClipZ As clsArtikelMakroZwischenablage = clsArtikelMakroZwischenablage.EvrovanClipboard

            Dim ObserPosCo As System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige) = Nothing

            ' When appending, the first entry whose header equals "Pos" (case ignored under Option
            ' Compare Text) receives the copies, so with 3 lines stored and 2 added it holds 5 and
            ' Ablagen keeps its entries; with no such entry the code falls back to replacing.
            If Not VorherLöschen Then
                VorherLöschen = True
                '   Bestehende Ablagen durchsuchen ob Pos wieder als Header vorhanden
                '   ist.
                If ClipZ.Ablagen.Count > 0 Then
                    For Each SzAblItm As clsEvrovanZwischenablageItem In ClipZ.Ablagen
                        If SzAblItm.Header = "Pos" Then
                            ' The cast fails with an exception if that entry holds another kind of
                            ' data.
                            ObserPosCo = DirectCast(SzAblItm.Data, System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige))
                            VorherLöschen = False
                            Exit For
                        End If
                    Next
                End If
            End If
            If ObserPosCo Is Nothing Then
                ObserPosCo = New System.Collections.ObjectModel.ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)
            End If
            ' Each copy is a new display object over the same Row, parent and adapter, filled by
            ' CopyFromRow; a Nothing item stops the loop with an exception.
            For Each objPos In PosCol
                Dim APosD As clsDaten_ArtikelMakros_Row_Anzeige = TryCast(objPos, clsDaten_ArtikelMakros_Row_Anzeige)
                Dim APos As clsDaten_ArtikelMakros_Row_Anzeige
                If APosD IsNot Nothing Then
                    APos = New clsDaten_ArtikelMakros_Row_Anzeige(APosD.Row, APosD.objclsDaten_ArtikelMakros_Anzeige, APosD.objTableAdapter)
                Else
                    Throw New Exception("Kopieren in Zwischenablage nicht möglich")
                End If
                APos.CopyFromRow(APosD, True)
                ObserPosCo.Add(APos)
            Next
            ' Afterwards the clipboard holds exactly this one entry.
            If VorherLöschen Then
                ClipZ.Ablagen.Clear()
                ClipZ.Ablagen.Add(New clsEvrovanZwischenablageItem("Pos", ObserPosCo))
            End If
            ' Raised in both cases, since appending changes the first entry's content without
            ' replacing it.
            ClipZ.PropertyChanged("AblagenErste")
        End If

    End Sub
End Class

Public Class clsArtikelMakroZwischenablage
    Implements INotifyPropertyChanged

    Public Event ZwischenablageChanged(ZW As Object)

    Private Shared objEvrovanClipboard As clsArtikelMakroZwischenablage
    Private objAblagen As ObservableCollection(Of clsEvrovanZwischenablageItem)

    Public Shared ReadOnly Property EvrovanClipboard() As clsArtikelMakroZwischenablage
        Get
            If objEvrovanClipboard Is Nothing Then
                objEvrovanClipboard = New clsArtikelMakroZwischenablage
            End If
            Return objEvrovanClipboard
        End Get
    End Property

    Public ReadOnly Property Ablagen As ObservableCollection(Of clsEvrovanZwischenablageItem)
        Get
            If objAblagen Is Nothing Then
                objAblagen = New ObservableCollection(Of clsEvrovanZwischenablageItem)
            End If
            Return objAblagen
        End Get
    End Property
    ''' <summary>
    ''' Reads the field, not Ablagen, so asking for it never creates the collection.
    ''' </summary>
    Public ReadOnly Property AblagenErste() As clsEvrovanZwischenablageItem
        Get
            If objAblagen IsNot Nothing AndAlso objAblagen.Count > 0 Then
                Return objAblagen.First
            Else
                Return Nothing
            End If

        End Get
    End Property

    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class


Public Class clsEvrovanZwischenablageItem

    Implements INotifyPropertyChanged
    Private Event CallPropertyChanged(sender As Object, e As PropertyChangedEventArgs) Implements INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal N As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(N))
    End Sub

    Public ReadOnly Property Data As Object
    Friend strHeader As String
    Public ReadOnly Property Header As String
        Get
            Return strHeader
        End Get
    End Property

    Public Sub New(ByVal AHeader As String, ByVal ADataObjekt As Object)
        strHeader = AHeader
        _Data = ADataObjekt
    End Sub

End Class

Public Class SortableObservableCollection
    Inherits ObservableCollection(Of clsDaten_ArtikelMakros_Row_Anzeige)

    Sub New()
    End Sub

    ''' <summary>
    ''' Sorts in place with Move so observers are told of moves: for Pos 3,1,2 the sorted copy is
    ''' 1,2,3, item 3 moves from index 0 to 2, giving 1,2,3, and items 1 and 2 already sit at their
    ''' indexes.
    ''' </summary>
    Public Sub Sort()
        Dim List = Enumerable.ToList(Me)
        List.Sort(Function(i1, i2) String.Compare(i1.Pos, i2.Pos))
        For Each b In Me.ToList
            Move(IndexOf(b), List.IndexOf(b))
        Next
    End Sub

End Class
