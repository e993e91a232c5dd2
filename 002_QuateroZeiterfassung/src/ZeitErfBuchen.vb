' Books time-recording entries to the database, either for a single employee or for a crew
' (Kolonne). An instance is built hidden with every booking value passed to the constructor. The
' constructor also warns when paid-overtime times fall outside the booked window and the previous
' month has no closing. Buchen or KolonneBuchen then looks up the working-time model and picks one
' of four stored procedures by booking type. The returned DataTable goes to EndBuchenE, or any
' exception leads to EndBuchenEr, and both end paths refresh the optional parent input form, so
' the properties act as shared state that every step after construction reads.
Imports Quatero.Basis.Datenbank.SqlConnect
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis

''' <summary>
''' Eine Klasse mit der alle Buchungsfunktionen realisiert werden
''' </summary>
Public Class ZeitErfBuchen
    Inherits System.Windows.Forms.Control

    ''' <summary>
    ''' Optional parent input form; Nothing is allowed, and both end routines refresh it only when
    ''' it is set.
    ''' </summary>
    Private Property Main As ZeitErfBuchungenEingabe
    Public Property SatzID As Integer
    Public Property VorgangsArt As String
    Public Property VorgangsNr As String
    Public Property MitarbeiterNr As Integer
    Public Property MitarbeiterGruppe As Integer
    ''' <summary>
    ''' Booking day and the From/To times are kept as strings and are converted with UtilDate.NZ
    ''' only when they are compared or sent to SQL Server.
    ''' </summary>
    Public Property Datum As String
    Public Property DatumVon As String
    Public Property DatumBis As String
    Public Property Pause As Double
    Public Property Arbeitszeit As Double
    Public Property Lohn As Double
    Public Property Lohnart As Integer
    Public Property KST As String
    Public Property Multi As Double
    Public Property SonderTyp As ZeitErfSonderTypen
    ''' <summary>
    ''' Set by Buchen and KolonneBuchen from getArbeitszeitmodell before any booking query; the
    ''' value -99 stops the booking.
    ''' </summary>
    Public Property AZModell As Integer
    Public Property Bemerkung As String
    Public Property ÜKat As Integer
    Public Property Tage As Double
    Public Property AusloeseID As Integer
    Public Property AusstattungNr As Integer
    Public Property AusstattungAdrNr As Integer

    ''' <summary>
    ''' Shows the success message only for the first successful booking of an instance; EndBuchenE
    ''' clears it, so later bookings on the same object stay silent, and setting it to False
    ''' beforehand suppresses the message entirely.
    ''' </summary>
    Public Property blnNachrichtAnz As Boolean = True


    Private Function GetMenge(ByVal von As DateTime, ByVal bis As DateTime) As Double
        Dim dblTotalHours As Double
        dblTotalHours = bis.Subtract(von).TotalHours
        Return dblTotalHours
    End Function

    ''' <summary>
    ''' Maps a special type to its display label; any value not listed here yields an empty string.
    ''' </summary>
    Public Shared Function GetSonderTypenString(ByVal typ As ZeitErfSonderTypen) As String
        Select Case typ
            Case ZeitErfSonderTypen.Normal
                Return "Normal"
            Case ZeitErfSonderTypen.Auslöse
                Return "Auslöse"
            Case ZeitErfSonderTypen.Zeitausgleich
                Return "Zeitausgleich"
            Case ZeitErfSonderTypen.ÜberstundenBezahlt
                Return "ÜStd. bez"
            Case Else
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Every value is stored before UestdAusbezCheck runs, because that check reads DatumVon,
    ''' DatumBis, Datum, MitarbeiterNr and MitarbeiterGruppe from the properties; stdVon and stdBis
    ''' are used only by the check and are not kept, and both Ausstattung numbers default to -1 when
    ''' omitted.
    ''' </summary>
    Public Sub New(ByVal intSatzID As Integer, ByVal strVorgangsArt As String, ByVal strVorgangsNr As String, ByVal intMitarbeiterNr As Integer,
                   ByVal intMitarbeiterGruppe As Integer, ByVal dtDatum As String, ByVal dtDatumVon As String, ByVal dtDatumBis As String,
                   ByVal dblPause As Double, ByVal dblArbeitszeit As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer, ByVal strKST As String,
                   ByVal dblMulti As Double, ByVal ZESTSonderTyp As ZeitErfSonderTypen, ByVal strBermerkung As String, ByVal intÜKat As Integer,
                   ByVal intTage As Double, ByVal intAusloeseID As Integer, ByVal stdVon As Date, ByVal stdBis As Date,
                   Optional ByVal objParent As ZeitErfBuchungenEingabe = Nothing, Optional ByVal intAusstattungNr As Integer = -1, Optional intAusstattungAdrNr As Integer = -1)
        ' The handle is created and the control hidden before any property is set, so the object
        ' is never displayed.
        CreateControl()
        Me.Visible = False
        Me.SatzID = intSatzID
        Me.VorgangsArt = strVorgangsArt
        Me.VorgangsNr = strVorgangsNr
        Me.MitarbeiterNr = intMitarbeiterNr
        Me.MitarbeiterGruppe = intMitarbeiterGruppe
        Me.Datum = dtDatum
        Me.DatumVon = dtDatumVon
        Me.DatumBis = dtDatumBis
        Me.Pause = dblPause
        Me.Arbeitszeit = dblArbeitszeit
        Me.Lohn = dblLohn
        Me.Lohnart = intLohnart
        Me.KST = strKST
        Me.Multi = dblMulti
        Me.SonderTyp = ZESTSonderTyp
        Me.Bemerkung = strBermerkung
        Me.ÜKat = intÜKat
        Me.Tage = intTage
        Me.Main = objParent
        Me.AusloeseID = intAusloeseID
        Me.AusstattungNr = intAusstattungNr
        Me.AusstattungAdrNr = intAusstattungAdrNr
        'invoke check for UestdAusbezahlt (wenn nicht "")
        UestdAusbezCheck(stdVon, stdBis)
    End Sub

    ''' <summary>
    ''' Only warns: when the option chkÜStdAusbezahlen is set and the passed times reach before
    ''' DatumVon or after DatumBis, it counts month-closing rows for this employee and the month
    ''' returned by getVormonat, and shows an information box if there are none; the booking itself
    ''' is not blocked here.
    ''' </summary>
    Private Sub UestdAusbezCheck(ByVal dtstdVon As Date, ByVal dtstdBis As Date)
        'Zuerst checken, ob überhaupt angehakt...
        If Vorgabe.GetVorgabewert("chkÜStdAusbezahlen") = 0 Then Exit Sub
        Dim dtDatumVon As Date
        ' UtilDate.NZ turns the stored strings into dates for the comparison below.
        dtDatumVon = UtilDate.NZ(DatumVon)

        Dim dtDatumBis As Date
        dtDatumBis = UtilDate.NZ(DatumBis)

        ' Example: with a booked window of 08:00–16:00, a stdVon of 07:30 compares as earlier and
        ' triggers the month-closing check, while stdVon 08:00 with stdBis 15:00 skips it; Or
        ' evaluates both comparisons.
        If dtstdVon.CompareTo(dtDatumVon) < 0 Or dtstdBis.CompareTo(dtDatumBis) > 0 Then
            'Check ob Monatsabschluss für jeweiligen Monat gemacht...
            Dim strMonthCheck As String = ZeitErfAllgemein.getVormonat(UtilDate.NZ(Datum))
            ' The filter matches the employee by group and number and the month string from
            ' getVormonat.
            Dim strWhere As String = "AdrGrp = " & MitarbeiterGruppe & " AND AdrNr = " & MitarbeiterNr & " AND Monat='" & strMonthCheck & "'"
            ' Number of month-closing rows matching the filter, converted to an integer by
            ' UtilInt.NZ.
            Dim intCount As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.DCount("ID", "ZeitErf_Monatsabschluß", strWhere))
            'ZEITERF_MONATSABSCHLUSS - BEIDE MÜSSEN VORHANDEN SEIN, ZEITEN UND MONATSABSCHLUSS!
            If intCount <= 0 Then
                MessageBox.Show("Die Überstunden können nicht als ""bezahlt"" gekennzeichnet werden, da die Überstunden des letzten Monats nicht ermittelt werden können. Wahrscheinlich ist für " & strMonthCheck & " noch kein Monatsabschluss gemacht worden.", "Hinweis", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub


    ''' <summary>
    ''' Employee booking that loads the day plan through GetAZDataTable, collects the category
    ''' windows and dispatches by booking type. In VB an empty string and a numeric zero both equal
    ''' Nothing, so an empty date string or employee number 0 ends the call with no booking and no
    ''' message.
    ''' </summary>
    Public Sub Buchen(ByVal BuchungsTypen As ZeitErfBuchungsTypen)
        ' And evaluates every operand; all four values must be non-empty or non-zero.
        If Datum <> Nothing And MitarbeiterNr <> Nothing And DatumVon <> Nothing And DatumBis <> Nothing Then
            'Finde heraus ob das eine Arbeitswert- od Wochenmodell ist
            AZModell = getArbeitszeitmodell(MitarbeiterNr, Datum)
            'Setzen von 2 Variablen um Abfrage Verkürzt zu bekommen
            'ein "Tages-" Arbeitsplan

            If AZModell = -99 Then
                ' A model of -99 ends the booking without any message and without refreshing the
                ' parent.
                Exit Sub
            End If

            ' Datum is a string here and is converted implicitly to the Date parameter of
            ' GetAZDataTable.
            Dim dtDataTable As DataTable = GetAZDataTable(Datum, MitarbeiterNr, AZModell)

            ' From/To strings are converted once for the window comparison in the booking-type
            ' switch.
            Dim dtdvon As Date = UtilDate.NZ(DatumVon)
            Dim dtdbis As Date = UtilDate.NZ(DatumBis)

            ' One window per plan category 1 to 5; MinValue together with a False flag means the
            ' category had no row with both Beginn and Ende.
            Dim dtAnfang1 As Date = Date.MinValue
            Dim dtEnde1 As Date = Date.MinValue
            Dim strDatumAnfangKatID1 As String = ""
            Dim strDatumEndeKatID1 As String = ""
            Dim ExistiertKatID1 As Boolean = False

            Dim dtAnfang2 As Date = Date.MinValue
            Dim dtEnde2 As Date = Date.MinValue
            Dim strDatumAnfangKatID2 As String = ""
            Dim strDatumEndeKatID2 As String = ""
            Dim ExistiertKatID2 As Boolean = False

            Dim dtAnfang3 As Date = Date.MinValue
            Dim dtEnde3 As Date = Date.MinValue
            Dim strDatumAnfangKatID3 As String = ""
            Dim strDatumEndeKatID3 As String = ""
            Dim ExistiertKatID3 As Boolean = False

            Dim dtAnfang4 As Date = Date.MinValue
            Dim dtEnde4 As Date = Date.MinValue
            Dim strDatumAnfangKatID4 As String = ""
            Dim strDatumEndeKatID4 As String = ""
            Dim ExistiertKatID4 As Boolean = False

            Dim dtAnfang5 As Date = Date.MinValue
            Dim dtEnde5 As Date = Date.MinValue
            Dim strDatumAnfangKatID5 As String = ""
            Dim strDatumEndeKatID5 As String = ""
            Dim ExistiertKatID5 As Boolean = False

            ' When the plan has no rows, everything below is skipped, including the Auslöse path,
            ' so neither EndBuchenE nor EndBuchenEr runs.
            If dtDataTable.Rows.Count > 0 Then
                For Each row As DataRow In dtDataTable.Rows
                    ' Rows are matched on KategorieID, and rows with other IDs are ignored; if a
                    ' category appears more than once, the last row wins.
                    Select Case row("KategorieID")
                        Case 1 'Arbeitszeit
                            ' A row counts only when both Beginn and Ende are present.
                            If Not IsDBNull(row("Beginn")) AndAlso Not IsDBNull(row("Ende")) Then
                                ExistiertKatID1 = True
                                dtAnfang1 = UtilDate.NZ(row("Beginn")).ToString("HH: mm")
                                dtEnde1 = UtilDate.NZ(row("Ende")).ToString("HH:mm")


                                ' The time of day is attached to a fixed base day and parsed back,
                                ' so all category windows share one calendar day and only the time
                                ' part matters when windows are compared; for example, Beginn
                                ' 07:00 becomes the base day at 07:00:00.
                                strDatumAnfangKatID1 = "30.12.1899 " & dtAnfang1.TimeOfDay.ToString
                                strDatumEndeKatID1 = "30.12.1899 " & dtEnde1.TimeOfDay.ToString

                                dtAnfang1 = UtilDate.NZ(strDatumAnfangKatID1)
                                dtEnde1 = UtilDate.NZ(strDatumEndeKatID1)
                            End If
                        ' Categories 2 to 5 are normalised in the same way as category 1.
                        Case 2 'Uebergang
                            If Not IsDBNull(row("Beginn")) AndAlso Not IsDBNull(row("Ende")) Then
                                ExistiertKatID2 = True
                                dtAnfang2 = UtilDate.NZ(row("Beginn")).ToString("HH:mm")
                                dtEnde2 = UtilDate.NZ(row("Ende")).ToString("HH:mm")

                                strDatumAnfangKatID2 = "30.12.1899 " & dtAnfang2.TimeOfDay.ToString
                                strDatumEndeKatID2 = "30.12.1899 " & dtEnde2.TimeOfDay.ToString

                                dtAnfang2 = UtilDate.NZ(strDatumAnfangKatID2)
                                dtEnde2 = UtilDate.NZ(strDatumEndeKatID2)
                            End If
                        Case 3 'Pause
                            If Not IsDBNull(row("Beginn")) AndAlso Not IsDBNull(row("Ende")) Then
                                ExistiertKatID3 = True
                                dtAnfang3 = UtilDate.NZ(row("Beginn")).ToString("HH:mm")
                                dtEnde3 = UtilDate.NZ(row("Ende")).ToString("HH:mm")

                                strDatumAnfangKatID3 = "30.12.1899 " & dtAnfang3.TimeOfDay.ToString
                                strDatumEndeKatID3 = "30.12.1899 " & dtEnde3.TimeOfDay.ToString

                                dtAnfang3 = UtilDate.NZ(strDatumAnfangKatID3)
                                dtEnde3 = UtilDate.NZ(strDatumEndeKatID3)
                            End If

                        Case 4 ' Ruhephase
                            If Not IsDBNull(row("Beginn")) AndAlso Not IsDBNull(row("Ende")) Then
                                ExistiertKatID4 = True
                                dtAnfang4 = UtilDate.NZ(row("Beginn")).ToString("HH:mm")
                                dtEnde4 = UtilDate.NZ(row("Ende")).ToString("HH:mm")

                                strDatumAnfangKatID4 = "30.12.1899 " & dtAnfang4.TimeOfDay.ToString
                                strDatumEndeKatID4 = "30.12.1899 " & dtEnde4.TimeOfDay.ToString

                                dtAnfang4 = UtilDate.NZ(strDatumAnfangKatID4)
                                dtEnde4 = UtilDate.NZ(strDatumEndeKatID4)
                            End If

                        Case 5 ' Liste
                            If Not IsDBNull(row("Beginn")) AndAlso Not IsDBNull(row("Ende")) Then
                                ExistiertKatID5 = True
                                dtAnfang5 = UtilDate.NZ(row("Beginn")).ToString("HH:mm")
                                dtEnde5 = UtilDate.NZ(row("Ende")).ToString("HH:mm")

                                strDatumAnfangKatID5 = "30.12.1899 " & dtAnfang5.TimeOfDay.ToString
                                strDatumEndeKatID5 = "30.12.1899 " & dtEnde5.TimeOfDay.ToString

                                dtAnfang5 = UtilDate.NZ(strDatumAnfangKatID5)
                                dtEnde5 = UtilDate.NZ(strDatumEndeKatID5)
                            End If


                    End Select
                Next

                Dim dblGVon, dblAZ, dblGBis As Double
                dblGVon = 0
                dblAZ = DateDiff(DateInterval.Minute, dtAnfang1, dtEnde1) / 60 - Pause
                dblGBis = 0
                ' Auslöse entries are written through inDBBuchen with From/To times whatever
                ' booking type was requested, and the method ends there.
                If SonderTyp = ZeitErfSonderTypen.Auslöse Then
                    ' Overtime is always passed as 0 by this class; the stored procedure receives
                    ' it as @UEStd.
                    inDBBuchen(SatzID, Datum, DatumVon, DatumBis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID) : Exit Sub
                End If

                ' AnfangsEndzeit and SollGleichIst send From/To times through
                ' ZeitErf_ZeitenBuchen; Arbeitsstunden sends only the hour total through
                ' ZeitErf_BuchenArbeitszeit.
                Select Case BuchungsTypen
                    Case ZeitErfBuchungsTypen.AnfangsEndzeit
                        ' Holds when a category-1 window exists and the booked span lies inside
                        ' it, e.g. plan 07:00–16:00 with booking 08:00–12:00, while a booking of
                        ' 06:00–12:00 fails the first comparison; full Date values are compared,
                        ' so this reflects time of day only when DatumVon and DatumBis carry the
                        ' same base day as the plan.
                        If ExistiertKatID1 = True AndAlso dtdvon >= dtAnfang1 AndAlso dtdbis <= dtEnde1 Then
                            inDBBuchen(SatzID, Datum, DatumVon, DatumBis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)
                        Else
                            inDBBuchen(SatzID, Datum, DatumVon, DatumBis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)
                        End If


                    ' No From/To times are sent; Arbeitszeit carries the hours.
                    Case ZeitErfBuchungsTypen.Arbeitsstunden
                        inDBBuchenArbZeit(SatzID, Datum, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)

                    Case ZeitErfBuchungsTypen.SollGleichIst
                        inDBBuchen(SatzID, Datum, DatumVon, DatumBis, MitarbeiterNr, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)
                End Select

            End If
        End If
    End Sub

    ''' <summary>
    ''' Crew booking: the working-time model comes from the crew's monteur number returned by
    ''' GetMonteurnummerByKollonenid, then the inputs are checked, and no day plan is loaded;
    ''' AnfangsEndzeit and SollGleichIst share one stored procedure, while Arbeitsstunden uses the
    ''' hours-only one.
    ''' </summary>
    Public Sub KolonneBuchen(ByVal intKolonneID As Integer, ByVal BuchungsTypen As ZeitErfBuchungsTypen)
        'Finde heraus ob das eine Arbeitswert- od Wochenmodell ist
        AZModell = getArbeitszeitmodell(ZeitErfAllgemein.GetMonteurnummerByKollonenid(intKolonneID), UtilDate.NZ(Datum))
        ' The model lookup runs before the input check, so it is called even when the inputs are
        ' empty.
        If AZModell = -99 Then
            Exit Sub
        End If

        ' A crew ID of 0 counts as Nothing and ends the call without a booking.
        If Datum <> Nothing And intKolonneID <> Nothing And DatumVon <> Nothing And DatumBis <> Nothing Then
            Select Case BuchungsTypen
                Case ZeitErfBuchungsTypen.AnfangsEndzeit, ZeitErfBuchungsTypen.SollGleichIst
                    KolonneinDBBuchen(SatzID, Datum, DatumVon, DatumBis, intKolonneID, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)

                Case ZeitErfBuchungsTypen.Arbeitsstunden
                    KolonneinDBBuchenArbeitszeit(SatzID, Datum, intKolonneID, Arbeitszeit, Lohn, Lohnart, Pause, Multi, Bemerkung, AZModell, VorgangsArt, VorgangsNr, KST, SonderTyp, 0, ÜKat, Tage, AusloeseID)

            End Select
        End If
    End Sub

    Private Function GetÜWerte() As String
        Return ""

    End Function

    ''' <summary>
    ''' Returns the plan rows for one employee and day in two steps: first the stored procedure
    ''' ZeitErf_GetEinzelTagWerte, and if that yields no rows, the week model resolved through
    ''' ZeitErf_WochenModellIntervall and read from ZeitErf_WochenModell. Being Shared, it needs no
    ''' instance, and the result may be empty.
    ''' </summary>
    Public Shared Function GetAZDataTable(ByVal datum As Date, ByVal Ma As Integer, ByVal AZ As Integer) As DataTable
        Dim dtTmpTbl As New DataTable
        Dim objCmd As New SqlClient.SqlCommand
        ' The connection comes from ZeitErfConnect.SqlConnector, and GetData runs the command.
        objCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
        objCmd.CommandType = CommandType.StoredProcedure
        objCmd.CommandText = "ZeitErf_GetEinzelTagWerte"
        objCmd.Parameters.AddWithValue("@Datum", datum.Date)
        objCmd.Parameters.AddWithValue("@MaId", Ma)
        ' Weekday numbers run from 1 for Monday to 7 for Sunday: DayOfWeek gives Sunday as 0,
        ' which is remapped to 7, while Monday to Saturday keep 1 to 6, so a Wednesday sends 3.
        objCmd.Parameters.AddWithValue("@TagNr", IIf(datum.DayOfWeek = DayOfWeek.Sunday, 7, datum.DayOfWeek))
        objCmd.Parameters.AddWithValue("@WochenID", AZ)
        dtTmpTbl = ZeitErfConnect.SqlConnector.GetData(objCmd)
        ' Any row from the day-specific procedure wins, and the week model is not consulted.
        If dtTmpTbl.Rows.Count > 0 Then
            Return dtTmpTbl
        End If

        'Versuch number 2
        'Check if wochenmodellintervall

        Dim strWeek As String = EvrovanCalendar.DateToWeek(datum)

        ' DateToWeek is expected to give the year and the calendar week separated by a slash; any
        ' other shape skips the interval lookup and keeps the passed model ID.
        Dim temp() As String = strWeek.Split("/")
        If temp.Count = 2 Then
            Dim valYear As Integer = UtilInt.NZ(temp(0))
            Dim valWeek As Integer = UtilInt.NZ(temp(1))
            ' Picks a week model whose calendar-week range for that year and employee contains the
            ' week; for week 12, an interval with VonKW 10 and BisKW 14 matches.
            Dim valWochenmodellID As Integer = ZeitErfConnect.SqlConnector.GetOneValue("SELECT WochenModellID FROM ZeitErf_WochenModellIntervall WHERE Jahr = " & valYear & " AND VonKW <= " & valWeek & " AND BisKW >= " & valWeek & " AND ObjID = " & Ma)
            ' A non-zero ID converts to True and replaces AZ; zero keeps the model passed in by
            ' the caller.
            If valWochenmodellID Then
                AZ = valWochenmodellID
            End If
        End If
        ' Same weekday mapping as in the procedure call, applied to the model now held in AZ.
        dtTmpTbl = ZeitErfConnect.SqlConnector.GetData("SELECT KategorieID, Beginn, Ende, Pause FROM ZeitErf_WochenModell WHERE WochenID = " & AZ & " And Wochentag = " & IIf(datum.DayOfWeek = DayOfWeek.Sunday, 7, datum.DayOfWeek))
        If dtTmpTbl.Rows.Count > 0 Then
            Return dtTmpTbl
        End If
        ' An empty table is returned as is; Buchen checks Rows.Count.
        Return dtTmpTbl
    End Function


    ''' <summary>
    ''' Writes one employee booking with From/To times via ZeitErf_ZeitenBuchen, tagged with the
    ''' computer ID and the current user name. The table returned by the procedure goes to
    ''' EndBuchenE, and any exception goes to EndBuchenEr and is not rethrown.
    ''' </summary>
    Private Sub inDBBuchen(ByVal SatzID As Integer, ByVal BuchungsDatum As String, ByVal dvon As String, ByVal dbis As String,
                           ByVal intMitarbeiter As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer,
                           ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                           ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                           ByVal intTage As Double, ByVal intAusloeseID As Integer)
        Try
            Dim objCmd As New SqlClient.SqlCommand
            Dim comid As String
            Dim comusername As String
            ' Computer ID and user name identify where and by whom the booking was made and are
            ' sent as @RechnerID and @UserID.
            comid = Quatero.Basis.Datenbank.SqlConnect.GetSqlComputerId
            comusername = Quatero.Basis.ZugriffRecht.GetCurrentUserName()
            objCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            objCmd.CommandType = CommandType.StoredProcedure
            objCmd.CommandText = "ZeitErf_ZeitenBuchen"

            objCmd.Parameters.AddWithValue("@RechnerID", UtilString.NZ(comid))
            objCmd.Parameters.AddWithValue("@UserID", UtilString.NZ(comusername))
            objCmd.Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            ' Date strings are converted with UtilDate.NZ only at this point.
            objCmd.Parameters.AddWithValue("@Datum", UtilDate.NZ(BuchungsDatum))
            objCmd.Parameters.AddWithValue("@ZeitVon", UtilDate.NZ(dvon))
            objCmd.Parameters.AddWithValue("@ZeitBis", UtilDate.NZ(dbis))
            objCmd.Parameters.AddWithValue("@Mitarbeiter", UtilInt.NZ(intMitarbeiter))
            ' Sent as the fixed string 4 by all four booking routines.
            objCmd.Parameters.AddWithValue("@Gruppe", "4")
            objCmd.Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            objCmd.Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            objCmd.Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            objCmd.Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            objCmd.Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            objCmd.Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            objCmd.Parameters.AddWithValue("@AzModell", UtilInt.NZ(intAzModell))
            objCmd.Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            objCmd.Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            objCmd.Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            ' The integer overtime value is sent as a double.
            objCmd.Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            objCmd.Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            objCmd.Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            objCmd.Parameters.AddWithValue("@Tage", UtilDouble.NZ(intTage))
            objCmd.Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            ' The returned table is handed to EndBuchenE for follow-up processing and the parent
            ' refresh.
            Dim dtSatzID As DataTable = ZeitErfConnect.SqlConnector.GetData(objCmd)
            EndBuchenE(dtSatzID)
        Catch ex As Exception
            EndBuchenEr()
        End Try
    End Sub

    Private Sub KolonneinDBBuchen(ByVal SatzID As Integer, ByVal BuchungsDatum As String, ByVal dvon As String, ByVal dbis As String,
                                  ByVal intKolonnenID As Integer, ByVal dblAZ As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer,
                                  ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                                  ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer,
                                  ByVal intTage As Double, ByVal intAusloeseID As Integer)
        Try
            Dim objCmd As New SqlClient.SqlCommand
            Dim comid As String
            Dim comusername As String
            comid = Quatero.Basis.Datenbank.SqlConnect.GetSqlComputerId
            comusername = Quatero.Basis.ZugriffRecht.GetCurrentUserName()
            objCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            objCmd.CommandType = CommandType.StoredProcedure
            objCmd.CommandText = "ZeitErf_KolonneZeitenBuchen"

            objCmd.Parameters.AddWithValue("@RechnerID", UtilString.NZ(comid))
            objCmd.Parameters.AddWithValue("@UserID", UtilString.NZ(comusername))
            objCmd.Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            objCmd.Parameters.AddWithValue("@Datum", UtilDate.NZ(BuchungsDatum))
            objCmd.Parameters.AddWithValue("@ZeitVon", UtilDate.NZ(dvon))
            objCmd.Parameters.AddWithValue("@ZeitBis", UtilDate.NZ(dbis))
            objCmd.Parameters.AddWithValue("@Kolonne", UtilInt.NZ(intKolonnenID))
            objCmd.Parameters.AddWithValue("@Gruppe", "4")
            objCmd.Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            objCmd.Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            objCmd.Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            objCmd.Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            objCmd.Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            objCmd.Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            objCmd.Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            objCmd.Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            objCmd.Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            objCmd.Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            objCmd.Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            objCmd.Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            objCmd.Parameters.AddWithValue("@Tage", UtilDouble.NZ(intTage))
            objCmd.Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            Dim dtSatzID As DataTable = ZeitErfConnect.SqlConnector.GetData(objCmd)
            EndBuchenE(dtSatzID)
        Catch ex As Exception
            EndBuchenEr()
        End Try
    End Sub

    Private Sub inDBBuchenArbZeit(ByVal SatzID As Integer, ByVal Buchungsdatum As String, ByVal intMitarbeiter As Integer,
                                  ByVal dblAZ As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer,
                                  ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                                  ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer, ByVal intTage As Double,
                                  ByVal intAusloeseID As Integer)
        Try
            Dim objCmd As New SqlClient.SqlCommand
            Dim comid As String
            Dim comusername As String
            comid = Quatero.Basis.Datenbank.SqlConnect.GetSqlComputerId
            comusername = Quatero.Basis.ZugriffRecht.GetCurrentUserName()
            objCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            objCmd.CommandType = CommandType.StoredProcedure
            objCmd.CommandText = "ZeitErf_BuchenArbeitszeit"
            'Setzt den Text der zum Connection objekt ausgeführt werden soll

            objCmd.Parameters.AddWithValue("@RechnerID", UtilString.NZ(comid))
            objCmd.Parameters.AddWithValue("@UserID", UtilString.NZ(comusername))
            objCmd.Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            objCmd.Parameters.AddWithValue("@Datum", UtilDate.NZ(Buchungsdatum))
            objCmd.Parameters.AddWithValue("@Mitarbeiter", UtilInt.NZ(intMitarbeiter))
            objCmd.Parameters.AddWithValue("@Gruppe", "4")
            objCmd.Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            objCmd.Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            objCmd.Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            objCmd.Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            objCmd.Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            objCmd.Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            objCmd.Parameters.AddWithValue("@AzModell", UtilInt.NZ(intAzModell))
            objCmd.Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            objCmd.Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            objCmd.Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            objCmd.Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            objCmd.Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            objCmd.Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            objCmd.Parameters.AddWithValue("@Tage", UtilDouble.NZ(intTage))
            objCmd.Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            Dim dtSatzID As DataTable = ZeitErfConnect.SqlConnector.GetData(objCmd)
            EndBuchenE(dtSatzID)
        Catch ex As Exception
            EndBuchenEr()
        End Try

    End Sub

    Private Sub KolonneinDBBuchenArbeitszeit(ByVal SatzID As Integer, ByVal BuchungsDatum As String, ByVal intKolonnenID As Integer,
                                             ByVal dblAZ As Double, ByVal dblLohn As Double, ByVal intLohnart As Integer,
                                             ByVal dblPause As Double, ByVal dblMulti As Double, ByVal strBemerk As String, ByVal intAzModell As Integer,
                                             ByVal strProjArt As String, ByVal strProjNr As String, ByVal strMCCBKST As String, ByVal intTyp As Integer, ByVal intUestd As Integer, ByVal intÜKat As Integer, ByVal intTage As Double,
                                             ByVal intAusloeseID As Integer)
        Try
            Dim objCmd As New SqlClient.SqlCommand
            Dim comid As String
            Dim comusername As String
            comid = Quatero.Basis.Datenbank.SqlConnect.GetSqlComputerId
            comusername = Quatero.Basis.ZugriffRecht.GetCurrentUserName()
            objCmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            objCmd.CommandType = CommandType.StoredProcedure
            objCmd.CommandText = "ZeitErf_KolonneArbeitsZeitenBuchen"
            'Setzt den Text der zum Connection objekt ausgeführt werden soll

            objCmd.Parameters.AddWithValue("@RechnerID", UtilString.NZ(comid))
            objCmd.Parameters.AddWithValue("@UserID", UtilString.NZ(comusername))
            objCmd.Parameters.AddWithValue("@SatzID", UtilInt.NZ(SatzID, -1))
            objCmd.Parameters.AddWithValue("@Datum", UtilDate.NZ(BuchungsDatum))
            objCmd.Parameters.AddWithValue("@Kolonne", UtilInt.NZ(intKolonnenID))
            objCmd.Parameters.AddWithValue("@Gruppe", "4")
            objCmd.Parameters.AddWithValue("@Arbeitszeit", UtilDouble.NZ(dblAZ))
            objCmd.Parameters.AddWithValue("@Lohn", UtilDouble.NZ(dblLohn))
            objCmd.Parameters.AddWithValue("@Lohnart", UtilInt.NZ(intLohnart))
            objCmd.Parameters.AddWithValue("@Pause", UtilDouble.NZ(dblPause))
            objCmd.Parameters.AddWithValue("@Multi", UtilDouble.NZ(dblMulti))
            objCmd.Parameters.AddWithValue("@Bemerkung", UtilString.NZ(strBemerk))
            objCmd.Parameters.AddWithValue("@Art", UtilString.Convert(strProjArt))
            objCmd.Parameters.AddWithValue("@ProjektNr", UtilString.Convert(strProjNr))
            objCmd.Parameters.AddWithValue("@KST", UtilString.NZ(strMCCBKST))
            objCmd.Parameters.AddWithValue("@UEStd", UtilDouble.NZ(intUestd))
            objCmd.Parameters.AddWithValue("@Typ", UtilInt.NZ(intTyp))
            objCmd.Parameters.AddWithValue("@ÜKat", UtilInt.NZ(intÜKat))
            objCmd.Parameters.AddWithValue("@Tage", UtilDouble.NZ(intTage))
            objCmd.Parameters.AddWithValue("@AusloeseID", UtilInt.NZ(intAusloeseID))
            Dim dtSatzID As DataTable = ZeitErfConnect.SqlConnector.GetData(objCmd)
            EndBuchenE(dtSatzID)
        Catch ex As Exception
            EndBuchenEr()
        End Try
    End Sub

    ''' <summary>
    ''' Success path shared by all four booking routines: the message appears at most once per
    ''' instance, then ZeitErfBuchenClass.NachBuchen receives this object and the returned table,
    ''' and finally the parent form is refreshed with the same table.
    ''' </summary>
    Private Sub EndBuchenE(ByVal dtSatzID As DataTable)
        If blnNachrichtAnz Then
            ' Cleared before the message is shown, so any later booking on this instance skips it.
            blnNachrichtAnz = False
            Call EvrovanMsgBox.Show("Buchen erfolgreich ausgeführt.", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "ZeiterfBuchEing", "BuchungErfolgreich", "Buchen erfolgreich!")
        End If

        Dim buchclass As New ZeitErfBuchenClass
        ' Passing Me gives NachBuchen access to all public booking properties set in the
        ' constructor.
        buchclass.NachBuchen(Me, dtSatzID)

        ' Runs only when a parent form was passed to the constructor.
        If Not IsNothing(Main) Then
            Main.refreshafterBuchen(dtSatzID)
        End If

    End Sub

    ''' <summary>
    ''' Error path: shows its message every time, whatever blnNachrichtAnz holds, and refreshes the
    ''' parent with Nothing in place of a result table.
    ''' </summary>
    Private Sub EndBuchenEr()
        Call EvrovanMsgBox.Show("Buchen mit Fehler beendet", EvrovanMsgBoxStyle.ButtonOKOnly, "", "", "ZeiterfBuchEing", "BuchungFehler", "Buchen erfolgreich!")
        If Not IsNothing(Main) Then
            Main.refreshafterBuchen(Nothing)
        End If
    End Sub

End Class
