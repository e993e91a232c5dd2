' Ends the view model's loading phase once the view has loaded.
Imports System.Windows
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.Windows.Controls
''' <summary>
''' Interaktionslogik für CallCenterView.xaml
''' </summary>
Public Class CallCenterView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        ' Late-bound: DataContext must expose a writable Loading property.
        DataContext.Loading = False
    End Sub

End Class
