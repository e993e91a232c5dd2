' Code-behind whose only logic is an Alt+C shortcut. In psw or pswtxt, the shortcut flips
' PasswortSichtbar on the FTP_AnabelViewModel in DataContext and then focuses the other control.
Imports System.Windows.Input

Partial Public Class FTP_FilialmodulView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar = Not DirectCast(Me.DataContext, FTP_AnabelViewModel).PasswortSichtbar
                Me.pswtxt.Focus()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' This method has no Handles clause, so unlike psw_KeyDown it runs only when it is attached
    ''' elsewhere.
    ''' </summary>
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
