' Lets the user maintain travel zones (Fahrtzone) and the articles assigned to each one in two
' linked grids. The upper grid is bound through BS_FahrtZone to an editable Fahrtzone table, and
' its changes are written back whenever a row is validated. Selecting a zone stores its Nummer in
' m_KopfNummer and reloads the lower grid with that zone's Fahrtzone_Elemente rows joined to their
' article texts. Before the form loads, the constructor removes element rows with an empty article
' key.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Artikel.Daten

Public Class Artikel_Fahrtzone
    'Variablen & Properties
#Region "Variablen & Properties"
    ' Sql-Queries
    Private sqlRe_Fahrtzone As SqlConnectResult
    ''' <summary>
    ''' Kept as a field so that grdFahrtzoneSpeichern can hand the same table, with the binding
    ''' source's edits, back to sqlRe_Fahrtzone before saving.
    ''' </summary>
    Private sqlDt_Fahrtzone As DataTable

    ' Daten
    Private m_KopfNummer As Integer

#End Region

    'Aktualisieren
#Region "Aktualisieren"

    ''' <summary>
    ''' The LEFT JOIN keeps element rows whose HKZ and BestellNr match no article; for those, Text1
    ''' and Text2 come back empty.
    ''' </summary>
    Private Sub grdFahrtzoneElementeSetzen()
        grdFahrtElemente.DataSource = Artikel_SqlConnector.SqlConnector.GetData("SELECT Fahrtzone_Elemente.KopfNummer,Fahrtzone_Elemente.Lfdnr, Fahrtzone_Elemente.Hkz, Fahrtzone_Elemente.BestellNr, Artikel.Text1, Artikel.Text2 " _
                                                                       & "FROM Fahrtzone_Elemente LEFT JOIN Artikel ON (Fahrtzone_Elemente.HKZ=Artikel.HKZ) AND (Fahrtzone_Elemente.Bestellnr=Artikel.BestellNr) " _
                                                                       & "WHERE KopfNummer=" & m_KopfNummer & " " _
                                                                       & "ORDER By Fahrtzone_Elemente.LfdNr")
        ' These columns are hidden rather than left out of the query because
        ' FahrtZoneElementeLöschen reads both from the selected row.
        grdFahrtElemente.Columns("LfdNr").Visible = False
        grdFahrtElemente.Columns("KopfNummer").Visible = False
    End Sub

    Private Sub grdFahrtzoneSetzen()
        ' GetDataEdit returns a result whose SaveChanges writes table edits back, which
        ' grdFahrtzoneSpeichern relies on.
        sqlRe_Fahrtzone = Artikel_SqlConnector.SqlConnector.GetDataEdit("SELECT Nummer, Bezeichnung FROM Fahrtzone")
        sqlDt_Fahrtzone = sqlRe_Fahrtzone.DataTable
        BS_FahrtZone.DataSource = sqlDt_Fahrtzone
        grdFahrtzone.DataSource = sqlRe_Fahrtzone.DataTable

        ' With an empty zone table, nothing is preselected and the element grid keeps whatever it
        ' showed before.
        If (grdFahrtzone.Rows.Count > 0) Then
            grdFahrtzone.Rows(0).Selected = True
            m_KopfNummer = CInt(grdFahrtzone.SelectedRows(0).Cells("Nummer").Value)
            grdFahrtzoneElementeSetzen()
        End If

    End Sub

    Private Sub grdFahrtzoneSpeichern()
        ' EndEdit commits the row still being edited into the DataTable; without it, that row
        ' would be missing from SaveChanges.
        BS_FahrtZone.EndEdit()
        sqlRe_Fahrtzone.DataTable = sqlDt_Fahrtzone
        sqlRe_Fahrtzone.SaveChanges()
    End Sub
#End Region

    'Load
#Region "Load"
    Private Sub Artikel_Fahrtzone_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        grdFahrtzoneSetzen()
    End Sub
#End Region

    'Fahrtzone
