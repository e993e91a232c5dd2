' Code-behind for a view with two buttons that each set the wait service's busy state and then
' open program settings, one by calling a function by name, the other by showing a
' VorgabeMainForm.
Imports System.Windows.Controls
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Vorgaben

Public Class KompatibilitätView
	Private Sub btnProgrammeinstellungen_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnProgrammeinstellungen.Click
		EvrovanUIWaitService.SetBusyState()
		'Programmeinstellungen
		Dim k As New EvrovanWpfAccessAufruf
		k.RunFunctionWithArgs("OpenAlteVorgabewerte")
	End Sub

	Private Sub btnNeueProgrammeinstellungen_Click(sender As Object, e As Windows.RoutedEventArgs) Handles btnNeueProgrammeinstellungen.Click
		EvrovanUIWaitService.SetBusyState()
		Dim NeuVorgabeform As New VorgabeMainForm
		' The form is not kept above other windows, and Show returns at once, so the handler does
		' not block.
		NeuVorgabeform.TopMost = False
		NeuVorgabeform.Show()
	End Sub

End Class
