' Alt+C in a masked password box or in its plain-text twin flips PasswortSichtbar on the
' FTP_AnabelViewModel in DataContext and moves focus to the opposite box. One handler serves the
' two masked boxes, and the other serves the text boxes.
Imports System.Windows.Input
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF

Public Class FTP_UmbreitView
Inherits VorgabeViewControl


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#Region "Password Sicht machen"

    Private Sub psw_KeyDown(sender As Object, e As KeyEventArgs) Handles psw.KeyDown, pswOla.KeyDown

        Try
            ' While Alt is held, WPF reports the letter in SystemKey rather than Key, so checking
            ' e.Key would never see C here.
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then
                ' If DataContext is not an FTP_AnabelViewModel, CType throws, the empty Catch
                ' swallows it and the key press has no effect.
                With CType(Me.DataContext, FTP_AnabelViewModel)
                    .PasswortSichtbar = Not .PasswortSichtbar
                    ' The sender picks the pair: psw leads to pswtxt, pswOla leads to pswOlatxt.
                    If sender.Equals(psw) Then
                        pswtxt.Focus()
                    Else
                        pswOlatxt.Focus()
                    End If
                End With
            End If

        Catch ex As Exception

        End Try
    End Sub


    Private Sub pswtxt_KeyDown(sender As Object, e As KeyEventArgs)

        Try
            If (e.SystemKey = Key.C And Keyboard.Modifiers = ModifierKeys.Alt) Then

                With CType(Me.DataContext, FTP_AnabelViewModel)
                    .PasswortSichtbar = Not .PasswortSichtbar
                    ' This is the mirror of the masked-box handler: pswtxt returns to psw, and any
                    ' other sender returns to pswOla.
                    If sender.Equals(pswtxt) Then
                        psw.Focus()
                    Else
                        pswOla.Focus()
                    End If
                End With
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

End Class
