' Computes the holiday calendar for one year and answers per-date questions about it. The
' constructor takes the fixed dates from the year of the given date. It takes the movable feasts
' as day offsets from the Sunday returned by Easter, and Buß- und Bettag from the weekday of 24
' December. It then fills FeiertageCol with one FeiertagItem per day. Statutory entries are always
' work-free with zero hours, while optional entries take their flag and hours from VorgabeBool and
' VorgabeDouble settings. IsFeiertag, GetFeiertag and GetFeiertagString search that collection,
' whereas isFreierTag and GetFeiertageFreigegeben reread the settings on every call.
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Vorgaben

' Moved from 002 (Quatero.Zeiterfassung), which uses 039; the name stays.
Namespace Global.Quatero.Zeiterfassung

''' <summary>
''' An instance covers exactly one calendar year, because nothing recomputes the dates after
''' construction; another year needs a new instance.
''' </summary>
Public Class Feiertag
    ''' <summary>
    ''' Each date property holds midnight of its day in the constructed year; isFreierTag and
    ''' GetFeiertageFreigegeben read these properties directly, so reassigning one changes those
    ''' answers but not FeiertageCol.
    ''' </summary>
    Public Property dtmNeujahr As Date
    Public Property dtmHl3Könige As Date
    Public Property dtmMaifeiertag As Date
    Public Property dtmTagDtEinheit As Date
    Public Property dtmMariaHimmelfahrt As Date
    Public Property dtmWeltkindertag As Date
    Public Property dtmReformationstag As Date
    Public Property dtmAllerheiligen As Date
    Public Property dtmHeiligabend As Date
    Public Property dtm1Weihnachtstag As Date
    Public Property dtm2Weihnachtstag As Date
    Public Property dtmSylvester As Date
    Public Property dtmRosenmontag As Date
    Public Property dtmFaschingsdienstag As Date
    Public Property dtmKarfreitag As Date
    Public Property dtmOstersonntag As Date
    Public Property dtmOstermontag As Date
    Public Property dtmChrHimmelfahrt As Date
    Public Property dtmPfingstsonntag As Date
    Public Property dtmPfingstmontag As Date
    Public Property dtmFronleichnam As Date
    Public Property dtmBußUndBettag As Date

    ''' <summary>
    ''' Entries are added by the constructor in a fixed order, and GetFeiertag returns the first
    ''' match for a date, so that order decides which entry wins when two days coincide.
    ''' </summary>
    Public Property FeiertageCol As New Collection(Of FeiertagItem)

    Public Sub New(ByVal dtmDatum As Date)
        ' Fixed dates are built as day.month.year text and parsed by CDate under the current
        ' culture; only the year of dtmDatum is used, so any day, month or time in it is ignored.
        dtmNeujahr = CDate("01.01." & Format(dtmDatum, "yyyy"))
        dtmHl3Könige = CDate("06.01." & Format(dtmDatum, "yyyy"))
        dtmMaifeiertag = CDate("01.05." & Format(dtmDatum, "yyyy"))
        dtmMariaHimmelfahrt = CDate("15.08." & Format(dtmDatum, "yyyy"))
        dtmWeltkindertag = CDate("20.09." & Format(dtmDatum, "yyyy"))
        dtmTagDtEinheit = CDate("03.10." & Format(dtmDatum, "yyyy"))
        dtmReformationstag = CDate("31.10." & Format(dtmDatum, "yyyy"))
        dtmAllerheiligen = CDate("01.11." & Format(dtmDatum, "yyyy"))
        dtmHeiligabend = CDate("24.12." & Format(dtmDatum, "yyyy"))
        dtm1Weihnachtstag = CDate("25.12." & Format(dtmDatum, "yyyy"))
        dtm2Weihnachtstag = CDate("26.12." & Format(dtmDatum, "yyyy"))
        dtmSylvester = CDate("31.12." & Format(dtmDatum, "yyyy"))

        ' Every movable date is an offset from Easter Sunday; for Easter on 31 March 2024:
        ' Rosenmontag −48 = 12 February, Karfreitag −2 = 29 March, Christi Himmelfahrt +39 = 9
        ' May, Pfingstmontag +50 = 20 May, Fronleichnam +60 = 30 May.
        dtmOstersonntag = Easter(Year(dtmDatum))
        dtmRosenmontag = DateAdd("d", -48, dtmOstersonntag)
        dtmFaschingsdienstag = DateAdd("d", -47, dtmOstersonntag)
        dtmKarfreitag = DateAdd("d", -2, dtmOstersonntag)
        dtmOstermontag = DateAdd("d", 1, dtmOstersonntag)
        dtmChrHimmelfahrt = DateAdd("d", 39, dtmOstersonntag)
        dtmPfingstsonntag = DateAdd("d", 49, dtmOstersonntag)
        dtmPfingstmontag = DateAdd("d", 50, dtmOstersonntag)
        dtmFronleichnam = DateAdd("d", 60, dtmOstersonntag)

        dtmBußUndBettag = BerechneBußUndBettag(dtmDatum)


        ' Statutory entries are fixed as work-free with 0 hours regardless of any setting.
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmNeujahr, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Neujahr"})
        ' Optional entries copy the chk… flag and txt… hours at construction time, so later
        ' changes to those settings do not reach FeiertageCol, unlike isFreierTag, which reads
        ' them live.
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmHl3Könige, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkHl3Könige"), .Stunden = VorgabeDouble.GetVorgabewert("txtHl3Könige"), .Name = "Heilige Drei Könige"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmMaifeiertag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Tag der Arbeit"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmMariaHimmelfahrt, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt"), .Stunden = VorgabeDouble.GetVorgabewert("txtMariaHimmelfahrt"), .Name = "Mariä Himmelfahrt"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmWeltkindertag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkWeltkindertag"), .Stunden = VorgabeDouble.GetVorgabewert("txtWeltkindertag"), .Name = "Weltkindertag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmTagDtEinheit, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Tag der deutschen Einheit"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmReformationstag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkReformationstag"), .Stunden = VorgabeDouble.GetVorgabewert("txtReformationstag"), .Name = "Reformationstag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmAllerheiligen, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkAllerheiligen"), .Stunden = VorgabeDouble.GetVorgabewert("txtAllerheiligen"), .Name = "Allerheiligen"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmHeiligabend, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkHeiligabend"), .Stunden = VorgabeDouble.GetVorgabewert("txtHeiligabend"), .Name = "Heiligabend"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtm1Weihnachtstag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "1. Weihnachtsfeiertag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtm2Weihnachtstag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "2. Weihnachtsfeiertag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmSylvester, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkSylvester"), .Stunden = VorgabeDouble.GetVorgabewert("txtSylvester"), .Name = "Silvester"})

        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmRosenmontag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkRosenmontag"), .Stunden = VorgabeDouble.GetVorgabewert("txtRosenmontag"), .Name = "Rosenmontag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmFaschingsdienstag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkFaschingsdienstag"), .Stunden = VorgabeDouble.GetVorgabewert("txtFaschingsdienstag"), .Name = "Fastnachtsdienstag"})

        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmKarfreitag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Karfreitag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmOstermontag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Ostermontag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmChrHimmelfahrt, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Christi Himmelfahrt"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmPfingstsonntag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert(""), .Name = "Pfingsten"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmPfingstmontag, .IsGesetzlich = True, .IsArbeitsfrei = True, .Stunden = 0, .Name = "Pfingstmontag"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmFronleichnam, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkFronleichnam"), .Stunden = VorgabeDouble.GetVorgabewert("txtFronleichnam"), .Name = "Fronleichnam"})
        FeiertageCol.Add(New FeiertagItem With {.Datum = dtmBußUndBettag, .IsGesetzlich = False, .IsArbeitsfrei = VorgabeBool.GetVorgabewert("chkBußUndBettag"), .Stunden = VorgabeDouble.GetVorgabewert("txtBußUndBettag"), .Name = "Buß- und Bettag"})
    End Sub

    ''' <summary>
    ''' Returns the Wednesday that lies 32 days before the last Sunday on or before 24 December,
    ''' which always falls between 16 and 22 November.
    ''' </summary>
    Private Function BerechneBußUndBettag(ByVal dtmDatum As Date) As Date
        Dim tempDatum As Date
        Dim myDay As Integer

        ' Example for 2024: 24 December is a Tuesday, DayOfWeek 2 (Sunday is 0), so the result is
        ' 24 December − 34 days = Wednesday 20 November.
        tempDatum = CDate("24.12." & dtmDatum.Year)
        myDay = tempDatum.DayOfWeek
        BerechneBußUndBettag = tempDatum.AddDays(-32 - myDay)

    End Function

    ''' <summary>
    ''' A date counts here only if some entry on that day is marked work-free. Statutory days always
    ''' qualify, while optional days qualify according to the settings captured at construction.
    ''' </summary>
    Public Function IsFeiertag(ByVal dtmDatum As Date) As Boolean
        Dim myFindung As Integer

        IsFeiertag = False

        ' Dates are compared by day only, so a time of day on dtmDatum does not matter; several
        ' matching entries still just give True.
        myFindung = (From myIitem In FeiertageCol Where myIitem.Datum.Date.Equals(dtmDatum.Date) AndAlso myIitem.IsArbeitsfrei = True).Count

        If myFindung > 0 Then IsFeiertag = True

    End Function

    ''' <summary>
    ''' Decided by the first entry for the date; a date with no entry gives False.
    ''' </summary>
    Public Function isGesetzlichFeiertag(Datum As Date) As Boolean
        Dim feiertag As FeiertagItem = GetFeiertag(Datum)
        If (Not feiertag Is Nothing) Then
            Return feiertag.IsGesetzlich
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True only when the first entry for the date exists and is non-statutory; dates outside the
    ''' list give False, like isGesetzlichFeiertag.
    ''' </summary>
    Public Function IsNichtGesetzlicherFeiertag(ByVal Datum As Date) As Boolean
        Dim feiertag As FeiertagItem = GetFeiertag(Datum)
        Return If((Not feiertag Is Nothing), Not feiertag.IsGesetzlich, False)
    End Function

    ''' <summary>
    ''' Covers only the optional days and checks each chk… setting at call time rather than the
    ''' snapshot in FeiertageCol. Pfingstsonntag and all statutory days are not part of this test.
    ''' </summary>
    Public Function isFreierTag(ByVal Datum As Date) As Boolean

        ' Or rather than OrElse evaluates every operand, so all eleven settings are read on each
        ' call, whichever date matches.
        Return (dtmHl3Könige.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkHl3Könige")) Or
            (dtmRosenmontag.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkRosenmontag")) Or
            (dtmFaschingsdienstag.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkFaschingsdienstag")) Or
            (dtmFronleichnam.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkFronleichnam")) Or
            (dtmMariaHimmelfahrt.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt")) Or
            (dtmWeltkindertag.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkWeltkindertag")) Or
            (dtmReformationstag.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkReformationstag")) Or
            (dtmAllerheiligen.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkAllerheiligen")) Or
            (dtmBußUndBettag.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkBußUndBettag")) Or
            (dtmHeiligabend.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkHeiligabend")) Or
            (dtmSylvester.Date = Datum.Date AndAlso VorgabeBool.GetVorgabewert("chkSylvester"))
    End Function

    ''' <summary>
    ''' Returns the first entry in FeiertageCol whose day equals dtDatum's day, or Nothing when
    ''' there is none or the query throws.
    ''' </summary>
    Public Function GetFeiertag(ByVal dtDatum As Date) As FeiertagItem
        Dim FeiertagItem As FeiertagItem
        Try
            Dim fItems = From feiertag In FeiertageCol Where feiertag.Datum.Date.Equals(dtDatum.Date)
            If fItems.Count > 0 Then
                FeiertagItem = fItems.First
            Else
                FeiertagItem = Nothing
            End If

        Catch ex As Exception
            FeiertagItem = Nothing
        End Try

        Return FeiertagItem

    End Function


    ''' <summary>
    ''' Builds a date-to-flag map for the year: statutory days map to 0, and optional days that are
    ''' currently enabled in the settings map to 1.
    ''' </summary>
    Public Function GetFeiertageFreigegeben() As Dictionary(Of Date, Integer)
        Dim FreieFeiertageCol As New Dictionary(Of Date, Integer)

        ' Keys are the stored midnight dates. Dictionary.Add throws if two of the added days share
        ' a date, so every added date must be distinct for the year.
        FreieFeiertageCol.Add(dtmNeujahr, 0)
        FreieFeiertageCol.Add(dtmKarfreitag, 0)
        FreieFeiertageCol.Add(dtmOstermontag, 0)
        FreieFeiertageCol.Add(dtmMaifeiertag, 0)
        FreieFeiertageCol.Add(dtmChrHimmelfahrt, 0)
        FreieFeiertageCol.Add(dtmPfingstmontag, 0)
        FreieFeiertageCol.Add(dtmTagDtEinheit, 0)
        FreieFeiertageCol.Add(dtm1Weihnachtstag, 0)
        FreieFeiertageCol.Add(dtm2Weihnachtstag, 0)

        ' Each optional day is added only while its chk… setting is True at call time.
        If VorgabeBool.GetVorgabewert("chkHl3Könige") Then FreieFeiertageCol.Add(dtmHl3Könige, 1)
        If VorgabeBool.GetVorgabewert("chkRosenmontag") Then FreieFeiertageCol.Add(dtmRosenmontag, 1)
        If VorgabeBool.GetVorgabewert("chkFaschingsdienstag") Then FreieFeiertageCol.Add(dtmFaschingsdienstag, 1)
        If VorgabeBool.GetVorgabewert("chkFronleichnam") Then FreieFeiertageCol.Add(dtmFronleichnam, 1)
        If VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt") Then FreieFeiertageCol.Add(dtmMariaHimmelfahrt, 1)
        If VorgabeBool.GetVorgabewert("chkWeltkindertag") Then FreieFeiertageCol.Add(dtmWeltkindertag, 1)
        If VorgabeBool.GetVorgabewert("chkReformationstag") Then FreieFeiertageCol.Add(dtmReformationstag, 1)
        If VorgabeBool.GetVorgabewert("chkAllerheiligen") Then FreieFeiertageCol.Add(dtmAllerheiligen, 1)
        If VorgabeBool.GetVorgabewert("chkBußUndBettag") Then FreieFeiertageCol.Add(dtmBußUndBettag, 1)
        If VorgabeBool.GetVorgabewert("chkHeiligabend") Then FreieFeiertageCol.Add(dtmHeiligabend, 1)
        If VorgabeBool.GetVorgabewert("chkSylvester") Then FreieFeiertageCol.Add(dtmSylvester, 1)

        Return FreieFeiertageCol

    End Function

    ''' <summary>
    ''' Returns the name of the first work-free entry for the day, or an empty string. The right
    ''' side is compared without .Date, so a datum carrying a time of day finds nothing.
    ''' </summary>
    Public Function GetFeiertagString(ByVal datum As Date) As String

        Dim feierTag = FeiertageCol.Where(Function(x) x.IsArbeitsfrei AndAlso x.Datum.Date = datum).FirstOrDefault()
        Return If(feierTag IsNot Nothing, feierTag.Name, "")

    End Function

    ''' <summary>
    ''' Computes Easter Sunday of the given year with integer arithmetic. The result is counted as a
    ''' day number from 1 March and then split into March or April.
    ''' </summary>
    Function Easter(ByVal year As Integer) As Date
        Dim month, day, p, q, m, n, d As Integer
        ' Worked for 2024: p = 11, q = 21, m = 63\4 − 12 = 3, n = 173\25 − 5 = 1, d = 10120\4 − 13
        ' = 2517.
        p = (year Mod 19) + 1
        q = year \ 100 + 1
        m = 3 * q \ 4 - 12
        n = (8 * q + 5) \ 25 - 5
        d = 5 * year \ 4 - m - 10
        ' For 2024: (121 + 20 + 1 − 3) Mod 30 = 19.
        day = (11 * p + 20 + n - m) Mod 30
        ' VB Mod keeps the sign of the dividend, so a negative remainder is lifted back into
        ' 0..29.
        If day < 0 Then day += 30
        If (day = 25 And p > 11) Or day = 24 Then day += 1
        ' For 2024: 44 − 19 = 25, which is not below 21, so it stays 25.
        day = 44 - day
        If day < 21 Then day += 30
        ' Moves forward to the next Sunday. For 2024: (2517 + 25) Mod 7 = 1, so day becomes 25 + 6
        ' = 31.
        day += 7 - ((d + day) Mod 7)
        ' Day numbers above 31 run into April, e.g. 35 becomes 4 April; 2024's 31 stays 31 March.
        If day > 31 Then
            month = 4
            day = day - 31
        Else
            month = 3
        End If
        Easter = New Date(CInt(year), CInt(month), CInt(day))
    End Function

End Class

End Namespace
