' Backs a dialog for choosing which positions of a project order are printed. The constructor
' loads the order's positions for one status and extra key, wraps each in a selectable item that
' shares the Positionen list, and clears earlier choices in the temporary table. Selecting a
' hierarchy level or package start also selects the positions that belong to it. OK writes the
' selection back to that table.
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.WPF
Imports Quatero.Projektauftrag.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblTmpDruck_PosWahl_WPFTableAdapters
Imports System.Collections.ObjectModel
Imports System.Windows.Input
Imports Quatero.Projektauftrag.Datenzugriff.dtbProjektauftrag

Public Class clsPositionenFuerDruckWaehlenModel
    Public ReadOnly Property Positionen() As ObservableCollection(Of clsWaehlbareAuftragPosition)
        Get
            Return _Positionen
        End Get
    End Property

    Private objProjektauftrag As clsProjektauftrag
    Public ReadOnly Property Projektauftrag() As clsProjektauftrag
        Get
            Return objProjektauftrag
        End Get
    End Property

    ''' <summary>
    ''' Counts selected positions that have data and are not of type Z_StundenLohn. The function
    ''' name serves as the result variable and starts at 0.
    ''' </summary>
    Public Function AnzahlGewählt() As Integer
        AnzahlGewählt = 0
        For Each W As clsWaehlbareAuftragPosition In Positionen
            If W.Gewaehlt AndAlso W.Data IsNot Nothing AndAlso W.Data.Zeilentyp <> Datenzugriff.evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn Then
                AnzahlGewählt += 1
            End If
        Next

    End Function


    Public ReadOnly Property CmdOk() As Quatero.Basis.WPF.UiDelegateCommand
        Get
            Return _CmdOk
        End Get
    End Property

    Private QuellPositionen As clsPositionCollection

    ''' <summary>
    ''' Deletes the old rows first so repeated OK presses leave no duplicates, then inserts the
    ''' LfdNummer of each selected position whatever its Zeilentyp. The Boolean result is discarded
    ''' because the command wraps an Action.
    ''' </summary>
    Private Function Exec_CmdOk(ByVal obj As Object) As Boolean
        Dim tmp As New TmpDruck_PosWahl_WPFTableAdapter
        Using tmp
            tmp.DeleteByProgID_AuftragNr_Status_SonstKey(App.Globals.ProgID, Projektauftrag.AuftragNr, QuellPositionen.AuftragStatus, QuellPositionen.SonstKey)
            For Each W As clsWaehlbareAuftragPosition In Positionen
                If W.Gewaehlt Then
                    tmp.Insert(App.Globals.ProgID, Projektauftrag.AuftragNr, QuellPositionen.AuftragStatus, QuellPositionen.SonstKey, W.Data.LfdNummer)
                End If
            Next
        End Using
        Return True
    End Function

    Public Sub New(ByVal PJ As clsProjektauftrag, ByVal AuftragStatus As Datenzugriff.evrovanProjektauftrag.TypAuftragStatus, ByVal SonstKey As String)

        Dim Pos As clsPositionCollection = CType(PJ.PositionenZuStatus(AuftragStatus, SonstKey, False), clsPositionCollection)
        QuellPositionen = Pos
        objProjektauftrag = PJ

        ' Each wrapper gets the Positionen list itself so its Gewaehlt setter can find and update
        ' the positions that follow it.
        For Each P As clsAuftragPosition In Pos.Items
            Dim NP As New clsWaehlbareAuftragPosition(Positionen, P)
            Positionen.Add(NP)
        Next

        ' Removes rows left from an earlier selection for the same program, order, status and key,
        ' so the table starts empty for this dialog.
        Using tmp As New TmpDruck_PosWahl_WPFTableAdapter
            tmp.DeleteByProgID_AuftragNr_Status_SonstKey(App.Globals.ProgID, Projektauftrag.AuftragNr, QuellPositionen.AuftragStatus, QuellPositionen.SonstKey)
        End Using
    End Sub

    Private _Positionen As ObservableCollection(Of clsWaehlbareAuftragPosition) = New ObservableCollection(Of clsWaehlbareAuftragPosition)
#Region "Commands"
    Private _CmdOk As Quatero.Basis.WPF.UiDelegateCommand = New Quatero.Basis.WPF.UiDelegateCommand(AddressOf Exec_CmdOk)
#End Region

End Class

Public Class clsWaehlbareAuftragPosition
    Inherits clsWaehlbarerDatensatz(Of clsAuftragPosition)

    ''' <summary>
    ''' Sets the base flag without the cascade in Gewaehlt. The cascade uses it so that child
    ''' updates do not cascade again.
    ''' </summary>
    Public Property GewaehltDirekt() As Boolean
        Get
            Return MyBase.Gewaehlt
        End Get
        Set(value As Boolean)
            MyBase.Gewaehlt = value
        End Set
    End Property

    Public Overrides Property Gewaehlt() As Boolean
        Get
            Return MyBase.Gewaehlt
        End Get
        Set(value As Boolean)
            ' While either Ctrl key is held, only this position changes and the following ones are
            ' left alone.
            If Not Keyboard.IsKeyDown(Key.LeftCtrl) AndAlso Not Keyboard.IsKeyDown(Key.RightCtrl) Then
                If Data IsNot Nothing Then
                    If Data.IsHierarchiestufe Then
                        ' Moves forward while each following position ranks lower in the
                        ' hierarchy. Example: a level at index 2 with lower positions at 3 and 4
                        ' and a peer at 5 updates 3 and 4, then stops at 5.
                        For i As Integer = objParentCol.IndexOf(Me) + 1 To objParentCol.Count - 1
                            Dim w As clsWaehlbareAuftragPosition = objParentCol(i)
                            If CBool(w.Data.HierarchieKleiner(Data)) Then
                                w.GewaehltDirekt = value
                            Else
                                Exit For
                            End If
                        Next
                    ElseIf Data.IsPaketAnfang Then
                        ' Updates each following position up to and including the first package
                        ' end, or up to the end of the list if there is none.
                        For i As Integer = objParentCol.IndexOf(Me) + 1 To objParentCol.Count - 1
                            Dim w As clsWaehlbareAuftragPosition = objParentCol(i)
                            w.GewaehltDirekt = value
                            If w.Data.IsPaketEnde Then
                                Exit For
                            End If
                        Next
                    End If
                End If
            End If
            ' Sets this position's own flag after the following ones are updated.
            MyBase.Gewaehlt = value
        End Set
    End Property
    Private objParentCol As Collection(Of clsWaehlbareAuftragPosition)
    Public Sub New(ByVal ParentCol As Collection(Of clsWaehlbareAuftragPosition), ByVal P As clsAuftragPosition)
        MyBase.new(P)
        Me.objParentCol = ParentCol
    End Sub
End Class
