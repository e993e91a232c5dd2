''' <summary>
''' Abstract base for formula functions: each subclass sets FuncName and AnzahlParameter, reports
''' its result kind through ResultType, and computes its value from the arguments in Parameters
''' through ExecNumeric, ExecString or ExecDate.
''' </summary>
Public MustInherit Class clsFunction
    Public Property ParentParser As clsFormelParser
    Public Overridable Function DisplayName() As String
        Return Me.FuncName
    End Function
    Public Overridable Property FuncName As String = ""
    Public Overridable Property OptionaleParameter As Boolean = False
    ''' <summary>
    ''' This is a VB Collection, which is 1-based, so the first argument is Parameters(1).
    ''' </summary>
    Public Overridable Property Parameters As Microsoft.VisualBasic.Collection
    Public MustOverride ReadOnly Property ResultType As FuncResultType
    Public Overridable Function ExecDate() As Date
        Return Date.Today
    End Function
    Public MustOverride Function ExecNumeric() As Double
    Public MustOverride Function ExecString() As String
    Public MustOverride Property AnzahlParameter() As Byte
    Public Enum FuncResultType
        NUMERIC = 1
        TEXT = 2
        DATUM = 3
    End Enum
End Class
