' Connects the scheduler to a SOAP calendar web service for syncing with Google calendars.
' Settings are read once, and each public method then builds a fresh KalenderClass from them,
' calls one service operation and turns the response code into a result, a fallback or an error
' message. Code 0 means success throughout, and code 10001 is handled as an authentication
' failure. The refresh token is shared state: the service can hand back a new one through a
' callback, which updates the field and stores it for later calls. GKal_LoadTerminListe ties the
' rest together: it checks the licensed calendar count, moves the stored last-sync stamp forward,
' reads changed events for each assigned calendar and feeds them into the import container.
#Region " Imports "
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.WebService.Kalender
Imports Quatero.Basis.App
Imports Quatero.Terminplaner.Allgemein

#End Region

Public Class tpGKalenderServiceProvider
#Region " Webservice Funktionen "
#Region " Vorgaben "

    ''' <summary>
    ''' Connection settings passed to every KalenderClass constructed below; all four are filled by
    ''' VorgabenLesen.
    ''' </summary>
    Private _EvrovanVersion As Double
    Private _EvrovanServerNr As Integer
    Private _EvrovanKdNr As Integer
    ''' <summary>
    ''' Current refresh token. It starts from the stored setting and is replaced whenever the
    ''' service calls CallBack_RefreshTokenSpeichern.
    ''' </summary>
    Private _RefreshToken As String

