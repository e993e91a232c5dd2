''' <summary>
''' Date functions that report a DATUM result. One returns today's date with no arguments, as a
''' date, an OLE Automation serial number or text. The other maps an interval code to a DateInterval
''' and shifts a date by a number of those intervals, with ExecString passing the shifted date on as
''' text.
''' </summary>
Public Class clsDate
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        ' Today has no time part, so the serial number is a whole number of days.
        Return Date.Today.ToOADate
    End Function
    Public Overrides Function ExecDate() As Date
        Return Date.Today
    End Function
    Public Overrides Function ExecString() As String
        ' The date becomes text through the implicit conversion, which follows the current
        ' culture.
        Return Date.Today
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.DATUM
        End Get
    End Property
    Sub New()
        AnzahlParameter = 0
        Me.FuncName = "Date"
    End Sub

End Class

Public Class clsDateAdd
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecDate() As Date
        Dim DatInt As DateInterval
        ' The first argument is a DateAdd interval code; "y" maps to DayOfYear, which moves the
        ' date by days just as "d" does.
        Select Case Me.Parameters(1)
            Case "yyyy"
                DatInt = DateInterval.Year
            Case "q"
                DatInt = DateInterval.Quarter
            Case "m"
                DatInt = DateInterval.Month
            Case "y"
                DatInt = DateInterval.DayOfYear
            Case "d"
                DatInt = DateInterval.Day
            Case "w"
                DatInt = DateInterval.Weekday
            Case "ww"
                DatInt = DateInterval.WeekOfYear
            Case "h"
                DatInt = DateInterval.Hour
            Case "n"
                DatInt = DateInterval.Minute
            Case "s"
                DatInt = DateInterval.Second
            Case Else
        End Select

        ' The second argument is the number of intervals and the third is the start date; adding
        ' one month to a 31st lands on the last day of a shorter month.
        Return DateAdd(DatInt, Me.Parameters(2), Me.Parameters(3))
    End Function
    Public Overrides Function ExecString() As String
        Return ExecDate()
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.DATUM
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "DateAdd"
    End Sub
End Class
