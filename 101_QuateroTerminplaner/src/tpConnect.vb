' Connects the appointment planner to the database and to the rest of the program. The shared
' loaders call stored procedures for a day, week or month, turn every result row into a tpTermin
' and leave out rows without a resource. Other functions read a single appointment or export data,
' map employee numbers to planner resources, and write appointment changes that arrive from regie
' processes into the planner tables. All database access goes through the shared SqlConnector. The
' last region opens the main form through one shared FormManager and calls into it through
' delegates and FormManagerInvoke.
Option Explicit On

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Terminplaner.Allgemein
Imports System.Data.SqlClient
Imports QuateRo.WebService.Kalender
Imports System.Windows.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis
Imports Quatero.Basis.App

''' <summary>
''' Only OpenTerminplanerShowTermin and OpenTerminplanerTerminAnlegen_Kunde are instance members,
''' and they implement ItpConnectProvider. Every other member is Shared, so callers use them without
''' an instance.
''' </summary>
Public Class tpConnect
    Implements ItpConnectProvider

    ''' <summary>
    ''' Every query in this class goes through this single shared connector, so assigning a
    ''' different connector redirects all reads and writes at once.
    ''' </summary>
    Public Shared Property SqlConnector As SqlConnector = New SqlConnector

    ''' <summary>
    ''' Returns the appointments of one day for an object type and appointment kind. The result is
    ''' an empty list when nothing matches, and Nothing after any error, so callers must handle
    ''' both.
    ''' </summary>
    Public Shared Function GetTagesTermine(ObjektTyp As Integer, TerminArt As Integer, TagesDatum As DateTime) As List(Of tpTermin)
        Dim cmd As New SqlCommand
        Dim dt As DataTable
        Dim dr As DataRow
        Dim tmNeu As tpTermin
        Dim Terminliste As New List(Of tpTermin)

        Try
            cmd.Connection = SqlConnector.GetSqlCon()
            ' The timeout is in seconds and is six times the SqlCommand default of 30. The three
            ' list loaders use it; GetTermin keeps the default.
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "TP_GetTagestermine"
            cmd.Parameters.AddWithValue("@TypId", ObjektTyp)
            cmd.Parameters.AddWithValue("@TerminArt", TerminArt)
            ' ToShortDateString sends only the date part, as text in the current culture's short
            ' format, so the time of TagesDatum never reaches the procedure.
            cmd.Parameters.AddWithValue("@TagesDatum", TagesDatum.ToShortDateString)

            dt = SqlConnector.GetData(cmd)
            Dim index As Integer
            For Each dr In dt.Rows
                tmNeu = New tpTermin

                ' ProjektID and LfdNr are converted without NZ, so a null in either column throws.
                ' The catch below then discards the whole list instead of skipping one row.
                tmNeu.ProjektId = CType(dr("ProjektID"), Integer)
                tmNeu.LfdNr = CType(dr("LfdNr"), Integer)
                tmNeu.Beschreibung = UtilString.NZ(dr.Item("Beschreibung"))
                tmNeu.Anfang = CDate(dr("Anfang"))
                tmNeu.Ende = CDate(dr("Ende"))
                tmNeu.SetAnfangEnde(CDate(dr("Anfang")), CDate(dr("Ende")))
                tmNeu.KdNr = UtilInt.NZ(dr("KundenNr"))
                tmNeu.KdName = UtilString.NZ(dr("SuchName"))
                tmNeu.KdName1 = UtilString.NZ(dr("Name1"))
                tmNeu.KdName2 = UtilString.NZ(dr("Name2"))
                tmNeu.KdStrasse = UtilString.NZ(dr("Strasse"))
                tmNeu.KdOrt = UtilString.NZ(dr("Ort"))
                tmNeu.KdTel = UtilString.NZ(dr("Telefon"))
                tmNeu.RessourceId = UtilInt.NZ(dr("RessourceID"))
                tmNeu.VorgangNr = UtilString.NZ(dr("VorgangNr"))
                ' FromWin32 reads the integer as a Win32 colour value, which stores red in the low
                ' byte, then green, then blue.
                tmNeu.Color = System.Drawing.ColorTranslator.FromWin32(UtilInt.NZ(dr("Farbe")))
                tmNeu.SerienId = UtilInt.NZ(dr("SerienId"))
                tmNeu.ProjektNr = UtilString.NZ(dr("ProjektNr"))
                tmNeu.TerminartBeschreibung = UtilString.NZ(dr("TerminartBeschreibung"))
                tmNeu.AbANummer = UtilString.NZ(dr("AbANummer"))
                tmNeu.WatNummer = UtilString.NZ(dr("WatNummer"))
                tmNeu.Sachbearbeiter = UtilString.NZ(dr("Sachbearbeiter"))
                tmNeu.Zuständiger = UtilString.NZ(dr("Zuständiger"))
                tmNeu.OutlookVerknüpft = UtilBool.NZ(dr("OutlookVerknuepft"))
                tmNeu.GoogleVerknüpft = UtilBool.NZ(dr("GoogleVerknuepft"))
                tmNeu.ErinnerungVorhanden = UtilBool.NZ(dr("ErinnerungVorhanden"))

                ' Because of this filter, the returned list can hold fewer entries than the
                ' procedure returned rows.
                If tmNeu.RessourceId <> 0 Then         'Offline Termin ausblenden
                    Terminliste.Add(tmNeu)
                    index = index + 1
                End If

            Next dr

            Return Terminliste
        Catch ex As Exception
            ' Err.Description carries the text of the caught exception here, so the message shows
            ' the database or conversion error to the user.
            MsgBox("#tpConnect:GetTagesTermine# " & vbCrLf & "Beim auslesen der Termine ist ein Fehler aufgetreten." & vbCrLf & Err.Description, vbCritical)
            Return Nothing
        End Try

    End Function


    ''' <summary>
    ''' Works like GetTagesTermine but passes a von/bis range. Both bounds are sent as short date
    ''' strings, so any time of day in VonDatum or BisDatum is dropped.
    ''' </summary>
    Public Shared Function GetWochenTermine(ObjektTyp As Integer, TerminArt As Integer, VonDatum As DateTime, BisDatum As DateTime) As List(Of tpTermin)
        Dim cmd As New SqlCommand
        Dim dr As DataRow
        Dim dt As DataTable

        Dim tmNeu As tpTermin
        Dim Terminliste As New List(Of tpTermin)

        Try
            cmd.Connection = SqlConnector.GetSqlCon()
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "TP_GetWochentermine"
            cmd.Parameters.AddWithValue("@TypId", ObjektTyp)
            cmd.Parameters.AddWithValue("@TerminArt", TerminArt)
            cmd.Parameters.AddWithValue("@VonDatum", VonDatum.ToShortDateString)
            cmd.Parameters.AddWithValue("@BisDatum", BisDatum.ToShortDateString)
            dt = SqlConnector.GetData(cmd)
            Dim index As Integer
            For Each dr In dt.Rows

                tmNeu = New tpTermin

                tmNeu.ProjektId = CType(dr("ProjektID"), Integer)
                tmNeu.LfdNr = CType(dr("LfdNr"), Integer)
                tmNeu.Beschreibung = UtilString.NZ(dr("Beschreibung"))
                tmNeu.SetAnfangEnde(CDate(dr("Anfang")), CDate(dr("Ende")))
                tmNeu.KdNr = UtilInt.NZ(dr("KundenNr"))
                tmNeu.KdName = UtilString.NZ(dr("SuchName"))
                tmNeu.KdName1 = UtilString.NZ(dr("Name1"))
                tmNeu.KdName2 = UtilString.NZ(dr("Name2"))
                tmNeu.KdStrasse = UtilString.NZ(dr("Strasse"))
                tmNeu.KdOrt = UtilString.NZ(dr("Ort"))
                tmNeu.KdTel = UtilString.NZ(dr("Telefon"))
                tmNeu.RessourceId = UtilInt.NZ(dr("RessourceID"))
                tmNeu.VorgangNr = UtilString.NZ(dr("VorgangNr"))
                tmNeu.Color = System.Drawing.ColorTranslator.FromWin32(UtilInt.NZ(dr("Farbe")))
                tmNeu.SerienId = UtilInt.NZ(dr("SerienId"))
                tmNeu.ProjektNr = UtilString.NZ(dr("ProjektNr"))
                tmNeu.TerminartBeschreibung = UtilString.NZ(dr("TerminartBeschreibung"))
                tmNeu.AbANummer = UtilString.NZ(dr("AbANummer"))
                tmNeu.WatNummer = UtilString.NZ(dr("WatNummer"))
                tmNeu.Sachbearbeiter = UtilString.NZ(dr("Sachbearbeiter"))
                tmNeu.Zuständiger = UtilString.NZ(dr("Zuständiger"))
                tmNeu.OutlookVerknüpft = UtilBool.NZ(dr("OutlookVerknuepft"))
                tmNeu.GoogleVerknüpft = UtilBool.NZ(dr("GoogleVerknuepft"))
                tmNeu.ErinnerungVorhanden = UtilBool.NZ(dr("ErinnerungVorhanden"))

                If tmNeu.RessourceId <> 0 Then         'Offline Termine ausblenden
                    Terminliste.Add(tmNeu)
                    index = index + 1
                End If
            Next dr

            Return Terminliste
        Catch ex As Exception
            MsgBox("#tpConnect:GetWochenTermine# " & vbCrLf & "Beim auslesen der Termine ist ein Fehler aufgetreten." & vbCrLf & Err.Description, vbCritical)
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Expands any date into its whole calendar month before calling the procedure. Only the year
    ''' and month of Monat are used.
    ''' </summary>
    Public Shared Function GetMonatsTermine(ObjektTyp As Integer, TerminArt As Integer, Monat As Date) As List(Of tpTermin)
        Dim cmd As New SqlCommand
        Dim dr As DataRow
        Dim dt As DataTable

        Dim tmNeu As tpTermin
        Dim Terminliste As New List(Of tpTermin)

        Dim VonDatum As Date = DateAndTime.DateSerial(Monat.Year, Monat.Month, 1)
        ' DaysInMonth gives the last day of the month. For a day in February of a leap year it
        ' returns 29, so the range runs from the 1st to the 29th. For a day in April it returns
        ' 30.
        Dim BisDatum As Date = DateAndTime.DateSerial(Monat.Year, Monat.Month, Date.DaysInMonth(Monat.Year, Monat.Month))

        Try
            cmd.Connection = SqlConnector.GetSqlCon()
            cmd.CommandTimeout = 180
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "TP_GetMonatstermine"
            cmd.Parameters.AddWithValue("@TypId", ObjektTyp)
            cmd.Parameters.AddWithValue("@TerminArt", TerminArt)
            cmd.Parameters.AddWithValue("@VonDatum", VonDatum.ToShortDateString)
            cmd.Parameters.AddWithValue("@BisDatum", BisDatum.ToShortDateString)
            dt = SqlConnector.GetData(cmd)
            Dim index As Integer
            For Each dr In dt.Rows

                tmNeu = New tpTermin

                tmNeu.ProjektId = CType(dr("ProjektID"), Integer)
                tmNeu.LfdNr = CType(dr("LfdNr"), Integer)
                tmNeu.Beschreibung = UtilString.NZ(dr("Beschreibung"))
                tmNeu.SetAnfangEnde(CDate(dr("Anfang")), CDate(dr("Ende")))
                tmNeu.KdNr = UtilInt.NZ(dr("KundenNr"))
                tmNeu.KdName = UtilString.NZ(dr("SuchName"))
                tmNeu.KdName1 = UtilString.NZ(dr("Name1"))
                tmNeu.KdName2 = UtilString.NZ(dr("Name2"))
                tmNeu.KdStrasse = UtilString.NZ(dr("Strasse"))
                tmNeu.KdOrt = UtilString.NZ(dr("Ort"))
                tmNeu.KdTel = UtilString.NZ(dr("Telefon"))
                tmNeu.RessourceId = UtilInt.NZ(dr("RessourceID"))
                tmNeu.VorgangNr = UtilString.NZ(dr("VorgangNr"))
                tmNeu.Color = System.Drawing.ColorTranslator.FromWin32(UtilInt.NZ(dr("Farbe")))
                tmNeu.SerienId = UtilInt.NZ(dr("SerienId"))
                tmNeu.ProjektNr = UtilString.NZ(dr("ProjektNr"))
                tmNeu.TerminartBeschreibung = UtilString.NZ(dr("TerminartBeschreibung"))
                tmNeu.AbANummer = UtilString.NZ(dr("AbANummer"))
                tmNeu.WatNummer = UtilString.NZ(dr("WatNummer"))
                tmNeu.Sachbearbeiter = UtilString.NZ(dr("Sachbearbeiter"))
                tmNeu.Zuständiger = UtilString.NZ(dr("Zuständiger"))
                tmNeu.OutlookVerknüpft = UtilBool.NZ(dr("OutlookVerknuepft"))
                tmNeu.GoogleVerknüpft = UtilBool.NZ(dr("GoogleVerknuepft"))
                tmNeu.ErinnerungVorhanden = UtilBool.NZ(dr("ErinnerungVorhanden"))
                If tmNeu.RessourceId <> 0 Then         'Offline Termin ausblenden
                    Terminliste.Add(tmNeu)
                    index = index + 1
                End If

            Next dr

            Return Terminliste
        Catch ex As Exception
            MsgBox("#tpConnect:GetMonatsTermine# " & vbCrLf & "Beim auslesen der Termine ist ein Fehler aufgetreten." & vbCrLf & Err.Description, vbCritical)
            Return Nothing

        End Try

    End Function


    ''' <summary>
    ''' Loads one appointment by its key, ProjektId plus LfdNr. It returns Nothing when no row
    ''' exists and also after an error, which has already been shown to the user.
    ''' </summary>
    Public Shared Function GetTermin(ProjektId As Integer, LfdNr As Integer) As tpTermin
        Dim cmd As New SqlCommand
        Dim dt As DataTable

        Try
            cmd.Connection = SqlConnector.GetSqlCon()
            cmd.CommandType = CommandType.StoredProcedure
            cmd.CommandText = "TP_GetTermin"
            cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
            cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
            dt = SqlConnector.GetData(cmd)
            ' Only the first row is read. Unlike the list loaders, it fills no colour, link flags,
            ' reminder flag or appointment-kind text, and it is the only loader here that sets
            ' EventID.
            If dt.Rows.Count > 0 Then
                Dim tmNeu As New tpTermin
                tmNeu.ProjektId = CType(dt.Rows(0)("ProjektID"), Integer)
                tmNeu.LfdNr = CType(dt.Rows(0)("LfdNr"), Integer)
                tmNeu.Beschreibung = UtilString.NZ(dt.Rows(0)("Beschreibung"))
                tmNeu.Anfang = CDate(dt.Rows(0)("Anfang"))
                tmNeu.Ende = CDate(dt.Rows(0)("Ende"))
                tmNeu.SetAnfangEnde(CDate(dt.Rows(0)("Anfang")), CDate(dt.Rows(0)("Ende")))
                tmNeu.KdNr = UtilInt.NZ(dt.Rows(0)("KundenNr"))
                tmNeu.KdName = UtilString.NZ(dt.Rows(0)("SuchName"))
                tmNeu.KdName1 = UtilString.NZ(dt.Rows(0)("Name1"))
                tmNeu.KdName2 = UtilString.NZ(dt.Rows(0)("Name2"))
                tmNeu.KdStrasse = UtilString.NZ(dt.Rows(0)("Strasse"))
                tmNeu.KdOrt = UtilString.NZ(dt.Rows(0)("Ort"))
                tmNeu.KdTel = UtilString.NZ(dt.Rows(0)("Telefon"))
                tmNeu.RessourceId = UtilInt.NZ(dt.Rows(0)("RessourceID"))
                tmNeu.VorgangNr = UtilString.NZ(dt.Rows(0)("VorgangNr"))
                tmNeu.SerienId = UtilInt.NZ(dt.Rows(0)("SerienId"))
                tmNeu.ProjektNr = UtilString.NZ(dt.Rows(0)("ProjektNr"))
                tmNeu.Sachbearbeiter = UtilString.NZ(dt.Rows(0)("Sachbearbeiter"))
                tmNeu.Zuständiger = UtilString.NZ(dt.Rows(0)("Zuständiger"))
                tmNeu.EventID = UtilString.NZ(dt.Rows(0)("EventID"))
                ' Both properties start out holding the same loaded value, so a later change to
                ' EventID can be compared against what was read.
                tmNeu.EventIDBackup = tmNeu.EventID

                Return tmNeu

            End If

            Return Nothing
        Catch ex As Exception
            MsgBox("#tpConnect:GetTermin# " & vbCrLf & "Beim auslesen des Termin ist ein Fehler aufgetreten." & vbCrLf & Err.Description, vbCritical)
            Return Nothing

        End Try

    End Function

    ''' <summary>
    ''' Returns one export row for the appointment as booked on the given resource. The booking and
    ''' the object are inner joins, so the table is empty when that resource is not booked on the
    ''' appointment. Missing regie link, customer or regie header data comes back as nulls. There is
    ''' no catch, so database errors reach the caller.
    ''' </summary>
    Public Shared Function GetTerminDataForExport(ProjektId As Integer, LfdNr As Integer, RessourceID As Integer) As DataTable
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = " SELECT tm.Beschreibung, tm.Anfang As [Beginn], tm.Ende, tm.ProjektNr, tm.Sachbearbeiter, rv.VorgangNr_Regie As [RegieVorgNr], " &
             " tObj.Bezeichnung As [Monteur], " &
             " kv.KundenNr As [KundenNr], kdView.SuchName As [KdSuchName], kdView.Name1 As [KdName1], kdView.Name2 As [KdName2],  " &
             " kdView.Strasse As [KdStrasse], kdView.PLZ As [KdPLZ], kdView.Ort As [KdOrt], kdView.Telefon As [KdTelefon], kdView.Handy As [KdHandy], " &
             " kdView.Fax As [KdFax], kdView.Briefanrede As [KdBriefanrede], kdView.zuHänden As [KdzuHänden], kdView.eMail As [KdeMail], kdView.Fahrtzone As [KdFahrtzone], " &
             " kk.KundenNummer As [Regie_RECH_KundenNr], kk.Anrede As [Regie_RECH_Anrede], kk.Name1 As [Regie_RECH_Name1], kk.Name2 As [Regie_RECH_Name2], " &
             " kk.Strasse As [Regie_RECH_Strasse], kk.Land As [Regie_RECH_Land], kk.PLZ As [Regie_RECH_PLZ], kk.Ort As [Regie_RECH_Ort], kk.Telefon As [Regie_RECH_Telefon], " &
             " kk.B_KundenNummer As [Regie_ARB_KundenNr], kk.B_Anrede As [Regie_ARB_Anrede], kk.B_Name1 As [Regie_ARB_Name1], kk.B_Name2 As [Regie_ARB_Name2], " &
             " kk.B_Strasse As [Regie_ARB_Strasse], kk.B_Land As [Regie_ARB_Land], kk.B_PLZ As [Regie_ARB_PLZ], kk.B_Ort As [Regie_ARB_Ort], kk.B_Telefon As [Regie_ARB_Telefon],  " &
             " ta.Bezeichnung As [TerminartBezeichnung] " &
             " FROM pm_ProjektTeilaufgaben As tm " &
             " INNER JOIN pm_RessourcenBelegung As rb ON rb.ProjektID=tm.ProjektID AND rb.TeilaufgabeNr=tm.LfdNr  " &
             " INNER JOIN pm_Objekte As tObj ON tObj.RessourceID=rb.RessourceID " &
             " LEFT JOIN pm_Termin_Regie_Verknüpfung As rv ON rv.ProjektID=tm.ProjektID AND rv.LfdNr=tm.LfdNr  " &
             " LEFT JOIN pm_TeilaufgabenKundenVerknüpfung As kv ON kv.VorgangNr=tm.ProjektID AND kv.ProjektLfdNr=tm.LfdNr  " &
             " LEFT JOIN TpAdressenView As kdView ON kdView.ProjektID=tm.ProjektID AND kdView.LfdNr=tm.LfdNr  " &
             " LEFT JOIN KleinteilKopf As kk ON kk.Nummer=Substring(rv.VorgangNr_Regie, 0, LEN(rv.VorgangNr_Regie) - 1) " &
             " LEFT JOIN pm_Projekte As ta ON ta.ProjektID=tm.ProjektID " &
             " WHERE tm.ProjektID=@ProjektID AND tm.LfdNr=@LfdNr AND rb.RessourceID=@RessourceID"

        cmd.Parameters.AddWithValue("@ProjektID", ProjektId)
        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.Parameters.AddWithValue("@RessourceID", RessourceID)

        Dim dt As DataTable = SqlConnector.GetData(cmd)
        Return dt

    End Function

    ''' <summary>
    ''' Maps an employee number to a planner resource id and returns -1 when none is found or none
    ''' is created. When Anlegen is True and the employee exists in the address table, it can first
    ''' create a mechanic object, after asking the user only if Meldung is True.
    ''' </summary>
    Public Shared Function GetRessIdToAngestelltenNr(AngestelltenNr As Integer, Optional Anlegen As Boolean = False, Optional Meldung As Boolean = True) As Integer
        ' isnull maps a missing employee number to -1, so passing -1 matches objects that have no
        ' employee number. If several objects match, the one with the lowest SortID wins.
        Dim dt As DataTable = SqlConnector.GetData("SELECT RessourceId FROM pm_Objekte WHERE isnull(AngestelltenNr, -1)=" & AngestelltenNr & " ORDER BY SortID")
        If dt.Rows.Count > 0 Then
            Return CInt(UtilString.NZ(dt.Rows(0)("RessourceId"), -1))
        Else
            If Anlegen Then
                Dim antwort As EvrovanMsgBoxResult
                If Meldung Then
                    antwort = EvrovanMsgBox.Show("Monteur " & AngestelltenNr & " nicht gefunden!", EvrovanMsgBoxStyle.ButtonYesNo, "Anlegen", "Abbrechen", "TerminAnlegen", "Monteur anlegen")

                Else
                    ' With Meldung False, the code behaves as if the user had chosen to create the
                    ' object.
                    antwort = EvrovanMsgBoxResult.EvrovanYes

                End If
                If antwort = EvrovanMsgBoxResult.EvrovanYes Then
                    ' The object's name is taken from the address row in group 4 with the same
                    ' number. Without such a row, nothing is created and an error box is shown
                    ' instead.
                    dt = SqlConnector.GetData("SELECT Name1 FROM Adressen WHERE Gruppe=4 AND Nummer=" & AngestelltenNr)
                    If dt.Rows.Count > 0 Then
                        Dim objNeu As New tpObjekt
                        objNeu.RessourceId = tpObjekt.GetNextNummer()
                        objNeu.Bezeichnung = UtilString.NZ(dt.Rows(0)("Name1"), "Keine Bez.")
                        objNeu.AngestelltenNr = AngestelltenNr
                        objNeu.TypId = tpObjekttypId.Monteur
                        objNeu.Anlegen()

                        ' The recursive call uses the defaults, so Anlegen is False. It only
                        ' re-reads the newly created object and can never create a second one.
                        Return GetRessIdToAngestelltenNr(AngestelltenNr)
                    Else
                        MsgBox("Monteur nicht gefunden!" & vbCrLf & "AngestelltenNr: " & AngestelltenNr, MsgBoxStyle.Critical, "!!! Fehler !!!")

                    End If
                End If

            End If
        End If

        Return -1

    End Function

    ''' <summary>
    ''' Applies an appointment change coming from a regie process. It resolves the resource, then
    ''' either creates the appointment, rejects the change, skips it when nothing differs, or
    ''' rewrites the booking, the task row and both link tables. When ProjektIdNeu differs from
    ''' ProjektId, the appointment moves to the new project.
    ''' </summary>
    Public Shared Sub TerminAnpassenVonRegie(ProjektId As Integer, LfdNr As Integer, Beschreibung As String, Anfang As Date, AngestelltenNr As Integer, Dauer As Double, KundenNr As Integer, VorgangNr As String, ProjektIdNeu As Integer, MeldungenAusgeben As Boolean, AnlegenNichtVorhanden As Boolean)
        Dim RessourcenId As Integer = -1
        Dim cmd As New SqlCommand
        Dim Ende As DateTime
        ' Without a usable employee number, the mechanic is looked up through the regie
        ' appointment, using the number and sequence parts that tpTermin splits out of VorgangNr.
        If AngestelltenNr <= 0 Then
            Dim sMonteur As String = ""
            If Not UtilString.IsStringLeer(VorgangNr) Then
                Dim tmVorgang As New tpTermin With {.VorgangNr = VorgangNr}
                ' Single quotes are doubled, so values containing an apostrophe stay inside the
                ' SQL string literals.
                sMonteur = SqlConnector.DLookUp("Monteur", "KT_ABA_Termin", "Nummer='" & Replace(tmVorgang.GetVorgangsNr_Nummer, "'", "''") & "' AND LfdNr='" & Replace(tmVorgang.GetVorgangsNr_LfdNr, "'", "''") & "'")
                If Not UtilString.IsStringLeer(sMonteur) Then
                    Dim objekt As tpObjekt = tpProjektObjektProvider.GetObjektToProjekt(sMonteur, tpProjektObjektProvider.ProjektArt.P)
                    If Not objekt Is Nothing Then
                        If objekt.RessourceId > 0 Then
                            RessourcenId = objekt.RessourceId
                        End If
                    End If
                End If
            End If

            If RessourcenId = -1 Then
                If MeldungenAusgeben Then
                    MsgBox("Bei dem Termin '" & VorgangNr & "' ist keine eindeutige AngestelltenNr eingetragen." & vbCrLf & "Änderung wurde im Terminplaner nicht gespeichert!" & vbCrLf & "Sie müssen Ihre Änderungen direkt im Terminplaner anpassen oder einen gültigen Monteur eintragen.", vbExclamation, "Terminplaner Abgleich Hinweis")
                End If
            End If
        Else
            RessourcenId = tpConnect.GetRessIdToAngestelltenNr(AngestelltenNr, MeldungenAusgeben)
        End If

        ' Without a resolved resource, nothing is written, whether or not a message was shown.
        If RessourcenId = -1 Then
            Return
        End If

        Dim tm As tpTermin = tpConnect.GetTermin(ProjektId, LfdNr)

        ' A missing appointment is created only when the caller asks for it. It is stored under
        ' ProjektIdNeu with a fresh sequence number from the appointment itself.
        If tm Is Nothing And AnlegenNichtVorhanden Then     'Termin neu anlegen:
            Dim Objekt() As tpObjekt = {tpObjekt.GetObjekt(RessourcenId)}
            tm = New tpTermin
            tm.ProjektId = ProjektIdNeu
            tm.LfdNr = tm.NeueLfdNr

            tm.RessourceId = RessourcenId
            tm.KdNr = KundenNr
            tm.Anfang = Anfang
            ' Dauer is in hours. For example, a start at 8:00 with Dauer 2.5 gives an end at
            ' 10:30.
            tm.Ende = Anfang.AddHours(Dauer)
            tm.Beschreibung = Beschreibung
            tm.VorgangNr = VorgangNr
            tm.Dauer = Dauer

            ' CheckFrei runs on the single resolved object before TerminAnlegen stores the
            ' appointment. The regie link is added only when a process number was given.
            tm.CheckFrei(Objekt, True, False)
            tm.TerminAnlegen(Nothing, Objekt, Nothing)
            If Not UtilString.IsStringLeer(tm.VorgangNr) Then
                tm.TerminRegieVerknüpfungAnlegen()
            End If
            Return

        ElseIf tm Is Nothing Then
            ' Debug.Print only produces output in debug builds, so in normal use a missing
            ' appointment is skipped without any notice.
            Debug.Print("Termin nicht gefunden!")
            Return

        ElseIf tm.ExistsOtherRessources Then

            If MeldungenAusgeben Then
                'Termin kann nicht geändert werden!
                MsgBox("Zu dem Termin sind mehrere Monteure zugeordnet!" & vbCrLf & "Bitte Änderung über Terminanfrage im Terminplaner durchführen, Termin wurde im Terminplaner nicht geändert.", MsgBoxStyle.Exclamation)
            End If
            Return
        End If

        ' A zero or negative duration means keep the stored one, so Einheiten of the existing task
        ' row is used to compute the end.
        If Dauer <= 0 Then
            Dauer = CDbl(SqlConnector.DLookUp("Einheiten", "pm_ProjektTeilaufgaben", "ProjektId=" & ProjektId & " AND LfdNr=" & LfdNr))
        End If
        Ende = Anfang.AddHours(Dauer)
        ' When every compared value already matches, the method returns before touching the
        ' database.
        If tm.ProjektId = ProjektIdNeu AndAlso tm.RessourceId = RessourcenId AndAlso tm.Beschreibung = Beschreibung AndAlso tm.Anfang = Anfang AndAlso
           tm.Ende = Ende AndAlso tm.KdNr = KundenNr AndAlso
           tm.VorgangNr = VorgangNr Then
            Return
        End If

        cmd.Connection = SqlConnector.GetSqlCon()
        ' Deletion entries for calendar-linked bookings are written before the bookings themselves
        ' are deleted, while the rows they refer to still exist.
        GKalenderLöschTerminProvider.AnlegenLöschEintrag_AlleBelegungenGKalVerknüpft(LfdNr, ProjektId)
        cmd.CommandText = "DELETE FROM pm_RessourcenBelegung WHERE ProjektId=@ProjektId AND TeilaufgabeNr=@LfdNr"
        ' Parameters are cleared only once. Each later statement adds its own values and still
        ' reuses @ProjektId and @LfdNr, which were added for the delete.
        cmd.Parameters.Clear()
        cmd.Parameters.AddWithValue("@ProjektId", ProjektId)
        cmd.Parameters.AddWithValue("@LfdNr", LfdNr)
        cmd.ExecuteNonQuery()
        ' After the delete, exactly one booking remains, and it points at the new project id with
        ' RessDADID set to -1.
        cmd.CommandText = "INSERT INTO pm_RessourcenBelegung (RessourceId, ProjektId, TeilaufgabeNr, RessDADID) " &
             " VALUES(@RessourceId, @ProjektIdNeu, @LfdNr, @RessDadId)"
        cmd.Parameters.AddWithValue("@ProjektIdNeu", ProjektIdNeu)
        cmd.Parameters.AddWithValue("@RessourceId", RessourcenId)
        cmd.Parameters.AddWithValue("@RessDadId", -1)
        cmd.ExecuteNonQuery()
        ' The task row is located by the old project id and moved to ProjektIdNeu in the same
        ' update. The two link updates below also search by the old id.
        cmd.CommandText = "UPDATE pm_ProjektTeilaufgaben SET Beschreibung=@Beschreibung, Anfang=@Anfang, Ende=@Ende, Einheiten=@Dauer, ProjektId=@ProjektIdNeu " &
             " WHERE ProjektId=@ProjektId AND LfdNr=@LfdNr"
        cmd.Parameters.AddWithValue("@Beschreibung", Beschreibung)
        cmd.Parameters.AddWithValue("@Anfang", Anfang)
        cmd.Parameters.AddWithValue("@Ende", Ende)
        cmd.Parameters.AddWithValue("@Dauer", Dauer)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE pm_Termin_Regie_Verknüpfung SET ProjektId=@ProjektIdNeu WHERE ProjektId=@ProjektId AND LfdNr=@LfdNr AND VorgangNr_Regie=@VorgangNr"
        cmd.Parameters.AddWithValue("@VorgangNr", VorgangNr)
        cmd.ExecuteNonQuery()
        cmd.CommandText = "UPDATE pm_TeilaufgabenKundenVerknüpfung SET VorgangNr=@ProjektIdNeu, KundenNr=@KdNr WHERE VorgangNr=@ProjektId AND ProjektLfdNr=@LfdNr"
        cmd.Parameters.AddWithValue("@KdNr", KundenNr)
        cmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Writes a log-book entry for appointments deleted in bulk (settings pages).
    ''' </summary>
    Public Shared Sub tpProgLogEintragTerminLöschen(ByVal Text As String)
        ' The entry is logged under the planner module at the non-critical level.
        ProgLog.Anlegen(ProgLog.EvrovanModul.Terminplaner, Text, ProgLog.Wichtigkeit.unkritisch)
    End Sub

    ''' <summary>
    ''' Does nothing unless the registry flag is set; it defaults to off. The message stack form
    ''' opens only when due reminders were found.
    ''' </summary>
    Public Shared Sub CheckErinnerung()
        If RegistryBool.GetSetting(RegistrySection.Pfadeinstellungen, "CheckErinnerungen", False) Then
            Dim FälligTermin As Boolean = tpErinnerung.CheckFälligeErinnerungen()
            If FälligTermin Then
                Dim frmStapel As tpMeldungStapel = tpMeldungStapel.Create
                frmStapel.Show()
            End If
        End If
    End Sub

    ''' <summary>
    ''' With InsertUpdate True, it ensures a resource exists for the employee, creating one without
    ''' asking, and returns True whatever the outcome. Otherwise it looks the resource up without
    ''' creating one, deletes it and returns the result of Delete.
    ''' </summary>
    Public Shared Function MonteurAnpassen(AngestelltenNr As Integer, InsertUpdate As Boolean) As Boolean
        Dim RessId As Integer
        If InsertUpdate Then
            RessId = GetRessIdToAngestelltenNr(AngestelltenNr, True, False)
        Else
            RessId = GetRessIdToAngestelltenNr(AngestelltenNr, False, True)
            Dim neuObj As New tpObjekt(RessId)
            Return neuObj.Delete(True)

        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds a table of error details for the given appointments: each one's FehlerText joined
    ''' with its task row, bookings, objects and project. Nothing entries are skipped. An
    ''' appointment with several bookings yields one row per booking.
    ''' </summary>
    Public Shared Function GetFehlerDetails(Termine As List(Of tpTermin)) As DataTable
        Dim dt As DataTable
        Dim cmd As New SqlCommand
        cmd.Connection = SqlConnector.GetSqlCon()
        ' A # table exists only in the database session that created it. The same command and
        ' connection therefore carry the create, the inserts, the select and the drop.
        cmd.CommandText = "CREATE TABLE #TEMP_Termine " &
            "([ProjektID] [int] NOT NULL, " &
            "[LfdNr] [int] NOT NULL, " &
            "[FehlerText] varchar(255))"

        cmd.ExecuteNonQuery()

        For Each tm As tpTermin In Termine
            If Not tm Is Nothing Then
                cmd.CommandText = "INSERT INTO #TEMP_Termine (ProjektID, LfdNr, FehlerText) VALUES(@ProjektId, @LfdNr, @FehlerText)"
                ' Parameters are cleared on every pass, so each insert carries only the current
                ' appointment's values.
                cmd.Parameters.Clear()
                cmd.Parameters.AddWithValue("@ProjektId", tm.ProjektId)
                cmd.Parameters.AddWithValue("@LfdNr", tm.LfdNr)
                cmd.Parameters.AddWithValue("@FehlerText", tm.FehlerText)
                cmd.ExecuteNonQuery()
            End If
        Next

        cmd.CommandText = "SELECT tt.FehlerText, t.ProjektId, p. Bezeichnung As Terminart, t.LfdNr, t.Beschreibung, t.Anfang, t.Ende, t.Einheiten As Dauer, " &
            " b.RessourceId, o.Bezeichnung " &
            " FROM pm_ProjektTeilaufgaben As t " &
            " INNER JOIN #TEMP_Termine As tt ON tt.ProjektId=t.ProjektId AND tt.LfdNr=t.LfdNr " &
            " LEFT JOIN pm_RessourcenBelegung As b ON t.ProjektId=b.ProjektId AND t.LfdNr=b.TeilaufgabeNr " &
            " LEFT JOIN pm_Objekte As o ON o.RessourceId=b.RessourceId " &
            " LEFT JOIN pm_Projekte As p ON p.ProjektId=t.ProjektId "
        dt = SqlConnector.GetData(cmd)

        ' The temporary table is dropped explicitly, so a later call on the same connection can
        ' create it again without a name clash.
        cmd.CommandText = "DROP TABLE #TEMP_Termine"
        cmd.ExecuteNonQuery()

        Return dt
    End Function

    ''' <summary>
    ''' Copies the current default values into tpTermin's shared display settings. The planner only
    ''' reflects changed defaults after this has run. The second argument of each call is the
    ''' fallback used when no value is stored.
    ''' </summary>
    Public Shared Sub RefreshVorgabewerte()
        tpTermin.TerminBeschreibungMitZeilenUmbruch = VorgabeBool.GetVorgabewert("TerminBeschreibungMitZeilenUmbruch", True)
        tpTermin.TerminAnzeigeTextAuswahl = VorgabeInt.GetVorgabewert("TerminAnzeigeText", 0)
        tpTermin.MonteureFarbigAnzeigen = VorgabeBool.GetVorgabewert("TpMonteureFarbigAnzeigen", False)
        tpTermin.OutlookVerknüpfungAnzeigen = VorgabeBool.GetVorgabewert("TpOutlookVerknpfAnzeigen", True)
        tpTermin.GoogleVerknüpfungAnzeigen = VorgabeBool.GetVorgabewert("TpGoogleVerknpfAnzeigen", True)
        tpTermin.IndividToolTipTextAktiv = tpVorgabeToolTipText.IsToolTipTextAktiv()
        tpTermin.GoogleMapsApiAktiv = VorgabeBool.GetVorgabewert("TpGoogleMapsApiAktiv", False)
    End Sub

    ''' <summary>
    ''' Reads the date of one regie appointment. A missing or null value, or any lookup error,
    ''' yields today's date instead.
    ''' </summary>
    Public Shared Function GetDatumZuRegieTermin(RegieVorgNr As String, RegieTerminLfdNr As String) As Date
        Try
            Return UtilDate.NZ(SqlConnector.DLookUp("Termin", "KT_ABA_Termin", "Nummer='" & Replace(RegieVorgNr, "'", "''") & "' AND LfdNr='" & Replace(RegieTerminLfdNr, "'", "''") & "'"), Date.Today)

        Catch ex As Exception
            Debug.Print("tpConntect.GetDatumZuRegieTermin:" & ex.Message)
            Return Date.Today
        End Try

    End Function

    ''' <summary>
    ''' Reports whether an appointment may not be changed because its process is on a mobile device.
    ''' The check applies only when the default TermineMobilGesperrt is on, which is its fallback
    ''' value. An appointment that cannot be loaded counts as not locked.
    ''' </summary>
    Public Shared Function CheckIsMobilGesperrt(ProjektId As Integer, LfdNr As Integer, Optional MeldungAusgeben As Boolean = True) As Boolean
        Dim GesperrtMobil As Boolean = VorgabeBool.GetVorgabewert("TermineMobilGesperrt", True)
        If Not GesperrtMobil Then
            Return False
        End If
        Dim tm As tpTermin = tpConnect.GetTermin(ProjektId, LfdNr)
        If tm Is Nothing Then Return False
        Dim Gesperrt As Boolean = tm.IsMobilGesperrt
        If Gesperrt Then
            If MeldungAusgeben Then
                EvrovanMsgBox.Show("Der Termin kann nicht verändert werden!" & vbCrLf & "Zugehöriger Vorgang '" & tm.GetVorgangsNr_Nummer & "' ist auf einem mobilem Gerät.", EvrovanMsgBoxStyle.ButtonOKOnly, "Hinweis")
            End If
        End If
        Return Gesperrt
    End Function

