' Loads BestellElementeAuswahl_Preise rows for the current program ID into an observable list of
' row wrappers, either all of them or only those matching Sort. It also records the highest HKZ_n
' column in use across the loaded rows. Neu inserts a blank row for Sort and then calls Lesen, so
' after Neu the list holds the Sort-filtered result. The lazily created table adapter is the one
' passed to each row wrapper.
Imports Quatero.Basis.Datentypen

Public Class clsDaten_BestellElementeAuswahl_Preise
    ' Anwendungsdaten gehen hier rein
    Private objCol As New ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Row)
    Property Sort As String
    Property AnzahlHändlerInAuswahl As Integer
    Public Enum eLeseArt
        Alle = 1
        Einen = 2
    End Enum
    Private m_objTableAdapter As Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter
    Public Property objTableAdapter As Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter
        Get
            If m_objTableAdapter Is Nothing Then
                m_objTableAdapter = New Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter()
            End If
            Return m_objTableAdapter
        End Get
        Set(value As Daten.BestellElementeAuswahl_PreiseTableAdapters.BestellElementeAuswahl_PreiseTableAdapter)
            m_objTableAdapter = value
        End Set
    End Property
    Public Event CollectionChanged As Specialized.NotifyCollectionChangedEventHandler

    Dim dt As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseDataTable

    Public ReadOnly Property Rows As ObjectModel.ObservableCollection(Of clsDaten_BestellElementeAuswahl_Preise_Row)
        Get
            Return objCol
        End Get
    End Property
    Private Property HandlerGesetzt As Boolean

    Private BeimSpeichern As Boolean

    Sub Lesen(ZugriffsArt As eLeseArt)
        dt = Nothing

        ' Alle filters only by ProgID from globalVorgaben. Any other value, including Einen,
        ' filters by ProgID and the current Sort, so Sort should be set before a filtered read.
        If ZugriffsArt = eLeseArt.Alle Then
            dt = objTableAdapter.GetDataBY_ProgID(VorgabenVerwalten.globalVorgaben.ProgID)
        Else
            dt = objTableAdapter.GetDataBy_Sort(VorgabenVerwalten.globalVorgaben.ProgID, Sort)
        End If

        objCol.Clear()
        ' Reset before the scan so the count reflects only this read.
        AnzahlHändlerInAuswahl = 0
        For Each R As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow In dt.Rows
            objCol.Add(New clsDaten_BestellElementeAuswahl_Preise_Row(R, objTableAdapter))
            'IAnzahlHändler setzen

            For i As Integer = 1 To 20
                ' The count becomes the highest index i whose HKZ_i column is not empty in any
                ' row, not the number of filled columns. Example: HKZ_1 and HKZ_3 filled in one
                ' row and HKZ_2 in another gives 3, and a row with only HKZ_5 filled would raise
                ' it to 5. Columns beyond HKZ_20 are never checked.
                If Not IsStringLeer(R("HKZ_" & i.ToString)) Then
                    If AnzahlHändlerInAuswahl < i Then
                        AnzahlHändlerInAuswahl = i
                    End If
                End If
            Next

        Next

        ' Subscribes once across repeated reads. The handler is attached after the fill loop, so
        ' the Adds of the first read do not reach it.
        If Not HandlerGesetzt Then
            AddHandler objCol.CollectionChanged, AddressOf ItemsCollectionChanged
            HandlerGesetzt = True
        End If
    End Sub

    Private Sub ItemsCollectionChanged(sender As Object,
                                   e As Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso
                                e.NewItems.Count = 1 Then

        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then

        End If

    End Sub
    Sub Neu()
        'Neu Aanlegen
        ' Create a table.
        Dim NewDT As New BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseDataTable
        Dim NewRow As BestellElementeAuswahl_Preise.BestellElementeAuswahl_PreiseRow = NewDT.NewRow

        ' An empty Sort shows a message box and inserts nothing, because the new row is keyed by
        ' Sort and the reread below filters on it.
        If IsStringLeer(Sort) Then
            MsgBox("Preis konnte nicht angelegt werden - Sort fehler")
            Exit Sub
        Else
            NewRow.Sort = Sort
            NewRow.ProgID = VorgabenVerwalten.globalVorgaben.ProgID

            NewDT.AddBestellElementeAuswahl_PreiseRow(NewRow)
            ' Update on this one-row table sends the Added row as an insert. Lesen(Einen) then
            ' rebuilds the list from all rows for this ProgID and Sort, so the new row appears
            ' among them.
            objTableAdapter.Update(NewDT)
            Lesen(eLeseArt.Einen)
        End If
    End Sub
    Sub New()

    End Sub
    Sub New(Sort As String)
        Me.Sort = Sort
    End Sub

End Class
