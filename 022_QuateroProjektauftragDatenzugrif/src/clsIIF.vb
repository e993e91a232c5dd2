''' <summary>
''' Picks one of two values: the first parameter is read with Val, where any non-zero number returns
''' the second parameter as text, and zero or non-numeric text returns the third; for example "3x"
''' reads as 3.
''' </summary>
Public Class clsIIF
    Inherits clsFunction

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function

    Public Overrides Function ExecString() As String
        If Val(Parameters(1)) <> 0 Then
            Return Parameters(2)
        Else
            Return Parameters(3)
        End If
    End Function

    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "IIF"
    End Sub
    Public Overrides Property AnzahlParameter() As Byte
End Class
