' Code-behind for a WPF entry form for a manually entered article. Text changes and cancellation
' are forwarded straight to the late-bound DataContext object itself. Return or Tab move focus
' along the form, from matchcode to quantity and from price to VAT selection.
Imports System.Windows.Controls
Imports System.Windows.Input
Public Class ManuellenArtikelAnlegen

    Public Sub tbx_ManArtikel_VK_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        ' The call is resolved at run time against whatever object is the DataContext. It is
        ' skipped while none is set.
        If Me.DataContext IsNot Nothing Then Me.DataContext.tbx_ManArtikel_VK_TextChanged(sender, e)
    End Sub

    Public Sub tbx_ManArtikel_MatchCode_TextChanged(sender As Object, e As System.Windows.Controls.TextChangedEventArgs)
        If Me.DataContext IsNot Nothing Then Me.DataContext.tbx_ManArtikel_MatchCode_TextChanged(sender, e)
    End Sub

    Public Sub do_ManArtikel_MatchCode_KeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Return Or e.Key = Key.Tab Then Me.ManArtikel_MengenEingabe.Focus()
    End Sub

    Public Sub do_ManArtikel_VK_KeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Return Or e.Key = Key.Tab Then Me.ManArtikel_MwstAuswahl.Focus()
    End Sub


    Private Sub Init()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()

    End Sub

    Private Sub StackManuellerArtikel_KeyDown(sender As Object, e As KeyEventArgs)
        ' Escape and F5 both cancel the article entry and stop the key's routing. All other keys
        ' stay unhandled for the inner controls.
        If e.Key = Key.Escape Or e.Key = Key.F5 Then
            If Me.DataContext IsNot Nothing Then Me.DataContext.MauelleArtikelAnlageAbbrechen()
            e.Handled = True
        Else
            e.Handled = False
        End If
    End Sub

End Class
