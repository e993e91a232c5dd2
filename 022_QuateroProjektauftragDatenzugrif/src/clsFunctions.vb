' Provides the base every formula function builds on, plus concrete functions: trigonometry in
' grads, input and message dialogs, a database lookup, VB string helpers, today's date and
' DateAdd. Each function object carries a name, a parameter count and a result type. The caller
' fills Parameters, a 1-based Collection, and then calls ExecNumeric, ExecString or ExecDate. Many
' classes do real work only in the Exec method that matches their ResultType and return 0 or an
' empty string from the others. Option Compare Text makes string comparisons in this file
' case-insensitive, including the interval codes matched in DateAdd.
Option Compare Text
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms

Partial Public MustInherit Class clsFunction
    ''' <summary>
    ''' Back-reference to a clsFormelParser, held only for the caller; nothing in this file reads or
    ''' sets it, so it stays Nothing unless someone assigns it.
    ''' </summary>
    Private _ParentParser As clsFormelParser
    Public Property ParentParser() As clsFormelParser
        Get
            Return Me._ParentParser
        End Get
        Set(ByVal value As clsFormelParser)
            Me._ParentParser = value
        End Set
    End Property

    ''' <summary>
    ''' Falls back to FuncName, so a subclass that does not override this shows exactly the text
    ''' FuncName holds.
    ''' </summary>
    Public Overridable Function DisplayName() As String
        Return Me.FuncName
    End Function

    ''' <summary>
    ''' Runs before each subclass constructor body, so the empty name and False set here are
    ''' defaults that the subclasses then overwrite with their own FuncName and AnzahlParameter.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        Me.FuncName = ""
        Me.OptionaleParameter = False
    End Sub
    Private _FuncName As String
    Public Overridable Property FuncName() As String
        Get
            Return Me._FuncName
        End Get
        Set(ByVal value As String)
            Me._FuncName = value
        End Set
    End Property

    Private _OptionaleParameter As Boolean
    Public Overridable Property OptionaleParameter() As Boolean
        Get
            Return Me._OptionaleParameter
        End Get
        Set(ByVal value As Boolean)
            Me._OptionaleParameter = value
        End Set
    End Property

    ''' <summary>
    ''' A Microsoft.VisualBasic Collection read 1-based as Parameters(1), Parameters(2) and so on;
    ''' no constructor creates it, so it must be assigned before any Exec method runs, otherwise
    ''' indexing it throws NullReferenceException; an index past Count also throws.
    ''' </summary>
    Private _Parameters As Collection
    Public Overridable Property Parameters() As Collection
        Get
            Return Me._Parameters
        End Get
        Set(ByVal value As Collection)
            Me._Parameters = value
        End Set
    End Property


    ''' <summary>
    ''' Default for functions without a date result: returns the current date with a midnight time
    ''' and ignores Parameters.
    ''' </summary>
    Public Overridable Function ExecDate() As Date
        Return Date.Today
    End Function
    Public MustOverride Function ExecNumeric() As Double
    Public MustOverride Function ExecString() As String
End Class

