''' <summary>
''' Stores holiday dates in settable properties and computes movable feasts. Easter derives Easter
''' Sunday from integer arithmetic, and BerechneBußUndBettag counts back from 24 December.
''' isGesetzlichFeiertag checks against nine stored properties, so callers must assign them for the
''' wanted year first.
''' </summary>
Public Class EvrovanFeiertage

    Dim hs As New Hashtable

    Public Property dtmNeujahr As DateTime
    Public Property dtmHl3Könige As DateTime
    Public Property dtmMaifeiertag As DateTime
    Public Property dtmTagDtEinheit As DateTime
    Public Property dtmMariaHimmelfahrt As DateTime
    Public Property dtmReformationstag As DateTime
    Public Property dtmAllerheiligen As DateTime
    Public Property dtmHeiligabend As DateTime
    Public Property dtm1Weihnachtstag As DateTime
    Public Property dtm2Weihnachtstag As DateTime
    Public Property dtmSylvester As DateTime
    Public Property dtmRosenmontag As DateTime
    Public Property dtmFaschingsdienstag As DateTime
    Public Property dtmKarfreitag As DateTime
    Public Property dtmOstersonntag As DateTime
    Public Property dtmOstermontag As DateTime
    Public Property dtmChrHimmelfahrt As DateTime
    Public Property dtmPfingstsonntag As DateTime
    Public Property dtmPfingstmontag As DateTime
    Public Property dtmFronleichnam As DateTime
    Public Property dtmBußUndBettag As DateTime

    Private Function BerechneBußUndBettag(ByVal dtmDatum As Date) As Date
        Dim dtmWeihnachtstag As Date
        Dim dtmBuBet As Date
        Dim intDummy As Integer

        ' CDate parses with the current culture, so this relies on day.month.year order; DayOfWeek
        ' numbers Sunday 0 to Saturday 6.
        dtmWeihnachtstag = CDate("24.12." & dtmDatum.Year())
        intDummy = CInt(dtmWeihnachtstag.DayOfWeek)

        ' Going back 32 days plus the weekday number always lands on a Wednesday: 24 December 2024
        ' is a Tuesday (2), so minus 34 days gives Wednesday 20 November.
        dtmBuBet = dtmWeihnachtstag.AddDays(-32 - intDummy)

        Return dtmBuBet

    End Function

    ''' <summary>
    ''' Ermittlung, ob es sich um ein gesetzlich. Feiertag handelt 
    ''' </summary>
    ''' <param name="dtmDatum"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function IsFeiertag(ByVal dtmDatum As Date) As Boolean
        Dim bolIsFeiertag As Boolean = False

        If hs.Contains(dtmDatum) Then
            bolIsFeiertag = True
        End If

        Return bolIsFeiertag

    End Function


    Public Function isGesetzlichFeiertag(ByVal Datum As DateTime) As Boolean

        ' Only the .Date parts are compared, so times are ignored; properties never assigned stay
        ' at DateTime.MinValue.
        Return dtmNeujahr.Date = Datum.Date Or _
        dtmKarfreitag.Date = Datum.Date Or _
        dtmOstermontag.Date = Datum.Date Or _
        dtmMaifeiertag.Date = Datum.Date Or _
        dtmChrHimmelfahrt.Date = Datum.Date Or _
        dtmPfingstmontag.Date = Datum.Date Or _
        dtmTagDtEinheit.Date = Datum.Date Or _
        dtm1Weihnachtstag.Date = Datum.Date Or _
        dtm2Weihnachtstag.Date = Datum.Date

    End Function


    Public Function Easter(ByVal year As Integer) As DateTime
        Dim day, month, a, b, c, d, e As Integer
        ' Traced for 2024: a = 11, b = 21, c = 3, d = 1, e = 2517, then d = 139 Mod 30 = 19, day =
        ' 25, and day becomes 25 + (7 - 2542 Mod 7) = 31, which stays in March.
        a = year Mod 19 + 1
        b = year \ 100 + 1
        c = 3 * b \ 4 - 12
        d = (8 * b + 5) \ 25 - 5
        e = 5 * year \ 4 - c - 10
        d = (11 * a + 20 + d - c) Mod 30
        If d < 0 Then d = d + 30
        If (d = 25 AndAlso a > 11) OrElse d = 24 Then d = d + 1
        day = 44 - d
        If day < 21 Then day = day + 30
        day = day + (7 - (e + day) Mod 7)
        If day > 31 Then
            month = 4
            day = day - 31
        Else
            month = 3
        End If
        Easter = New DateTime(year, month, day)
    End Function

End Class
