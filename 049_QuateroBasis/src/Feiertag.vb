''' <summary>
''' Decides for any date whether it counts as a holiday and how many working hours it carries, and
''' builds holiday lists for whole years or finds the first holiday in a range. GetFeiertag(Date) is
''' the core: it computes Easter Sunday for the date's year, derives the movable feasts as fixed day
''' offsets from it, builds the fixed dates from day-month strings, finds Buß- und Bettag from the
''' Sundays before Christmas, and then matches the date against all of them. Statutory days always
''' get Feiertag True and zero hours, while optional days take both values from Vorgaben settings.
''' The list and range functions walk day by day through GetFeiertag, so every day recomputes Easter
''' and rereads the settings.
''' </summary>
Public Class Feiertag
    Private m_Datum As Date
    ''' <summary>
    ''' This is zero for fixed holidays and for non-holidays. For optional days it is whatever the
    ''' matching txt… setting returns.
    ''' </summary>
    Private m_Arbeitszeit As Double
    Private m_Bezeichnung As String
    Private m_Feiertag As Boolean

    'Bezogen auf Deutschland u. NRW

    Public Shared Function GetFeiertagListe(ByVal Jahr As Integer) As Date()
        ' The array is sized to the list, so a list of n dates fills indexes 0 to n-1. An empty
        ' list gives upper bound -1, which is a zero-length array.
        Dim Feiertagliste As List(Of Date) = GetFeiertagListArray(Jahr)
        Dim retFeiertagListArray(Feiertagliste.Count - 1) As Date
        Dim Zähler As Integer
        For Each d As Date In Feiertagliste
            retFeiertagListArray(Zähler) = d
            Zähler += 1
        Next
        Return retFeiertagListArray
    End Function

    ''' <summary>
    ''' Years are processed in the order given. Listing a year twice yields its dates twice.
    ''' </summary>
    Public Shared Function GetFeiertagListe(ByVal Jahre As Integer()) As Date()
        Dim Feiertagliste As List(Of Date) = GetFeiertagListArray(Jahre)
        Dim retFeiertagListArray(Feiertagliste.Count - 1) As Date
        Dim Zähler As Integer
        For Each d As Date In Feiertagliste
            retFeiertagListArray(Zähler) = d
            Zähler += 1
        Next
        Return retFeiertagListArray
    End Function

    Public Shared Function GetFeiertagListArray(ByVal Jahr As Integer) As List(Of Date)
        Dim startDatum As Date = DateSerial(Jahr, 1, 1)
        Dim endDatum As Date = DateSerial(Jahr, 12, 31)
        Dim Fertig As Boolean
        Dim retFeiertagListe As New List(Of Date)
        ' Fertig is set on 31 Dec before the date advances, so the last day of the year is still
        ' checked. A leap year makes 366 GetFeiertag calls.
        While Not Fertig
            If GetFeiertag(startDatum).Feiertag Then
                retFeiertagListe.Add(startDatum)
            End If
            If startDatum = endDatum Then Fertig = True
            startDatum = startDatum.AddDays(1)
        End While
        Return retFeiertagListe
    End Function

    ''' <summary>
    ''' The per-year lists are concatenated in input order. An empty array gives an empty list.
    ''' </summary>
    Public Shared Function GetFeiertagListArray(ByVal Jahre As Integer()) As List(Of Date)
        Dim retFeierTagListe As New List(Of Date)
        Dim tmpListe As List(Of Date)
        For Each Jahr As Integer In Jahre
            tmpListe = GetFeiertagListArray(Jahr)
            retFeierTagListe.AddRange(tmpListe)
        Next
        Return retFeierTagListe
    End Function

    ''' <summary>
    ''' Überprüfung, ob das angegebene Datum ein Feiertag ist
    ''' </summary>
    ''' <param name="dtmDatum">Das Datum was als Feiertag überprüft werden soll</param>
    ''' <returns>Boolean-Wert, der angibt, ob das Datum ein Feiertag ist</returns>
    Public Shared Function IsFeiertag(ByVal dtmDatum As Date) As Boolean
        ' The answer for optional days depends on the current Vorgaben settings, not only on the
        ' date.
        Return GetFeiertag(dtmDatum).Feiertag
    End Function

    Public Shared Function GetFeiertag(ByVal dtmDatum As Date) As Feiertag
        Dim TmpFeiertag As New Feiertag
        Dim dtmOstersonntag As Date
        Dim dtmRosenmontag As Date
        Dim dtmFaschingsdienstag As Date
        Dim dtmKarfreitag As Date
        Dim dtmOstermontag As Date
        Dim dtmChristiHimmelfahrt As Date
        Dim dtmPfingstsonntag As Date
        Dim dtmPfingstmontag As Date
        Dim dtmFronleichnam As Date
        Dim dtmHl3Könige As Date
        Dim dtmMariaHimmelfahrt As Date
        Dim dtmBußUNdBettag As Date
        Dim dtmWeltkindertag As Date

        Dim dtmNeujahr As Date
        Dim dtmMaifeiertag As Date
        Dim dtmTagDerDeutschenEinheit As Date
        Dim dtmReformationstag As Date
        Dim dtmAllerheiligen As Date
        Dim dtmHeiligabend As Date
        Dim dtm1_Weihnachtsfeiertag As Date
        Dim dtm2_Weihnachtsfeiertag As Date
        Dim dtmSilvester As Date

        ' Assigning the dd.MM.yyyy string back to the Date parameter drops the time of day. This
        ' lets the Select Case below compare against midnight dates built from strings.
        dtmDatum = Format(dtmDatum, "dd.MM.yyyy")
        dtmOstersonntag = BerechneOstersonntag(Format(dtmDatum, "yyyy"))

        ' For Easter 31 Mar 2024: Rosenmontag at -48 is 12 Feb, Karfreitag is 29 Mar, Christi
        ' Himmelfahrt at +39 is 9 May, Pfingstmontag at +50 is 20 May, and Fronleichnam at +60 is
        ' 30 May.
        dtmRosenmontag = DateAdd("d", -48, dtmOstersonntag)
        dtmFaschingsdienstag = DateAdd("d", -47, dtmOstersonntag)
        dtmKarfreitag = DateAdd("d", -2, dtmOstersonntag)
        dtmOstermontag = DateAdd("d", 1, dtmOstersonntag)
        dtmChristiHimmelfahrt = DateAdd("d", 39, dtmOstersonntag)
        dtmPfingstsonntag = DateAdd("d", 49, dtmOstersonntag)
        dtmPfingstmontag = DateAdd("d", 50, dtmOstersonntag)
        dtmFronleichnam = DateAdd("d", 60, dtmOstersonntag)

        dtmBußUNdBettag = BerechneBußUndBettag(dtmDatum)


        ' Each fixed date is a "dd.MM." prefix plus the year, converted implicitly from string to
        ' Date.
        dtmHl3Könige = "06.01." & Format(dtmDatum, "yyyy")
        dtmMariaHimmelfahrt = "15.08." & Format(dtmDatum, "yyyy")
        dtmWeltkindertag = "20.09." & Format(dtmDatum, "yyyy")

        dtmNeujahr = "01.01." & Format(dtmDatum, "yyyy")
        dtmMaifeiertag = "01.05." & Format(dtmDatum, "yyyy")
        dtmTagDerDeutschenEinheit = "03.10." & Format(dtmDatum, "yyyy")
        dtmReformationstag = "31.10." & Format(dtmDatum, "yyyy")
        dtmAllerheiligen = "01.11." & Format(dtmDatum, "yyyy")
        dtmHeiligabend = "24.12." & Format(dtmDatum, "yyyy")
        dtm1_Weihnachtsfeiertag = "25.12." & Format(dtmDatum, "yyyy")
        dtm2_Weihnachtsfeiertag = "26.12." & Format(dtmDatum, "yyyy")
        dtmSilvester = "31.12." & Format(dtmDatum, "yyyy")

        TmpFeiertag.Datum = dtmDatum

        ' Select Case stops at the first matching Case, so the order of the cases decides
        ' collisions. In 2008, Easter on 23 Mar puts Christi Himmelfahrt on 1 May, and the result
        ' is named Maifeiertag. A date that matches nothing keeps Feiertag False, Arbeitszeit 0
        ' and Bezeichnung Nothing.
        Select Case dtmDatum
            Case dtmNeujahr
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Neujahr"

            Case dtmHl3Könige
                ' Whether this optional day counts, and its hours, come from the Vorgaben settings
                ' under the chk… and txt… keys rather than from this code.
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkHl3Könige", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtHl3Könige", 0)
                TmpFeiertag.Bezeichnung = "Heilge 3 Könige"

            Case dtmMaifeiertag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Maifeiertag"

            Case dtmTagDerDeutschenEinheit
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Tag der dt. Einheit"

            Case dtmReformationstag
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkReformationstag", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtReformationstag", 0)
                TmpFeiertag.Bezeichnung = "Reformationstag"

            Case dtmAllerheiligen
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkAllerheiligen", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtAllerheiligen", 0)
                TmpFeiertag.Bezeichnung = "Allerheiligen"

            Case dtmHeiligabend
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkHeiligabend", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtHeiligabend", 0)
                TmpFeiertag.Bezeichnung = "Heiligabend"

            Case dtm1_Weihnachtsfeiertag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "1. Weihnachtsfeiertag"

            Case dtm2_Weihnachtsfeiertag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "2. Weihnachtsfeiertag"

            Case dtmSilvester
                ' The settings keys are spelled "Sylvester" and must match the stored names as
                ' written.
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkSylvester", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtSylvester", 0)
                TmpFeiertag.Bezeichnung = "Silvester"

            Case dtmRosenmontag
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkRosenmontag", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtRosenmontag", 0)
                TmpFeiertag.Bezeichnung = "Rosenmontag"

            Case dtmFaschingsdienstag
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkFaschingsdienstag", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtFaschingsdienstag", 0)
                TmpFeiertag.Bezeichnung = "Faschingsdienstag"

            Case dtmKarfreitag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Karfreitag"

            Case dtmOstersonntag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Ostersonntag"

            Case dtmOstermontag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Ostermontag"

            Case dtmChristiHimmelfahrt
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Christi Himmelfahrt"

            Case dtmPfingstsonntag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Pfingssonntag"

            Case dtmPfingstmontag
                TmpFeiertag.Feiertag = True
                TmpFeiertag.Arbeitszeit = 0
                TmpFeiertag.Bezeichnung = "Pfingstmontag"

            Case dtmFronleichnam
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkFronleichnam", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtFronleichnam", 0)
                TmpFeiertag.Bezeichnung = "Fronleichnam"

            Case dtmMariaHimmelfahrt
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkMariaHimmelfahrt", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtMariaHimmelfahrt", 0)
                TmpFeiertag.Bezeichnung = "Maria Himmelfahrt"

            Case dtmBußUNdBettag
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkBußUndBettag", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtBußUndBettag", 0)
                TmpFeiertag.Bezeichnung = "Buß- und Bettag"

            Case dtmWeltkindertag
                TmpFeiertag.Feiertag = Vorgaben.VorgabeBool.GetVorgabewert("chkWeltkindertag", False)
                TmpFeiertag.Arbeitszeit = Vorgaben.VorgabeDouble.GetVorgabewert("txtWeltkindertag", 0)
                TmpFeiertag.Bezeichnung = "Weltkindertag"
        End Select
        Return TmpFeiertag
    End Function

    ''' <summary>
    ''' Both ends of the range are reduced to dates without time and checked inclusively. The first
    ''' day flagged as a holiday is returned, so later holidays in the range are not reported. When
    ''' no day qualifies the result is Nothing, which callers must check before use.
    ''' </summary>
    Public Shared Function GetFeiertag(ByVal Zeitraum As Datentypen.DateRange) As Feiertag
        Dim dtmVonDatum As Date = DateSerial(Zeitraum.Von.Year, Zeitraum.Von.Month, Zeitraum.Von.Day)
        Dim dtmBisDatum As Date = DateSerial(Zeitraum.Bis.Year, Zeitraum.Bis.Month, Zeitraum.Bis.Day)
        Dim IsFertig As Boolean
        Dim tmpFeiertag As Feiertag

        While Not IsFertig
            tmpFeiertag = GetFeiertag(dtmVonDatum)
            If tmpFeiertag.Feiertag Then Return tmpFeiertag
            If dtmVonDatum = dtmBisDatum Then IsFertig = True
            dtmVonDatum = dtmVonDatum.AddDays(1)
        End While

        Return Nothing
    End Function

    ''' <summary>
    ''' Funktion die den Ostersonntag des angegeben Jahres bestimmt
    ''' </summary>
    ''' <param name="Jahr">Das Jahr für was der Ostersonntag berechnet werden soll</param>
    ''' <returns>Ostersonntag des Jahres als Datum</returns>
    Private Shared Function BerechneOstersonntag(ByVal Jahr As Integer) As Date
        ' Runtime errors are skipped from here on. A failed string-to-date conversion leaves
        ' retDatum at the default Date value.
        On Error Resume Next
        ' Calculating uses
        Dim strMoon As Integer 'Goldene Zahl:
        Dim strSunC As Integer 'Säkularzahl
        Dim strYearC As Integer
        Dim ror1 As Integer
        Dim ror3 As Integer
        Dim Ostersonntag As Integer
        Dim retDatum As Date
        Dim ParameterB As Integer
        Dim ParameterC As Integer
        Dim ParameterE1 As Integer
        Dim ParameterE2 As Integer

        'Coputing the golden Number -> fortlaufende Nummerierung der new moon phases
        strMoon = Jahr Mod 19

        'Computing current century
        strSunC = Jahr \ 100

        'Computing current Year
        strYearC = Jahr Mod 100

        ror1 = strSunC \ 4

        ror3 = strSunC Mod 4


        ' ParameterB and ParameterC are century corrections that depend only on Jahr \ 100. For
        ' 2024, with century 20, B is 1 and C is 6.
        ParameterB = (strSunC + 8) \ 25

        'congruence unit (bezogen auf 100)
        ParameterC = (strSunC - ParameterB + 1) \ 3

        ParameterE1 = (19 * strMoon + strSunC - ror1 - ParameterC + 15)

        ParameterE2 = (30)

        ' Despite its name, this holds a remainder from 0 to 29, not a date. For 2024: golden
        ' number 10, E1 = 190 + 20 - 5 - 6 + 15 = 214, and 214 Mod 30 = 4.
        Ostersonntag = ParameterE1 Mod ParameterE2

        ' Integer-religiöser-Vollmond
        Dim RoR2 As Integer
        Dim RoR4 As Integer

        RoR2 = strYearC \ 4
        RoR4 = strYearC Mod 4

        Dim WE As Integer
        ' The expression is never negative, since its minimum is 32 - 29 - 3 = 0, so WE lies in
        ' 0..6. It is the number of days to add to reach a Sunday. For 2024 it is (32 + 0 + 12 - 4
        ' - 0) Mod 7 = 5.
        WE = (32 + 2 * ror3 + 2 * RoR2 - Ostersonntag - RoR4) Mod 7

        Dim ParameterD As Integer
        Dim ParameterF1 As Integer
        ParameterF1 = strMoon + 11 * Ostersonntag + 22 * WE

        Dim ParameterF2 As Integer
        ParameterF2 = (451)

        ' F1 can reach at most 18 + 319 + 132 = 469, so ParameterD is 0 or 1. A value of 1 moves
        ' the result back one week. For 2024, F1 is 164, which gives 0.
        ParameterD = ParameterF1 \ ParameterF2

        Dim Datum As Integer
        ' Datum counts days from 1 March minus one, so 22 means 22 March. For 2024 it is 4 + 5 - 0
        ' + 22 = 31, giving 31 March.
        Datum = Ostersonntag + WE - 7 * ParameterD + 22

        ' Values above 31 spill into April, so 35 becomes 4 April. The d.M.yyyy string is
        ' converted implicitly to Date.
        If Datum > 31 Then
            retDatum = (Datum - 31) & "." & "4." & Jahr
        Else
            retDatum = Datum & "." & "3." & Jahr
        End If

        Return retDatum
    End Function

    ''' <summary>
    ''' Exactly one of 18 to 24 December is a Sunday, and Buß- und Bettag lies 32 days before it.
    ''' For 2024, 22 Dec is that Sunday and the result is 20 Nov. Matching requires the abbreviated
    ''' weekday name "So", as produced under a German culture. The variable named dtmOstersonntag
    ''' holds this December Sunday, not Easter.
    ''' </summary>
    Private Shared Function BerechneBußUndBettag(ByVal dtmDatum As Date) As Date
        Dim dtmOstersonntag As Date
        Dim dtmBußUNdBettag As Date
        'Buß- und Bettag
        'Den letzten Sonntag vom Advent (Weihnachten) -32 Tage zurück

        If Format(CDate("24.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "24.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("23.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "23.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("22.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "22.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("21.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "21.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("20.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "20.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("19.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "19.12." & Format(dtmDatum, "yyyy")
        ElseIf Format(CDate("18.12." & Format(dtmDatum, "yyyy")), "ddd") = "So" Then
            dtmOstersonntag = "18.12." & Format(dtmDatum, "yyyy")
        End If

        dtmBußUNdBettag = DateAdd("d", -32, dtmOstersonntag)

        Return dtmBußUNdBettag
    End Function

    'Eigenshaften
    Public Property Datum As Date
        Get
            Return m_Datum
        End Get
        Set(value As Date)
            m_Datum = value
        End Set
    End Property

    Public Property Arbeitszeit As Double
        Get
            Return m_Arbeitszeit
        End Get
        Set(value As Double)
            m_Arbeitszeit = value
        End Set
    End Property

    Public Property Bezeichnung As String
        Get
            Return m_Bezeichnung
        End Get
        Set(value As String)
            m_Bezeichnung = value
        End Set
    End Property

    ''' <summary>
    ''' This is True only when GetFeiertag matched a known day and that day is flagged. A matched
    ''' optional day can still have Feiertag False with a Bezeichnung set.
    ''' </summary>
    Public Property Feiertag As Boolean
        Get
            Return m_Feiertag
        End Get
        Set(value As Boolean)
            m_Feiertag = value
        End Set
    End Property
End Class
