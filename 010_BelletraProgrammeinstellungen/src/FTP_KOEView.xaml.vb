' Code-behind for a view with password pairs psw/pswtxt and pswPhone/pswtxtPhone. Alt+C in any of
' the four controls flips PasswortSichtbar on the FTP_AnabelViewModel data context, then focuses
' the other control of the same pair.
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class FTP_KOEView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown, pswPhone.KeyDown
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                With (CType(Me.DataContext, FTP_AnabelViewModel))
                    .PasswortSichtbar = Not .PasswortSichtbar
                    ' One handler serves both psw and pswPhone, so the sender decides which text
                    ' control receives focus.
                    If sender Is psw Then
                        pswtxt.Focus()
                    Else
                        pswtxtPhone.Focus()
                    End If

                End With
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                With (CType(Me.DataContext, FTP_AnabelViewModel))
                    .PasswortSichtbar = Not .PasswortSichtbar
                    ' Only pswtxt leads back to psw; every other sender, such as pswtxtPhone, goes
                    ' to pswPhone.
                    If sender Is pswtxt Then
                        psw.Focus()
                    Else
                        pswPhone.Focus()
                    End If
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
