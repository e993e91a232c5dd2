' Lets the user choose export and display settings for RALDEREL. On load, fixed lookup tables of
' ID and text are built for the Kapitel, Baugruppe, BauelementLeistung and BauelementAnzeige
' lists, and the export-variant grid is filled from RALDEREL_tabExportVariante. Only OK writes
' back to GlobalVar, so closing any other way leaves the globals unchanged. New grid rows get
' defaults that must match IDs from these lookup tables.
Option Compare Text
Imports Quatero.Basis.Datenbank


Public Class frmRALDERELProgEinstellungen

    Private objData As SqlConnectResult

    Private blnBeimLaden As Boolean ' Nur beim Laden

#Region "Form Level Events"

    Private Sub frmRALDERELProgEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Load
        ' diverse Einstellungen 
        Dim dataKapitelExportArt As New DataTable
        Dim dataBauelementLeistungExportArt As DataTable

        Try
            ' If adding the typed ID column fails, the exception is swallowed and loading
            ' continues.
            dataKapitelExportArt.Columns.Add("ID", Type.GetType("System.Int16"))
        Catch ex As Exception

        End Try

        dataKapitelExportArt.Columns.Add("Bez")
        'nicht exportieren
        dataKapitelExportArt.Rows.Add(1, "nicht exportieren")
        ' IDs 1 to 7 are the chapter export types shared by Kapitel and Baugruppe.
        dataKapitelExportArt.Rows.Add(2, "Hauptabschnitt")
        dataKapitelExportArt.Rows.Add(3, "Abschnitt")
        dataKapitelExportArt.Rows.Add(4, "Los")
        dataKapitelExportArt.Rows.Add(5, "Titel")
        dataKapitelExportArt.Rows.Add(6, "Position")
        dataKapitelExportArt.Rows.Add(7, "Beschreibungsposition")


        ' Each list is bound to its own copy of the table, so the two lookups never share one
        ' DataTable instance.
        Kapitel.DataSource = dataKapitelExportArt.Copy
        Kapitel.DisplayMember = "Bez"
        Kapitel.ValueMember = "ID"

        Baugruppe.DataSource = dataKapitelExportArt.Copy
        Baugruppe.DisplayMember = "Bez"
        Baugruppe.ValueMember = "ID"

        dataBauelementLeistungExportArt = New DataTable

        dataBauelementLeistungExportArt.Columns.Add("ID", Type.GetType("System.Int16"))
        dataBauelementLeistungExportArt.Columns.Add("Bez")

        ' IDs 8 and 9 continue after 7, so these values cannot be confused with the chapter types.
        dataBauelementLeistungExportArt.Rows.Add(8, "Bauelement als Paketanfang, Leistungen als Paketpositionen")
        dataBauelementLeistungExportArt.Rows.Add(9, "Bauelement als Position, Leistungen Unterpositionen exportieren")

        BauelementLeistung.DataSource = dataBauelementLeistungExportArt.Copy
        BauelementLeistung.DisplayMember = "Bez"
        BauelementLeistung.ValueMember = "ID"

        dataBauelementLeistungExportArt = New DataTable
        dataBauelementLeistungExportArt.Columns.Add("ID", Type.GetType("System.Int16"))
        dataBauelementLeistungExportArt.Columns.Add("Bez")

        ' The IDs 1 and 0 stand for True and False of GlobalVar.BauelementUndUnterteilungAnzeigen.
        dataBauelementLeistungExportArt.Rows.Add(1, "Bauelement und deren Unterteilungen anzeigen")
        dataBauelementLeistungExportArt.Rows.Add(0, "Bauelementunterteilungen als Bauelement anzeigen")
        BauelementAnzeige.DataSource = dataBauelementLeistungExportArt
        If modGlobal.GlobalVar.BauelementUndUnterteilungAnzeigen Then
            BauelementAnzeige.SelectedValue = 1
        Else
            BauelementAnzeige.SelectedValue = 0
        End If

        ' beim Laden tritt Sortierung auf - das soll nur bei Aktion passieren
        blnBeimLaden = True

        ExportVariantenDGV.AutoGenerateColumns = False
        ' The grid reads rows sorted by SortID, and blnBeimLaden stays True only while this load
        ' runs.
        ExportVariantenDGV.SetDataSource("SELECT * FROM RALDEREL_tabExportVariante ORDER BY SortID")

        blnBeimLaden = False
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles cmdOK.Click

        ' Converts the selection back to a Boolean: 1 gives True, 0 gives False.
        GlobalVar.BauelementUndUnterteilungAnzeigen = (BauelementAnzeige.SelectedValue <> 0)

        ' A fresh export-variant object replaces the global one on every OK.
        GlobalVar.ExportVarianten = New clsRALDERELExportVarianten

        Close()
    End Sub
#End Region

#Region "ExportVariante"

    Private Sub ExportVariantenDGV_DefaultValuesNeeded(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewRowEventArgs) Handles ExportVariantenDGV.DefaultValuesNeeded

        Dim neueGruppeZeile As DataGridViewRow = e.Row
        Dim iRow As Integer

        ' The SortID of a new row comes from the grid's current row count, formatted with the
        ' grid's own evrovanFormatSortColumn format.
        iRow = ExportVariantenDGV.Rows.Count
        neueGruppeZeile.Cells("SortID").Value = Format(iRow, ExportVariantenDGV.evrovanFormatSortColumn)
        ' 1 means "nicht exportieren" for both chapter columns, and 8 means Bauelement as package
        ' start with Leistungen as package positions.
        neueGruppeZeile.Cells("Kapitel").Value = 1
        neueGruppeZeile.Cells("Baugruppe").Value = 1
        neueGruppeZeile.Cells("BauelementLeistung").Value = 8
    End Sub

#End Region

End Class
