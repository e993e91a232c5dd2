' Code-behind for a deposit dialog that works like the payout dialog. Enter in the reason box
' moves to the amount and Escape moves to the cancel button. Keystrokes in the amount box are
' forwarded to DataContext.objEinzahlung. The deposit button closes the window directly.
Imports System.Windows
Imports System.Windows.Input
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Public Class Einzahlung
    Private SchließenOK As Boolean = False


    Private Sub Init()
        cboInitialien.FocusSetzen = True
    End Sub

    Public Sub New()
        InitializeComponent()
        Init()
    End Sub

    Private Sub BetragVonKunde_KeyDown(sender As Object, e As KeyEventArgs)
        'vom Kunden erhaltener Betrag wurde via Tastatur eingegeben
        If Not Me.DataContext Is Nothing Then

            ' Late-bound call through the Object-typed DataContext; it runs only when both
            ' DataContext and objEinzahlung are set.
            If Not Me.DataContext.objEinzahlung Is Nothing Then Me.DataContext.objEinzahlung.KundeBetrag_KeyDown(Me, sender, e)
        End If
    End Sub
    Private Sub BetragVonKundeNullen(sender As Object, e As System.Windows.Input.MouseButtonEventArgs)
        ' Clicking clears the amount to "0" and selects it so typing overwrites it.
        BetragVonKunde.Text = CStr(0)
        BetragVonKunde.SelectAll()
    End Sub
    Private Sub tbxEinzahlungsGrund_KeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.Enter Then
            BetragVonKunde.Focus()
        ElseIf e.Key = Key.Escape Then
            btnAbbrechen.Focus()
        End If
    End Sub
    Private Sub Einzahlung_Closing(sender As Object, e As CancelEventArgs) Handles MyBase.Closing

    End Sub

    Private Sub btnEinzahlung_Click(sender As Object, e As RoutedEventArgs)
        ' The whole window is disabled around Close, not just the button.
        IsEnabled = False

        SchließenOK = True
        Me.Close()

        IsEnabled = True


    End Sub

    Private Sub Art_PreviewMouseWheel(sender As Object, e As MouseWheelEventArgs)
        ' Marking the preview event handled keeps the mouse wheel from reaching the Art control.
        e.Handled = True
    End Sub
    Private Sub btnAbbrechen_Click(sender As Object, e As RoutedEventArgs)
        SchließenOK = True
        Me.Close()
    End Sub
End Class
