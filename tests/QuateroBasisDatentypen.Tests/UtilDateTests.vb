' Tests UtilDate's conversions and calendar arithmetic under the German culture set by the base
' class. It covers SQL date literals and reading them back, and NZ and StringToDate falling back
' to defaults. It also covers ISO calendar weeks at the year boundary, Monday-based weeks,
' counting a month's days inside a range, and clamping a day number to the month's end. Finally it
' checks the named date ranges that GetEingrenzung returns. Tests that build ranges from
' Date.Today depend on the day they run.
Imports System.Globalization
Imports System.Threading
Imports Quatero.Basis.Datentypen
Imports Xunit

Public Class UtilDateTests
    Inherits DeutscheKultur

    <Fact>
    Public Sub DateToSQLFormat_GibtSprachunabhaengigesLiteralOhneHochkommas()
        Dim d As New DateTime(2010, 6, 5, 14, 7, 9, 123)
        ' The ISO form with T and no quotes reads the same whatever the server language is; the
        ' plain form drops the milliseconds.
        Assert.Equal("2010-06-05T14:07:09", UtilDate.DateToSQLFormat(d))
        Assert.Equal("2010-06-05T14:07:09.123", UtilDate.DateToSQLFormatWithMilliSeconds(d))
        ' Kein Datum: der Vorgabewert (wie KD_Anlage ihn übergibt), sonst MIN_VALUE.
        Assert.Equal("1899-12-31T00:00:00", UtilDate.DateToSQLFormat("kein Datum"))
        ' Gespeicherte Texte werden wieder gelesen (Vorgabewerte im Terminplaner).
        Assert.Equal(d, UtilDate.NZ(UtilDate.DateToSQLFormatWithMilliSeconds(d)))
    End Sub

    <Fact>
    Public Sub NZ_LeerOderUngueltigGibtVorgabe()
        Assert.Equal(UtilDate.MIN_VALUE, UtilDate.NZ(DBNull.Value))
        ' The 31st of February is no date, so the given default text is used.
        Assert.Equal(New DateTime(2000, 1, 1), UtilDate.NZ("31.02.2010", "01.01.2000"))
        Assert.Equal(New DateTime(2010, 3, 18), UtilDate.NZ("18.03.2010"))
    End Sub

    <Fact>
    Public Sub StringToDate_LiestDeutschenTextInJederKultur()
        ' Under en-US the dotted text is still read day first.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        Assert.Equal(New DateTime(2000, 1, 2), UtilDate.StringToDate("02.01.2000"))
        Dim d As DateTime
        ' The Try form reports failure with False, while the plain form returns MIN_VALUE.
        Assert.False(UtilDate.StringToDate("xx", d))
        Assert.Equal(UtilDate.MIN_VALUE, UtilDate.StringToDate("xx"))
    End Sub

    <Fact>
    Public Sub Kalenderwoche_NachISO_AmJahreswechsel()
        ' A Sunday early in January belongs to the last week of the year before, here 53. A Monday
        ' late in December already opens week 1 of the next year.
        Assert.Equal(53, UtilDate.GetCalendarweek(New DateTime(2021, 1, 3)))
        Assert.Equal(1, UtilDate.GetCalendarweek(New DateTime(2024, 12, 30)))
        Assert.Equal(1, UtilDate.GetCalendarweek(New DateTime(2021, 1, 4)))
        ' With 4 for Thursday, week 1 is the week holding the first Thursday, here the first of
        ' January.
        Assert.Equal(New DateTime(2004, 1, 1), UtilDate.KalenderTag(4, 1, 2004))
        Assert.Equal(New DateTime(2020, 12, 28), UtilDate.KalenderTag(1, 53, 2020))
    End Sub

    <Fact>
    Public Sub Woche_BeginntMontag_SonntagIstSieben()
        Dim sonntag As New DateTime(2024, 6, 9, 15, 0, 0)
        ' Sunday is day 7, so weeks run Monday to Sunday. The first day is the preceding Monday,
        ' and the Monday-to-Saturday week ends on the day before.
        Assert.Equal(7, UtilDate.GetDayOfWeekSondaySeven(sonntag))
        Assert.Equal(New DateTime(2024, 6, 3), UtilDate.GetFirstDateOfWeek(sonntag))
        Assert.Equal(New DateTime(2024, 6, 8), UtilDate.GetLastDateOfWeek(sonntag, UtilDateWochenTagtype.MontagBisSamstag))
        Assert.Equal(New DateTime(2024, 6, 8), UtilDate.GetDayInWeek(sonntag, DayOfWeek.Saturday))
    End Sub

    <Fact>
    Public Sub TageImMonat_ZaehltNurTageDesMonatsUndDerSkala()
        ' 27.05.2024 (Mo) bis 09.06.2024 (So): im Juni 1.-9., davon Mo-Fr nur 3.-7.
        Assert.Equal(5, UtilDate.GetDaysInMonthOfRange(6, New DateTime(2024, 5, 27), New DateTime(2024, 6, 9, 12, 0, 0), UtilDateWochenTagtype.MontagBisFreitrag))
        ' Counting every weekday gives all nine June days of the range.
        Assert.Equal(9, UtilDate.GetDaysInMonthOfRange(6, New DateTime(2024, 5, 27), New DateTime(2024, 6, 9), UtilDateWochenTagtype.MontagBisSonntrag))
    End Sub

    <Fact>
    Public Sub TagImMonat_BegrenztAufMonatsendeUndBehaeltUhrzeit()
        Dim d As New DateTime(2024, 2, 10, 8, 30, 0)
        ' Day 31 is cut to the 29th of the leap February and the time of day is kept; GetDayInYear
        ' does the same for April.
        Assert.Equal(New DateTime(2024, 2, 29, 8, 30, 0), UtilDate.GetDayInMonth(d, 31))
        Assert.Equal(New DateTime(2024, 4, 30, 8, 30, 0), UtilDate.GetDayInYear(d, 31, 4))
        ' The month end comes without the time.
        Assert.Equal(New DateTime(2024, 2, 29), UtilDate.GetMonatsende(d))
    End Sub

    <Fact>
    Public Sub Eingrenzung_GanzeTageUnbekannterTextIstNothing()
        Dim heute = Date.Today
        Dim r = UtilDate.GetEingrenzung("Letzter Monat")
        Dim ersterMonat As New DateTime(heute.Year, heute.Month, 1)
        ' Last month runs from its first day at midnight to one second before this month begins.
        Assert.Equal(ersterMonat.AddMonths(-1), r.Von)
        Assert.Equal(ersterMonat.AddSeconds(-1), r.Bis)
        ' An unknown text yields Nothing rather than a range.
        Assert.Null(UtilDate.GetEingrenzung("Irgendwann"))
        Dim q = UtilDate.GetEingrenzung(UtilDate.DatumEingrenzungAuswahl.Quartal1)
        Assert.Equal(New DateTime(heute.Year, 3, 31, 23, 59, 59), q.Bis)
    End Sub
End Class
