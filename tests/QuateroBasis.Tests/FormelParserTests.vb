' Evaluates formulas through one clsFormelParser per test instance, so variables set in one test
' never reach another. Wert converts the text result to a number; other checks compare the text
' that EvalFormel returns directly. The tests cover precedence and associativity, variables across
' lines, and text operators and functions. Function arguments are separated by semicolons because
' the comma is the decimal sign. They also cover angles in gradians, date functions under German
' culture, broken input yielding empty text, and the helpers that bracket negative numbers and
' split long formulas.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Basis
Imports Xunit

''' <summary>The formula parser (clsFormelParser) and its functions.</summary>
Public Class FormelParserTests

    Private ReadOnly p As New clsFormelParser

    Private Function Wert(Formel As String) As Double
        Return CDbl(p.EvalFormel(Formel))
    End Function

    <Fact>
    Public Sub ArithmeticFollowsPrecedenceBracketsAndSigns()
        Assert.Equal(14, Wert("2+3*4"))
        Assert.Equal(20, Wert("(2+3)*4"))
        ' 2^(3^2) = 2^9 = 512; evaluated left to right it would be 8^2 = 64.
        Assert.Equal(512, Wert("2^3^2"))   ' right-associative
        Assert.Equal(8, Wert("2**3"))
        Assert.Equal(2, Wert("10-4-4"))    ' left-associative
        Assert.Equal(2, Wert("-3+5"))
        Assert.Equal(-6, Wert("2*(-3)"))
        Assert.Equal(7, Wert("3,5*2"))     ' decimal comma
        ' The second minus is a sign: 5 - (-3) = 8.
        Assert.Equal(8, Wert("5--3"))
        Assert.Equal(1, Wert("2=2"))
        Assert.Equal(0, Wert("2=3"))
    End Sub

    <Fact>
    Public Sub VariablesAndAssignmentsCarryFromLineToLine()
        p.SetVariable("a", 2)
        ' The first line assigns b = 2*3 = 6, the empty line is passed over, and the last line's
        ' value, 6+1, comes back as text.
        Assert.Equal("7", p.EvalFormel({"b:=a*3", "", "b+1"}))
        p.SetVariable("A", 5)             ' names ignore case; the last value wins
        Assert.Equal(10, Wert("a*2"))
    End Sub

    <Fact>
    Public Sub TextValuesAndTextFunctions()
        Assert.Equal("ab", p.EvalFormel("'a'+'b'"))
        ' Subtracting text removes every occurrence, so both l characters leave Hallo.
        Assert.Equal("Hao", p.EvalFormel("'Hallo'-'l'"))
        Assert.Equal("it's", p.EvalFormel("'it''s'"))
        Assert.Equal("Ha", p.EvalFormel("Left('Hallo';2)"))
        Assert.Equal("lo", p.EvalFormel("Right('Hallo';2)"))
        Assert.Equal("all", p.EvalFormel("Mid('Hallo';2;3)"))
        ' The position is 1-based and the match ignores case.
        Assert.Equal("2", p.EvalFormel("InStr('Abc';'B')"))
        Assert.Equal("HaLLo", p.EvalFormel("Replace('Hallo';'l';'L')"))
        Assert.Equal("x y", p.EvalFormel("Trim('  x y ')"))
        Assert.Equal("ja", p.EvalFormel("IIF(2-1;'ja';'nein')"))
        Assert.Equal("nein", p.EvalFormel("IIF(1-1;'ja';'nein')"))
    End Sub

    <Fact>
    Public Sub AngleFunctionsWorkInGradians()
        ' A full circle is 400 gradians, so 100 is a right angle; results are compared to ten
        ' decimal places.
        Assert.Equal(1, Wert("sin(100)"), 10)
        Assert.Equal(-1, Wert("cos(200)"), 10)
        Assert.Equal(1, Wert("tan(50)"), 10)
        Assert.Equal(100, Wert("asin(1)"), 10)
        Assert.Equal(0, Wert("acos(1)"), 10)
        Assert.Equal(50, Wert("atan(1)"), 10)
        Assert.Equal(2, Wert("sin(100)*2"), 10)
    End Sub

    <Fact>
    Public Sub DateFunctions()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")   ' dates in text as the program writes them
        Assert.Equal(Date.Today, CDate(p.EvalFormel("Date()")))
        ' Adding a month to the 31st lands on the last day of the shorter month, and adding a year
        ' to a leap day lands on the 28th.
        Assert.Equal(#2/28/2021#, CDate(p.EvalFormel("DateAdd('m';1;'31.01.2021')")))
        Assert.Equal(#2/28/2021#, CDate(p.EvalFormel("DateAdd('yyyy';1;'29.02.2020')")))
        Assert.Equal(#1/15/2021#, CDate(p.EvalFormel("DateAdd('ww';2;'01.01.2021')")))
    End Sub

    <Fact>
    Public Sub BrokenFormulasGiveEmptyText()
        Assert.Equal("", p.EvalFormel("2+3)"))
        Assert.Equal("", p.EvalFormel("Left('x')"))
        Assert.Equal("", p.EvalFormel("   "))
    End Sub

    <Fact>
    Public Sub NegativeNumbersAreBracketedAndLongFormulasSplit()
        ' The operand after a double minus is put in brackets.
        Assert.Equal("2-(-3)", p.NegativeZahlenPrüfen("2--3"))
        Assert.Equal({"1+2="}, clsFormelParser.SplittFormel("1+2").ToArray())
        ' With a width of 8, the formula is cut into pieces of at most 8 characters, none ending
        ' with an opening bracket. Joined again, the pieces give the formula with the equals sign
        ' appended, as for short formulas.
        Dim zeilen = clsFormelParser.SplittFormel("123+456*(789-12)/3", 8)
        Assert.Equal("123+456*(789-12)/3=", String.Concat(zeilen))
        Assert.All(zeilen, Sub(z) Assert.True(z.Length <= 8, z))
        Assert.DoesNotContain(zeilen, Function(z) z.EndsWith("("))
    End Sub

End Class
