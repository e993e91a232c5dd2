' Reads an employee's scheduled working time for a day from SQL tables and derives hours and
' booking values from it. getArbeitszeitmodell picks a model: a day deviation short-circuits to
' -1, and a week-model interval overrides the personnel default. getArbeitszeit passes that model
' to getZFWerte and turns the returned start, end and pause into hours. getZWID repeats
' getZFWerte's row selection to return only the time-value ID, and Pruefen_AnzahlMitarbeiter
' checks a licence limit against the employees booked on a date. Queries embed dates by string
' concatenation, so the current culture's date format must be one the database can read.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class Zeiterfassung

    Public Shared Function getArbeitszeitmodell(ByVal Monteur As Integer, ByVal datum As Date) As Integer
        ' A deviation row for this employee on this date marks the day as planned in
        ' ZeitErf_TagesAbweichung, signalled by -1. getArbeitszeit stops only on -99, so -1 still
        ' reaches getZFWerte, which reads the deviation rows itself.
        If UtilInt.Convert(SqlConnector.DCount("TagesAbweichungID", "ZeitErf_TagesAbweichung", "ObjID = " & Monteur & " AND Datum = '" & datum.ToShortDateString & "'"), 0) <> 0 Then
            Return -1
        End If

        ' This is the personnel default model, looked up in address group 4 only; the week
        ' interval below can replace it.
        Dim AzMonteur As Integer = SqlConnector.DLookUp("ModellID", "ZF_Personal_SollArbeitszeiten", "AdrGruppe = 4 AND AdrNummer = " & Monteur)

        'Abfrage nach WochenModell Monteur
        Dim intAZ As Integer
        Dim WochenID As Integer = EvrovanCalendar.WeekOfYear(datum)

        ' An interval covering this calendar week of this year replaces the default when its ID is
        ' greater than 0. Only Jahr is matched here, whereas getZFWerte and getZWID also accept
        ' rows with Jaehrlich = 1. Example: VonKW 10 to BisKW 20 matches week 15.
        intAZ = SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE VonKW <= " & WochenID & " AND BisKW >= " & WochenID & " AND Jahr = " & datum.Year & " AND ObjID = " & Monteur)
        If intAZ > 0 Then AzMonteur = intAZ

        ' 0 means neither source gave a model; the user is told, and -99 is the error value that
        ' getArbeitszeit turns into 0 hours.
        If AzMonteur = 0 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist kein Arbeitszeitmodell zugeordnet.", EvrovanMsgBoxStyle.PictureInformation, "", "", "ZeiterfBuchungenEingabe", "KeinAZ", "Kein Arbeitsmodell")
            Return -99
        End If

        'Abfrage, ob es das Modell noch gibt
        Dim intCount As Integer = SqlConnector.DCount("ModellID", "ZF_Modelle_SollMonatsArbeitszeiten", "ModellID = " & AzMonteur)
        ' The chosen ID must still exist in ZF_Modelle_SollMonatsArbeitszeiten; a dangling
        ' reference is reported the same way with -99.
        If intCount = 0 Then
            EvrovanMsgBox.Show("Diesem Mitarbeiter ist kein vorhandenes Arbeitszeitmodell mehr zugeordnet.", EvrovanMsgBoxStyle.PictureInformation, "", "", "ZeiterfBuchungenEingabe", "GeloeschtAZ", "Kein Arbeitsmodell")
            Return -99
        End If

        Return AzMonteur

    End Function
    ''' <summary>
    ''' True when the licence has room on that date. The distinct group-4 employees already booked,
    ''' excluding those listed, must fit into intLizenz minus the list size. Example: licence 10,
    ''' three listed and seven others booked gives 10 - 3 = 7 &gt;= 7, so True; an eighth other
    ''' booking gives False. A licence value of 99 passes regardless of the count, and an exception
    ''' shows a message and returns False.
    ''' </summary>
    Public Shared Function Pruefen_AnzahlMitarbeiter(ByVal intMitarbeiter As List(Of Integer), ByVal dtDatum As Date, ByVal intLizenz As Integer)
        Dim strSql As String = ""
        Dim lizenzOK As Boolean = False
        Dim cntMitarbeiter As Integer = 0

        Try
            strSql = String.Format("SELECT COUNT(DISTINCT AdrNummer) FROM ZF_Personal_Zeiten WHERE AdrGruppe = 4 AND BuchungsDatum = CONVERT(datetime,'{0}')", dtDatum.ToString)

            ' Each listed employee is left out of the count, so an employee who is already booked
            ' and also listed is not counted twice; an empty list excludes nobody.
            For Each Person In intMitarbeiter
                strSql += String.Format(" AND AdrNummer <> {0}", Person)
            Next

            cntMitarbeiter = SqlConnector.GetOneValue(strSql)

            If (intLizenz - intMitarbeiter.Count >= cntMitarbeiter) Or intLizenz = 99 Then
                lizenzOK = True
            Else
                lizenzOK = False
            End If

        Catch ex As Exception
            MsgBox("Fehler bei Lizenzprüfung!", , "Fehler")
        End Try

        Return lizenzOK

    End Function
    ''' <summary>
    ''' Computes the scheduled net hours as start to end of the first planned category minus the
    ''' pause. Passing KonfStundenberechnung 2 makes getZFWerte skip the booking count, so bookings
    ''' already entered never change the result.
    ''' </summary>
    Public Shared Function getArbeitszeit(ByVal _Mitarbeiter As Integer, ByVal _Buchungsdatum As Date) As Double

        Dim strBeginn As String = ""
        Dim strEnde As String = ""
        Dim strPause As String = ""
        Dim intArbeitszeitmodell As Integer = Zeiterfassung.getArbeitszeitmodell(_Mitarbeiter, _Buchungsdatum)

        ' Only -99 aborts; a -1 from a day deviation continues because getZFWerte reads deviations
        ' before it uses the model.
        If intArbeitszeitmodell = -99 Then Return 0

        Dim dec2 As Double = 0

        Zeiterfassung.getZFWerte(strBeginn, strEnde, strPause, "", "", "", _Mitarbeiter, _Buchungsdatum, intArbeitszeitmodell, 0, 2)
        Dim datBeginn As Date = UtilDate.Convert(strBeginn)
        Dim datEnde As Date = UtilDate.Convert(strEnde)
        Dim datDefault As Date = UtilDate.Convert("00:00")
        Dim datDefaultEnde As Date = UtilDate.Convert("23:59")

        ' An end of 00:00 stands for midnight at the end of the day, so 23:59 minus start plus one
        ' minute gives the full span. Example: 22:00 to 00:00 gives (119 + 1) / 60 = 2.0 hours,
        ' while 07:30 to 16:15 takes the else branch, 525 / 60 = 8.75.
        If datEnde.TimeOfDay = datDefault.TimeOfDay Then
            dec2 = Math.Round((datDefaultEnde.Subtract(datBeginn).TotalMinutes + 1) / 60, 2)
        Else
            dec2 = Math.Round(datEnde.Subtract(datBeginn).TotalMinutes / 60, 2)
        End If

        Dim datPause As Double = UtilDouble.Convert(strPause)

        ' The pause is subtracted directly from hours, so it must be stored in hours: 8.75 with
        ' pause 0.5 gives 8.25.
        dec2 = dec2 - datPause

        getArbeitszeit = dec2

    End Function

    'Funktion zum Abfragen der Arbeitszeiten und Relevanten Werte einer Buchung
    Public Shared Function getZFWerte(ByRef strBeginn As String, _
                               ByRef strEnde As String, _
                               ByRef strPause As String, _
                               ByRef strKST As String, _
                               ByRef strLA As String, _
                               ByRef strMulti As String, _
                               ByVal intMitarbeiter As Integer, _
                               ByVal dtDatum As Date, _
                               ByVal intAZ As Integer, _
                               ByRef intÜKat As Integer, _
                               ByVal KonfStundenberechnung As Integer) As Boolean
        ' Holds the ZeitenWerteID of the chosen row; -1 suppresses the Kst, Lohnart and Multi
        ' lookups at the end.
        Dim intZWID As Integer

        Try

            Dim intWochentag As Integer

            ' DayOfWeek counts Sunday as 0, so mapping it to 7 gives Monday 1 through Sunday 7,
            ' the numbering the Wochentag queries use.
            If dtDatum.DayOfWeek = DayOfWeek.Sunday Then
                intWochentag = 7
            Else
                intWochentag = dtDatum.DayOfWeek
            End If

            Dim intCountAbweichung As Integer = SqlConnector.DCount("TagesAbweichungID", "ZeitErf_TagesAbweichung", "ObjID = " & intMitarbeiter & " AND Datum = CONVERT(datetime, '" & dtDatum.Date & "')")
            Dim BuchungsCount As Integer = 0

            ' With KonfStundenberechnung 2, bookings are ignored and BuchungsCount stays 0, so
            ' only the first-category branches below run.
            If Not KonfStundenberechnung = 2 Then BuchungsCount = SqlConnector.DCount("SatzID", "ZF_Personal_Zeiten", "Buchungsdatum = '" & dtDatum.Date & "' AND AdrNummer = " & intMitarbeiter)

            ' A day deviation takes precedence: this block fills the outputs from
            ' ZeitErf_TagesAbweichung and returns without consulting the week model.
            If intCountAbweichung > 0 Then
                intZWID = -1
                If Not BuchungsCount > 0 Then
                    ' Without bookings, the first category from 1 to 7 that has a non-null Beginn
                    ' supplies start, end, pause, category and ID. If no category qualifies, the
                    ' ByRef outputs keep their incoming values.
                    For i As Integer = 1 To 7
                        If 1 = UtilInt.NZ(SqlConnector.GetOneValue("SELECT CASE WHEN BEGINN Is NULL THEN 0 ELSE 1 END FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & dtDatum.Date & "')")) Then
                            strBeginn = UtilDate.NZ(SqlConnector.GetOneValue("Select Beginn FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " And KategorieID = " & i & " And Datum = CONVERT(datetime, '" & dtDatum.Date & "')")).ToShortTimeString
                            strEnde = UtilDate.NZ(SqlConnector.GetOneValue("SELECT Ende FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & dtDatum.Date & "')")).ToShortTimeString
                            ' The custom format "#,##" has no decimal places, so the pause string
                            ' carries a whole number.
                            strPause = UtilDouble.Convert(SqlConnector.GetOneValue("SELECT Pause FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & dtDatum.Date & "')"), 0).ToString("#,##")
                            intÜKat = i
                            intZWID = SqlConnector.GetOneValue("SELECT ZeitenWerteID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & dtDatum.Date & "')")
                            Exit For
                        End If
                    Next i
                Else

                    ' With bookings present, the search continues from the latest booked Bis,
                    ' which also becomes the returned start. Only more than one deviation row is
                    ' searched this way; with exactly one, the ID stays -1 and the outputs are
                    ' left as passed in.
                    If intCountAbweichung > 1 Then
                        strBeginn = UtilDate.NZ(SqlConnector.GetOneValue("SELECT top 1 Bis FROM ZF_Personal_Zeiten WHERE BuchungsDatum = CONVERT(datetime,'" & dtDatum.Date & "') AND AdrNummer = " & intMitarbeiter & " order by Bis desc")).ToShortTimeString
                        ' Style 108 with nvarchar(5) yields HH:mm, compared as text with
                        ' strBeginn, so the ordering holds only while ToShortTimeString gives
                        ' zero-padded 24-hour times. An Ende of 00:00 counts as open to midnight.
                        ' Example: bookings ending 12:30 select a row 12:00 to 16:00 but not one
                        ' from 08:00 to 12:00.
                        strEnde = UtilDate.NZ(SqlConnector.GetOneValue("Select Top 1 Ende FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " And Datum = CONVERT(datetime, '" & dtDatum.Date & "') AND CONVERT(nvarchar(5),Beginn,108) <= '" & (strBeginn) & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' OR CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")).ToShortTimeString
                        intÜKat = UtilInt.NZ(SqlConnector.GetOneValue("SELECT Top 1 KategorieID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " And Datum = CONVERT(datetime, '" & dtDatum.Date & "') AND CONVERT(nvarchar(5),Beginn, 108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' OR CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc"))
                        intZWID = SqlConnector.GetOneValue("Select Top 1 ZeitenWerteID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & intMitarbeiter & " And Datum = CONVERT(datetime, '" & dtDatum.Date & "') AND CONVERT(nvarchar(5),Beginn,108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' OR CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")
                    End If

                End If

                ' Kst, Lohnart and Multi come from ZeitErf_ZeitenWerte for the chosen ID.
                If Not intZWID = -1 Then
                    strKST = UtilString.NZ(SqlConnector.GetOneValue("SELECT Kst FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))
                    strLA = UtilString.NZ(SqlConnector.GetOneValue("SELECT Lohnart FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))
                    strMulti = UtilString.NZ(SqlConnector.GetOneValue("SELECT Multi FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))

                End If

                Return True
            End If

            Dim intWeek As Integer = EvrovanCalendar.WeekOfYear(dtDatum)
            Dim intAzNeu As Integer

            ' Interval rows match on calendar week and either the year or Jaehrlich = 1; a -1
            ' result keeps the intAZ passed in by the caller.
            intAzNeu = UtilInt.NZ(SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE (Jaehrlich = 1 OR Jahr = " & dtDatum.Year & ") AND (VonKW <= " & intWeek & " AND BisKW >=" & intWeek & ") AND ObjID = " & intMitarbeiter), -1)
            If Not intAzNeu = -1 Then intAZ = intAzNeu

            ' Applies the same first-category rule as for deviations, now reading the weekly plan
            ' row for this model and weekday.
            If Not BuchungsCount > 0 Then
                For i As Integer = 1 To 7
                    If 1 = UtilInt.NZ(SqlConnector.GetOneValue("SELECT CASE WHEN BEGINN Is NULL THEN 0 ELSE 1 END FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)) Then
                        strBeginn = UtilDate.NZ(SqlConnector.GetOneValue("SELECT Beginn FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)).ToShortTimeString
                        strEnde = UtilDate.NZ(SqlConnector.GetOneValue("SELECT Ende FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)).ToShortTimeString
                        strPause = UtilDouble.NZ(SqlConnector.GetOneValue("SELECT Pause FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i))
                        intÜKat = i
                        intZWID = SqlConnector.GetOneValue("SELECT ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)
                        Exit For
                    End If
                Next i
            Else
                ' With bookings, the latest booked Bis becomes the start, and the weekly plan row
                ' whose span contains it supplies end, category and ID. The pause is not set on
                ' this path.
                strBeginn = UtilDate.NZ(SqlConnector.GetOneValue("SELECT TOP 1 BIS FROM ZF_Personal_Zeiten WHERE BuchungsDatum = CONVERT(datetime,'" & dtDatum.Date & "') AND AdrNummer = " & intMitarbeiter & " Order By Bis Desc")).ToShortTimeString
                strEnde = UtilDate.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Ende FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND CONVERT(nvarchar(5),Beginn,108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' Or CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")).ToShortTimeString
                intÜKat = UtilInt.NZ(SqlConnector.GetOneValue("SELECT TOP 1 KategorieID FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " AND Wochentag = " & intWochentag & " AND CONVERT(nvarchar(5),Beginn,108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' Or CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc"))
                intZWID = UtilInt.NZ(SqlConnector.GetOneValue("Select TOP 1 ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = " & intAZ & " And Wochentag = " & intWochentag & " And CONVERT(nvarchar(5), Beginn, 108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' Or CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc"))
            End If

            If Not intZWID = -1 Then
                strKST = UtilString.NZ(SqlConnector.GetOneValue("SELECT Kst FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))
                strLA = UtilString.NZ(SqlConnector.GetOneValue("SELECT Lohnart FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))
                strMulti = UtilString.NZ(SqlConnector.GetOneValue("SELECT Multi FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & intZWID))
            End If

            Return True

        Catch ex As Exception
            ' Any database or conversion error returns False; ByRef outputs may already be partly
            ' overwritten.
            getZFWerte = False
        End Try

    End Function
    ''' <summary>
    ''' Selects a ZeitenWerteID by the same row rules as getZFWerte without filling times or values.
    ''' Unlike getZFWerte, the deviation block does not return early, so the week-model lookup below
    ''' also runs and replaces intZWID whenever it assigns one.
    ''' </summary>
    Public Shared Function getZWID(ByVal _Mitarbeiter As Integer, ByVal _Datum As Date, ByVal _AZModell As Integer, ByVal _KonfStundenberechnung As Integer) As Integer

        Try
            Dim intZWID As Integer = -1
            Dim intWochentag As Integer

            If _Datum.DayOfWeek = DayOfWeek.Sunday Then
                intWochentag = 7
            Else
                intWochentag = _Datum.DayOfWeek
            End If

            Dim intCountAbweichung As Integer = SqlConnector.DCount("TagesAbweichungID", "ZeitErf_TagesAbweichung", "ObjID = " & _Mitarbeiter & " AND Datum = CONVERT(datetime, '" & _Datum.Date & "')")
            Dim BuchungsCount As Integer = 0

            If Not _KonfStundenberechnung = 2 Then BuchungsCount = SqlConnector.DCount("SatzID", "ZF_Personal_Zeiten", "Buchungsdatum = '" & _Datum.Date & "' AND AdrNummer = " & _Mitarbeiter)

            If intCountAbweichung > 0 Then
                intZWID = -1
                If Not BuchungsCount > 0 Then
                    For i As Integer = 1 To 7
                        If 1 = UtilInt.Convert(SqlConnector.GetOneValue("SELECT CASE WHEN BEGINN Is NULL THEN 0 ELSE 1 END FROM ZeitErf_TagesAbweichung WHERE ObjID = " & _Mitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & _Datum.Date & "')")) Then
                            intZWID = SqlConnector.GetOneValue("SELECT ZeitenWerteID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & _Mitarbeiter & " AND KategorieID = " & i & " AND Datum = CONVERT(datetime, '" & _Datum.Date & "')")
                            Exit For
                        End If
                    Next i
                Else

                    ' Uses the same latest-Bis rule as getZFWerte and is applied only when more
                    ' than one deviation row exists; only the ID is kept from it.
                    If intCountAbweichung > 1 Then
                        Dim strBeginn As String = UtilDate.NZ(SqlConnector.GetOneValue("SELECT top 1 Bis FROM ZF_Personal_Zeiten WHERE BuchungsDatum = CONVERT(datetime,'" & _Datum.Date & "') AND AdrNummer = " & _Mitarbeiter & " order by Bis desc")).ToShortTimeString
                        Dim strEnde As String = UtilDate.NZ(SqlConnector.GetOneValue("Select Top 1 Ende FROM ZeitErf_TagesAbweichung WHERE ObjID = " & _Mitarbeiter & " And Datum = CONVERT(datetime, '" & _Datum.Date & "') AND CONVERT(nvarchar(5),Beginn,108) <= '" & (strBeginn) & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' OR CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")).ToShortTimeString
                        intZWID = SqlConnector.GetOneValue("Select Top 1 ZeitenWerteID FROM ZeitErf_TagesAbweichung WHERE ObjID = " & _Mitarbeiter & " And Datum = CONVERT(datetime, '" & _Datum.Date & "') AND CONVERT(nvarchar(5),Beginn,108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' OR CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")
                    End If

                End If
            End If

            Dim intWeek As Integer = EvrovanCalendar.WeekOfYear(_Datum)
            Dim intAz As Integer
            Dim intAzNeu As Integer

            intAzNeu = UtilInt.NZ(SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE (Jaehrlich = 1 OR Jahr = " & _Datum.Year & ") AND (VonKW <= " & intWeek & " AND BisKW >=" & intWeek & ") AND ObjID = " & _Mitarbeiter), -1)
            ' The week model here comes only from the interval table, so intAz is -1 when no
            ' interval row matches.
            intAz = -1
            If Not intAzNeu = -1 Then intAz = intAzNeu

            ' Without bookings, the first category with a Beginn supplies the ID; if none has one,
            ' intZWID keeps whatever the deviation block set.
            If Not BuchungsCount > 0 Then
                For i As Integer = 1 To 7
                    If 1 = UtilInt.NZ(SqlConnector.GetOneValue("SELECT CASE WHEN BEGINN Is NULL THEN 0 ELSE 1 END FROM ZeitErf_WochenModell WHERE WochenID = " & intAz & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)) Then
                        intZWID = SqlConnector.GetOneValue("SELECT ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = " & intAz & " AND Wochentag = " & intWochentag & " AND KategorieID = " & i)
                        Exit For
                    End If
                Next i
            Else
                ' With bookings, the weekly plan row containing the latest booked Bis is chosen,
                ' and its ID overwrites any deviation result.
                Dim strBeginn As String = UtilDate.NZ(SqlConnector.GetOneValue("SELECT TOP 1 BIS FROM ZF_Personal_Zeiten WHERE BuchungsDatum = CONVERT(datetime,'" & _Datum.Date & "') AND AdrNummer = " & _Mitarbeiter & " Order By Bis Desc")).ToShortTimeString
                Dim strEnde As String = UtilDate.NZ(SqlConnector.GetOneValue("SELECT TOP 1 Ende FROM ZeitErf_WochenModell WHERE WochenID = " & intAz & " AND Wochentag = " & intWochentag & " AND CONVERT(nvarchar(5),Beginn,108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' Or CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc")).ToShortTimeString
                intZWID = UtilInt.NZ(SqlConnector.GetOneValue("Select TOP 1 ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = " & intAz & " And Wochentag = " & intWochentag & " And CONVERT(nvarchar(5), Beginn, 108) <= '" & strBeginn & "' AND (CONVERT(nvarchar(5),Ende,108) > '" & strBeginn & "' Or CONVERT(nvarchar(5),Ende,108) = '00:00') Order By Beginn Desc"))
            End If

            getZWID = intZWID

        Catch ex As Exception
            ' Errors return -1, the same value as when no row was found.
            getZWID = -1
        End Try

    End Function

End Class
