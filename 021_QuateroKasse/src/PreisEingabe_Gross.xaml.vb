' Zeroes the new-price box at construction, where it also gets focus, and again on a mouse event;
' key presses in the box go to the data context's Obj_PreisEingabeGross.
Imports System.Windows.Controls
Imports System.Windows.Input

Public Class PreisEingabe_Gross

	' Tastatur-Eingaben steuern
	Private Sub Grid_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.KeyEventArgs)
		If e.Key = Key.Escape Then
		End If
	End Sub

	Private Sub VkNullen(sender As Object, e As MouseButtonEventArgs)
		tbx_NeuerVK.Text = 0
	End Sub

	Private Sub NeuerVK_KeyDown(sender As Object, e As KeyEventArgs)
		' Without a data context or entry object, key presses are silently ignored.
		If DataContext IsNot Nothing AndAlso DataContext.Obj_PreisEingabeGross IsNot Nothing Then
			DataContext.Obj_PreisEingabeGross.NeuerVK_KeyDown(sender, e)
		End If
	End Sub

	Private Sub Init()
		tbx_NeuerVK.Text = 0
		tbx_NeuerVK.Focus()
	End Sub

	Public Sub New()

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie nach dem InitializeComponent()-Aufruf Initialisierungscode hinzu.
		Init()
	End Sub

End Class
