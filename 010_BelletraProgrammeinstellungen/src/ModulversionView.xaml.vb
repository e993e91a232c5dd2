''' <summary>
''' Interaktionslogik für ModulversionView.xaml
''' </summary>
Public Class ModulversionView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    ''' <summary>
    ''' Once the control has loaded, clears the data context's Loading flag through late binding.
    ''' </summary>
    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        Me.DataContext.Loading = False
    End Sub
End Class
