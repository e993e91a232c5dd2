' Static calendar helpers built on ISO-8601 week numbering, where week 1 is the Monday-to-Sunday
' week that contains 4 January. CalendarWeek computes the Monday of a given week; WeekCount and
' DateToWeek compare such Mondays of consecutive years, and WeekOfYear parses the "year/week" text
' that DateToWeek returns. The other functions derive week, month, quarter and year boundaries,
' list a month's Saturdays or Sundays and give German weekday names, without shared state.
Imports System.Globalization
Imports System.Collections.ObjectModel
''' <summary>
''' Umfangreiche Klasse mit Funktionen, um Kalenderwochenprobleme zu lösen.
''' </summary>
Public MustInherit Class EvrovanCalendar
    Inherits Calendar

    ''' <summary>
    ''' Subtracts the week-1 Mondays of this year and the next and divides by 7, giving 52 or 53;
    ''' for example, 371 days between them yields 53.
    ''' </summary>
    Public Shared Function WeekCount(ByVal Year As Integer) As Integer
        Return ((EvrovanCalendar.CalendarWeek(1, Year + 1) - EvrovanCalendar.CalendarWeek(1, Year)).Days \ 7)
    End Function

    Public Shared Function CalendarWeek(ByVal Week As Integer, ByVal Year As Integer) As Date
        ' 4 January always lies in week 1. Wochentag maps Monday to Sunday onto 1 to 7; if 4
        ' January is a Saturday, (6+6) Mod 7 + 1 = 6, so stepping back 5 days reaches Monday 30
        ' December of the previous year, and then (Week - 1) * 7 days are added.
        Dim Datum As New DateTime(Year, 1, 4)
        Dim Wochentag As Integer = (Datum.DayOfWeek + 6) Mod 7 + 1
        Return Datum.AddDays(1 - Wochentag).AddDays((Week - 1) * 7)
    End Function

    Public Shared Function DateToWeek(ByVal dDate As DateTime) As String
        Dim MinDate As Date = EvrovanCalendar.CalendarWeek(1, dDate.Year)
        Dim MaxDate As Date = EvrovanCalendar.CalendarWeek(1, dDate.Year + 1)
        ' Dates on or after next year's week-1 Monday belong to week 1 of the next year; for
        ' example, Tuesday 31 December when the following 4 January is a Saturday.
        If dDate >= MaxDate Then
            Return (dDate.Year + 1) & "/1"
        ElseIf dDate < MinDate Then
            ' Dates before this year's week-1 Monday take the previous year's last week, read from
            ' 28 December, which always lies in the last week of its year.
            Return (dDate.Year - 1) & "/" & DatePart(DateInterval.WeekOfYear, New Date(dDate.Year - 1, 12, 28), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
        Else
            ' Otherwise counts whole weeks since the week-1 Monday plus one; 10 days after it
            ' gives 10 \ 7 + 1 = 2.
            Return dDate.Year & "/" & ((dDate.Subtract(MinDate).Days \ 7) + 1)
        End If
    End Function

    Public Shared Function WeekOfYear(ByVal dDate As DateTime) As Integer
        ' Reuses DateToWeek, so a date late in December can yield 1 and one early in January 52 or
        ' 53; the year part is dropped.
        Dim S As String = DateToWeek(dDate)
        Return UtilInt.NZ(S.Split("/")(1), 1)
    End Function

    Public Shared Function getFirstDateofWeekByDate(ByVal dDate As Date) As Date
        Dim IWeekDay As Integer = dDate.DayOfWeek
        Dim FirstDate As Date
        ' DayOfWeek numbers Sunday as 0, so Sunday steps back six days to Monday, while a
        ' Wednesday (3) steps back two. The time of day is kept.
        If IWeekDay = 0 Then
            FirstDate = dDate.AddDays(-6)
        Else
            FirstDate = dDate.AddDays((IWeekDay - 1) * -1)
        End If
        Return FirstDate
    End Function

    Public Shared Function getLastDateofWeekByDate(ByVal dDate As Date) As Date
        Dim IWeekDay As Integer = dDate.DayOfWeek
        Dim LastDate As Date = dDate
        ' Sunday is already the end of the week; otherwise 7 minus the weekday is added, e.g.
        ' Wednesday plus 4.
        If IWeekDay <> 0 Then
            LastDate = dDate.AddDays(7 - IWeekDay)
        End If
        Return LastDate
    End Function

    Public Shared Function getFirstDateOfMonthByDate(ByVal dDate As Date) As Date
        Dim FirstDate As Date = New Date(dDate.Year, dDate.Month, 1)
        Return FirstDate
    End Function

    Public Shared Function getLastDateOfMonthByDate(ByVal dDate As Date) As Date
        ' Goes to the first of the month without time, adds a month and steps back a day, so
        ' AddMonths handles month length and leap years.
        Dim LastDate As Date = dDate.Date.AddDays(0 - (dDate.Day - 1))
        LastDate = LastDate.AddMonths(1)
        LastDate = LastDate.AddDays(-1)
        Return LastDate
    End Function

    Public Shared Function getFirstDateOfYearByDate(ByVal dDate As Date) As Date
        Dim FirstDate As Date = New Date(dDate.Year, 1, 1)
        Return FirstDate
    End Function

    Public Shared Function getLastDateOfYearByDate(ByVal dDate As Date) As Date
        Dim LastDate As Date = New Date(dDate.Year, 12, 31)
        Return LastDate
    End Function

    Public Shared Function getFirstDateOfQuartalByDate(ByVal dDate As Date, ByVal Quartal As Integer) As Date
        ' The result depends only on the year of dDate and on Quartal; a Quartal outside 1 to 4
        ' returns Nothing, the default Date value.
        Select Case Quartal
            Case 1
                Return getFirstDateOfMonthByDate(New Date(dDate.Year, 1, dDate.Day))
            Case 2
                Return getFirstDateOfMonthByDate(New Date(dDate.Year, 4, dDate.Day))
            Case 3
                Return getFirstDateOfMonthByDate(New Date(dDate.Year, 7, dDate.Day))
            Case 4
                Return getFirstDateOfMonthByDate(New Date(dDate.Year, 10, dDate.Day))
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function getLastDateOfQuartalByDate(ByVal dDate As Date, ByVal Quartal As Integer) As Date
        Select Case Quartal
            Case 1
                Return getLastDateOfMonthByDate(New Date(dDate.Year, 3, dDate.Day))
            Case 2
                Return getLastDateOfMonthByDate(New Date(dDate.Year, 6, dDate.Day))
            Case 3
                Return getLastDateOfMonthByDate(New Date(dDate.Year, 9, dDate.Day))
            Case 4
                Return getLastDateOfMonthByDate(New Date(dDate.Year, 12, dDate.Day))
            Case Else
                Return Nothing
        End Select
    End Function

    Public Shared Function getAllSaturdaysOfMonth(ByVal dDate As Date) As Collection(Of Date)
        Dim Ergebnis As New Collection(Of Date)()
        Dim d As Date = EvrovanCalendar.getFirstDateOfMonthByDate(dDate)
        Dim i As Integer = Date.DaysInMonth(dDate.Year, dDate.Month)

        ' Checks each day of the month starting from the first, so the collection holds four or
        ' five dates in ascending order.
        For j As Integer = 0 To i - 1
            If (d.DayOfWeek = DayOfWeek.Saturday) Then
                Ergebnis.Add(d)
            End If
            d = d.AddDays(1)
        Next

        Return Ergebnis
    End Function

    Public Shared Function getAllSundaysOfMonth(ByVal dDate As Date) As Collection(Of Date)
        Dim Ergebnis As New Collection(Of Date)()
        Dim d As Date = EvrovanCalendar.getFirstDateOfMonthByDate(dDate)
        Dim i As Integer = Date.DaysInMonth(dDate.Year, dDate.Month)

        For j As Integer = 0 To i - 1
            If (d.DayOfWeek = DayOfWeek.Sunday) Then
                Ergebnis.Add(d)
            End If
            d = d.AddDays(1)
        Next

        Return Ergebnis
    End Function

    Public Shared Function getDayString(ByVal Datum As Date) As String
        Return getDayString(Datum.DayOfWeek)
    End Function

    Public Shared Function getDayString(ByVal DayOfWeek As DayOfWeek) As String
        Select Case DayOfWeek
            Case DayOfWeek.Sunday
                Return "Sonntag"
            Case DayOfWeek.Monday
                Return "Montag"
            Case DayOfWeek.Tuesday
                Return "Dienstag"
            Case DayOfWeek.Wednesday
                Return "Mittwoch"
            Case DayOfWeek.Thursday
                Return "Donnerstag"
            Case DayOfWeek.Friday
                Return "Freitag"
            Case DayOfWeek.Saturday
                Return "Samstag"
            ' Reached only for values outside the DayOfWeek enum, which fall back to Montag.
            Case Else
                Return "Montag"
        End Select
    End Function

    Public Shared Function DayOfWeekDeutsch(ByVal Datum As Date) As Integer
        ' German-style index with Monday as 0 through Sunday as 6, unlike DayOfWeek, which puts
        ' Sunday at 0.
        If Datum.DayOfWeek = DayOfWeek.Sunday Then
            Return 6
        Else
            Return Datum.DayOfWeek - 1
        End If
    End Function

    Public Shared Function isSamstag(ByVal Datum As Date) As Boolean
        Return (Datum.DayOfWeek = DayOfWeek.Saturday)
    End Function
    Public Shared Function isSonntag(ByVal Datum As Date) As Boolean
        Return (Datum.DayOfWeek = DayOfWeek.Sunday)
    End Function

    Public Shared Function GetDatumsStringMonat(ByVal Datum As Date) As String
        ' Zero-pads months below 10, so March gives "03/" followed by the year.
        Return IIf(Datum.Date.Month < 10, "0" & Datum.Month, Datum.Month) & "/" & Datum.Year
    End Function
End Class
