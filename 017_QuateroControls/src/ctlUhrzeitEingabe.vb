' A text box for time input that normalises its text to a long time string through
' UtilDate.Convert, either on every text change when EvrovanAutoFormat is set or only once
' validation has passed.
Option Explicit On
Option Strict On
Public Class ctlUhrzeitEingabe
    Inherits EvrovanTextBox

    Public Property EvrovanAutoFormat() As Boolean

    Sub New()
        MyBase.New()
        EvrovanAutoFormat = False
    End Sub

    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        If EvrovanAutoFormat Then
            Me.Text = Basis.Datentypen.UtilDate.Convert(Me.Text).ToLongTimeString
        End If
        MyBase.OnTextChanged(e)
    End Sub

    ''' <summary>
    ''' With auto-format off, the reformatting happens only here, after validation has succeeded.
    ''' </summary>
    Protected Overrides Sub OnValidated(ByVal e As System.EventArgs)
        If Not EvrovanAutoFormat Then
            Me.Text = Basis.Datentypen.UtilDate.Convert(Me.Text).ToLongTimeString
        End If
        MyBase.OnValidated(e)
    End Sub
End Class
