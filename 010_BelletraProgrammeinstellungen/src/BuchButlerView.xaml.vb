' WPF code-behind for a settings view that reads its data context as a BuchbutlerViewModel, copies
' that model's CollectKey to the clipboard on mouse down, and sets BeimLaden to False once the
' view has loaded.
Imports System.Windows
Imports System.Windows.Input
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BuchbutlerView
    Inherits VorgabeViewControl

    Public ReadOnly Property CurrentDataContext() As BuchbutlerViewModel
        Get
            If DataContext Is Nothing Then
                Return Nothing
            Else
                Return CType(DataContext, BuchbutlerViewModel)
            End If
        End Get
    End Property

    Private Sub CollectKeyCopy_MouseDown(sender As Object, e As MouseButtonEventArgs)
        Try
            ' Any exception here, including a missing data context or a clipboard failure, is
            ' caught and ignored, so the click just does nothing.
            Clipboard.SetText(CType(DataContext, BuchbutlerViewModel).CollectKey)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub VorgabeViewControl_Loaded(sender As Object, e As RoutedEventArgs)
        CurrentDataContext.BeimLaden = False
    End Sub

End Class