#Region "Neue Vorgabewerte aufruf"
    ''' <summary>
    ''' Aufruf des neuen Vorgabewerte-Dialog
    ''' </summary>
    Public Shared Sub OpenVorgabewerteDialog()
        Dim StartMode As ProgramOptionsNavBaum
        If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.TOUCH_TERMINPLANER Then
            StartMode = ProgramOptionsNavBaum.Einsatzplaner
        Else
            StartMode = ProgramOptionsNavBaum.Einsatzplaner
        End If
        ' The options dialog opens at the planner node, with Einsatzplaner as the start tree.
        ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Terminplaner.ToString(), Nothing, Nothing, Nothing, True, Nothing, StartMode)

    End Sub
    ''' <summary>
    ''' Opens the group settings in the new options dialog when it is active, under
    ''' Ressourcen/Gruppen. Otherwise it opens the older defaults dialog under
    ''' Personal/Arbeitsmittel/Gruppen.
    ''' </summary>
    Public Shared Sub OpenVorgabewerteGruppenDialog()
        If VorgabeApp.IsProgramOptionsNeuAktiv Then
            Dim StartMode As ProgramOptionsNavBaum
            If App.ProgrammModus.ProgrammModulModus = ProgrammModulModusTyp.TOUCH_TERMINPLANER Then
                StartMode = ProgramOptionsNavBaum.Einsatzplaner
            Else
                StartMode = ProgramOptionsNavBaum.Einsatzplaner
            End If

            ProgramOptionsAufruf.OpenProgramOptions(VorgabeParentNode.Terminplaner.ToString(), "Ressourcen", "Gruppen", Nothing, True, Nothing, StartMode)
        Else
            VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Terminplaner, "Personal/Arbeitsmittel", "Gruppen", True, Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner)
        End If

    End Sub
