' Part of the settings form for article groups: exports the surcharge and price group grids to
' Excel, saves grid rows as they validate, and runs dealer-wide actions on product groups. The
' Excel button picks an export routine by the name of the selected tab. Each export declares typed
' column formats, opens a new workbook, passes the grid's hidden column names and its data, then
' shows the sheet. The dealer-wide actions need the dealer code in m_HKZ and refuse to run when it
' is empty. The mark button toggles between marking and unmarking all of the dealer's groups and
' reloads the grid after each click.
Option Compare Text

Imports Quatero.Artikel.Suchen
Imports Quatero.Artikel.Utilities
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.DataSets
Imports Quatero.Controls

Partial Public Class Artikel_RabWarPreisZusch
  Inherits Quatero.Basis.Vorgaben.VorgabeForm

  ''' <summary>
  ''' Values are implicit, from 0 for Warengruppen up to 6 for Rundungstabelle.
  ''' </summary>
  Public Enum BearbeitungsArt
    Warengruppen = 0
    Rabattgruppen
    Zuschlagsgruppen
    Preisgruppen
    Mengeneinheiten
    Synonyme
    Rundungstabelle

  End Enum

#Region " Excel "


  ''' <summary>
  ''' Does nothing without a data source; when CheckExcel fails, only the cursor is switched and
  ''' reset.
  ''' </summary>
  Private Sub ZuschlaggruppenExcel()

    If grdZuschlagsgruppen.DataSource Is Nothing Then Exit Sub
    Me.Cursor = Cursors.WaitCursor

    Dim xls As New ExcelCon
    Dim collxlsfeldformat As New ExcelConFeldFormatCollection

    If xls.CheckExcel() Then
      ' Nummer and Bezeichnung are typed as strings and both surcharge columns as doubles, so the
      ' sheet gets numbers rather than text.
      Dim xlsfeldformat As New ExcelConFeldFormat("Nummer", "", UtilDatentyp.TypString)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("Bezeichnung", "", UtilDatentyp.TypString)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("Zuschlag", "", UtilDatentyp.TypDouble)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("KleinZuschlag", "", UtilDatentyp.TypDouble)
      collxlsfeldformat.Add(xlsfeldformat)
      xls.FeldFormatColl = collxlsfeldformat
      xls.NewWorkbook()

      ' Columns hidden in the grid are left out of the export by name.
      xls.InvisibleColsColl = grdZuschlagsgruppen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
      xls.Export(GetDTFormGrd(grdZuschlagsgruppen), True)

      xls.Show()
    End If

    Me.Cursor = Cursors.Default
  End Sub


  ''' <summary>
  ''' Same steps as the surcharge export, with six columns: Rundung and KalkualtionsArt as integers,
  ''' AufVK as string.
  ''' </summary>
  Private Sub PreisgruppenExcel()

    If grdPreisgruppen.DataSource Is Nothing Then Exit Sub

    Me.Cursor = Cursors.WaitCursor

    Dim xls As New ExcelCon
    Dim collxlsfeldformat As New ExcelConFeldFormatCollection


    If xls.CheckExcel() Then

      Dim xlsfeldformat As New ExcelConFeldFormat("Nummer", "", UtilDatentyp.TypString)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("Bezeichnung", "", UtilDatentyp.TypString)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("KalkualtionsSpanne", "", UtilDatentyp.TypDouble)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("Rundung", "", UtilDatentyp.TypInteger)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("AufVK", "", UtilDatentyp.TypString)
      collxlsfeldformat.Add(xlsfeldformat)
      xlsfeldformat = New ExcelConFeldFormat("KalkualtionsArt", "", UtilDatentyp.TypInteger)
      collxlsfeldformat.Add(xlsfeldformat)
      xls.FeldFormatColl = collxlsfeldformat
      xls.NewWorkbook()

      xls.InvisibleColsColl = grdPreisgruppen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
      xls.Export(GetDTFormGrd(grdPreisgruppen), True)

      xls.Show()
    End If

    Me.Cursor = Cursors.Default
  End Sub

  Private Sub btnExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcel.Click

    ' Option Compare Text makes these tab-name matches case-insensitive; any other tab does
    ' nothing.
    Select Case tabDaten.SelectedTab.Name
      Case "tabWarengruppen"
        Me.WarengruppenExcel()

      Case "tabRabattgruppen"
        Me.RabattgruppenExcel()

      Case "tabZuschlagsgruppen"
        Me.ZuschlaggruppenExcel()

      Case "tabPreisgruppen"
        Me.PreisgruppenExcel()
    End Select

  End Sub

#End Region

  ''' <summary>
  ''' Every validated discount row is saved at once, with no duplicate check.
  ''' </summary>
  Private Sub grdRabattGruppen_RowValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRabattGruppen.RowValidated
    grdRabattGruppenSpeichern()
  End Sub

  Private Sub grdWarengruppen_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs) Handles grdWarengruppen.RowValidating
    ' Skips the placeholder new row and row 0.
    If e.RowIndex > 0 And Not grdWarengruppen.Rows(e.RowIndex).IsNewRow Then
      ' A row with a Haupt value but no HKZ gets its defaults filled in first, so the duplicate
      ' check below sees a dealer code.
      If Not UtilString.IsStringLeer(grdWarengruppen.Rows(e.RowIndex).Cells("Haupt").Value) Then
        If UtilString.IsStringLeer(grdWarengruppen.Rows(e.RowIndex).Cells("HKZ").Value) Then
          VorgabenFürNeueWrgrp(e.RowIndex)
        End If
      End If

      ' A null PK becomes 0. On a duplicate, the message is shown and e.Cancel keeps the user in
      ' the row unsaved.
      If WarenPrüfenOk( _
          CStr(grdWarengruppen.Rows(e.RowIndex).Cells("Haupt").Value), CStr(grdWarengruppen.Rows(e.RowIndex).Cells("Unter").Value), _
          CStr(grdWarengruppen.Rows(e.RowIndex).Cells("HKZ").Value), _
          UtilInt.NZ(grdWarengruppen.Rows(e.RowIndex).Cells("PK").Value, 0)) Then

        grdWarengruppenSpeichern()
      Else
        Basis.Forms.EvrovanMsgBox.Show("Achtung - Diese Warengrupoe / Unterwarengruppe ist bei diesem Händler bereits angelegt", EvrovanMsgBoxStyle.ButtonOKOnly, "Warenguppe bereits vorhanden")
        e.Cancel = True
      End If
    End If
  End Sub

  Private Sub btnArtikelBereinigen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnArtikelBereinigen.Click
    If UtilString.IsStringLeer(m_HKZ) Then
      Basis.Forms.EvrovanMsgBox.Show("Es wurde kein Händler ausgewählt - bereinigen nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
    Else
      ' Deletion runs only on Yes, and is logged before it starts.
      If EvrovanMsgBox.Show("Artikel mit den entsprechenden Warengruppen", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "Löschen") = EvrovanMsgBoxResult.EvrovanYes Then
        ProgLog.Anlegen(ProgLog.EvrovanModul.Artikel, "Artikel löschen über Warengruppen bereinigen")
        Me.Cursor = Cursors.WaitCursor
        SharedFunctions.ArtikelLöschen_Waregruppen_NichtÜbernehmen(m_HKZ)
        Me.Cursor = Cursors.Default
        MsgBox("Löschvorgang abgeschlossen")
      End If
    End If

  End Sub

  Private Sub btnMarkieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMarkieren.Click
    If UtilString.IsStringLeer(m_HKZ) Then
      Basis.Forms.EvrovanMsgBox.Show("Es wurde kein Händler ausgewählt - Markieren / Demarkieren nicht möglich", EvrovanMsgBoxStyle.ButtonOKOnly)
    Else
      ' With m_Markieren set, every group of the dealer gets NichtÜbernehmen=1, otherwise 0; the
      ' button text then offers the opposite action. Single quotes in the dealer code are doubled
      ' inside the SQL literal.
      If m_Markieren Then
        Artikel_GlobalVar.SqlConnector.RunSql("Update Warengruppen SET NichtÜbernehmen=1 WHERE HKZ='" & m_HKZ.Replace("'", "''") & "'")
        btnMarkieren.Text = "Alle Demarkieren"
      Else
        Artikel_GlobalVar.SqlConnector.RunSql("Update Warengruppen SET NichtÜbernehmen=0 WHERE HKZ='" & m_HKZ.Replace("'", "''") & "'")
        btnMarkieren.Text = "Alle Markieren"
      End If
      ' Flipped after the update, so the next click reverses this one; the grid is then reloaded
      ' to show the new flags.
      m_Markieren = Not m_Markieren
      DatenGridSetzen(False)
    End If
  End Sub

  ''' <summary>
  ''' Reloads the grid the same way as after marking.
  ''' </summary>
  Private Sub btnRabGruppeFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRabGruppeFilter.Click
    DatenGridSetzen(False)
  End Sub


End Class
