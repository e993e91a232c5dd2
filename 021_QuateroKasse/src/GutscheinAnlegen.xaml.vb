' Code-behind for a voucher-creation view that forwards amount text changes and the Escape key to
' the objGutscheine_Anlegen object on its DataContext, reached through late binding. Each handler
' checks that object for Nothing first.
Option Explicit On
Imports System.Windows.Input

Partial Public Class GutscheinAnlegen

    Private Sub Init()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    Public Sub tbx_Gutschein_Betrag_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        If Me.DataContext.objGutscheine_Anlegen IsNot Nothing Then
            Me.DataContext.objGutscheine_Anlegen.tbx_Gutschein_Betrag_TextChanged(sender, e)
        End If
    End Sub

    Private Sub StackGutschein_KeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' Escape cancels voucher creation and is marked handled so it stops routing. Every other
        ' key stays unhandled so parent elements still receive it.
        If e.Key = Key.Escape Then
            If Me.DataContext.objGutscheine_Anlegen IsNot Nothing Then
                Me.DataContext.objGutscheine_Anlegen.GutscheinAnlageAbbrechen()
            End If
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