#Region "Fahrtzone"
    Private Sub FahrtZoneAnlegen()
        ' The new row only exists in the DataTable until RowValidated triggers a save.
        BS_FahrtZone.AddNew()
    End Sub

    Private Sub FahrtZoneLöschen()
        Dim nummer As String
        ' A new row that has not been saved yet has no Nummer, so nothing is deleted, but the grid
        ' is still reloaded.
        If UtilString.IsStringLeer(grdFahrtzone.SelectedRows(0).Cells("Nummer").Value) = False Then
            nummer = CStr(grdFahrtzone.SelectedRows(0).Cells("Nummer").Value)
            If EvrovanMsgBox.Show("Möchten Sie die ausgewählte Fahrtzone löschen", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Fahrtzone") = EvrovanMsgBoxResult.EvrovanYes Then
                ' The zone and then its elements are deleted by the same Nummer, so the zone's
                ' article assignments go with it.
                Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Fahrtzone WHERE Nummer='" & nummer & "'")
                Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Fahrtzone_Elemente WHERE KopfNummer='" & nummer & "'")
            End If
        End If
        ' Reloading from the database drops unsaved new rows and selects the first zone again,
        ' even when the user declined.
        grdFahrtzoneSetzen()
    End Sub

    Protected Sub popUp_FahrtZone_Anlegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        FahrtZoneAnlegen()
    End Sub
    Protected Sub popUp_FahrtZone_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        FahrtZoneLöschen()
    End Sub

    Private Sub grdFahrtzone_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFahrtzone.MouseClick
        ' HitTest returns a negative RowIndex for clicks on headers or empty space, and those
        ' clicks are ignored.
        Dim selectionRowIndex As Integer = grdFahrtzone.HitTest(e.X, e.Y).RowIndex

        If (selectionRowIndex < 0) Then Exit Sub
        ' The clicked row is selected first, so the popup actions and the left-click branch work
        ' on the row under the cursor.
        grdFahrtzone.Rows(selectionRowIndex).Selected = True
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim popUp As New PopUp(Me)
            popUp.AddItem("Anlegen", AddressOf popUp_FahrtZone_Anlegen_Click)
            popUp.AddItem("Löschen", AddressOf popUp_FahrtZone_Löschen_Click)
            popUp.Show()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
            ' Switches the element grid to the clicked zone, unless that zone row has no Nummer
            ' yet.
            If UtilString.IsStringLeer(grdFahrtzone.SelectedRows(0).Cells("Nummer").Value) = False Then
                m_KopfNummer = CInt(grdFahrtzone.SelectedRows(0).Cells("Nummer").Value)
                grdFahrtzoneElementeSetzen()
            End If

        End If
    End Sub

#End Region

    'Fahrtzone Elemente
#Region "Fahrtzone Elemente"
    Private Sub FahrtZoneElementeAnlegen()
        Dim hkz As String
        Dim bestellnr As String
        Dim fct As New Artikel_FormularControls

        hkz = ""
        bestellnr = ""
        ' Both keys start empty; an element stored with an empty HKZ or BestellNr is removed by
        ' Init the next time the form is constructed.
        fct.Suchen_Dialog_GetArtikelKey(hkz, bestellnr)

        Dim tm As New Artikel_DatenHandling.TabellenManagen
        tm.Hkz = hkz
        tm.BestellNr = bestellnr
        tm.FahrtzonenElemente_Anlegen(m_KopfNummer)

        grdFahrtzoneElementeSetzen()
    End Sub

    Private Sub FahrtZoneElementeLöschen()
        Dim kopfnummer As Integer
        Dim lfdnr As Int64

        If grdFahrtElemente.SelectedRows.Count > 0 Then
            If UtilInt.NumLeer(grdFahrtElemente.SelectedRows(0).Cells("KopfNummer").Value) = False Then
                kopfnummer = CInt(grdFahrtElemente.SelectedRows(0).Cells("KopfNummer").Value)
                ' KopfNummer together with LfdNr identifies a single element row in the DELETE
                ' below.
                lfdnr = CLng(grdFahrtElemente.SelectedRows(0).Cells("LfdNr").Value)
                If EvrovanMsgBox.Show("Möchten Sie den ausgewählten Artikel aus der Fahrtzone löschen", EvrovanMsgBoxStyle.ButtonYesNo, "löschen", "nicht löschen", "Artikel") = EvrovanMsgBoxResult.EvrovanYes Then
                    Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Fahrtzone_Elemente WHERE KopfNummer=" & kopfnummer & " AND LfdNr=" & lfdnr)
                End If
                ' The element grid is refreshed whether or not the deletion was confirmed.
                grdFahrtzoneElementeSetzen()
            End If
        End If
    End Sub

    Protected Sub popUp_FahrtZone_Elemente_Anlegen_Click(ByVal sender As Object, ByVal e As EventArgs)
        FahrtZoneElementeAnlegen()
    End Sub
    Protected Sub popUp_FahrtZone_Elemente_Löschen_Click(ByVal sender As Object, ByVal e As EventArgs)
        FahrtZoneElementeLöschen()
    End Sub

    Private Sub grdFahrtElemente_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdFahrtElemente.MouseClick
        Dim selectionRowIndex As Integer = grdFahrtElemente.HitTest(e.X, e.Y).RowIndex

        If (selectionRowIndex < 0) Then Exit Sub
        grdFahrtElemente.Rows(selectionRowIndex).Selected = True
        If e.Button = Windows.Forms.MouseButtons.Right Then
            Dim popUp As New PopUp(Me)
            popUp.AddItem("Anlegen", AddressOf popUp_FahrtZone_Elemente_Anlegen_Click)
            popUp.AddItem("Löschen", AddressOf popUp_FahrtZone_Elemente_Löschen_Click)
            popUp.Show()
        ElseIf e.Button = Windows.Forms.MouseButtons.Left Then
        End If
    End Sub

#End Region

    'Events verschiedene Buttons
#Region "Events verschiedene Buttons"

    Private Sub FahrtzonePlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FahrtzonePlus.Click, FahrtzonePlus_a.Click
        FahrtZoneAnlegen()
    End Sub

    Private Sub ArtikelPlus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtikelPlus.Click, ArtikelPlus_a.Click
        FahrtZoneElementeAnlegen()
    End Sub

    Private Sub ArtikelMinus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ArtikelMinus.Click
        FahrtZoneElementeLöschen()
    End Sub

#End Region

    'Events Grid 1 Fahrtzone
#Region "Events Grid1 Fahrtzone"
    Private Sub grdFahrtzone_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFahrtzone.RowEnter
        ' Selects the element row with the same index as the zone row being entered, e.g. zone row
        ' 2 selects element row 2, if that many element rows exist.
        If grdFahrtElemente.RowCount > 0 AndAlso grdFahrtElemente.RowCount > e.RowIndex Then
            grdFahrtElemente.Rows(e.RowIndex).Selected = True
        End If

    End Sub

    Private Sub grdFahrtzone_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdFahrtzone.RowValidated
        ' Saves the whole zone table each time a row passes validation, so inline edits and rows
        ' added by FahrtZoneAnlegen reach the database here.
        Me.grdFahrtzoneSpeichern()
    End Sub
#End Region

    Private Sub Init()
        ' Runs from the constructor, before Load, and removes element rows whose HKZ or BestellNr
        ' is NULL or empty.
        Artikel_SqlConnector.SqlConnector.RunSql("DELETE FROM Fahrtzone_Elemente WHERE isnull(HKZ,'')='' OR isnull(BestellNr,'')=''")
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub

End Class
