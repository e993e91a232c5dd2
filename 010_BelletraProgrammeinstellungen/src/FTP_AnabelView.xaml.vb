' Code-behind giving two pairs of controls, psw/pswtxt and pswPhone/pswtxtPhone, an Alt+C
' shortcut. The shortcut flips PasswortSichtbar on the FTP_AnabelViewModel in DataContext. It then
' moves focus to the partner control in the pair the key came from.
Imports System.Windows.Input

''' <summary>
''' Interaktionslogik für FTP_AnabelView.xaml
''' </summary>
Partial Public Class FTP_AnabelView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown, pswPhone.KeyDown
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                ' One handler serves both psw and pswPhone, so sender picks the partner: psw goes
                ' to pswtxt, and anything else goes to pswtxtPhone.
                If sender Is psw Then
                    Me.pswtxt.Focus()
                Else
                    Me.pswtxtPhone.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                ' Any sender other than pswtxt, such as pswtxtPhone, lands on pswPhone.
                If sender Is pswtxt Then
                    Me.psw.Focus()
                Else
                    Me.pswPhone.Focus()
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
