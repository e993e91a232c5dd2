''' <summary>
''' Holds a key object with up to three associated values, settable directly or via the two-argument
''' constructor; ToString returns Value cast to String, or an empty string when Value is Nothing or
''' empty.
''' </summary>
Public Class clsKeyValue
    Public Property KeyValue As Object
    Public Property Value As Object
    Public Property Value2 As Object
    Public Property Value3 As Object

    Public Sub New()
    End Sub

    Public Sub New(ByVal KeyValue As Object, ByVal Value As Object)
        Me.KeyValue = KeyValue
        Me.Value = Value
    End Sub

    Public Overrides Function ToString() As String
        If Value Is Nothing OrElse String.IsNullOrEmpty(CType(Value, String)) Then
            Return ""
        Else
            Return CType(Value, String)
        End If
    End Function
End Class