#End Region

    ''' <summary>
    ''' Settings are read once at construction; calling VorgabenLesen again picks up changed
    ''' settings without a new instance.
    ''' </summary>
    Public Sub New()
        VorgabenLesen()
    End Sub

    ''' <summary>
    ''' The second argument of each GetVorgabewert call is the fallback used when the setting is
    ''' absent.
    ''' </summary>
    Public Sub VorgabenLesen()
        _EvrovanVersion = Globals.ProgrammVersion
        _EvrovanServerNr = WebserviceConfig.ServerNr_GoogleKalenderSchnittstelle
        _EvrovanKdNr = VorgabeInt.GetVorgabewert("EvrovanKundenNr", 999999)
        _RefreshToken = VorgabeStr.GetVorgabewert("GKalender_RefreshToken", "XYZ")
    End Sub

    ''' <summary>
    ''' Asks the service for its current time. Code 0 returns the service time, with the NZ fallback
    ''' when that value is null. Code 998 takes the SQL server date instead, and other codes or a
    ''' missing response show an error box.
    ''' </summary>
    Public Function GKal_GetServerDateTime() As Date
        Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
        Dim kalenderStruct As KalenderSOAP.GetServerDateTimeResponseStruct = EvrovanKalenderClass.GetServerDateTime
        If Not kalenderStruct Is Nothing Then
            If Not kalenderStruct.Response Is Nothing AndAlso kalenderStruct.Response.Code = 0 Then
                Return UtilDate.NZ(kalenderStruct.ServerDateTime, #12/31/1899#)
            ElseIf Not kalenderStruct.Response Is Nothing Then
                ' 998 is treated as a fallback case rather than an error, so the database server's
                ' clock stands in for the service's.
                If kalenderStruct.Response.Code = 998 Then
                    Return DbFunktionen.GetSQLServerDate
                Else
                    EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_GetServerDateTime", kalenderStruct.Response.Code & " " & kalenderStruct.Response.Meldung)
                End If
            Else
                EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_GetServerDateTime", "Unbekannter Fehler beim Abrufen der Serverzeit")
            End If
        Else
            EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_GetServerDateTime", "Unbekannter Fehler beim Abrufen der Serverzeit")
        End If
    End Function

    ''' <summary>
    ''' Refreshes the local calendar list. The licensed count is stored first, or 0 if it can't be
    ''' read, in which case nothing else happens. Only a successful list response clears the local
    ''' calendars and recreates one GKalender per returned entry, so a failed call leaves the
    ''' existing list untouched.
    ''' </summary>
    Public Sub GKal_LoadKalenderListe()
        Dim AnzahlKalender As Integer
        If Not GKal_GetAnzahlKalender(AnzahlKalender) Then
            tpGKalenderAbgleichProvider.Abgleich_RegistrierungAnzahlKalender = 0
            Return
        End If
        tpGKalenderAbgleichProvider.Abgleich_RegistrierungAnzahlKalender = AnzahlKalender

        Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
        Dim kalenderliste As KalenderSOAP.KalenderListeResponseStruct = EvrovanKalenderClass.KalenderListe
        If Not kalenderliste Is Nothing Then
            If Not kalenderliste.Response Is Nothing AndAlso kalenderliste.Response.Code = 0 Then
                ' Ok, generell keine Termine, also erstmal löschen 
                GKalenderProvider.ClearKalender()
                ' Null ID, name and description are normalised with NZ before Anlegen stores each
                ' calendar.
                For Each KalenderStruktur As KalenderSOAP.KalenderStruct In kalenderliste.Item
                    Dim neuKalender = New GKalender
                    neuKalender.KalenderID = UtilString.NZ(KalenderStruktur.KalenderID)
                    neuKalender.Name = UtilString.NZ(KalenderStruktur.Name)
                    neuKalender.Beschreibung = UtilString.NZ(KalenderStruktur.Beschreibung)
                    neuKalender.Anlegen()
                Next
            ElseIf Not kalenderliste.Response Is Nothing Then
                EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_LoadKalenderListe", kalenderliste.Response.Code & " " & kalenderliste.Response.Meldung)
            Else
                EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_LoadKalenderListe", "Unbekannter Fehler beim Abrufen der Termine")
            End If
        Else
            EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_LoadKalenderListe", "Unbekannter Fehler beim Abrufen der Termine")
        End If
    End Sub

    ''' <summary>
    ''' Imports changed Google events into the container and returns True on success. The order
    ''' matters: first the license check, then the last-sync stamp is backed up and replaced by the
    ''' service time, then events changed since the backed-up stamp are read per calendar. On an
    ''' authentication failure or an exception, the stamps are restored so the next sync reads the
    ''' same window again.
    ''' </summary>
    Public Function GKal_LoadTerminListe() As Boolean

        ' Sentinel meaning no backup has been taken yet. The catch block only restores LastChanged
        ' when the value differs from it.
        Dim LastChangedBackup As Date = #12/31/2999#
        Try

            ' Vorgaben Ganztägige Termine
            Dim ganztaegigStunden As Double = tpTermin.VorgabeGanztägigStunden
            Dim ganztaegigAnfang As Date = tpTermin.VorgabeGanztägigAnfang
            ' End time for all-day events: the configured start plus the configured hours, of
            ' which only hour and minute are used later. With a start of 08:00 and 9 hours this is
            ' 17:00; with 20:00 and 6 hours the time wraps to 02:00.
            Dim ganztaegigEnde As Date = ganztaegigAnfang.AddHours(ganztaegigStunden)
            Dim OhneTerminArt As Boolean = tpGKalenderAbgleichProvider.Abgleich_TerminartInTitel

            Dim AnzahlRegKalender As Integer
            ' Fails before LastChanged is touched when the licensed count can't be read.
            If Not GKal_GetAnzahlKalender(AnzahlRegKalender) Then
                Return False
            End If
            tpGKalenderAbgleichProvider.Abgleich_RegistrierungAnzahlKalender = AnzahlRegKalender

            Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
            ' TermineLesen receives this old stamp, while the stored stamp moves to the service
            ' time before reading. Events changed while this sync runs therefore fall after the
            ' new stamp and are seen again next time.
            LastChangedBackup = LastChanged

            LastChanged = GKal_GetServerDateTime()
            Dim terminliste As New List(Of KalenderSOAP.TerminStruct)
            Dim zugeordneteKalender As List(Of GKalender) = GKalenderProvider.GetZugeordneteKalender()

            If Not zugeordneteKalender Is Nothing Then
                ' More assigned calendars than licensed aborts the whole sync. For example, 3
                ' assigned calendars with a 2-calendar license return False before any calendar is
                ' read.
                If zugeordneteKalender.Count > AnzahlRegKalender Then
                    MsgBox("Sie haben " & zugeordneteKalender.Count & " Google Kalender zugeordnet, besitzen allerdings nur eine " & AnzahlRegKalender & " Kalender Lizenz. " & vbNewLine & _
                           "Bitte mit Quatero GmbH & Co KG Kontakt aufnehmen. Telefon +49 000 000000." & vbNewLine & "Abgleich wurde nicht ausgeführt!", _
                           MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Hinweis Google Kalender Sync")
                    Return False
                End If
                For Each zKal As GKalender In zugeordneteKalender
                    ' Events for this calendar are taken from terminliste after the call,
                    ' processed and then cleared below.
                    Dim result As KalenderSOAP.ResponseStruct = EvrovanKalenderClass.TermineLesen(zKal.KalenderID, LastChangedBackup, terminliste)

                    If Not result Is Nothing AndAlso result.Code = 0 Then
                        For Each TerminStruktur As KalenderSOAP.TerminStruct In terminliste
                            ' ist Termin NULL?
                            If Not TerminStruktur Is Nothing Then


                                ' Start und Ende vorhanden?
                                If Not TerminStruktur.Start = CDate("00:00") AndAlso Not TerminStruktur.Ende = CDate("00:00") Then

                                    ' Neues GoogleKalender Objekt erstellen und ausfüllen
                                    Dim neuTermin = New GKalenderContainerTermin
                                    ' Only events whose start and end both differ from
                                    ' CDate("00:00"), the default Date value, reach this point.
                                    neuTermin.KalenderID = TerminStruktur.KalenderID
                                    neuTermin.EventID = TerminStruktur.EventID
                                    ' Must follow the assignment of KalenderID and EventID,
                                    ' because the LfdNr and ProjektID checks below depend on the
                                    ' state it leaves.
                                    neuTermin.SetTerminKeysByEventID()

                                    ' Kalender- > TpObjekt suchen und ggfs. PersonalArbeitsmittel und RessourceID zuweisen
                                    Dim tpObjekt As tpObjekt = GKalenderProvider.GetRessourceToKalenderID(TerminStruktur.KalenderID)
                                    ' When no resource is mapped to the calendar, RessourceID
                                    ' keeps its previous value, and the known-event check below
                                    ' needs it above 0.
                                    If Not tpObjekt Is Nothing Then
                                        neuTermin.RessourceID = tpObjekt.RessourceId
                                        neuTermin.PersonalArbeitsmittel = tpObjekt.Bezeichnung
                                    End If

                                    ' Vorcheck, ob ganztägiger Termin, was bedeutet, dass der Ganztägige Anfang und gesamt Stundenzahl aus den Vorgaben genommen wird
                                    If TerminStruktur.ganzTaegig Then
                                        ' All-day events take the date from Google and the time
                                        ' from the settings. An all-day event on day D, with
                                        ' settings of 08:00 and 9 hours, becomes 08:00 on D until
                                        ' 17:00 on the end's day, with seconds set to 0.
                                        neuTermin.Anfang = New Date(TerminStruktur.Start.Year, TerminStruktur.Start.Month, TerminStruktur.Start.Day, _
                                                                    ganztaegigAnfang.Hour, _
                                                                    ganztaegigAnfang.Minute, _
                                                                    0)
                                        neuTermin.Ende = New Date(TerminStruktur.Ende.Year, TerminStruktur.Ende.Month, TerminStruktur.Ende.Day, _
                                                                    ganztaegigEnde.Hour, _
                                                                    ganztaegigEnde.Minute, _
                                                                    0)
                                    Else
                                        neuTermin.Anfang = TerminStruktur.Start
                                        neuTermin.Ende = TerminStruktur.Ende
                                    End If

                                    ' Wenn Anfangsjahr <= 1900 dann soll heute sein
                                    If neuTermin.Anfang.Year <= 1900 Then
                                        ' Years up to 1900 are moved into the current year,
                                        ' keeping month, day, hour and minute. For example, an
                                        ' 1899 start on month M, day D at 14:30 becomes M, D,
                                        ' 14:30 of this year.
                                        neuTermin.Anfang = New Date(Date.Today.Year, neuTermin.Anfang.Month, neuTermin.Anfang.Day, _
                                                                    neuTermin.Anfang.Hour, _
                                                                    neuTermin.Anfang.Minute, _
                                                                    0)
                                    End If

                                    ' Wenn Endjahr <= 1900 dann soll heute sein
                                    If neuTermin.Ende.Year <= 1900 Then
                                        ' Same rule for the end, checked separately from the
                                        ' start.
                                        neuTermin.Ende = New Date(Date.Today.Year, neuTermin.Ende.Month, neuTermin.Ende.Day, _
                                                                    neuTermin.Ende.Hour, _
                                                                    neuTermin.Ende.Minute, _
                                                                    0)
                                    End If


                                    ' With this option set, the event type is parsed out of the
                                    ' description rather than the whole text being copied.
                                    If OhneTerminArt Then
                                        ' dann Terminart aus der Beschreibung herausparsen
                                        neuTermin.SetBeschreibungOhneTerminart(TerminStruktur.Beschreibung)
                                    Else
                                        ' alles übernehmen
                                        neuTermin.Beschreibung = TerminStruktur.Beschreibung
                                    End If
                                    neuTermin.Name = TerminStruktur.Name
                                    neuTermin.Ort = TerminStruktur.Ort

                                    ' neue Erinnerungsflags auswerten
                                    neuTermin.TelefonNr = TerminStruktur.TelefonNr
                                    neuTermin.ErinnerungAktiv = TerminStruktur.Erinnerung
                                    neuTermin.ErinnerungMinutenVorher = TerminStruktur.MinutenVorher

                                    ' Terminänderung ?
                                    neuTermin.Geändert = TerminStruktur.Updated

                                    ' Decides whether the event goes into the container. Three
                                    ' cases are skipped: deleted events already marked deleted,
                                    ' known events that are already current, and events whose key
                                    ' resolves to an existing entry.
                                    Dim AnLegen As Boolean = True
                                    ' neuen Termin anlegen ?
                                    If TerminStruktur.geloescht Then
                                        neuTermin.AbgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Gelöscht
                                        If neuTermin.IsTerminGelöscht Then AnLegen = False
                                    Else
                                        ' An event counts as known only when all three keys are
                                        ' positive; only then is it compared with the local copy.
                                        If neuTermin.LfdNr > 0 AndAlso neuTermin.ProjektID > 0 AndAlso neuTermin.RessourceID > 0 Then
                                            ' Der Termin ist bekannt
                                            neuTermin.AbgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Bearbeitet
                                            If neuTermin.IsTerminAktuell Then AnLegen = False
                                        Else
                                            ' Neither local key is set but a Key is present, so
                                            ' the key is parsed into neuTermin. If that yields
                                            ' both LfdNr and ProjektID, the event is treated as
                                            ' already existing and not added; otherwise it is
                                            ' marked new.
                                            If neuTermin.LfdNr <= 0 AndAlso neuTermin.ProjektID <= 0 AndAlso Not UtilString.IsStringLeer(TerminStruktur.Key) Then
                                                ' geht nicht, LFDNR kann nicht aus dem Google Kalender stammen
                                                ' laut Beschreibung KEY zerlegen
                                                GKalenderContainerTerminProvider.GenerateGKalenderTerminFromKey(TerminStruktur.Key, neuTermin)
                                                If neuTermin.LfdNr > 0 AndAlso neuTermin.ProjektID > 0 Then
                                                    AnLegen = False
                                                Else
                                                    neuTermin.AbgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Neu
                                                End If

                                            Else
                                                neuTermin.AbgleichStatus = tpGKalenderAbgleichProvider.TerminAbgleichStatus.Neu
                                            End If
                                        End If
                                    End If

                                    ' Every imported event is tagged as coming from Google,
                                    ' whether or not it is added.
                                    neuTermin.AbgleichArt = tpGKalenderAbgleichProvider.TerminAbleichArt.GoogleTermin

                                    '  anlegen und Datum aufbereiten
                                    If AnLegen Then neuTermin.AnlegenInContainer()


                                Else
                                    Debug.Print("GKal_LoadTerminListe: Termin Start oder Ende Datum Leer!")
                                End If

                            End If
                        Next
                        ' Cleared after each calendar so the next TermineLesen call doesn't
                        ' process this calendar's events again.
                        terminliste.Clear()
                    ElseIf Not result Is Nothing Then
                        ' Authentication failure: both last-changed stamps are rolled back so the
                        ' skipped window is read again after re-authorisation, and the sync stops.
                        If result.Code = 10001 Then
                            LastChanged = LastChangedBackup
                            tpGKalenderAbgleichProvider.Abgleich_TpLastChanged = tpGKalenderAbgleichProvider.Abgleich_TpLastChangedBackup
                            AuthentifzierungsProblemMeldung()
                            Return False
                        Else
                            ' Other error codes only show a message. The loop continues with the
                            ' next calendar, and the function can still return True.
                            EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_LoadTerminListe", result.Code & " " & result.Meldung)
                        End If
                    Else
                        EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_LoadTerminListe", "Unbekannter Fehler beim Abrufen der Termine")
                    End If
                Next
            End If
            ' Runs once after all calendars, and also when no calendars are assigned.
            GKalenderContainerTerminProvider.Container_ImportKorrektur()
        Catch ex As Exception
            ' Restores only when the backup was taken; an exception before that point leaves the
            ' stored stamp as it is.
            If LastChangedBackup <> #12/31/2999# Then LastChanged = LastChangedBackup
            tpGKalenderAbgleichProvider.Abgleich_TpLastChanged = tpGKalenderAbgleichProvider.Abgleich_TpLastChangedBackup
            MsgBox("Problem beim Abrufen der Termine von Google!" & vbNewLine & vbNewLine & _
                   "Meldung:" & ex.Message & vbNewLine & _
                   "Details:" & ex.StackTrace & vbNewLine, MsgBoxStyle.Critical, "Quatero Terminplaner GoogleSync")
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Sends a batch of events to the service in one call and returns True only for code 0. Code
    ''' 10001 shows the re-authorisation instructions; other failures show an error box.
    ''' </summary>
    Public Function GKal_StapelEintragen(ByVal nTerminList As List(Of KalenderSOAP.TerminStruct)) As Boolean
        Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
        Dim result As KalenderSOAP.ResponseStruct = EvrovanKalenderClass.StapelEintragen(nTerminList)
        If Not result Is Nothing AndAlso result.Code = 0 Then
            Return True
        Else
            If Not result Is Nothing Then
                If result.Code = 10001 Then
                    AuthentifzierungsProblemMeldung()
                Else
                    EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_StapelEintragen", result.Code & " " & result.Meldung)
                End If
            Else
                EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_StapelEintragen", "Unbekannter Fehler beim Eintragen der Termine")
            End If
            Return False
        End If
    End Function

    ''' <summary>
    ''' Deletes a batch of events, with the same response handling as GKal_StapelEintragen.
    ''' </summary>
    Public Function GKal_StapelLöschen(ByVal nTerminLöschList As List(Of KalenderSOAP.TerminLöschStruct)) As Boolean
        Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
        Dim result As KalenderSOAP.ResponseStruct = EvrovanKalenderClass.Stapellöschen(nTerminLöschList)
        If Not result Is Nothing AndAlso result.Code = 0 Then
            Return True
        Else
            If Not result Is Nothing Then
                If result.Code = 10001 Then
                    AuthentifzierungsProblemMeldung()
                Else
                    EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_StapelLöschen", result.Code & " " & result.Meldung)
                End If
            Else
                EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_StapelLöschen", "Unbekannter Fehler beim Löschen der Termine")
            End If
            Return False
        End If
    End Function


    ''' <summary>
    ''' Reads the licensed calendar count into Anzahl, which is reset to 0 first so it stays 0 on
    ''' every failure path. A non-zero code shows the service's own message, and a missing response
    ''' shows a generic error box.
    ''' </summary>
    Public Function GKal_GetAnzahlKalender(ByRef Anzahl As Integer) As Boolean
        Anzahl = 0
        Dim EvrovanKalenderClass As New KalenderClass(_EvrovanVersion, _EvrovanServerNr, _EvrovanKdNr, _RefreshToken, AddressOf CallBack_RefreshTokenSpeichern)
        Dim result As KalenderSOAP.GetAnzahlKalenderResponseStruct = EvrovanKalenderClass.GetAnzahlKalender
        If Not result Is Nothing AndAlso Not result.Response Is Nothing Then
            If result.Response.Code = 0 Then
                Anzahl = result.Anz
                Return True
            Else
                MsgBox(result.Response.Meldung, MsgBoxStyle.Exclamation, "Hinweis Google Kalender")
                Return False
            End If
        Else
            EvrovanErrorBox.Show("tpGKalenderProvider", "GKal_GetAnzahlKalender", "Unbekannter Fehler beim Eintragen der Termine")
            Return False
        End If
    End Function

    ''' <summary>
    ''' Handed to each KalenderClass. When the service reports a new refresh token, the field is
    ''' updated so later KalenderClass instances in this provider use it, and the token is also
    ''' saved as a setting.
    ''' </summary>
    Private Sub CallBack_RefreshTokenSpeichern(ByVal Refreshtoken As String)
        Debug.Print("tpGKalenderProvider.CallBack_RefreshTokenSpeichern")
        _RefreshToken = Refreshtoken
        VorgabeStr.SaveVorgabewert("GKalender_Refreshtoken", _RefreshToken)
    End Sub

    ''' <summary>
    ''' Shown for code 10001; the text guides the user through renewing access in the calendar
    ''' manager.
    ''' </summary>
    Private Sub AuthentifzierungsProblemMeldung()
        MsgBox("Die Authentifizierung am Google Server hat nicht geklappt!" & vbNewLine & vbNewLine & _
               "=> Öffnen Sie den 'Google Kalender Manager' über den Pfeil neben der 'Google Sync' Schaltfläche." & vbNewLine & _
               "=> Klicken Sie auf 'Kalender abrufen' und aktivieren im sich öffnenden Browser Fenster den Zugriff." & vbNewLine & _
               "=> Eventuell müssen Sie sich auch im Browser Fenster mit Ihrem Google Konto anmelden. " & vbNewLine & _
               "=> Hierdurch wurde Ihre Authentifizierung erneuert und Sie können den 'Google Sync' erneut ausführen.", _
               MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Google Sync Hinweis")
    End Sub

#End Region

#Region " DataBase Funktionen "
#Region " LastChanged "

    ''' <summary>
    ''' Last-sync stamp kept as a setting. The getter delegates to GKalLastChanged. The setter
    ''' writes the value as a SQL-formatted string with milliseconds, plus the current SQL server
    ''' time as an extra argument.
    ''' </summary>
    Private Property LastChanged() As Date
        Get
            Return GKalLastChanged
        End Get
        Set(ByVal value As Date)
            VorgabeStr.SaveVorgabewert("GKalender_LastChanged", UtilDate.DateToSQLFormatWithMilliSeconds(value), UtilDate.DateToSQLFormatWithMilliSeconds(DbFunktionen.GetSQLServerDate))
        End Set
    End Property

    ''' <summary>
    ''' Shared, so the stamp can be read without an instance of this provider.
    ''' </summary>
    Public Shared ReadOnly Property GKalLastChanged() As Date
        Get
            ' The current SQL server time serves as the fallback twice: as the default of the
            ' setting and as the NZ replacement. With no stored stamp, the result is therefore
            ' "now".
            Dim nowDate As Date = DbFunktionen.GetSQLServerDate
            Return UtilDate.NZ(VorgabeStr.GetVorgabewert("GKalender_LastChanged", UtilDate.DateToSQLFormatWithMilliSeconds(nowDate)), CDate(UtilDate.DateToSQLFormatWithMilliSeconds(nowDate)))
        End Get
    End Property

#End Region
#End Region

End Class
