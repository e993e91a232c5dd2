' Code-behind whose only logic is an Alt+C shortcut. In either psw or pswtxt, the shortcut flips
' PasswortSichtbar on the FTP_AnabelViewModel held in DataContext. It then moves focus to the
' other of the two controls.
Imports System.Windows.Input

''' <summary>
''' Interaktionslogik für FTP_ASAPHView.xaml
''' </summary>
Partial Public Class FTP_ASAPHView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            ' While Alt is held, WPF reports the letter in SystemKey, and the modifiers must be
            ' exactly Alt with nothing else.
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.psw.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub
End Class
