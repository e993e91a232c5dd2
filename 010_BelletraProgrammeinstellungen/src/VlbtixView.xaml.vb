' Lets Alt+C switch the DataContext's PasswortSichtbar flag between two password inputs, psw and
' pswtxt, and moves focus to the other input.
Imports System.Windows.Input
Imports Quatero.Basis

Public Class VLBTIXView

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            ' WPF reports keys pressed with Alt in SystemKey rather than Key, so C is checked
            ' there.
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then

                ' If DataContext is not an FTP_AnabelViewModel, the cast throws and the empty
                ' Catch below turns the key press into a no-op.
                CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then

                CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not CType(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.psw.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
