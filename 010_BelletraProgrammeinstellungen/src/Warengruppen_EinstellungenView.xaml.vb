' Code-behind that clears the view model's Loading flag once the view has loaded.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class Warengruppen_EinstellungenView
    Inherits VorgabeViewControl


    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' DataContext is typed Object, so this call is late-bound and needs a DataContext that has
        ' a Loading property.
        DataContext.Loading = False
    End Sub

    Private Sub VorgabeWpfComboBox_SelectionChanged(sender As Object, e As SelectionChangedEventArgs)

    End Sub

  
End Class
