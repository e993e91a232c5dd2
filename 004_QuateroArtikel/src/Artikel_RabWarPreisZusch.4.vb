' Maintains a dealer's article master data on a tabbed form, with discount groups, goods groups,
' price groups, surcharge groups, units, synonyms and rounding tables each shown in its own grid.
' Choosing a dealer in the dealer grid sets m_HKZ and reloads the grids. That key is then stamped
' into new rows and limits number generation, bulk deletes and recalculations to that dealer.
' Edits are written back when a tab is left or, for some grids, when a row is left. Leaving the
' discount-group tab can start a purchase-price recalculation flagged by m_EkPreiseNeuberechnen. A
' shared right-click menu serves all grids, and two grids can be exported to a spreadsheet.
Option Compare Text

Imports Quatero.Artikel.Daten.Artikel_SqlConnector
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.ArtikelBaseCollection
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.Adressen.Allgemein
Imports System.Data.SqlClient
Imports Microsoft.Win32

Partial Public Class Artikel_RabWarPreisZusch
	Inherits Quatero.Basis.Vorgaben.VorgabeForm


#Region "Allgemeines"
  '--- Deklarationen

#Region "Rabattgruppen"
#End Region


#End Region


#Region "Rabattgruppen"

	''' <summary>
	''' Keeps the paired discount columns in step and pulls surcharges from the surcharge-group
	''' table. Rabatt holds a price factor and Prozent holds the discount percentage. Rabatt 0.75
	''' gives Prozent 100 - 75 = 25, and Prozent 25 gives Rabatt (100 - 25) / 100 = 0.75. The branch
	''' is chosen by the current cell's column, not by e.ColumnIndex. Any exception, for instance
	''' when there is no current cell, is swallowed, so the edit is left as typed.
	''' </summary>
	Private Sub grdRabattGruppen_CellValueChanged(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdRabattGruppen.CellValueChanged
		Try
			Dim Wert As Double
			If grdRabattGruppen.Columns(grdRabattGruppen.CurrentCell.ColumnIndex).Name = "Rabatt" Then
				Wert = UtilDouble.NZ(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Rabatt").Value, 0)
				grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Prozent").Value = 100 - (Wert * 100)
			End If
			If grdRabattGruppen.Columns(grdRabattGruppen.CurrentCell.ColumnIndex).Name = "Prozent" Then
				Wert = UtilDouble.NZ(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Prozent").Value, 0)
				grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Rabatt").Value = (100 - Wert) / 100
			End If

			Dim sZsgrp As String
			If grdRabattGruppen.Columns(grdRabattGruppen.CurrentCell.ColumnIndex).Name = "ZuschlagGruppe" Then
				sZsgrp = UtilString.NZ(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("ZuschlagGruppe").Value, "")
				' Quotes in the group number are doubled so the value stays inside the SQL
				' literal; an unknown group or a null surcharge yields 0.
				Wert = UtilDouble.NZ(SqlConnector.DLookUp("Zuschlag", "ZuschlagGruppen", "Nummer='" & Replace(sZsgrp, "'", "''") & "'"), 0)
				grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Zuschlag").Value = Wert
			End If

			If grdRabattGruppen.Columns(grdRabattGruppen.CurrentCell.ColumnIndex).Name = "ZuschlagGruppeKleinteile" Then
				sZsgrp = UtilString.NZ(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("ZuschlagGruppeKleinteile").Value, "")
				' Same lookup as above, but reads the small-parts surcharge (KleinZuschlag) of the
				' chosen group.
				Wert = UtilDouble.NZ(SqlConnector.DLookUp("KleinZuschlag", "ZuschlagGruppen", "Nummer='" & Replace(sZsgrp, "'", "''") & "'"), 0)
				grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("ZuschlagKleinteile").Value = Wert
			End If

		Catch ex As Exception
		End Try
	End Sub

	''' <summary>
	''' Fills defaults as soon as a row becomes dirty, so a new discount group gets the current
	''' dealer key and a number before it is saved. It also raises m_EkPreiseNeuberechnen, which
	''' tabRabattgruppen_Leave reads to decide whether to offer the purchase-price recalculation.
	''' </summary>
	Private Sub grdRabattGruppen_CurrentCellDirtyStateChanged(sender As Object, e As System.EventArgs) Handles grdRabattGruppen.CurrentCellDirtyStateChanged
		Dim NeueID As String
		Dim Zeile As Integer
		Dim brUpdate As Boolean = False

		Zeile = UtilInt.NZ(grdRabattGruppen.CurrentRow.Index, 0)
    '     13.04.09 Hankezeichen sind freie Eingabe. Kann vom Anwender frei festgelegt werden
		If IsStringLeer(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("HKZ").Value) Then
			grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("HKZ").Value = m_HKZ
			brUpdate = True
		End If
		If IsStringLeer(grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Rab_Nummer").Value) Then
			' The next number is derived from the highest stored Nummer for this dealer, starting
			' from "00" when the dealer has none, and is then advanced by IncString.
			NeueID = UtilString.NZ(SqlConnector.DMax("Nummer", "RabattGruppen", "HKZ='" & Replace(m_HKZ, "'", "''") & "'"), "00")
			NeueID = IncString(NeueID)
			grdRabattGruppen.Rows(grdRabattGruppen.CurrentRow.Index).Cells("Rab_Nummer").Value = NeueID
			brUpdate = True
		End If
		' Set on every dirty change, not only when defaults were filled in.
		m_EkPreiseNeuberechnen = True
		If brUpdate Then
		End If
	End Sub

	Private Sub grdRabattGruppen_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdRabattGruppen.CellValidating

	End Sub
#End Region

	''' <summary>
	''' Hides the first panel of the split container so the second panel takes the whole form;
	''' Ausklappen shows it again.
	''' </summary>
	Private Sub Einklappen()
		splitArtikel_RabWarPreis.Panel1Collapsed = True 'Hauptform wird eingeklappt
	End Sub

	Private Sub Ausklappen()
		splitArtikel_RabWarPreis.Panel1Collapsed = False
	End Sub

	''' <summary>
	''' After confirmation, recalculates the article prices of the price group last clicked in
	''' grdPreisgruppen for the current dealer. m_PreisGruppe must have been set by
	''' grdPreisgruppen_CellClick first.
	''' </summary>
	Private Sub PreisgruppeKalk_Click(sender As System.Object, e As System.EventArgs) Handles PreisgruppeKalk.Click
		Dim pr As New Preise

		If IsStringLeer(m_PreisGruppe) Then
			EvrovanMsgBox.Show("Es wurde keine Preisgruppe ausgewählt", Nothing)
		Else
			If EvrovanMsgBox.Show("Soll die Preisgruppe:" & m_PreisGruppe & " für den Händler: " & m_HKZ & " jetzt erzeugt werden",
										MsgBoxStyle.YesNo, "Preigruppen erzeugen", "Abbrechen", "Preisgruppen kalkulieren") = EvrovanMsgBoxResult.EvrovanYes Then
				Me.Cursor = Cursors.WaitCursor
				' Lets the wait cursor paint before the long-running calculation blocks the UI
				' thread.
				Application.DoEvents()
				pr.Hkz = m_HKZ
				pr.PreisGruppe = m_PreisGruppe
				pr.ArtikelPreisGruppenBerechnen()
				Me.Cursor = Cursors.Default
				EvrovanMsgBox.Show("Preisgruppen wurden erzeugt", Nothing)
			End If
		End If
	End Sub

	Private Sub grdPreisgruppen_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPreisgruppen.CellClick
		If grdPreisgruppen.RowCount > 0 Then
			' Reads the first selected row rather than e.RowIndex, so it relies on the grid
			' selecting whole rows.
			m_PreisGruppe = UtilString.NZ(grdPreisgruppen.SelectedRows.Item(0).Cells("Nummer").Value)
		End If
	End Sub

#Region "RechteMausMenü"

	Private Sub popUp_DatenAnlegen(ByVal sender As Object, ByVal e As EventArgs)
		AnlegenDurchführen()
	End Sub
	Private Sub popUp_DatenLöschen(ByVal sender As Object, ByVal e As EventArgs)
		LöschungDurchführen()
	End Sub
	Private Sub popUp_DatenDrucken(ByVal sender As Object, ByVal e As EventArgs)
	End Sub

	''' <summary>
	''' Deletes every goods-group or discount-group row of the current dealer directly in the
	''' database. Which table is used depends on m_BearbeitungsArt, not on the grid that was
	''' clicked.
	''' </summary>
	Private Sub popUp_DatenLöschen_Alle(sender As System.Object, e As System.EventArgs)
		If IsStringLeer(m_HKZ) Then
			EvrovanMsgBox.Show("Es wurde kein Händler ausgewählt - löschen nicht möglich", Nothing)
			Exit Sub
		End If

		If m_BearbeitungsArt = BearbeitungsArt.Warengruppen Then
			If EvrovanMsgBox.Show("Sie beabsichtigen alle Warengruppen des Händlers: " & m_HKZ & " zu löschen",
										MsgBoxStyle.YesNo, "Löschen", "Abbrechen", "Warengruppen eines Händlers löschen") = EvrovanMsgBoxResult.EvrovanYes Then
				SqlConnector.RunSql("DELETE FROM WARENGRUPPEN WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "'")
			End If
		ElseIf m_BearbeitungsArt = BearbeitungsArt.Rabattgruppen Then
			If EvrovanMsgBox.Show("Sie beabsichtigen alle Rabattgruppen des Händlers: " & m_HKZ & " zu löschen",
										MsgBoxStyle.YesNo, "Löschen", "Abbrechen", "Warengruppen eines Händlers löschen") = EvrovanMsgBoxResult.EvrovanYes Then
				SqlConnector.RunSql("DELETE FROM RABATTGRUPPEN WHERE HKZ='" & Replace(m_HKZ, "'", "''") & "'")
			End If
		Else
			MsgBox("Daten löschen - Aktives Control ist nicht zu ermitteln")
		End If
		' The grids are reloaded on every path that passes the dealer check, including when the
		' user declines.
		DatenGridSetzen(True)
	End Sub

	''' <summary>
	''' Shared mouse handling for all data grids. A click on a header or below the last row gives a
	''' negative row index and is ignored. Any other click first selects the row under the pointer,
	''' so the menu actions work on that row.
	''' </summary>
	Private Sub RechteMausMenü(ByVal grd As EvrovanDataGridView, ByVal e As System.Windows.Forms.MouseEventArgs)
		Dim iRow As Integer

		iRow = grd.HitTest(e.X, e.Y).RowIndex
		If iRow < 0 Then Exit Sub
		grd.Rows(iRow).Selected = True
		If e.Button = MouseButtons.Right Then
			Dim mnu As New PopUp(Me)
			mnu.AddItem("Anlegen", AddressOf popUp_DatenAnlegen)
			mnu.AddItem("Löschen", AddressOf popUp_DatenLöschen)
			' With Option Compare Text this comparison ignores case, so "grdRabattgruppen" also
			' matches the grid named grdRabattGruppen.
			If grd.Name = "grdWarengruppen" Or grd.Name = "grdRabattgruppen" Then
				mnu.AddItem("Alle Löschen", AddressOf popUp_DatenLöschen_Alle)
			End If
			mnu.AddItem("Drucken", AddressOf popUp_DatenDrucken)
			mnu.Show()
		ElseIf e.Button = MouseButtons.Left Then
		End If
	End Sub

	Private Sub grdRabattGruppen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdRabattGruppen.MouseClick
		RechteMausMenü(grdRabattGruppen, e)
	End Sub

	Private Sub grdRundungstabelle_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdPreisgruppen.MouseClick, grdRundungstabelle.MouseClick
		RechteMausMenü(grdRundungstabelle, e)
	End Sub

	Private Sub grdSynonyme_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdSynonyme.MouseClick
		RechteMausMenü(grdSynonyme, e)
	End Sub

	Private Sub grdWarengruppen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdWarengruppen.MouseClick
		RechteMausMenü(grdWarengruppen, e)
	End Sub

	Private Sub grdZuschlagsgruppen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdZuschlagsgruppen.MouseClick
		RechteMausMenü(grdZuschlagsgruppen, e)
	End Sub

	Private Sub grdMengeneinheiten_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles grdMengeneinheiten.MouseClick
		RechteMausMenü(grdMengeneinheiten, e)
	End Sub

	Private Sub grdPreisgruppen_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs)
		RechteMausMenü(grdPreisgruppen, e)
	End Sub
#End Region

#Region "Zuschlagsgruppen"

	Private Sub EvrovanButton1_Click(sender As System.Object, e As System.EventArgs)
		grdZuschlagsgruppenSpeichern()
	End Sub

#End Region


	'--------------------------- Control Ereignisprozeduren
#Region "Händler"
	''' <summary>
	''' Switching dealers sets m_HKZ, which later defaults, deletes and recalculations use, and
	''' reloads the grids for that dealer.
	''' </summary>
	Private Sub m_grdHändler_CellClick(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles m_grdHändler.CellClick
		If ctlHändlerGrid.grdHändler.RowCount > 0 Then
			m_HKZ = ctlHändlerGrid.grdHändler.SelectedRows.Item(0).Cells("HKZ").Value
			DatenGridSetzen(False)
		End If
	End Sub
#End Region

#Region "tabRabattgruppen"
	''' <summary>
	''' Saves first so the recalculation sees the edited discount groups. The closing count covers
	''' the dealer's articles whose EK is non-zero, with a null EK counted as zero.
	''' </summary>
	Private Sub tabRabattgruppen_Leave(sender As Object, e As System.EventArgs) Handles tabRabattgruppen.Leave
		grdRabattGruppenSpeichern()
		If m_EkPreiseNeuberechnen Then
			If EvrovanMsgBox.Show("Sollten Sie Änderungen an den Rabattgruppen vorgenommen haben, sollten Sie die EK Preise neu berechnen lassen. Dieser Vorgang kann bis zu 10 Minuten dauern",
						MsgBoxStyle.YesNo, "Ek Preise berechnen", "nicht berechnen", "Artikel EK Preise") = EvrovanMsgBoxResult.EvrovanYes Then
				Dim pr As Preise.Wartung

				Me.Cursor = Cursors.WaitCursor
        pr = New Preise.Wartung
        pr.HKZ = m_HKZ
        pr.EkPreiseRechnen()
        EvrovanMsgBox.Show(CLng(UtilInt.NZ(SqlConnector.DCount("Nummer", "Artikel", "HKZ='" & Replace(m_HKZ, "'", "''") & "' AND isnull(EK,0)<>0"), 0)).ToString & " wurden berechnet", Nothing)
        Me.Cursor = Cursors.Default
      End If
    End If
  End Sub
#End Region

#Region "tabWarengruppen"
  ''' <summary>
  ''' Completes a goods-group row that already has a main group. The dealer key is filled in, and a
  ''' null subgroup becomes an empty string so that WarenPrüfenOk's text comparison on Unter can
  ''' match it. Rows without Haupt, or a negative index, are left alone.
  ''' </summary>
  Private Sub VorgabenFürNeueWrgrp(ByVal Zeile As Integer)
    Dim brUpdate As Boolean = False

    If Zeile < 0 Then Exit Sub
    With grdWarengruppen
      If IsStringLeer(.Rows(Zeile).Cells("Haupt").Value) Then Exit Sub
      '     13.04.09 Hankezeichen sind freie Eingabe. Kann vom Anwender frei festgelegt werden
      If IsStringLeer(.Rows(Zeile).Cells("HKZ").Value) Then
        .Rows(Zeile).Cells("HKZ").Value = m_HKZ
        brUpdate = True
      End If
      If IsStringLeer(.Rows(Zeile).Cells("Unter").Value) Then
        .Rows(Zeile).Cells("Unter").Value = ""
        brUpdate = True
      End If
      If brUpdate Then
      End If
    End With
  End Sub
  ''' <summary>
  ''' Counts goods groups, other than the row with key Pk, that share the same main group, subgroup
  ''' and dealer; the result is UtilInt.NumLeer of that count. Passing the row's own PK keeps an
  ''' existing row from counting itself as a duplicate.
  ''' </summary>
  Private Function WarenPrüfenOk(ByVal Haupt As String, ByVal Unter As String, ByVal HKZ As String, ByVal Pk As Integer) As Boolean
    Return UtilInt.NumLeer(SqlConnector.DCount("Haupt", "Warengruppen", "PK<>" & Pk & " AND  Haupt='" & Replace(Haupt, "'", "''") & "' AND Unter='" & Replace(Unter, "'", "''") & "' AND HKZ='" & Replace(HKZ, "'", "''") & "'"))
  End Function

  ''' <summary>
  ''' Only rows with a main group but no dealer key get defaults, so rows that are already complete
  ''' are not touched again.
  ''' </summary>
  Private Sub grdWarengruppen_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdWarengruppen.RowLeave
    If Not IsStringLeer(grdWarengruppen.Rows(e.RowIndex).Cells("Haupt").Value) Then
			If IsStringLeer(grdWarengruppen.Rows(e.RowIndex).Cells("HKZ").Value) Then
				VorgabenFürNeueWrgrp(e.RowIndex)
			End If
    End If
  End Sub
#End Region

#Region "tabPreisgruppen"

	''' <summary>
	''' Rows with an empty Nummer are not saved.
	''' </summary>
	Private Sub grdPreisgruppen_RowLeave(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPreisgruppen.RowLeave
		If Not IsStringLeer(grdPreisgruppen.Rows(e.RowIndex).Cells("Nummer").Value) Then
			grdPreisgruppenSpeichern()
		Else
		End If
	End Sub

#End Region

#Region "tabSynonyme"
	Private Sub grdSynonyme_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSynonyme.RowLeave

	End Sub
#End Region

#Region "tabZuschlagsgruppen"
	''' <summary>
	''' Saves on every row change, unlike most other grids, which save when their tab is left.
	''' </summary>
	Private Sub grdZuschlagsgruppen_RowLeave(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdZuschlagsgruppen.RowLeave
		grdZuschlagsgruppenSpeichern()
	End Sub
#End Region
	Private Sub tabDaten_MouseClick(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles tabDaten.MouseClick

	End Sub

	''' <summary>
	''' Runs before the tab switch completes; the saves themselves happen in the Leave handlers of
	''' the individual tab pages.
	''' </summary>
	Private Sub tabDaten_Selecting(sender As Object, e As System.Windows.Forms.TabControlCancelEventArgs) Handles tabDaten.Selecting
		TabAuswerten()
	End Sub

	'--- Datagrid - Preisgruppen
	Private Sub grdPreisgruppen_Format(sender As Object, e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdPreisgruppen.CellFormatting
		If grdPreisgruppen.Columns(e.ColumnIndex).Name = "Kalkulationsspanne" Then
			If Not IsDBNull(e.Value) AndAlso e.Value IsNot Nothing AndAlso InStr(e.Value, "%") > 0 Then
				Debugger.Break()
			End If
		End If
	End Sub

	Private Sub grdPreisgruppen_CellValidated(sender As Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdPreisgruppen.CellValidated

	End Sub

	''' <summary>
	''' Normalises the calculation margin to a fraction and writes it straight into the bound row.
	''' The percent sign is removed and the number is divided by 100. If the magnitude is then not
	''' strictly between 0 and 1, it is divided by 100 again. So "25%" gives 0.25, "150" gives 1.5
	''' and then 0.015, and "100" gives 1 and then 0.01. Zero stays 0.
	''' </summary>
	Private Sub grdPreisgruppen_CellValidating(sender As Object, e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdPreisgruppen.CellValidating
		Dim Spanne As Double
		Dim InputSpanne As String

		If grdPreisgruppen.Columns(e.ColumnIndex).Name = "Kalkulationsspanne" Then
			InputSpanne = UtilString.NZ(e.FormattedValue)
			InputSpanne = InputSpanne.Replace("%", " ")
			Spanne = UtilDouble.NZ(InputSpanne) / 100
			If Not UtilDouble.NumLeer(Spanne) Then
				If (Math.Abs(Spanne) < 1) And (Math.Abs(Spanne) > 0) Then
				Else
					Spanne = Spanne / 100
				End If
			End If
			' Only a grid bound through BSource with a current bound row is updated. EndEdit
			' commits the value to the row, and the cell is then set to match.
			If Not BSource.DataSource Is Nothing Then
				If grdPreisgruppen.CurrentRow.DataBoundItem IsNot Nothing Then
					CType(grdPreisgruppen.CurrentRow.DataBoundItem, DataRowView).Row("KalkulationsSpanne") = Spanne
					BSource.EndEdit()
					grdPreisgruppen.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = UtilDouble.NZ(Spanne)
				End If
			End If
		End If

	End Sub

	Private Sub grdPreisgruppen_DataError(sender As Object, e As System.Windows.Forms.DataGridViewDataErrorEventArgs) Handles grdPreisgruppen.DataError

	End Sub
#Region "tabMengeneinheiten"
	''' <summary>
	''' Units are saved only when their tab is left.
	''' </summary>
	Private Sub tabMengeneinheiten_Leave(sender As Object, e As System.EventArgs) Handles tabMengeneinheiten.Leave
		grdMengeneinheitenSpeichern()

	End Sub
#End Region

#Region "tabPreisgruppen"
	Private Sub tabPreisgruppen_Leave(sender As Object, e As System.EventArgs) Handles tabPreisgruppen.Leave
		grdPreisgruppenSpeichern()
	End Sub
#End Region

#Region "tabSynonyme"
	Private Sub tabSynonyme_Leave(sender As Object, e As System.EventArgs) Handles tabSynonyme.Leave
		grdSynonymeSpeichern()
	End Sub
#End Region

#Region "tabWarengruppen"
	Private Sub tabWarengruppen_Leave(sender As Object, e As System.EventArgs) Handles tabWarengruppen.Leave
		grdWarengruppenSpeichern()
	End Sub
#End Region

#Region "Suchen"
	''' <summary>
	''' Every typed change to the search text reloads the grids.
	''' </summary>
	Private Sub tbxRabGrpSuchen_TextDurchEingabeGeaendert(sender As Object, e As System.EventArgs) Handles tbxRabGrpSuchen.TextDurchEingabeGeaendert
    DatenGridSetzen(False)
	End Sub

#End Region


#Region "Excel Funktionen"
	''' <summary>
	''' Returns the grid's data source only when it is a DataTable; any other source, no source, or
	''' an exception gives Nothing.
	''' </summary>
	Private Function GetDTFormGrd(ByVal grd As EvrovanDataGridView) As DataTable
		Try
			GetDTFormGrd = Nothing
			If grd.DataSource IsNot Nothing Then
				Dim dt As DataTable = TryCast(grd.DataSource, DataTable)
				If dt IsNot Nothing Then
					GetDTFormGrd = dt
				End If
			End If
		Catch ex As Exception
			GetDTFormGrd = Nothing
		End Try
	End Function

#Region "ExcelWarengruppen"
	''' <summary>
	''' Exports the goods-group grid with its four key columns declared as text, passes the hidden
	''' columns on, and shows the spreadsheet. Nothing happens without a data source, and when
	''' CheckExcel fails only the cursor is reset.
	''' </summary>
	Private Sub WarengruppenExcel()
		Dim xls As ExcelCon
		Dim Fbez As String
		Dim Fbez2 As String
		Dim FldFrmtColl As ExcelConFeldFormatCollection
		Dim FldFrmt As ExcelConFeldFormat

		If grdWarengruppen.DataSource Is Nothing Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
		xls = New ExcelCon
		FldFrmtColl = New ExcelConFeldFormatCollection
		If xls.CheckExcel = True Then

			Fbez = "HKZ" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Haupt" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Unter" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Bezeichnung" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			xls.FeldFormatColl = FldFrmtColl
			xls.NewWorkbook(Nothing)
      '31.03.09 Excel, Datagrids wurden nicht korrekt nach Excel übertragen. löschen, Verschieben von Spalten lässt Loch im Grid. Dadurch wurden
      '         Spalten in Excel nach vorn verschoben
      xls.InvisibleColsColl = grdWarengruppen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
      xls.Export(GetDTFormGrd(grdWarengruppen), True)
      xls.Show()
		End If
		Me.Cursor = Cursors.Default
	End Sub
#End Region

#Region "ExcelRabattgruppen"
	''' <summary>
	''' Exports the discount-group grid in the same way, with the factor and surcharge columns
	''' declared as numbers.
	''' </summary>
	Private Sub RabattgruppenExcel()
		Dim xls As ExcelCon
		Dim Fbez As String
		Dim Fbez2 As String
		Dim FldFrmt As ExcelConFeldFormat
		Dim FldFrmtColl As ExcelConFeldFormatCollection

		If grdRabattGruppen.DataSource Is Nothing Then Exit Sub
		Me.Cursor = Cursors.WaitCursor
		xls = New ExcelCon
		FldFrmtColl = New ExcelConFeldFormatCollection
		If xls.CheckExcel = True Then

			Fbez = "HKZ" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Nummer" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Bezeichnung" : Fbez2 = ""
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			' Fbez2 is not reset from here on; the remaining formats rely on it still holding the
			' empty string set above.
			Fbez = "RabattKz"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Rabatt"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypDouble)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Prozent"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypDouble)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Zuschlag"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypDouble)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "ZuschlagGruppe"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypDouble)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "Art"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "ZuschlagKleinteile"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypDouble)
			FldFrmtColl.Add(FldFrmt)

			Fbez = "ZuschlagGruppeKleinteile"
			FldFrmt = New ExcelConFeldFormat(Fbez, Fbez2, UtilDatentyp.TypString)
			FldFrmtColl.Add(FldFrmt)

			xls.FeldFormatColl = FldFrmtColl
			xls.NewWorkbook(Nothing)
      '31.03.09 Excel, Datagrids wurden nicht korrekt nach Excel übertragen. löschen, Verschieben von Spalten lässt Loch im Grid. Dadurch wurden
      '         Spalten in Excel nach vorn verschoben
      xls.InvisibleColsColl = grdRabattGruppen.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.Name)
      xls.Export(GetDTFormGrd(grdRabattGruppen), True)
      xls.Show()
		End If
		Me.Cursor = Cursors.Default
	End Sub
#End Region
#End Region
End Class
