' Tests UtilString's text helpers under German culture. They cover null handling, counters that
' increment digits and letters with carry, and reading dates from short and special forms. They
' also cover completing time texts, replacing a decimal point, and filling placeholders from a
' DataTable row.
Imports Quatero.Basis.Datentypen
Imports Xunit

Public Class UtilStringTests
    Inherits DeutscheKultur

    <Fact>
    Public Sub NZ_UndIsStringLeer()
        Assert.Equal("", UtilString.NZ(DBNull.Value))
        Assert.Equal("x", UtilString.NZ("", "x"))
        Assert.True(UtilString.IsStringLeer("   "))
        ' A number, even zero, is not empty text.
        Assert.False(UtilString.IsStringLeer(0))
    End Sub

    <Fact>
    Public Sub IncDecString_ZaehlenMitUebertrag()
        ' Digits and letters carry separately: 9 rolls to 0 and bumps the letter, a digit run at
        ' the left end grows by one place, and Z rolls to A.
        Assert.Equal("B00", UtilString.IncString("A99"))
        Assert.Equal("100", UtilString.IncString("99"))
        Assert.Equal("BA", UtilString.IncString("AZ"))
        Assert.Equal("A99", UtilString.DecString("B00"))
        ' The number after the mask's fixed prefix counts up and keeps its four places.
        Assert.Equal("RE-0100", UtilString.Mask_AlphaIncString("RE-0099", "RE-0000"))
    End Sub

    <Fact>
    Public Sub FormatAsDate_Kurzformen()
        Dim vorgabe As New DateTime(2000, 1, 1)
        Assert.Equal(New DateTime(2003, 3, 18), UtilString.FormatAsDate("18.03.2003", vorgabe))
        ' Six digits are read as day, month and two-digit year.
        Assert.Equal(New DateTime(2003, 2, 1), UtilString.FormatAsDate("010203", vorgabe))
        ' Zweistellige Jahre: bis 30 im 21., darüber im 20. Jahrhundert.
        Assert.Equal(2030, UtilString.FormatAsDate("1.2.30", vorgabe).Year)
        Assert.Equal(1931, UtilString.FormatAsDate("1.2.31", vorgabe).Year)
        ' With the time flag, three digits are read as hour and minutes.
        Assert.Equal(New TimeSpan(9, 30, 0), UtilString.FormatAsDate("930", vorgabe, False, True).TimeOfDay)
    End Sub

    <Fact>
    Public Sub FormatAsDate_KalenderwocheUndQuartal()
        ' "KW1 DO 04": Donnerstag der ersten Kalenderwoche 2004.
        Assert.Equal(New DateTime(2004, 1, 1), UtilString.FormatAsDate("KW1 DO 04", Date.Today).Date)
        ' AQ gives the first day of the quarter in the default's year, and EQ gives its last day.
        Assert.Equal(New DateTime(Date.Today.Year, 4, 1), UtilString.FormatAsDate("AQ2", Date.Today))
        Assert.Equal(New DateTime(Date.Today.Year, 9, 30), UtilString.FormatAsDate("EQ3", Date.Today))
    End Sub

    <Fact>
    Public Sub GetTime_ErgaenztUhrzeiten()
        Assert.Equal("09:30", UtilString.GetTime("9:30"))
        ' A single minute digit is taken as tens, and a one-digit hour gets a leading zero. An
        ' hour of 25 is invalid and yields the given default.
        Assert.Equal("12:30", UtilString.GetTime("12:3"))
        Assert.Equal("--", UtilString.GetTime("25", "--"))
    End Sub

    <Fact>
    Public Sub PunktErsetzen_NurReinePunktnotation()
        Assert.Equal("1,5", UtilString.PunktErsetzen("1.5"))
        ' A point that comes together with a comma stays as it is.
        Assert.Equal("1,000.50", UtilString.PunktErsetzen("1,000.50"))
    End Sub

    <Fact>
    Public Sub Platzhalter_FuelltSpaltenUndFormatiertDatum()
        Dim dt As New DataTable
        dt.Columns.Add("k.Name", GetType(String))
        dt.Columns.Add("Datum", GetType(DateTime))
        dt.Rows.Add("Meier", New DateTime(2010, 6, 5))
        ' The column k.Name fills [Name], the date is written as day, month and two-digit year,
        ' and a placeholder without a column stays in the text.
        Assert.Equal("Meier am 05.06.10 [Rest]", New Platzhalter(dt).PlatzhalterErsetzen("[Name] am [Datum] [Rest]"))
    End Sub
End Class
