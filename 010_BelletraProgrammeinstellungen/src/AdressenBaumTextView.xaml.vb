' Code-behind for the settings page of the address tree text. One button puts the check box, the
' custom text and the font back to the default values that each control holds. A second button
' shows a fixed list of address field names in a picker dialog. The chosen name is then appended
' in square brackets to the custom text.
Imports System.Windows
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Belletra.Programmeinstellungen.Schnittstellen
Public Class AdressenBaumTextView
    Inherits VorgabeViewControl

    ''' <summary>
    ''' Each control supplies its own default value. The font style default goes through UtilInt.NZ
    ''' before it is assigned.
    ''' </summary>
    Private Sub btnStandard_Click(sender As Object, e As RoutedEventArgs) Handles btnStandard.Click
        chkAdrIndividText.IsChecked = chkAdrIndividText.VorgabeDefaultValue
        txtIndividuellerAdrBaumText.Text = txtIndividuellerAdrBaumText.VorgabeDefaultValue
        fontCtlAdrBaumSchrift.SelectedFontName = fontCtlAdrBaumSchrift.VorgabeDefaultValueSchriftName
        fontCtlAdrBaumSchrift.SelectedFontSize = fontCtlAdrBaumSchrift.VorgabeDefaultValueSchriftSize
        fontCtlAdrBaumSchrift.SelectedFontStyle = UtilInt.NZ(fontCtlAdrBaumSchrift.VorgabeDefaultValueSchriftStyle)
    End Sub

    'Adresstext Platzhalter
    Private Sub btnPlatzhalter_Click(sender As Object, e As RoutedEventArgs) Handles btnPlatzhalter.Click
        ' The single "Felder" column is the one read back from the selected grid row below, so the
        ' two names must stay the same.
        Dim table As DataTable = New DataTable()
        table.Columns.Add("Felder")
        FeldHinzufügen(table, "Nummer")
        FeldHinzufügen(table, "SuchName")
        FeldHinzufügen(table, "Anrede")
        FeldHinzufügen(table, "Name1")
        FeldHinzufügen(table, "Name2")
        FeldHinzufügen(table, "Straße")
        FeldHinzufügen(table, "Land")
        FeldHinzufügen(table, "PLZ")
        FeldHinzufügen(table, "Ort")
        FeldHinzufügen(table, "Telefon")
        FeldHinzufügen(table, "Fax")
        FeldHinzufügen(table, "eMail")
        FeldHinzufügen(table, "Handy")
        FeldHinzufügen(table, "zuHänden")

        ' Selection mode lets the user pick one row and confirm it with OK.
        Dim frmPlatzhalter As New FormData(table, False, "Adresstext Platzhalter")
        frmPlatzhalter.Height = 500
        frmPlatzhalter.Width = 250
        frmPlatzhalter.SelectDatenSatzMode = True

        If frmPlatzhalter.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' If the dialog returns OK with no row selected, the text stays unchanged. Only the
            ' first selected row is used. For example, choosing PLZ appends "[PLZ]" to the
            ' existing text.
            If frmPlatzhalter.DataGridView.SelectedRows.Count > 0 Then
                txtIndividuellerAdrBaumText.Text &= "[" & frmPlatzhalter.DataGridView.SelectedRows(0).Cells("Felder").Value & "]"

            End If

        End If
    End Sub

    ''' <summary>
    ''' Adds one row to the table and sets its "Felder" cell, so the caller must have created that
    ''' column first.
    ''' </summary>
    Private Sub FeldHinzufügen(ByVal dt As DataTable, ByVal FeldName As String)
        Dim dataRowCust As DataRow = dt.NewRow()
        dataRowCust("Felder") = FeldName
        dt.Rows.Add(dataRowCust)
    End Sub
End Class
