' Formula functions for text, dialogs, a database lookup and a conditional, each a thin wrapper
' over a Visual Basic runtime or Windows Forms call. Each constructor sets the name and the
' argument count, and Exec methods read the arguments from Parameters by position starting at 1.
' The arguments come out of the collection as Object and are converted implicitly to the types the
' wrapped calls expect. Text functions return a fixed 0 from ExecNumeric, so only their ExecString
' result carries the value.
Imports System.Windows.Forms

Public Class EvrovanInputBox
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        ' The first argument is the prompt and the second is the default reply; the title is left
        ' out, so the dialog uses its default caption. The reply text is converted to Double here,
        ' so a non-numeric reply or a cancel, which gives "", fails to convert.
        Return InputBox(Me.Parameters(1), , Me.Parameters(2))
    End Function
    Public Overrides Function ExecString() As String
        Return InputBox(Me.Parameters(1), , Me.Parameters(2))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 2
        Me.FuncName = "InputBox"
    End Sub
End Class

Public Class clsMsgBox
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte
    Public Overrides Function ExecNumeric() As Double
        ' With only an OK button the dialog returns DialogResult.OK, so the number handed back is
        ' 1.
        Dim Auswahl As Integer = MessageBox.Show(Me.Parameters(1), Me.Parameters(2), MessageBoxButtons.OK)
        Return Auswahl
    End Function
    Public Overrides Function ExecString() As String
        Return ""
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.NUMERIC
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "MsgBox"
    End Sub
End Class

Public Class DlookUp
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' The three arguments are passed on in order, and the lookup's result is the function's
        ' text result.
        Return Datenbank.SqlConnect.DLookUp(Me.Parameters(1), Me.Parameters(2), Me.Parameters(3))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "DLookup"
    End Sub
End Class

Public Class clsLeft
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    ''' <summary>
    ''' This is the fixed numeric form shared by the text functions; callers need ExecString for the
    ''' real value.
    ''' </summary>
    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Takes the first n characters, e.g. Left("Formel", 3) gives "For"; an n beyond the length
        ' returns the whole text, and a negative n throws.
        Return Left(Me.Parameters(1), Me.Parameters(2))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 2
        Me.FuncName = "Left"
    End Sub
End Class

Public Class clsRight
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Takes the last n characters, e.g. Right("Formel", 2) gives "el".
        Return Right(Me.Parameters(1), Me.Parameters(2))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 2
        Me.FuncName = "Right"
    End Sub
End Class

Public Class clsTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Removes leading and trailing spaces; LTrim and RTrim below strip only one side.
        Return Trim(Me.Parameters(1))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 1
        Me.FuncName = "Trim"
    End Sub
End Class

Public Class clsLTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        Return LTrim(Me.Parameters(1))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 1
        Me.FuncName = "LTrim"
    End Sub
End Class

Public Class clsRTrim
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        Return RTrim(Me.Parameters(1))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 1
        Me.FuncName = "RTrim"
    End Sub
End Class

Public Class clsMid
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' The start position is 1-based, e.g. Mid("Formel", 2, 3) gives "orm"; a start below 1
        ' throws.
        Return Mid(Me.Parameters(1), Me.Parameters(2), Me.Parameters(3))
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "Mid"
    End Sub
End Class

Public Class clsInstr
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String

        ' vbTextCompare makes the search ignore case, e.g. InStr("Formel", "MEL") gives 4, and a
        ' miss gives 0; the position is returned as text.
        Return InStr(Me.Parameters(1), Me.Parameters(2), vbTextCompare)
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 2
        Me.FuncName = "InStr"
    End Sub
End Class

Public Class clsReplace
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Starts at position 1 and replaces every match (count -1) with case-sensitive matching,
        ' e.g. "a-b-c" with "-" and "+" gives "a+b+c".
        Return Replace(Me.Parameters(1), Me.Parameters(2), Me.Parameters(3), 1, -1, CompareMethod.Binary)
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "Replace"
    End Sub
End Class

Public Class clsIIF
    Inherits clsFunction
    Public Overrides Property AnzahlParameter As Byte

    Public Overrides Function ExecNumeric() As Double
        Return 0
    End Function
    Public Overrides Function ExecString() As String
        ' Val reads only the leading number of the first argument, and "0" converts to 0 for the
        ' comparison: "2abc" gives 2 and selects the second argument, while "abc" gives 0 and
        ' selects the third.
        If Val(Me.Parameters(1)) <> "0" Then
            Return Me.Parameters(2)
        Else
            Return Me.Parameters(3)
        End If
    End Function
    Public Overrides ReadOnly Property ResultType As clsFunction.FuncResultType
        Get
            Return clsFunction.FuncResultType.TEXT
        End Get
    End Property
    Sub New()
        AnzahlParameter = 3
        Me.FuncName = "IIF"
    End Sub
End Class
