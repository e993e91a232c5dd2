''' <summary>
''' Trigonometry in gon, where a full turn is 400 gon. The base class fixes one argument and a
''' numeric result, and each subclass overrides both Exec methods. The forward functions turn gon
''' into radians before calling Math; the inverse functions turn the radian result back into gon.
''' ExecString returns the same number converted to text.
''' </summary>
Public Class WinkelFunktionenNeugrad
    Inherits clsFunction

    Sub New()
        ' Subclass constructors run this first, so every angle function takes exactly one
        ' argument.
        Me.AnzahlParameter = 1
    End Sub
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        Return ""
    End Function
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.NUMERIC
        End Get
    End Property
End Class

Public Class SinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Gon become radians by dividing by 400 and multiplying by 2π, e.g. 100 gon gives π/2,
        ' whose sine is 1.
        Return Math.Sin(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Sin(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Sub New()
        Me.FuncName = "sin"
    End Sub
End Class
Public Class CosinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        Return Math.Cos(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Cos(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Sub New()
        Me.FuncName = "cos"
    End Sub
End Class
Public Class TangensNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' The angle is converted as for sine, so 50 gon gives π/4 and a tangent of 1.
        Return Math.Tan(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function

    Public Overrides Function ExecString() As String
        Return Math.Tan(Me.Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Sub New()
        Me.FuncName = "tan"
    End Sub
End Class
Public Class ASinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' The radian result is scaled back to gon, e.g. an input of 1 gives π/2, which is 100 gon;
        ' inputs outside -1 to 1 give NaN.
        Return Math.Asin(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Asin(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Sub New()
        Me.FuncName = "asin"
    End Sub
End Class
Public Class ACosinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Results lie between 0 and 200 gon, e.g. an input of 0 gives 100.
        Return Math.Acos(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Acos(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Sub New()
        Me.FuncName = "acos"
    End Sub
End Class
Public Class ATangensNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Results stay strictly between -100 and 100 gon, since atan never reaches ±π/2.
        Return Math.Atan(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Atan(Me.Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Sub New()
        Me.FuncName = "atan"
    End Sub
End Class
