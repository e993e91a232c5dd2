' Adds an attached BindableSource string property so a WPF WebBrowser's address can be bound in
' XAML, since WebBrowser.Source is not a dependency property. Each change of the bound value
' navigates the browser. Empty values and non-WebBrowser targets are ignored, and an address that
' cannot be loaded shows a message box.
Option Compare Text

Imports System.Windows

Public Class WebBrowserUtility

	''' <summary>
	''' The change callback does the navigating; the default value Nothing causes no navigation.
	''' </summary>
	Public Shared ReadOnly BindableSourceProperty As DependencyProperty =
	DependencyProperty.RegisterAttached("BindableSource", GetType(String), GetType(WebBrowserUtility), New UIPropertyMetadata(Nothing, AddressOf BindableSourcePropertyChanged))

	Public Shared Function GetBindableSource(obj As DependencyObject) As String
		Return TryCast(obj.GetValue(BindableSourceProperty), String)
	End Function

	Public Shared Sub SetBindableSource(obj As DependencyObject, value As String)
		obj.SetValue(BindableSourceProperty, value)
	End Sub

	Public Shared Sub BindableSourcePropertyChanged(obj As DependencyObject, e As DependencyPropertyChangedEventArgs)
		Dim browser As Controls.WebBrowser = TryCast(obj, Controls.WebBrowser)
		If browser IsNot Nothing Then
			' A value of Nothing or "" leaves the current page as it is.
			Dim uri As String = If(e.NewValue Is Nothing, Nothing, e.NewValue.ToString)
			If uri IsNot Nothing AndAlso uri <> "" Then
				Try
					' An address that is not a valid absolute URI throws here, and the message is
					' shown instead of the exception.
					browser.Source = New Uri(uri)
				Catch ex As Exception
					MessageBox.Show("Es ist ein Fehler beim Laden der Karte aufgetreten!", "Pfadfehler", MessageBoxButton.OK, MessageBoxImage.Exclamation)
				End Try
			End If
		End If
	End Sub

End Class
