' Loads closing remarks from the Kasse_AbschlussBemerkung table into an observable collection of
' row wrappers, and writes additions and removals made to that collection back to the database.
' Get_Bemerkungen must run first. It ensures a table adapter, refills dtBemerkungen and rebuilds
' the collection, and it attaches ItemsCollectionChanged once. That handler creates and saves a
' row for a newly added wrapper unless a row with the same text already exists, and it deletes the
' row of a removed wrapper.
Imports System.Collections.ObjectModel
Imports System.Collections.Specialized
Imports System.ComponentModel

Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten.Kasse_AbschlussBemerkungTableAdapters

Public Class clsDaten_Kasse_AbschlussBemerkung

    Public objTableAdapter As Kasse_AbschlussBemerkungTableAdapter

    Public Event CollectionChanged As NotifyCollectionChangedEventHandler


    Private objCol As New ObservableCollection(Of clsDaten_Kasse_AbschlussBemerkung_Row)
    Private dtBemerkungen As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungDataTable

    Public Property Bemerkung As String

    Public ReadOnly Property Rows() As ObservableCollection(Of clsDaten_Kasse_AbschlussBemerkung_Row)
        Get
            Return objCol
        End Get
    End Property
    ''' <summary>
    ''' Counts rows whose Text equals Bemerkung. Single quotes are doubled so the value stays inside
    ''' the SQL string literal, e.g. Kasse's becomes 'Kasse''s'.
    ''' </summary>
    Private Function BemerkungVorhanden() As Boolean
        Return Not UtilInt.NumLeer(Vorgabewerte.SqlConnector.DCount("ID", "Kasse_AbschlussBemerkung", "Text='" & Replace(Bemerkung, "'", "''") & "'"))
    End Function
    Private Sub ItemsCollectionChanged(ByVal sender As Object, _
     ByVal e As NotifyCollectionChangedEventArgs)

        ' Only single-item adds and removes are handled. Clear raises a reset with neither list
        ' set, so it touches no rows.
        If Not e.NewItems Is Nothing AndAlso _
        e.NewItems.Count = 1 Then
            ' There is a new Item added to ObservableCollection 
            Dim O = TryCast(e.NewItems(0), clsDaten_Kasse_AbschlussBemerkung_Row)
            If Not O Is Nothing Then
                ' Bemerkung is captured before the text is overwritten with "neu" below, so the
                ' duplicate check uses the item's own text.
                Bemerkung = UtilString.NZ(O.Text)
                If Not BemerkungVorhanden() Then
                    ' A wrapper made with the parameterless constructor has no row yet. It gets
                    ' the shared adapter and a new row, which is added to dtBemerkungen and
                    ' written by the table update.
                    If O.Row Is Nothing Then
                        O.objTableAdapter = Me.objTableAdapter
                        O.Row = dtBemerkungen.NewRow
                        O.Text = "neu"
                        dtBemerkungen.AddKasse_AbschlussBemerkungRow(O.Row)
                        objTableAdapter.Update(dtBemerkungen)
                    End If
                    O.Speichern()
                End If

            End If
        ElseIf Not e.OldItems Is Nothing AndAlso _
        e.OldItems.Count = 1 Then
            ' An Item was removed from ObservableCollection 
            Dim O = TryCast(e.OldItems(0), clsDaten_Kasse_AbschlussBemerkung_Row)
            ' The RowState check skips wrappers whose row is already deleted, so Löschen is not
            ' called twice for one row.
            If Not O Is Nothing AndAlso Not O.Row Is Nothing AndAlso (O.Row.RowState <> DataRowState.Deleted) Then
                O.Löschen()
            End If

        End If

    End Sub

    Private Property BelegeHandlerGesetzt As Boolean

    Private Sub TableAdapterSetzen_Kassen()
        If objTableAdapter Is Nothing Then objTableAdapter = New Kasse_AbschlussBemerkungTableAdapters.Kasse_AbschlussBemerkungTableAdapter()
    End Sub


    Private Sub ColSetzen()
        objCol.Clear()
        For Each kasserow As Kasse_AbschlussBemerkung.Kasse_AbschlussBemerkungRow In dtBemerkungen.Rows
            objCol.Add(New clsDaten_Kasse_AbschlussBemerkung_Row(kasserow, objTableAdapter))
        Next
        ' Reloads refill the same collection, so the flag keeps the handler from being attached
        ' twice. Once it is attached, each Add above also passes through ItemsCollectionChanged.
        If BelegeHandlerGesetzt = False Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            BelegeHandlerGesetzt = True
        End If

    End Sub
    Public Sub Get_Bemerkungen()
        TableAdapterSetzen_Kassen()
        dtBemerkungen = Nothing
        dtBemerkungen = objTableAdapter.GetData()
        ColSetzen()
    End Sub
    Private BeimSpeichern As Boolean = False

End Class