'Sinus
Public Class WinkelFunktionenNeugrad
    Inherits clsFunction

    ''' <summary>
    ''' Shared base of the six grad functions: it fixes the argument count at one and reports
    ''' NUMERIC; its own Exec methods are placeholders that every subclass here replaces, and each
    ''' subclass inherits the count through MyBase.New.
    ''' </summary>
    Public Sub New()
        Me.AnzahlParameter = 1
    End Sub
    Public Overrides Property AnzahlParameter() As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function

    Public Overrides Function ExecString() As String
        Return ""
    End Function

    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.NUMERIC
        End Get
    End Property
End Class

Public Class SinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Converts grads to radians at 400 grads per full circle before calling Math.Sin, e.g. 100
        ' becomes 100/400*2π = π/2, giving 1; the Object parameter is converted late-bound, so a
        ' non-numeric value throws.
        Return Math.Sin(Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Public Overrides Function ExecString() As String
        ' Same computation; the Double is converted implicitly to String on return, using the
        ' current culture's decimal separator.
        Return Math.Sin(Parameters(1) / 400 * 2 * Math.PI)
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "sin"
    End Sub
End Class

'Cosinus
Public Class CosinusNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Example: 200 grads becomes π, so the result is -1.
        Return Math.Cos(Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Cos(Parameters(1) / 400 * 2 * Math.PI)
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "cos"
    End Sub
End Class

'Tangens
Public Class TangensNeugrad
    Inherits WinkelFunktionenNeugrad

    Public Overrides Function ExecNumeric() As Double
        ' Example: 50 grads becomes π/4, giving about 1; close to 100 grads the cosine is nearly
        ' zero, so the result grows very large instead of becoming infinite.
        Return Math.Tan(Parameters(1) / 400 * 2 * Math.PI)
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Tan(Parameters(1) / 400 * 2 * Math.PI)
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "tan"
    End Sub
End Class

'Arcus Sinus
Public Class ASinusNeugrad
    Inherits WinkelFunktionenNeugrad
    Public Overrides Function ExecNumeric() As Double
        ' Reverse direction: the radians returned by Math.Asin are scaled back to grads, e.g.
        ' Asin(1) = π/2 becomes 100; results lie between -100 and 100, and inputs outside -1..1
        ' give NaN.
        Return Math.Asin(Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Asin(Parameters(1)) / (2 * Math.PI) * 400
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "asin"
    End Sub
End Class

'Arcus Cosinus
Public Class ACosinusNeugrad
    Inherits WinkelFunktionenNeugrad
    Public Overrides Function ExecNumeric() As Double
        ' Results lie between 0 and 200 grads, e.g. Acos(0) = π/2 becomes 100; inputs outside
        ' -1..1 give NaN.
        Return Math.Acos(Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Acos(Parameters(1)) / (2 * Math.PI) * 400
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "acos"
    End Sub
End Class

'Arcus Tangens
Public Class ATangensNeugrad
    Inherits WinkelFunktionenNeugrad
    Public Overrides Function ExecNumeric() As Double
        ' Accepts any number; the result lies strictly between -100 and 100 grads, e.g. Atan(1) =
        ' π/4 becomes 50.
        Return Math.Atan(Parameters(1)) / (2 * Math.PI) * 400
    End Function
    Public Overrides Function ExecString() As String
        Return Math.Atan(Parameters(1)) / (2 * Math.PI) * 400
    End Function

    Public Sub New()
        MyBase.New()
        Me.FuncName = "atan"
    End Sub
End Class

'InputBox
Public Class EvrovanInputBox
    Inherits clsFunction

    Public Overrides Property AnzahlParameter() As Byte

    Public Overrides Function ExecNumeric() As Double
        ' Shows a modal prompt with Parameters(1) as the text, an empty title and Parameters(2) as
        ' the preset answer; the typed text is converted to Double, so an empty answer (which is
        ' also what Cancel returns) or non-numeric text throws InvalidCastException.
        Return InputBox(Parameters(1), "", Parameters(2))
    End Function
    Public Overrides Function ExecString() As String
        Return InputBox(Parameters(1), "", Parameters(2))
    End Function


    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 2
        Me.FuncName = "InputBox"
    End Sub
End Class

'MsgBox
Public Class clsMsgBox
    Inherits clsFunction

    Public Overrides Property AnzahlParameter() As Byte

    Public Overrides Function ExecNumeric() As Double
        ' MessageBox.Show returns a DialogResult, handed back here as its numeric value; clicking
        ' OK gives DialogResult.OK, which is 1.
        Return MessageBox.Show(CStr(Parameters(1)), CStr(Parameters(2)), MessageBoxButtons.OK)
    End Function
    Public Overrides Function ExecString() As String
        Return ""
    End Function


    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.NUMERIC
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "MsgBox"
    End Sub
End Class

'DLookUp
'Funktion ermittelt den Inhalt eines Feldes
'Parameter: Tabelle/Query, Name des Feldes, Suchfilter
Public Class DlookUp
    Inherits clsFunction

    Public Overrides Property AnzahlParameter() As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Passes table or query, field and filter to SqlConnect.DLookUp in that order; only this
        ' text path reaches the database, while the numeric path returns 0.
        Return SqlConnect.DLookUp(Parameters(1), Parameters(2), Parameters(3))
    End Function

    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "DLookup"
    End Sub
End Class

'VBasic
Public Class clsLeft
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' CInt rounds the count with banker's rounding (2.5 becomes 2). A count above the length
        ' returns the whole string and a negative count throws ArgumentException. Example:
        ' ("Projekt", 3) gives "Pro".
        Return Left(CStr(Me.Parameters.Item(1)), CInt(Me.Parameters.Item(2)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 2
        Me.FuncName = "Left"
    End Sub
End Class

'VBasic
Public Class clsRight
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Same count rules as Left, taken from the end: ("Projekt", 3) gives "ekt".
        Return Right(CStr(Me.Parameters.Item(1)), CInt(Me.Parameters.Item(2)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 2
        Me.FuncName = "Right"
    End Sub
End Class

'VBasic
Public Class clsTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Removes spaces at both ends; LTrim and RTrim below remove them from one end only.
        Return Trim(CStr(Parameters.Item(1)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 1
        Me.FuncName = "Trim"
    End Sub
End Class

'VBasic
Public Class clsLTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        Return LTrim(CStr(Parameters.Item(1)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 1
        Me.FuncName = "LTrim"
    End Sub
End Class

'VBasic
Public Class clsRTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        Return RTrim(CStr(Parameters.Item(1)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 1
        Me.FuncName = "RTrim"
    End Sub
End Class

'VBasic
Public Class clsMid
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' The start position is 1-based, so ("Projekt", 2, 3) gives "roj"; a start below 1 or a
        ' negative length throws, and a start past the end gives an empty string.
        Return Mid(CStr(Me.Parameters.Item(1)), CInt(Me.Parameters.Item(2)), CInt(Me.Parameters.Item(3)))
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "Mid"
    End Sub
End Class

'VBasic
Public Class clsInstr
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Returns the 1-based position of the first match, ignoring case, or 0 if there is none,
        ' e.g. ("Auftrag", "TRAG") gives 4; the Integer is returned as text, matching ResultType
        ' TEXT.
        Return InStr(CStr(Me.Parameters.Item(1)), CStr(Me.Parameters.Item(2)), CompareMethod.Text)
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 2
        Me.FuncName = "InStr"
    End Sub
End Class

'VBasic
Public Class clsReplace
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Start 1 and count -1 replace every occurrence in the whole string, ignoring case, e.g.
        ' ("aXbx", "x", "-") gives "a-b-".
        Return Replace(CStr(Me.Parameters.Item(1)), CStr(Me.Parameters.Item(2)), CStr(Me.Parameters.Item(3)), 1, -1, CompareMethod.Text)
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.TEXT
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "Replace"
    End Sub
End Class

'Date
Public Class clsDate
    Inherits clsFunction
    Public Overrides Property AnzahlParameter() As Byte
    Public Overrides Function ExecNumeric() As Double
        ' OLE Automation serial number of today; the fractional part is zero because Today carries
        ' a midnight time.
        Return Date.Today.ToOADate
    End Function
    Public Overrides Function ExecString() As String
        ' Implicit Date-to-String conversion; because the time is midnight, only the date appears,
        ' in the current culture's short format.
        Return Date.Today
    End Function
    Public Overrides Function ExecDate() As Date
        Return Date.Today
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.DATUM
        End Get
    End Property

    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 0
        Me.FuncName = "Date"
    End Sub
End Class

'DateAdd
Public Class clsDateAdd
    Inherits clsFunction

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecDate() As Date
        ' A DateInterval local starts at zero, which is DateInterval.Year, so any code not matched
        ' below makes years the unit.
        Dim interval As DateInterval ' wird im Select Case festgelegt
        ' Option Compare Text makes this match ignore case, so "YYYY" selects Year and "M" selects
        ' Month just like "m".
        Select Case Parameters(1)
            Case "yyyy"
                interval = DateInterval.Year
            Case "q"
                interval = DateInterval.Quarter
            Case "m"
                interval = DateInterval.Month
            ' In VB's DateAdd, DayOfYear and Weekday both add whole days, so "y" and "w" act like
            ' "d".
            Case "y"
                interval = DateInterval.DayOfYear
            Case "d"
                interval = DateInterval.Day
            Case "w"
                interval = DateInterval.Weekday
            Case "ww"
                interval = DateInterval.WeekOfYear
            Case "h"
                interval = DateInterval.Hour
            Case "n"
                interval = DateInterval.Minute
            Case "s"
                interval = DateInterval.Second
        End Select
        ' The count goes through CDbl and the start date through CDate; for example "ww" with 2
        ' moves the date 14 days ahead, and "m" clamps the day to the end of a shorter month. A
        ' third parameter that is not a date throws InvalidCastException.
        Return DateAdd(interval, CDbl(Parameters(2)), CDate(Parameters(3)))
    End Function
    Public Overrides Function ExecString() As String
        ' Reuses ExecDate, so the text result is the same date converted implicitly to a
        ' culture-formatted string.
        Return ExecDate()
    End Function
    Public Overrides ReadOnly Property ResultType() As FuncResultType
        Get
            Return FuncResultType.DATUM
        End Get
    End Property
    Public Overrides Property AnzahlParameter() As Byte
    Public Sub New()
        MyBase.New()
        Me.AnzahlParameter = 3
        Me.FuncName = "DateAdd"
    End Sub
End Class
