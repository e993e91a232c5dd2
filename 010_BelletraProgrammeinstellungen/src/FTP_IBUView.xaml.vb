' Code-behind for a view whose password can be toggled with Alt+C between the masked box psw and
' the text box pswtxt. Each toggle flips PasswortSichtbar on the FTP_AnabelViewModel in
' DataContext and moves focus to the other control.
Imports System.Windows
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class FTP_IBUView
    Inherits Schnittstellen.VorgabeViewControl

    Private Sub psw_KeyDown(sender As Object, e As Input.KeyEventArgs) Handles psw.KeyDown
        Try
            ' While Alt is held, WPF reports the letter in SystemKey rather than Key. Modifiers
            ' must equal Alt alone, so Ctrl+Alt+C or Shift+Alt+C do nothing.
            If e.SystemKey = System.Windows.Input.Key.C And System.Windows.Input.Keyboard.Modifiers = System.Windows.Input.ModifierKeys.Alt Then
                ' If DataContext is not that view model, the cast throws and the empty Catch turns
                ' the key press into a no-op.
                CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
    Private Sub pswtxt_KeyDown(sender As Object, e As Input.KeyEventArgs)
        Try
            If e.SystemKey = System.Windows.Input.Key.C And System.Windows.Input.Keyboard.Modifiers = System.Windows.Input.ModifierKeys.Alt Then
                CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                psw.Focus()
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
