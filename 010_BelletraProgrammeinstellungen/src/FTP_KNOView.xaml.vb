' Code-behind for a view where Alt+C, pressed in psw or pswtxt, flips PasswortSichtbar on the
' FTP_AnabelViewModel data context. Focus then passes to the partner control.
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class FTP_KNOView
    Inherits Schnittstellen.VorgabeViewControl

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub


    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown
        Try
            ' Modifiers must equal Alt exactly, so Shift+Alt+C or Ctrl+Alt+C are ignored. The
            ' letter arrives in SystemKey because Alt is held.
            If e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt Then
                With (CType(Me.DataContext, FTP_AnabelViewModel))
                    .PasswortSichtbar = Not .PasswortSichtbar
                    pswtxt.Focus()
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
                    psw.Focus()
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub
End Class
