' Code-behind whose only logic is an Alt+C shortcut on psw and pswtxt. The shortcut flips
' PasswortSichtbar on the FTP_AnabelViewModel in DataContext and hands focus to the other of the
' two controls.
Imports System.Windows.Input

''' <summary>
''' Interaktionslogik für FTP_EdelweissView.xaml
''' </summary>
Partial Public Class FTP_EdelweissView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        ' If DataContext is missing or is not an FTP_AnabelViewModel, this line throws, and the
        ' empty Catch swallows it, so the key press does nothing.
        Try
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
