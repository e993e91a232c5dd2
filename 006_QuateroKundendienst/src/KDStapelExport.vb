' Offers two exports of the current customer-service batch selection: running the Access macro
' "KD_CFGExport" with a chosen KD*.cfg file, or writing the preview grid's data to Excel.
' SetAnsicht stores the batch option and fills the cfg combo box, so it must run before either
' export button is used. Both export handlers first save the parent form's restriction selection.
' Both also rely on the parent's sub-form being a KDStapelEingrVorschau, which supplies the Excel
' data and the create option used for the Rechner-ID.
Imports Quatero.Basis.Datentypen

Public Class KDStapelExport
	Implements IKDStapelForm
	Private m_KDStapelOption As KDStapelOption

	Private Sub KDStapelExport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
		' In KDLight mode the cfg export group is hidden, leaving only the Excel export.
		If Basis.App.ProgrammModus.ProgrammModulModus = Basis.ProgrammModulModusTyp.KDLight Then grpCFGExport.Visible = False
	End Sub

	''' <summary>
	''' The button handlers dereference m_KDStapelOption without a null check, so this has to be
	''' called first.
	''' </summary>
	Public Sub SetAnsicht(ByVal nKDStapelOption As KDStapelOption) Implements IKDStapelForm.SetAnsicht
		m_KDStapelOption = nKDStapelOption
		LoadFormular()
	End Sub

	Private Sub LoadFormular()

		' cfg Dateien laden

		Dim fname As String = Basis.IxmeTo.UtilDienst.GetPathName(Basis.App.ProgPfad.DatenPfad) & "\cfg\KD*.cfg"
		Dim werteString As String = ""
		Dim dateiName As String
		Dim i As Integer
		' Dir with a pattern starts the search, and each Dir() call without arguments returns the
		' next match, or "" when none are left.
		dateiName = Dir(fname)
		Do While dateiName <> ""
			' Builds "index;name;" pairs with i starting at 0. For example, two files give
			' "0;KDa.cfg;1;KDb.cfg;".
			werteString &= i & ";" & dateiName & ";"
			dateiName = Dir()
			i += 1
		Loop
		' With no matching files the string stays "" and the combo box gets an empty list.
		cmbCFG.SetWerteliste(werteString)

	End Sub

	Private Sub btnCFGFolder_Click(sender As System.Object, e As System.EventArgs) Handles btnCFGFolder.Click
		Try
			Process.Start(Basis.IxmeTo.UtilDienst.GetPathName(Basis.App.ProgPfad.DatenPfad) & "\cfg\")
		Catch ex As Exception
			MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
		End Try
	End Sub

	Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

		' Auswahl speichern
		m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

		If UtilString.IsStringLeer(cmbCFG.Text) Then
			MsgBox("Keine CFG Datei ausgewält!", MsgBoxStyle.Exclamation, "Hinweis")
			cmbCFG.Focus()
			Exit Sub
		End If

		Try
			Me.Cursor = Cursors.WaitCursor

			' The combo text is taken as a bare file name inside the cfg folder of the data path.
			Dim cfgDateiName As String = Basis.IxmeTo.UtilDienst.GetPathName(Basis.App.ProgPfad.DatenPfad) & "\cfg\" & cmbCFG.Text

			' In test mode the macro is skipped, so nothing is exported and the parent is not
			' re-activated.
			If Not Basis.App.CheckIsTest() Then
				' The Rechner-ID comes from the preview's current create option. It is 0 when no
				' preview sub-form is shown.
				Basis.App.AccessApplication.Run("KD_CFGExport", KDConnect.KD_StapelGetRechnerID(GetAktuelleStapelErstellOption), cfgDateiName)
				m_KDStapelOption.FormStapelParent.Activate()
			End If

		Catch ex As Exception
			Throw ex
		Finally
			' Runs on every path, so the wait cursor never stays after an error.
			Me.Cursor = Cursors.Default
		End Try

	End Sub

	Private Sub btnExcelExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click
		Me.Cursor = Cursors.WaitCursor
		' Auswahl speichern
		m_KDStapelOption.FormStapelParent.EingrenzAuswahlSpeichern()

		Dim selForm As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
		' Any other sub-form ends the export silently. The cursor has to be reset here because the
		' method then returns early.
		If selForm Is Nothing Then
			Me.Cursor = Cursors.Default
			Exit Sub
		End If

		Dim conFeldFormatColl As New Basis.ExcelConFeldFormatCollection

		Dim feldConFormat As Basis.ExcelConFeldFormat

		Dim xlCon As New Basis.ExcelCon
		' If Excel is not available, no workbook is created and only the cursor is reset.
		If xlCon.CheckExcel Then

			' Alle Textboxen als text ausgeben
			feldConFormat = New Basis.ExcelConFeldFormat("KdNr", "", UtilDatentyp.TypString)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("PLZ", "", UtilDatentyp.TypString)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("Userdef11", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("Userdef12", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("Fälligkeit", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)


			feldConFormat = New Basis.ExcelConFeldFormat("Neue_Fälligkeit", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("VertragsAbschluss", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("VertragsEnde", "dd.MM.yyyy", UtilDatentyp.TypDate)
			conFeldFormatColl.Add(feldConFormat)

			feldConFormat = New Basis.ExcelConFeldFormat("PlanDauer", "", UtilDatentyp.TypInteger)
			conFeldFormatColl.Add(feldConFormat)

			xlCon.FeldFormatColl = conFeldFormatColl

			xlCon.NewWorkbook()

			' Columns hidden in the preview grid are passed by name as the workbook's invisible
			' columns.
			xlCon.InvisibleColsColl = selForm.grdAuswahl.GetInVisibleColumnNames(Quatero.Controls.EvrovanDataGridViewGetColumnNamesResult.Name)
			xlCon.Export(CType(selForm.bs.DataSource, DataTable), True)
			xlCon.Show()
		End If
		Me.Cursor = Cursors.Default

	End Sub

	' Ist abhängig von KDStapelEingrVorschau
	Private Function GetAktuelleStapelErstellOption() As Allgemein.KDStapelProvider.KDStapelErstellenOption
		If Not m_KDStapelOption Is Nothing AndAlso Not m_KDStapelOption.FormStapelParent Is Nothing AndAlso _
		   Not m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm Is Nothing Then
			Dim selForm As KDStapelEingrVorschau = TryCast(m_KDStapelOption.FormStapelParent.SubFormHolder1.SubForm, KDStapelEingrVorschau)
			If Not selForm Is Nothing Then
				Return selForm.StapelErstellOption
			End If
		End If
		' 0 is the fallback create option when no preview sub-form is available.
		Return 0
	End Function

#Region " Properties Version 1.0 "
	''' <summary>
	''' Unlike SetAnsicht, setting this does not reload the cfg file list.
	''' </summary>
	Public Property KDStapelOption() As KDStapelOption
		Get
			Return m_KDStapelOption
		End Get
		Set(ByVal Value As KDStapelOption)
			m_KDStapelOption = Value
		End Set
	End Property
#End Region
End Class
