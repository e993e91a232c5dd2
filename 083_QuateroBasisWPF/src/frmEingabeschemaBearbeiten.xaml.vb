''Vorgaben für Eingabeschemata bearbeiten()
Public Class frmEingabeschemaBearbeiten
	Inherits EvrovanWindow

	''' <summary>
	''' Builds the XAML-defined controls, which must exist before the window is shown.
	''' </summary>
	Public Sub New()
		Me.InitializeComponent()
	End Sub

	''' <summary>
	''' Builds the model for the given module and view and makes it the DataContext that the
	''' bindings read. The window is then shown modally, so this returns only after it closes.
	''' </summary>
	Public Shared Sub ShowForm(ByVal Modul As Integer, ByVal Ansicht As Integer)
		Dim MeinModel = New Quatero.Basis.WPF.clsEingabeschemaBearbeitenModel(Modul, Ansicht)

		Dim myForm = New frmEingabeschemaBearbeiten()
		myForm.DataContext = MeinModel
		myForm.ShowDialog()
	End Sub


#Region "Event Handler"

	Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs)
		Me.Close()
	End Sub

#End Region ' Event Handler

End Class
