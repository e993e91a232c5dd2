' A user control that holds a selected and a default colour as dependency properties. It lets the
' user change the selected colour through a modal EvrovanColorPickerDialog. Both property setters
' also raise INotifyPropertyChanged through the private CallPropertyChanged event.
Imports System.ComponentModel
Imports System.Windows
Partial Public Class EvrovanColorPicker
	Implements ComponentModel.INotifyPropertyChanged

	''' <summary>
	''' Both properties default to New Color(), with all channels zero (transparent black).
	''' </summary>
	Public Shared ReadOnly SelectedColorProperty As DependencyProperty = DependencyProperty.Register("SelectedColor", GetType(System.Windows.Media.Color), GetType(EvrovanColorPicker), New PropertyMetadata(New System.Windows.Media.Color()))
	Public Shared ReadOnly DefaultColorProperty As DependencyProperty = DependencyProperty.Register("DefaultColor", GetType(System.Windows.Media.Color), GetType(EvrovanColorPicker), New PropertyMetadata(New System.Windows.Media.Color()))

	Public Sub New()

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

	End Sub
	Private Sub btnOpenColorDialog_Click(ByVal sender As System.Object, ByVal e As System.Windows.RoutedEventArgs) Handles btnOpenColorDialog.Click

		Dim result As Boolean?
		' The busy state is set before the dialog is built. The dialog starts from the current
		' selected and default colours.
		EvrovanUIWaitService.SetBusyState()
		Dim colorPickerDialog As New EvrovanColorPickerDialog(SelectedColor, DefaultColor)
		result = colorPickerDialog.ShowDialog

		' ShowDialog returns Nothing or False on cancel. Only True copies the dialog's colour,
		' through the setter, so PropertyChanged fires.
		If result IsNot Nothing AndAlso result Then
			SelectedColor = colorPickerDialog.SelectedColor
		End If
	End Sub


	Public Property SelectedColor As System.Windows.Media.Color
		Get
			Return CType(GetValue(SelectedColorProperty), System.Windows.Media.Color)
		End Get
		Set(value As System.Windows.Media.Color)
			SetValue(SelectedColorProperty, value)
			' Only this wrapper raises the event. SetValue from bindings or styles bypasses the
			' setter and sends no notification.
			PropertyChanged("SelectedColor")
		End Set
	End Property

	Public Property DefaultColor As System.Windows.Media.Color
		Get
			Return CType(GetValue(DefaultColorProperty), System.Windows.Media.Color)
		End Get
		Set(value As System.Windows.Media.Color)
			SetValue(DefaultColorProperty, value)
			PropertyChanged("DefaultColor")
		End Set
	End Property

	Private Event CallPropertyChanged As PropertyChangedEventHandler Implements ComponentModel.INotifyPropertyChanged.PropertyChanged
	Friend Sub PropertyChanged(ByVal Name As String)
		RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
	End Sub

End Class
