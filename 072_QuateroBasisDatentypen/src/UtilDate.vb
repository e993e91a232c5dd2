Imports System.ComponentModel
Imports System.Globalization

''' <summary>
''' Helferklasse für Datums-Funktionen. Wochen beginnen am Montag, Kalenderwochen nach
''' DIN 1355 / ISO 8601.
''' </summary>
Public Class UtilDate
    ''' <summary>Leeres Datum der Datenbank (Access/SQL-Server-Nullpunkt)</summary>
    Public Const MIN_VALUE As DateTime = #12/31/1899#

    ''' <summary>
    ''' Vorgegebene Zeiträume; die Beschreibung ist der Text, den GetEingrenzung erkennt.
    ''' </summary>
    Public Enum DatumEingrenzungAuswahl
        <Description("Benutzerdefinierter Zeitraum")> BenutzerdefinerterZeitraum = 0
        <Description("Heute")> Heute
        <Description("Morgen")> Morgen
        <Description("Übermorgen")> Übermorgen
        <Description("Aktuelle Woche")> AktuelleWoche
        <Description("Nächste Woche")> NächsteWoche
        <Description("Letzte Woche")> LetzteWoche
        <Description("Aktueller Monat")> AktuellerMonat
        <Description("Nächster Monat")> NächsterMonat
        <Description("Letzter Monat")> LetzterMonat
        <Description("Vorletzter Monat")> VorletzterMonat
        <Description("Aktuelles Jahr")> AktuellesJahr
        <Description("Nächstes Jahr")> NächstesJahr
        <Description("Letztes Jahr")> LetztesJahr
        <Description("Vorletztes Jahr")> VorletztesJahr
        <Description("1. Quartal")> Quartal1
        <Description("2. Quartal")> Quartal2
        <Description("3. Quartal")> Quartal3
        <Description("4. Quartal")> Quartal4
        <Description("Vorjahr Monat")> VorjahrMonat
        <Description("Vorjahr Woche")> VorjahrWoche
    End Enum

    ''' <summary>
    ''' Wandelt sicher in ein Datum; Nothing, DBNull und Text, der kein Datum ist, ergeben
    ''' MIN_VALUE. Text wird in der aktuellen Kultur gelesen.
    ''' </summary>
    Public Shared Function NZ(ByVal value As Object) As DateTime
        Return NZ(value, MIN_VALUE)
    End Function

    Public Shared Function NZ(ByVal value As Object, ByVal DefaultValue As Object) As DateTime
        Try
            If value Is Nothing OrElse IsDBNull(value) Then Return CDate(DefaultValue)
            If IsDate(value) Then Return CDate(value)
            Return CDate(DefaultValue)
        Catch ex As Exception
            Return CDate(DefaultValue)
        End Try
    End Function

    Public Shared Function Convert(ByVal value As Object) As DateTime
        Return NZ(value)
    End Function

    Public Shared Function Convert(ByVal value As Object, ByVal DefaultValue As DateTime) As DateTime
        Return NZ(value, DefaultValue)
    End Function

    ''' <summary>
    ''' Datum als Text, den SQL Server unabhängig von Sprache und Datumsformat liest
    ''' (yyyy-MM-ddTHH:mm:ss), ohne Hochkommas: der Aufrufer setzt sie.
    ''' </summary>
    Public Shared Function DateToSQLFormat(ByVal value As Object, Optional ByVal DefaultValue As DateTime = MIN_VALUE) As String
        Return NZ(value, DefaultValue).ToString("yyyy-MM-dd\THH:mm:ss", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>Wie DateToSQLFormat, mit Millisekunden (yyyy-MM-ddTHH:mm:ss.fff).</summary>
    Public Shared Function DateToSQLFormatWithMilliSeconds(ByVal value As Object) As String
        Return NZ(value).ToString("yyyy-MM-dd\THH:mm:ss.fff", CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Liest einen deutsch geschriebenen Datums- oder Zeittext ("01.01.2000", "00:00"). Ein
    ''' Text, der kein Datum ist, ergibt MIN_VALUE.
    ''' </summary>
    Public Shared Function StringToDate(ByVal value As String) As DateTime
        Dim d As DateTime
        If StringToDate(value, d) Then Return d
        Return MIN_VALUE
    End Function

    Public Shared Function StringToDate(ByVal value As String, ByRef Datum As DateTime) As Boolean
        Return DateTime.TryParse(value, New CultureInfo("de-DE"), DateTimeStyles.AllowWhiteSpaces, Datum)
    End Function

    ''' <summary>Wochentag 1 = Montag bis 7 = Sonntag</summary>
    Public Shared Function GetDayOfWeekSondaySeven(ByVal Datum As DateTime) As Integer
        Return (CInt(Datum.DayOfWeek) + 6) Mod 7 + 1
    End Function

    ''' <summary>Kalenderwoche nach ISO 8601: Woche 1 enthält den ersten Donnerstag des Jahres.</summary>
    Public Shared Function GetCalendarweek(ByVal Datum As DateTime) As Integer
        Dim donnerstag As DateTime = Datum.Date.AddDays(4 - GetDayOfWeekSondaySeven(Datum))
        Return (donnerstag.DayOfYear - 1) \ 7 + 1
    End Function

    ''' <summary>Tag (1 = Montag bis 7 = Sonntag) in der Kalenderwoche KW des Jahres</summary>
    Public Shared Function KalenderTag(ByVal Tag As Integer, ByVal KW As Integer, ByVal Jahr As Integer) As DateTime
        Dim montagWoche1 As DateTime = GetFirstDateOfWeek(New DateTime(Jahr, 1, 4))
        Return montagWoche1.AddDays((KW - 1) * 7 + Tag - 1)
    End Function

    ''' <summary>Montag der Woche des Datums</summary>
    Public Shared Function GetFirstDateOfWeek(ByVal Datum As DateTime) As DateTime
        Return Datum.Date.AddDays(1 - GetDayOfWeekSondaySeven(Datum))
    End Function

    ''' <summary>Letzter angezeigter Tag der Woche: Montag + Tage - 1</summary>
    Public Shared Function GetLastDateOfWeek(ByVal Datum As DateTime, ByVal Tage As UtilDateWochenTagtype) As DateTime
        Return GetFirstDateOfWeek(Datum).AddDays(CInt(Tage) - 1)
    End Function

    ''' <summary>Der Wochentag in der (am Montag beginnenden) Woche des Datums</summary>
    Public Shared Function GetDayInWeek(ByVal Datum As DateTime, ByVal Wochentag As DayOfWeek) As DateTime
        Return GetFirstDateOfWeek(Datum).AddDays((CInt(Wochentag) + 6) Mod 7)
    End Function

    ''' <summary>
    ''' Der Tag im Monat des Datums, Uhrzeit bleibt; ein Tag hinter dem Monatsende ergibt den
    ''' letzten Tag des Monats.
    ''' </summary>
    Public Shared Function GetDayInMonth(ByVal Datum As DateTime, ByVal Tag As Integer) As DateTime
        Return Datum.AddDays(Math.Min(Tag, DateTime.DaysInMonth(Datum.Year, Datum.Month)) - Datum.Day)
    End Function

    ''' <summary>Der Tag im Monat des Jahres des Datums, Uhrzeit bleibt.</summary>
    Public Shared Function GetDayInYear(ByVal Datum As DateTime, ByVal Tag As Integer, ByVal Monat As Integer) As DateTime
        Return GetDayInMonth(New DateTime(Datum.Year, Monat, 1).Add(Datum.TimeOfDay), Tag)
    End Function

    Public Shared Function GetMonatsende(ByVal Datum As DateTime) As DateTime
        Return New DateTime(Datum.Year, Datum.Month, DateTime.DaysInMonth(Datum.Year, Datum.Month))
    End Function

    Public Shared Function GetQuartalNr(ByVal Datum As DateTime) As Byte
        Return CByte((Datum.Month - 1) \ 3 + 1)
    End Function

    ''' <summary>Erster Tag des Quartals im laufenden Jahr</summary>
    Public Shared Function GetAnfangDatumZuQuartal(ByVal Quartal As Byte) As DateTime
        Return New DateTime(Date.Today.Year, (Quartal - 1) * 3 + 1, 1)
    End Function

    ''' <summary>Letzter Tag des Quartals im laufenden Jahr</summary>
    Public Shared Function GetEndeDatumZuQuartal(ByVal Quartal As Byte) As DateTime
        Return GetAnfangDatumZuQuartal(Quartal).AddMonths(3).AddDays(-1)
    End Function

    ''' <summary>
    ''' Zahl der Tage von Von bis Bis, die im Monat liegen und deren Wochentag (Montag = 1)
    ''' in die Tage der Woche fällt (5 = Montag bis Freitag).
    ''' </summary>
    Public Shared Function GetDaysInMonthOfRange(ByVal Monat As Integer, ByVal Von As DateTime, ByVal Bis As DateTime, ByVal Tage As UtilDateWochenTagtype) As Integer
        Dim anzahl As Integer = 0
        Dim d As DateTime = Von.Date
        Do While d <= Bis.Date
            If d.Month = Monat AndAlso GetDayOfWeekSondaySeven(d) <= CInt(Tage) Then anzahl += 1
            d = d.AddDays(1)
        Loop
        Return anzahl
    End Function

    Public Shared Function GetEingrenzung(ByVal Auswahl As DatumEingrenzungAuswahl) As DateRange
        Dim feld = GetType(DatumEingrenzungAuswahl).GetField(Auswahl.ToString())
        If feld Is Nothing Then Return Nothing
        Dim attr = CType(Attribute.GetCustomAttribute(feld, GetType(DescriptionAttribute)), DescriptionAttribute)
        Return GetEingrenzung(attr.Description)
    End Function

    ''' <summary>
    ''' Zeitraum zu einem Auswahltext (Beschreibungen von DatumEingrenzungAuswahl), von 00:00:00
    ''' des ersten bis 23:59:59 des letzten Tages; "Eingrenzung" (frei, ohne Vorgabe) ergibt einen
    ''' Zeitraum ohne Datum, leerer oder unbekannter Text Nothing.
    ''' </summary>
    Public Shared Function GetEingrenzung(ByVal Auswahl As String) As DateRange
        Dim heute As DateTime = Date.Today
        Dim monat As New DateTime(heute.Year, heute.Month, 1)
        Dim jahr As New DateTime(heute.Year, 1, 1)
        Dim woche As DateTime = GetFirstDateOfWeek(heute)
        Dim von, bis As DateTime

        Select Case If(Auswahl, "").Trim()
            Case "Eingrenzung" : Return New DateRange(Nothing, Nothing)
            Case "Bis Heute" : von = #1/1/1900# : bis = heute
            Case "Heute" : von = heute : bis = heute
            Case "Morgen" : von = heute.AddDays(1) : bis = von
            Case "Übermorgen" : von = heute.AddDays(2) : bis = von
            Case "Aktuelle Woche" : von = woche : bis = woche.AddDays(6)
            Case "Nächste Woche" : von = woche.AddDays(7) : bis = woche.AddDays(13)
            Case "Letzte Woche" : von = woche.AddDays(-7) : bis = woche.AddDays(-1)
            Case "Aktueller Monat" : von = monat : bis = monat.AddMonths(1).AddDays(-1)
            Case "Nächster Monat" : von = monat.AddMonths(1) : bis = monat.AddMonths(2).AddDays(-1)
            Case "Letzter Monat" : von = monat.AddMonths(-1) : bis = monat.AddDays(-1)
            Case "Vorletzter Monat" : von = monat.AddMonths(-2) : bis = monat.AddMonths(-1).AddDays(-1)
            Case "Aktuelles Jahr" : von = jahr : bis = jahr.AddYears(1).AddDays(-1)
            Case "Nächstes Jahr" : von = jahr.AddYears(1) : bis = jahr.AddYears(2).AddDays(-1)
            Case "Letztes Jahr" : von = jahr.AddYears(-1) : bis = jahr.AddDays(-1)
            Case "Vorletztes Jahr" : von = jahr.AddYears(-2) : bis = jahr.AddYears(-1).AddDays(-1)
            Case "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"
                von = GetAnfangDatumZuQuartal(CByte(Auswahl.Trim().Substring(0, 1)))
                bis = GetEndeDatumZuQuartal(CByte(Auswahl.Trim().Substring(0, 1)))
            Case "Vorjahr Monat" : von = monat.AddYears(-1) : bis = von.AddMonths(1).AddDays(-1)
            Case "Vorjahr Woche"
                von = KalenderTag(1, GetCalendarweek(heute), heute.Year - 1) : bis = von.AddDays(6)
            Case Else
                Return Nothing
        End Select
        Return New DateRange(von, bis.AddDays(1).AddSeconds(-1))
    End Function
End Class
