' Forwards keyboard events from this payment user control to the objKassieren object on its
' DataContext, which handles them in doF_Tasten_Form. The control keeps no state of its own.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class Zahlung
    Inherits UserControl


    Public Sub doImFenster_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs)
        ' DataContext is typed Object, so objKassieren is resolved late-bound at run time. These
        ' guards skip the call when no context or object is set.
        If Me.DataContext Is Nothing Then Exit Sub
        If Me.DataContext.objKassieren Is Nothing Then Exit Sub
        Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
    End Sub

    Public Sub New()
        Me.InitializeComponent()
    End Sub

    Private Sub btnOhneBon_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        ' Return is not forwarded and is left to the button's own handling.
        If e.Key = Key.Return Then Exit Sub
        If Me.DataContext Is Nothing Then Exit Sub
        Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
    End Sub
    Private Sub btnMitBon_PreviewKeyDown(ByVal sender As Object, ByVal e As System.Windows.Input.KeyEventArgs)
        If e.Key = Key.Return Then Exit Sub
        If Me.DataContext Is Nothing Then Exit Sub
        Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)

    End Sub


End Class