#End Region

#Region "Neue FormManager Objekte"
    ''' <summary>
    ''' One manager is shared by all planner forms. WithEvents lets MessageLoopExit below reset it.
    ''' </summary>
    Private Shared WithEvents frmManagerTp As FormManager
    ''' <summary>
    ''' The first form creates the manager; while a manager exists, later forms are passed to
    ''' ShowForm instead.
    ''' </summary>
    Private Shared Sub OpenTpForm(frm As Form)
        If frmManagerTp Is Nothing Then
            frmManagerTp = New FormManager(frm)
        Else
            frmManagerTp.ShowForm(frm)
        End If

    End Sub

    'Starten wenn der MessageLoop beendet wurde
    Private Shared Sub frmManagerTp_MessageLoopExit() Handles frmManagerTp.MessageLoopExit
        ' Clearing the field makes the next OpenTpForm build a new manager after the previous loop
        ' has ended.
        frmManagerTp = Nothing

    End Sub

    ''' <summary>
    ''' Each call creates a new main form and hands it to the shared manager. The form is returned
    ''' at once, so callers then reach it through FormManagerInvoke.
    ''' </summary>
    Public Shared Function OpenTerminplaner() As tpMain
        Dim tpm As tpMain = tpMain.Create
        OpenTpForm(tpm)
        Return tpm

    End Function

    ''' <summary>
    ''' The appointment is loaded before the form opens. If the load fails, Nothing is passed on to
    ''' ShowTermin.
    ''' </summary>
    Public Sub OpenTerminplanerShowTermin(ProjektId As Integer, LfdNr As Integer) Implements ItpConnectProvider.OpenTerminplanerShowTermin
        Dim tm As tpTermin = tpConnect.GetTermin(ProjektId, LfdNr)
        Dim tpm As tpMain = tpConnect.OpenTerminplaner()
        Dim inv As New FormManagerInvoke(tpm)
        ' The form's method is called indirectly, with the form and the appointment as arguments
        ' in the order the delegate declares.
        inv.RunInFormThread(New DelShowTermin(AddressOf Me.ShowTermin_MessageLoop), tpm, tm)
    End Sub

    Private Sub ShowTermin_MessageLoop(frmMain As tpMain, tm As tpTermin)
        frmMain.ShowTermin(tm)
    End Sub

    ''' <summary>
    ''' Aufruf des Terminplaners und Öffnen eines Termins zur Regie-Teilaufgabe
    ''' </summary>
    Public Shared Sub OpenTerminplanerTerminAnlegen(RegieVorgNr As String, RegieTerminLfdNr As String, FelderOK As Boolean, Optional BestätigungDrucken As Boolean = False)
        Dim tmMain As tpMain = OpenTerminplaner()
        Dim cmd As SqlCommand = SqlConnector.CreateSqlCommand()
        cmd.CommandText = "SELECT r.ProjektID, r.LfdNr FROM pm_Termin_Regie_Verknüpfung As r " &
                          " INNER JOIN pm_ProjektTeilaufgaben As t ON t.ProjektID=r.ProjektID AND t.LfdNr=r.LfdNr " &
                          " INNER JOIN pm_RessourcenBelegung As b ON b.ProjektID=t.ProjektID AND b.TeilaufgabeNr=t.LfdNr  " &
                          " WHERE r.VorgangNr_Regie=@VorgangNrRegie"
        ' The link column holds the process number with the appointment number appended directly.
        ' Only the first match is used for editing.
        cmd.Parameters.AddWithValue("@VorgangNrRegie", RegieVorgNr & RegieTerminLfdNr)
        Dim dt As DataTable = SqlConnector.GetData(cmd)
        Dim inv As New FormManagerInvoke(tmMain)
        If dt.Rows.Count > 0 Then
            inv.RunInFormThread(New DelTerminBearbeiten(AddressOf TerminBearbeiten_MessageLoop), tmMain, dt.Rows(0)("ProjektId"), dt.Rows(0)("LfdNr"))
        Else
            inv.RunInFormThread(New DelTerminAnlegen(AddressOf TerminAnlegen_MessageLoop), tmMain, RegieVorgNr, RegieTerminLfdNr, FelderOK, BestätigungDrucken)
        End If

    End Sub

    Private Shared Sub TerminBearbeiten_MessageLoop(frmMain As tpMain, ProjektId As Integer, LfdNr As Integer)
        frmMain.TerminBearbeiten(ProjektId, LfdNr)

    End Sub


    Private Shared Sub TerminAnlegen_MessageLoop(frmMain As tpMain, RegieVorgNr As String, RegieTerminLfdNr As String, FelderOK As Boolean, BestätigungDrucken As Boolean)
        frmMain.TerminAnlegen(RegieVorgNr, RegieTerminLfdNr, FelderOK, BestätigungDrucken)

    End Sub

    ''' <summary>
    ''' Aufruf des Terminplaners und Anlegen eines Termins aus einem Kundendienstauftrag
    ''' </summary>
    Public Sub OpenTerminplanerTerminAnlegen_Kunde(KdNr As Integer, Beschreibung As String, Optional Datum As DateTime = #12/31/1899#) Implements ItpConnectProvider.OpenTerminplanerTerminAnlegen_Kunde
        Dim tmMain As tpMain = OpenTerminplaner()
        Dim inv As New FormManagerInvoke(tmMain)
        inv.RunInFormThread(New DelTerminAnlegenKunde(AddressOf TerminAnlegenKunde_MessageLoop), tmMain, KdNr, Beschreibung, UtilDate.NZ(Datum, Date.Today))
    End Sub

    Private Sub TerminAnlegenKunde_MessageLoop(frmMain As tpMain, KdNr As Integer, Beschreibung As String, Datum As Date)
        ' The customer number is passed as text. This call uses the four-argument TerminAnlegen
        ' form with 0 as the last value.
        frmMain.TerminAnlegen(CStr(KdNr), Beschreibung, UtilDate.NZ(Datum, Date.Today), 0)
    End Sub

#Region "Delegaten"
    ''' <summary>
    ''' Each delegate has exactly the signature of one _MessageLoop method. RunInFormThread passes
    ''' its arguments positionally, so their order must match these declarations.
    ''' </summary>
    Private Delegate Sub DelShowTermin(frmMain As tpMain, tm As tpTermin)
    Private Delegate Sub DelTerminAnlegen(frmMain As tpMain, RegieVorgNr As String, RegieTerminLfdNr As String, FelderOK As Boolean, BestätigungDrucken As Boolean)
    Private Delegate Sub DelTerminBearbeiten(frmMain As tpMain, ProjektId As Integer, LfdNr As Integer)
    Private Delegate Sub DelTerminAnlegenKunde(frmMain As tpMain, KdNr As Integer, Beschreibung As String, Datum As Date)
#End Region

#End Region

End Class
