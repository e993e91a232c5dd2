Imports System.Collections.ObjectModel

' Moved from 002 (Quatero.Zeiterfassung), which uses 039; the name stays.
Namespace Global.Quatero.Zeiterfassung

''' <summary>
''' Shared date helpers. A week runs Monday to Sunday, and week 1 is the week that contains
''' January 4. Every member is Shared, so callers use the class name.
''' </summary>
Public MustInherit Class EvrovanCalendar
	Inherits System.Globalization.Calendar

	' ##############################################################################
	' Name        : WeekCount 
	' Beschreibung: Gibt die Anzahl der Wochen des übergebenen Jahres zurück
	'			  normalerweise 52/53 
	' Parameter   : Year		Anzahl der Wochen 
	' Rückgabe    : Integer
	' erstellt am : 11.11.2008
	' ##############################################################################
	Public Shared Function WeekCount(ByVal Year As Integer) As Integer
		' Counts the weeks from the week-1 Monday of Year to the week-1 Monday of Year + 1, so
		' the result is 52 or 53. A gap of 364 days gives 52 and 371 days gives 53.
		Dim DatumVon As Date
		Dim DatumBis As Date
		DatumVon = CalendarWeek(1, Year)   'Datum 1. Woche in Year
		DatumBis = CalendarWeek(1, Year + 1) 'Datum 1. Woche in (Year +1)
		'Abstand in Tagen berechnen 
		Return DatumBis.Subtract(DatumVon).Days \ 7
	End Function

	' ##############################################################################
	' Name        : CalendarWeek 
	' Beschreibung: Gibt ein Datum zurück das in der mit der Wochennummer übergebenen 
	'			  Woche liegt
	' Parameter   : Week		Kalenderwoche
	'			  Year		Jahr
	' Rückgabe    : Datum
	' erstellt am : 11.11.2008
	' ##############################################################################
	Public Shared Function CalendarWeek(ByVal Week As Integer, ByVal Year As Integer) As Date
		Dim Datum As Date
		Dim iTagNr As Integer
		' January 4 always falls in week 1, so week 1 starts on the Monday on or before it.
		' That Monday may be in late December of the previous year.
		Datum = New Date(Year, 1, 4)
		'Verschiebung in Tagen vom letzten Montag
		iTagNr = ((CInt(Datum.DayOfWeek) + 6) Mod 7) + 1
		' iTagNr runs from 1 for Monday to 7 for Sunday. A Sunday gives (0 + 6) Mod 7 + 1 = 7,
		' and AddDays(-6) then reaches the Monday.
		Datum = Datum.AddDays(1 - iTagNr)
		' Week is not range-checked, so 0 or a value above the year's week count returns a
		' Monday outside that year.
		Datum = Datum.AddDays((Week - 1) * 7)
		Return Datum
	End Function

	' ##############################################################################
	' Name        : DateToWeek 
	' Beschreibung: Ermittelt den "Wochen-String" des übergebenen Datums 
	' Parameter   : dDate		Datum
	' Rückgabe    : String "JJJJ/WW"
	' erstellt am : 10.11.2008
	' ##############################################################################
	Public Shared Function DateToWeek(ByVal dDate As Date) As String
		' The year in the result is the week-based year, and the week number is not
		' zero-padded, so week 5 ends in "/5".
		Dim DatumEJ As Date
		Dim DatumNJ As Date

		'Datum erste Woche des akt. Jahres
		DatumEJ = CalendarWeek(1, dDate.Year)
		'Datum erste Woche des nachfolgenden Jahres 
		DatumNJ = CalendarWeek(1, dDate.Year + 1)
		' Late-December days on or after the next year's week-1 Monday belong to week 1 of the
		' next year.
		If dDate >= DatumNJ Then
			Return (dDate.Year + 1) & "/1"
		ElseIf dDate < DatumEJ Then
			' Early-January days before this year's week-1 Monday belong to the previous
			' year's last week. December 28 always lies in that last week. The subtraction
			' binds tighter than &, so the year is computed first.
			Return dDate.Year - 1 & "/" & DatePart(DateInterval.WeekOfYear, New Date(dDate.Year - 1, 12, 28), FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
		Else
			' A date 10 days after the week-1 Monday gives 10 \ 7 + 1 = 2. Here \ binds before
			' +, & comes last, and .Days drops the time of day.
			Return dDate.Year & "/" & dDate.Subtract(DatumEJ).Days \ 7 + 1
		End If
	End Function

	' ##############################################################################
	' Name        : WeekOfYear 
	' Beschreibung: Gibt die Kalenderwoche des übergebenen Datums zurück
	' Parameter   : dDate		Datum
	' Rückgabe    : Integer
	' erstellt am : 10.11.2008
	' ##############################################################################
	Public Shared Function WeekOfYear(ByVal dDate As Date) As Integer
		' Only the week part of DateToWeek is returned, so a late-December date can yield 1
		' and an early-January date can yield 52 or 53.
		Dim Woche As String
		Dim aWoche() As String
		Woche = DateToWeek(dDate)
		aWoche = Woche.Split("/"c)
		Return Quatero.Basis.Datentypen.UtilInt.NZ(aWoche(1), 1)
	End Function

       ''' <summary>
       ''' Returns the Monday of dDate's week and keeps its time of day. Sunday counts as the last
       ''' day of the week, so it steps back 6 days.
       ''' </summary>
       Public Shared Function getFirstDateofWeekByDate(dDate As Date) As Date
           Dim dasDate As Date
           Dim Tag As Integer
           Dim firstWeekDay As Integer
           '0 = Sonntag
           Tag = dDate.DayOfWeek
           If Tag = 0 Then
               dasDate = dDate.AddDays(-6)
           Else
               ' Wednesday (3) gives (3 - 1) * -1 = -2 days.
               firstWeekDay = (Tag - 1) * -1
               dasDate = dDate.AddDays(firstWeekDay)
           End If
           getFirstDateofWeekByDate = dasDate

       End Function

	''' <summary>
	''' Returns the Sunday of dDate's week and keeps its time of day. A Sunday is returned
	''' unchanged.
	''' </summary>
	Public Shared Function getLastDateofWeekByDate(dDate As Date) As Date
           Dim dasDate As Date
           Dim Tag As Integer
		Dim firstWeekDay As Integer

           '0 = Sonntag
           dasDate = dDate
           Tag = dDate.DayOfWeek
           If Tag <> 0 Then
			' Moves 7 - Tag days ahead, so Wednesday (3) gives 6 - 2 = 4.
			firstWeekDay = 6 - (Tag - 1)
			dasDate = dDate.AddDays(firstWeekDay)
           End If
           getLastDateofWeekByDate = dasDate

       End Function
	' ##############################################################################
	' Name        : getFirstDateOfMonthByDate 
	' Beschreibung: liefert den ersten Tag im übergebenen Monat
	' Parameter   : dDate		Datum 
	' Rückgabe    : Date
	' erstellt am : 19.04.2011
	' ##############################################################################
	Public Shared Function getFirstDateOfMonthByDate(dDate As Date) As Date
		Dim erstesDatum As Date
		' The time of day is dropped because only the year and month are kept.
		erstesDatum = New Date(dDate.Year, dDate.Month, 1)
           getFirstDateOfMonthByDate = erstesDatum
           Return erstesDatum
       End Function

	' ##############################################################################
	' Name        : getLastDateOfMonthByDate 
	' Beschreibung: liefert den letzten Tag im übergebenen Monat
	' Parameter   : dDate		Datum 
	' Rückgabe    : Date
	' erstellt am : 05.12.2011
	' ##############################################################################
	Public Shared Function getLastDateOfMonthByDate(dDate As Date) As Date
           ' .Date drops the time. Stepping back to day 1 before AddMonths avoids month-end
           ' clamping. December rolls into January and back to the 31st. AddMonths throws for
           ' December of year 9999.
           Dim letzesDatum As Date = dDate.Date
           letzesDatum = letzesDatum.AddDays(0 - (dDate.Day - 1))  'erster Tag im akt. Monat
           letzesDatum = letzesDatum.AddMonths(1) 'erster Tag im Folgemonat
           letzesDatum = letzesDatum.AddDays(-1) 'letzer Tag im akt. Monat
           getLastDateOfMonthByDate = letzesDatum
           Return letzesDatum
       End Function

	' ##############################################################################
	' Name        : getFirstDateOfYearByDate 
	' Beschreibung: liefert den ersten Tag im übergebenen Jahr
	' Parameter   : dDate		Datum 
       ' Rückgabe    : Date
	' erstellt am : 19.04.2011
	' ##############################################################################
	Public Shared Function getFirstDateOfYearByDate(dDate As Date) As Date
		Dim erstesDatum As Date
		erstesDatum = New Date(dDate.Year, 1, 1)
           getFirstDateOfYearByDate = erstesDatum
           Return erstesDatum
       End Function

	' ##############################################################################
	' Name        : getLastDateOfYearByDate 
	' Beschreibung: liefert den letzten Tag im übergebenen Jahr
	' Parameter   : dDate		Datum 
	' Rückgabe    : Date
	' erstellt am : 19.04.2011
	' ##############################################################################
	Public Shared Function getLastDateOfYearByDate(dDate As Date) As Date
		Dim letzesDatum As Date
		letzesDatum = New Date(dDate.Year, 12, 31)
		getLastDateOfYearByDate = letzesDatum
           Return letzesDatum
       End Function

	' ##############################################################################
	' Name        : getAllSaturdaysOfMonth
	' Beschreibung: gibt alle Samstage eines Monats zurück
	' Parameter   : datum
	' Rückgabe    : Date
	' erstellt am : 23.10.2010
	' ##############################################################################
	Public Shared Function getAllSaturdaysOfMonth(dDate As Date) As Collection(Of Date)
		' Walks every day of the month from the 1st and keeps the Saturdays. The result always
		' holds 4 or 5 dates at midnight, in ascending order.
		Dim i As Integer
		Dim Satursday As Date
           Dim aSamstage As New Collection(Of Date)

           'erstes Datum des Monats ermitteln (Tag = 1)
           Satursday = getFirstDateOfMonthByDate(dDate)
		'Anzahl der Tage in dZielMonat bestimmen
		'DaysInMonth(Jahr, Monat)
		For i = 0 To System.DateTime.DaysInMonth(dDate.Year, dDate.Month) - 1
			If Satursday.DayOfWeek = DayOfWeek.Saturday Then
				aSamstage.Add(Satursday)
			End If
               'Tag um 1 erhöhen
               Satursday = Satursday.AddDays(1)
		Next

		Return aSamstage

       End Function

	''' <summary>
	''' Uses the same walk as getAllSaturdaysOfMonth but keeps the Sundays.
	''' </summary>
	Public Shared Function getAllSundaysOfMonth(ByVal dDate As Date) As Collection(Of Date)
		Dim i As Integer
		Dim sunday As Date
           Dim aSonntage As New Collection(Of Date)


           'erstes Datum des Monats ermitteln (Tag = 1)
           sunday = getFirstDateOfMonthByDate(dDate)
		'Anzahl der Tage in dZielMonat bestimmen
		'DaysInMonth(Jahr, Monat)
		For i = 0 To System.DateTime.DaysInMonth(dDate.Year, dDate.Month) - 1
			If sunday.DayOfWeek = DayOfWeek.Sunday Then
				aSonntage.Add(sunday)
			End If
               'Tag um 1 erhöhen
               sunday = sunday.AddDays(1)
		Next

		Return aSonntage

	End Function

	Public Shared Function getDayString(Datum As Date) As String
		Return getDayString(Datum.DayOfWeek)
	End Function

	''' <summary>
	''' Returns the German weekday name. Any value outside 0 to 6 falls through to "Montag".
	''' </summary>
	Public Shared Function getDayString(DayOfWeek As DayOfWeek) As String
		Select Case DayOfWeek
			Case System.DayOfWeek.Sunday
				' 24.02.2012
				Return "Sonntag"
			Case System.DayOfWeek.Monday
				' 24.02.2012
				Return "Montag"
			Case System.DayOfWeek.Tuesday
				' 24.02.2012
				Return "Dienstag"
			Case System.DayOfWeek.Wednesday
				' 24.02.2012
				Return "Mittwoch"
			Case System.DayOfWeek.Thursday
				' 24.02.2012
				Return "Donnerstag"
			Case System.DayOfWeek.Friday
				' 24.02.2012
				Return "Freitag"
			Case System.DayOfWeek.Saturday
				' 24.02.2012
				Return "Samstag"
			Case Else
				' 24.02.2012
				Return "Montag"
		End Select

	End Function

	' Name        : DayOfWeekDeutsch
	' Beschreibung: liefert den DayOfWeek-aeqivalent deutschen Weg zurück
	' Parameter   : Date
	' Rückgabe    : integer
	' erstellt am : 01.11.2021
	' ##############################################################################
	Public Shared Function DayOfWeekDeutsch(Datum As Date) As Integer
		' Maps Monday to 0 through Sunday to 6, whereas DayOfWeek has Sunday as 0.
		If (Datum.DayOfWeek = DayOfWeek.Sunday) Then
			Return 6
		End If
		Return Datum.DayOfWeek - 1
	End Function

	' Name        : IsFeiertag
	' Beschreibung: liefert rc=True/False zurück (on/off) ohne Begriff
	' Parameter   : Datum         Auszuwertenen Datum
	' Rückgabe    : TRUE (gesetzlicher Feiertag) - FALSE (kein gesetzlicher Feiertag)
	' erstellt am : 27.06.2012
	'
	Public Shared Function IsFeiertag(ByVal Datum As Date) As Boolean
		' Builds a new Feiertag for the date on every call, so nothing is kept between calls.
		Dim objFeiertag As Quatero.Zeiterfassung.Feiertag
		Dim RC As Boolean
		objFeiertag = New Quatero.Zeiterfassung.Feiertag(Datum)
		RC = objFeiertag.isGesetzlichFeiertag(Datum)
		Return RC
	End Function

	' Name        : IsFreierTag
	' Beschreibung: liefert rc=True/False zurück (on/off) ohne Begriff
	' Parameter   : Datum         Auszuwertenen Datum
	' Rückgabe    : TRUE (freier Tag) - FALSE (kein freier Tag)
	' erstellt am : 20.09.2014
	'
	Public Shared Function IsFreierTag(ByVal Datum As Date) As Boolean
           ' Builds a new Feiertag on every call, as IsFeiertag does.
           Dim objFeiertag As Quatero.Zeiterfassung.Feiertag
           objFeiertag = New Quatero.Zeiterfassung.Feiertag(Datum)
           Return objFeiertag.isFreierTag(Datum)
       End Function

	Public Shared Function isSamstag(Datum As Date) As Boolean

           Return Datum.DayOfWeek = DayOfWeek.Saturday

       End Function
	Public Shared Function isSonntag(Datum As Date) As Boolean

           Return Datum.DayOfWeek = DayOfWeek.Sunday

       End Function
	Public Overloads Shared Function GetDatumsStringMonat(Datum As Date) As String
		' Pads the month to two digits, so March gives "03/" followed by the year.
		Return IIf(Datum.Date.Month < 10, "0" & Datum.Month, Datum.Month) & "/" & Datum.Year
	End Function
End Class

End Namespace
