' Shows and hides the plain-text password when Alt+C is pressed, working with the data model's
' PasswortSichtbar flag. Each of the two key handlers flips that flag on the data context and then
' moves focus to the other of the two password controls. Exceptions are swallowed, so a failed
' toggle leaves the key press without effect.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF

Imports System
Imports System.Windows.Input
Imports LibrasFTPDLL

Public Class FilialModulV2_PartnerExport

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs)

        Try

            '06.06.17 psw-Anzeige über Alt-C umschalten
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                If Me.DataContext IsNot Nothing Then
                    Me.DataContext.PasswortSichtbar = Not Me.DataContext.PasswortSichtbar

                    Me.pswtxt.Focus()

                End If  'DataContext IsNot Nothing

            End If

        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)

        Try

            '06.06.17 Passworteingabe...psw-Anzeige über Alt-C umschalten
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                If Me.DataContext IsNot Nothing Then
                    Me.DataContext.PasswortSichtbar = Not Me.DataContext.PasswortSichtbar

                    Me.psw.Focus()

                End If  'DataContext IsNot Nothing

            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
