' Code-behind for a payment window that forwards key presses to the objKassieren object of its
' DataContext, except Return on the two receipt buttons. DataContext is typed Object, so these
' member calls are late-bound and resolved at runtime.
Imports Quatero.Basis.WPF
Imports System.Data.SqlClient

Partial Public Class Zahlung_Digital

    Sub doImFenster_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Input.KeyEventArgs)
        ' An das Objekt 'objKassieren' vom ViewModel weiterleiten.
        If Me.DataContext IsNot Nothing AndAlso Me.DataContext.objKassieren IsNot Nothing Then
            Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
        End If
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub btnOhneBon_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        ' Return exits without forwarding and leaves e.Handled unset, so the button still
        ' processes Return itself.
        If e.Key = Input.Key.Return Then
            Return
        End If
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' Same as btnOhneBon: every key except Return goes to objKassieren.
    ''' </summary>
    Private Sub btnMitBon_PreviewKeyDown(sender As Object, e As System.Windows.Input.KeyEventArgs)
        If e.Key = Input.Key.Return Then
            Return
        End If
        If Me.DataContext IsNot Nothing Then
            Me.DataContext.objKassieren.doF_Tasten_Form(sender, e)
        End If
    End Sub


End Class
