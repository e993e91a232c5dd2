' Settings panel for PDF output paths: both path fields get the same computed default value, and
' the client-path field group's enabled state follows the PDF-open checkbox, both when the panel
' loads and on every change of the checkbox.
Option Explicit On
Option Strict On
Option Infer Off

Imports Quatero.Basis.IxmeTo


Public Class SbVorgaben


	''' <summary>
	''' Constructor
	''' </summary>
	Public Sub New()

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		txtPDFZielpfad.VorgabeDefaultValue = GetPDFZielpfadDefaultValue()
		' The client path starts from the same default as the PDF target path.
		txtClientPfad.VorgabeDefaultValue = GetPDFZielpfadDefaultValue()

	End Sub

	Private Sub SbVorgaben_Load(sender As Object, e As EventArgs) Handles Me.Load
		FelderEnabledSetzen("ClientPfadFelder", chkPDFÖffnen.Checked)

	End Sub

	Private Sub chkPDFÖffnen_CheckedChanged(sender As Object, e As EventArgs) Handles chkPDFÖffnen.CheckedChanged
		FelderEnabledSetzen("ClientPfadFelder", chkPDFÖffnen.Checked)

	End Sub


	Private Sub btnClientPfad_Click(sender As Object, e As EventArgs) Handles btnClientPfad.Click

		' The directory chooser opens at the current field text, and its result replaces that
		' text.
		txtClientPfad.Text = UtilDienst.SelectDirectory(txtClientPfad.Text)

	End Sub

	''' <summary>
	''' Default PDFZielpfad
	''' </summary>
	Public Shared Function GetPDFZielpfadDefaultValue() As String

		' Shared, so the constructor can use it without an instance; the folder name ends with a
		' backslash, so further path parts can be appended directly.
		Return UtilDienst.GetDatenDbPath() & "Stundenberichte\"

	End Function

End Class
