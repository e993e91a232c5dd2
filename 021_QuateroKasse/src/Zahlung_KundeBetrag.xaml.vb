' Key presses on this customer-amount payment control go late-bound to DataContext.objKassieren,
' either to its general key handler or to its amount-field handler.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class Zahlung_KundeBetrag
    Inherits UserControl

    Public Sub doImFenster_KeyDown(sender As Object, e As KeyEventArgs)
        If Me.DataContext Is Nothing Then Exit Sub
        If Me.DataContext.objKassieren Is Nothing Then Exit Sub
        Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
    End Sub

    Private Sub KundeBetrag_KeyDown(sender As Object, e As KeyEventArgs)
        If Me.DataContext Is Nothing Then Exit Sub
        If Me.DataContext.objKassieren Is Nothing Then Exit Sub
        Me.DataContext.objKassieren.KundeBetrag_KeyDown(sender, e)

    End Sub

    Public Sub BetragVonKundeNullen() Handles BetragVonKunde.MouseDoubleClick
        ' Double-clicking the amount box resets it to 0, with the integer converted to text.
        Me.BetragVonKunde.Text = 0
    End Sub

    Sub New()
        InitializeComponent()
    End Sub


    Private Sub Art_PreviewMouseWheel(sender As Object, e As MouseWheelEventArgs)
        ' Marking the wheel event handled keeps scrolling from changing this element.
        e.Handled = True
    End Sub
End Class
