' Code-behind for a test view that passes its Loaded event on to a TestViewModel when one is the
' DataContext.
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class TestView
    Inherits VorgabeViewControl


    Public Sub New()


        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' If the DataContext is missing or is another type, Loaded does nothing.
    ''' </summary>
    Private Sub TestView_Loaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Loaded
        If DataContext IsNot Nothing Then
            Dim viewModel = TryCast(DataContext, TestViewModel)
            If viewModel IsNot Nothing Then
                viewModel.View_Loaded(sender, e)
            End If
        End If
    End Sub

    Private Sub TestView_Unloaded(sender As Object, e As System.Windows.RoutedEventArgs) Handles Me.Unloaded

    End Sub

End Class
