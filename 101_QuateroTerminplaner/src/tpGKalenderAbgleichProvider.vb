' Keeps the planner's appointments and a Google calendar in step. The shared properties read and
' write the sync settings as named Vorgabe values with defaults; only the local auto-sync switch
' lives in the registry. AlleTermineAbgleichen fills a container with planner and Google entries
' and lets the user pick entries in a dialog. It then logs a history entry, sends selected planner
' changes to Google in batches and writes selected Google changes into the planner. Each container
' entry's status (new, edited or deleted) decides what is done with it.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Registry
Imports QuateRo.WebService.Kalender.KalenderSOAP
Imports Quatero.Basis

''' <summary>
''' Classe zum Abgleich der Daten des Terminplaners und Google Kalenders
''' </summary>
Public Class tpGKalenderAbgleichProvider

#Region "Enums"
    ''' <summary>
    ''' Selects which side wins when an appointment was changed on both sides; the getter below
    ''' falls back to TerminplanerBevorzugen.
    ''' </summary>
    Public Enum BeidseitigeÄnderungOption As Integer
        UnterschiedeAuflisten
        TerminplanerBevorzugen
        GoogleKalnderBevorzugen
    End Enum
    ''' <summary>
    ''' Selects which deleted appointments are shown during the sync.
    ''' </summary>
    Public Enum LöschSätzeOption As Integer
        NichtAnzeigen
        GoogleLöschTermineAnzeigen
        TerminplanerLöschTermineAnzeigen
        AlleLöschTermineAnzeigen
    End Enum
    ''' <summary>
    ''' Status of a container entry; both transfer methods branch on it to create, update or delete.
    ''' </summary>
    Public Enum TerminAbgleichStatus As Integer
        Neu
        Bearbeitet
        Gelöscht
    End Enum
    ''' <summary>
    ''' Tells the container provider which side's entries to load, read or empty.
    ''' </summary>
    Public Enum TerminAbleichArt As Integer
        TerminplanerTermin
        GoogleTermin
    End Enum
#End Region

#Region "Shared Properties"
    ''' <summary>
    ''' Passed straight through from tpGKalenderServiceProvider and has no setter here.
    ''' </summary>
    Public Shared ReadOnly Property Abgleich_GKalLastChanged As Date
        Get
            Return tpGKalenderServiceProvider.GKalLastChanged
        End Get
    End Property

    ''' <summary>
    ''' Time of the last planner change taken into the sync, kept as a date string with milliseconds
    ''' so that changes in the same second can still be told apart.
    ''' </summary>
    Public Shared Property Abgleich_TpLastChanged As Date
        Get
            ' An unset or unreadable value falls back to the same fixed default date, so callers
            ' always get a usable date.
            Return UtilDate.NZ(VorgabeStr.GetVorgabewert("tpGKal_TpLastChanged", UtilDate.DateToSQLFormatWithMilliSeconds(New Date(599265216000000000))), UtilDate.DateToSQLFormat(New Date(599265216000000000)))
        End Get
        Set(value As Date)
            VorgabeStr.SaveVorgabewert("tpGKal_TpLastChanged", UtilDate.DateToSQLFormatWithMilliSeconds(Value), UtilDate.DateToSQLFormat(New Date(599265216000000000)))
        End Set
    End Property
    ''' <summary>
    ''' Held in memory only and not persisted like the other settings, so it is lost when the
    ''' program ends.
    ''' </summary>
    Public Shared Property Abgleich_TpLastChangedBackup As Date

    ''' <summary>
    ''' Lower date limit for the planner appointments shown; it defaults to today when nothing is
    ''' stored.
    ''' </summary>
    Public Shared Property Abgleich_TpTermineVon As Date
        Get
            Return UtilDate.NZ(VorgabeStr.GetVorgabewert("tpGKal_TpTermineVon", UtilDate.DateToSQLFormat(Date.Today)), UtilDate.DateToSQLFormat(Date.Today))
        End Get
        Set(value As Date)
            ' Only the date part is stored, because DateToSQLFormat is used rather than the
            ' millisecond format.
            VorgabeStr.SaveVorgabewert("tpGKal_TpTermineVon", UtilDate.DateToSQLFormat(Value), UtilDate.DateToSQLFormat(Date.Today))
        End Set
    End Property

    ''' <summary>Vorgabe ob beim Abgleich nur die Terminpaner Termine 
    ''' die nach vorgabe 'Abgleich_TpTermineVon' liegen angezeigt werden sollen</summary>
    Public Shared Property Abgleich_TpTermineVonAktiv As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("tpGKal_TpTermineVonAktiv", False)
        End Get
        Set(value As Boolean)
            VorgabeBool.SaveVorgabewert("tpGKal_TpTermineVonAktiv", Value, False)
        End Set
    End Property

    Public Shared Property Abgleich_BeidseitigeÄnderungOption As BeidseitigeÄnderungOption
        Get
            ' The stored integer is returned as the enum, so an unknown number passes through
            ' unchecked.
            Return VorgabeInt.GetVorgabewert("tpGKal_BeidseitigOpt", BeidseitigeÄnderungOption.TerminplanerBevorzugen)
        End Get
        Set(value As BeidseitigeÄnderungOption)
            VorgabeInt.SaveVorgabewert("tpGKal_BeidseitigOpt", Value, BeidseitigeÄnderungOption.TerminplanerBevorzugen)
        End Set
    End Property
    Public Shared Property Abgleich_LöschSätzeOption As LöschSätzeOption
        Get
            Return VorgabeInt.GetVorgabewert("tpGKal_LöschSätzeOpt", LöschSätzeOption.GoogleLöschTermineAnzeigen)
        End Get
        Set(value As LöschSätzeOption)
            VorgabeInt.SaveVorgabewert("tpGKal_LöschSätzeOpt", Value, LöschSätzeOption.NichtAnzeigen)
        End Set
    End Property
    ''' <summary>
    ''' Default appointment type for appointments imported from Google, resolved by a fallback
    ''' chain.
    ''' </summary>
    Public Shared Property Abgleich_StandardTerminart As Integer
        Get
            Dim TplaID As Integer = VorgabeInt.GetVorgabewert("tpGKal_Terminart", 0)
            ' A value of zero or less means no sync-specific type is set, so the general
            ' "Terminart" default applies instead, which is 1 if unset. Example: stored 0 falls
            ' back to the general value, and if that is also unset the result is 1.
            If TplaID <= 0 Then
                TplaID = VorgabeInt.GetVorgabewert("Terminart", 1)
            End If
            ' If the chosen type no longer exists, the first existing project ID is used, so
            ' GoogleTermineImportieren never creates appointments with a missing type.
            If Not tpTerminart.Exists(TplaID) Then
                TplaID = tpTerminart.GetFirstProjektID()
            End If
            Return TplaID
        End Get
        Set(value As Integer)
            ' The resolved fallback value is never written back, only what the caller passes in.
            VorgabeInt.SaveVorgabewert("tpGKal_Terminart", Value)
        End Set
    End Property
    ''' <summary>
    ''' Read-only; it falls back to the public Google calendar address when nothing is configured.
    ''' </summary>
    Public Shared ReadOnly Property Abgleich_GoogleKalenderURL() As String
        Get
            Dim Url As String = VorgabeStr.GetVorgabewert("tpGKal_GKalURL", "https://www.google.com/calendar/")
            Return Url
        End Get
    End Property
    Public Shared Property Abgleich_TerminartInTitel() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("tpGKal_TerminartInTitel", False)
        End Get
        Set(value As Boolean)
            VorgabeBool.SaveVorgabewert("tpGKal_TerminartInTitel", Value)
        End Set
    End Property

    ''' <summary>
    ''' Master switch for reminders, defaulting to on. Both transfer methods send or import a
    ''' reminder only if this and the entry's own reminder flag are set.
    ''' </summary>
    Public Shared Property Abgleich_ErinnerungenÜbertragen() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("tpGKal_ErinÜbertragen", True)
        End Get
        Set(value As Boolean)
            VorgabeBool.SaveVorgabewert("tpGKal_ErinÜbertragen", Value)
        End Set
    End Property

    ''' <summary>
    ''' Number of days of sync history to keep, defaulting to 3.
    ''' </summary>
    Public Shared Property Abgleich_HistorieTageSpeichern() As Integer
        Get
            Return VorgabeInt.GetVorgabewert("tpGKal_HistorieTageSpeichern", 3)
        End Get
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("tpGKal_HistorieTageSpeichern", Value)
        End Set
    End Property

    ''' <summary>
    ''' Read-only; it controls whether automatic sync may be switched on at all.
    ''' </summary>
    Public Shared ReadOnly Property Abgleich_AutoSyncAktivierbar() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("tpGKal_AutoSyncAktivierbar", False)
        End Get
    End Property
    ''' <summary>
    ''' Kept in the registry section rather than the Vorgabe store, so this switch is set per
    ''' workstation.
    ''' </summary>
    Public Shared Property Abgleich_AutoSyncLokalAktiv() As Boolean
        Get
            Return RegistryBool.GetSetting(RegistrySection.ProjektManagerEinstellungen, "tpGKal_AutoSyncAktiv", False)
        End Get
        Set(value As Boolean)
            RegistryBool.SaveSetting(RegistrySection.ProjektManagerEinstellungen, "tpGKal_AutoSyncAktiv", Value)
        End Set
    End Property
    ''' <summary>
    ''' Interval in minutes, defaulting to 30; it is shown through GetAutoSyncIntervallMinutenText.
    ''' </summary>
    Public Shared ReadOnly Property Abgleich_AutoSyncIntervallMinuten() As Integer
        Get
            Return VorgabeInt.GetVorgabewert("tpGKal_AutoSyncIntervallSec", 30)
        End Get
    End Property
    ''' <summary>
    ''' When true, title and location sent to Google come from the configured text templates instead
    ''' of the raw appointment fields.
    ''' </summary>
    Public Shared Property Abgleich_IndividGoogleTextAkiv() As Boolean
        Get
            Return VorgabeBool.GetVorgabewert("tpGoogleText_Aktiv", False)
        End Get
        Set(value As Boolean)
            VorgabeBool.SaveVorgabewert("tpGoogleText_Aktiv", Value)
        End Set
    End Property
    ''' <summary>
    ''' Number of registered calendars, defaulting to 0.
    ''' </summary>
    Public Shared Property Abgleich_RegistrierungAnzahlKalender() As Integer
        Get
            Return VorgabeInt.GetVorgabewert("tpGoogleRegAnzahl", 0)
        End Get
        Set(value As Integer)
            VorgabeInt.SaveVorgabewert("tpGoogleRegAnzahl", Value)
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Überträgt alle Termine die sich entsprechend der Container Daten geändert haben zu Google
    ''' </summary>
    Public Shared Function TpTermineAnGoogleÜbertragen() As Boolean
        ' Settings are read once before the loop so every entry is handled with the same values.
        ' The all-day offset and start time are later used to decide whether an entry is sent as
        ' all-day.
        Dim Offset As Double = tpTermin.VorgabeGanztägigStunden
        Dim VonZeit As System.DateTime = tpTermin.VorgabeGanztägigAnfang
        Dim ErinnerungenAktiv As Boolean = Abgleich_ErinnerungenÜbertragen
        Dim IndividGoogleTextAktiv As Boolean = Abgleich_IndividGoogleTextAkiv
        Dim ConstText As String = ""
        Dim ConstTextOrt As String = ""
        ' The template texts are loaded only when custom texts are on; otherwise they stay empty
        ' and are not used.
        If IndividGoogleTextAktiv Then
            ConstTextOrt = tpVorgabeGoogleText.GetVorgabeGoogleTextOrt
            ConstText = tpVorgabeGoogleText.GetVorgabeGoogleText
        End If

        Try
            ' Only planner-side container entries are handled here; with no entries the method
            ' skips straight to emptying the container.
            Dim CostainerDaten As List(Of GKalenderContainerTermin) = GKalenderContainerTerminProvider.GetContainerDataStruct(TerminAbleichArt.TerminplanerTermin)
            If CostainerDaten IsNot Nothing AndAlso CostainerDaten.Count > 0 Then
                Dim gKalenderServiceProvider As New tpGKalenderServiceProvider()
                Dim Termine As List(Of TerminStruct) = New List(Of TerminStruct)
                Dim Keys As List(Of TerminLöschStruct) = New List(Of TerminLöschStruct)
                For Each containerTermin As GKalenderContainerTermin In CostainerDaten
                    ' Selected new or edited entries are collected into one batch for
                    ' GKal_StapelEintragen. Selected deleted entries go into a separate batch for
                    ' GKal_StapelLöschen.
                    If containerTermin.Auswahl Then
                        If containerTermin.AbgleichStatus = TerminAbgleichStatus.Neu OrElse containerTermin.AbgleichStatus = TerminAbgleichStatus.Bearbeitet Then
                            Dim tmpTermin As New TerminStruct
                            tmpTermin.KalenderID = containerTermin.KalenderID
                            ' An empty EventID is sent as Nothing, which the batch call can use to
                            ' tell a new event from an update.
                            tmpTermin.EventID = IIf(UtilString.IsStringLeer(containerTermin.EventID), Nothing, containerTermin.EventID)
                            ' The key encodes the planner appointment, so GenerateTpTerminFromKey
                            ' can rebuild it after the batch call.
                            tmpTermin.Key = GKalenderContainerTerminProvider.GenerateGKalenderTerminKey(containerTermin)
                            tmpTermin.Beschreibung = containerTermin.Beschreibung
                            tmpTermin.Start = containerTermin.Anfang
                            tmpTermin.Ende = containerTermin.Ende
                            tmpTermin.ganzTaegig = containerTermin.IsGanztägig(VonZeit, Offset)
                            ' With custom texts on, the phone number is cleared so that only the
                            ' template output reaches Google.
                            If IndividGoogleTextAktiv Then
                                Dim TerminTexte As GKalenderTerminText = containerTermin.GetGoogleTexte(ConstTextOrt, ConstText)
                                tmpTermin.Name = TerminTexte.TerminText
                                tmpTermin.Ort = TerminTexte.Ort
                                tmpTermin.TelefonNr = ""
                            Else
                                tmpTermin.Name = containerTermin.Name
                                tmpTermin.Ort = containerTermin.Ort
                                tmpTermin.TelefonNr = containerTermin.TelefonNr
                            End If
                            ' With reminders off, MinutenVorher is forced to 0 so no stale
                            ' reminder value is sent.
                            If ErinnerungenAktiv AndAlso containerTermin.ErinnerungAktiv Then
                                tmpTermin.Erinnerung = True
                                tmpTermin.MinutenVorher = containerTermin.ErinnerungMinutenVorher
                            Else
                                tmpTermin.Erinnerung = False
                                tmpTermin.MinutenVorher = 0
                            End If
                            tmpTermin.Updated = containerTermin.Geändert
                            tmpTermin.geloescht = False
                            Termine.Add(tmpTermin)
                        ElseIf containerTermin.AbgleichStatus = TerminAbgleichStatus.Gelöscht Then
                            Dim tmpKey As New TerminLöschStruct
                            tmpKey.KalenderID = containerTermin.KalenderID
                            tmpKey.EventID = containerTermin.EventID
                            Keys.Add(tmpKey)
                        End If
                    Else
                        ' An unselected deleted entry is not sent to Google; only the local link
                        ' record is removed, so it does not appear again in later runs.
                        If containerTermin.AbgleichStatus = TerminAbgleichStatus.Gelöscht Then
                            Dim tmpLöschTermin As New GKalenderLöschTermin
                            tmpLöschTermin.KalenderID = containerTermin.KalenderID
                            tmpLöschTermin.EventID = containerTermin.EventID
                            tmpLöschTermin.Löschen()
                        End If
                    End If
                Next
                ' Event IDs are stored only if the whole insert batch reports success. Entries
                ' whose EventID is still empty after the call are skipped.
                If gKalenderServiceProvider.GKal_StapelEintragen(Termine) Then
                    'Für neu eingetragene Termine die EventID in tp_RessourcenBelegung speichern
                    For Each termin As TerminStruct In Termine
                        If termin IsNot Nothing Then
                            If Not UtilString.IsStringLeer(termin.EventID) Then
                                Dim tpTermin As New tpTermin
                                ' The planner appointment is rebuilt from the key and gets the
                                ' Google EventID and the update time sent with it. Later runs use
                                ' these to find the appointment on both sides.
                                GKalenderContainerTerminProvider.GenerateTpTerminFromKey(termin.Key, tpTermin)
                                tpTermin.SaveEventID(termin.EventID, termin.Updated)
                            End If
                        End If
                    Next
                End If
                ' Link records are removed only after Google confirms the batch delete; if that
                ' fails, the links stay for a later run.
                If gKalenderServiceProvider.GKal_StapelLöschen(Keys) Then
                    'Verknüpfungen zum Kalender löschen
                    Dim tmpLöschTermin As New GKalenderLöschTermin
                    ' One GKalenderLöschTermin instance is reused; its KalenderID and EventID are
                    ' overwritten on each pass before Löschen is called.
                    For Each Key As TerminLöschStruct In Keys
                        If Key IsNot Nothing Then
                            tmpLöschTermin.KalenderID = Key.KalenderID
                            tmpLöschTermin.EventID = Key.EventID
                            tmpLöschTermin.Löschen()
                        End If
                    Next
                End If
            End If
        Catch ex As Exception
            ' The exception is passed on to the caller, so ContainerLeeren below is not reached
            ' and the container keeps its data.
            Throw ex
        End Try

        ' The planner-side container is emptied as a whole, including entries that were skipped or
        ' failed.
        GKalenderContainerTerminProvider.ContainerLeeren(TerminAbleichArt.TerminplanerTermin)
        Return True
    End Function

    ''' <summary>
    ''' Importiert alle Termine die sich entsprechend der Container Daten im Google Kalender geändert haben
    ''' </summary>
    Public Shared Function GoogleTermineImportieren() As Boolean
        Try
            ' Settings are read once; every new appointment gets this default type as its
            ' ProjektId.
            Dim tplaId As Integer = Abgleich_StandardTerminart
            Dim ErinnerungenAktiv As Boolean = Abgleich_ErinnerungenÜbertragen
            Dim Costainer As List(Of GKalenderContainerTermin) = GKalenderContainerTerminProvider.GetContainerDataStruct(TerminAbleichArt.GoogleTermin)
            If Costainer IsNot Nothing AndAlso Costainer.Count > 0 Then
                Dim gKalenderServiceProvider As New tpGKalenderServiceProvider()
                Dim Termine As List(Of TerminStruct) = New List(Of TerminStruct)
                Dim Keys As List(Of TerminLöschStruct) = New List(Of TerminLöschStruct)
                ' Unlike the planner side, each Google entry is removed from the container on its
                ' own, and only when its action succeeds, so failed entries stay for the next run.
                For Each containerTermin As GKalenderContainerTermin In Costainer
                    If containerTermin.Auswahl Then
                        If containerTermin.AbgleichStatus = TerminAbgleichStatus.Neu Then
                            ' The array always holds exactly one element, the object matching the
                            ' entry's resource, which TerminAnlegen takes as the booked resource
                            ' list.
                            Dim tpObjektes() As tpObjekt = New tpObjekt() {tpObjekt.GetObjekt(containerTermin.RessourceID)}
                            Dim termin As New tpTermin
                            termin.ProjektId = tplaId
                            ' NeueLfdNr is drawn after ProjektId is set, and the reminder below
                            ' reuses the same ProjektId and LfdNr to attach to this appointment.
                            termin.LfdNr = termin.NeueLfdNr
                            termin.RessourceId = containerTermin.RessourceID
                            termin.KdNr = 0
                            termin.Anfang = containerTermin.Anfang
                            termin.Ende = containerTermin.Ende
                            ' Duration is stored in hours from whole minutes: 09:00 to 10:30 gives
                            ' 90 minutes, so 1.5.
                            termin.Dauer = DateDiff(DateInterval.Minute, termin.Anfang, termin.Ende) / 60
                            termin.Beschreibung = containerTermin.Beschreibung
                            termin.ProjektNr = ""
                            termin.VorgangNr = ""
                            termin.EventID = containerTermin.EventID
                            If tpObjektes.Count > 0 Then termin.Sachbearbeiter = tpObjektes(0).Bezeichnung
                            Dim Erinnerung As tpErinnerung = Nothing
                            If ErinnerungenAktiv AndAlso containerTermin.ErinnerungAktiv Then
                                Erinnerung = New tpErinnerung()
                                Erinnerung.ProjektId = termin.ProjektId
                                Erinnerung.LfdNr = termin.LfdNr
                                Erinnerung.Meldung = termin.Beschreibung
                                ' Minutes before become negative hours: 30 minutes gives -0.5, and
                                ' a missing value becomes 0 through NZ.
                                Erinnerung.Zeitabstand = UtilDouble.NZ(containerTermin.ErinnerungMinutenVorher) / -60
                                Erinnerung.UserId = 0
                            End If
                            If termin.TerminAnlegen(Nothing, tpObjektes, Erinnerung) Then
                                ' Both change times are set equal after creation, so the new
                                ' appointment is not seen as changed on either side in the next
                                ' run.
                                termin.SetGeändertGleichGeändertGoogle()
                                containerTermin.Löschen()
                            End If
                        ElseIf containerTermin.AbgleichStatus = TerminAbgleichStatus.Bearbeitet Then
                            ' The existing appointment is looked up by ProjektID and LfdNr. If it
                            ' no longer exists, the entry is dropped without doing anything else.
                            Dim termin As tpTermin = tpConnect.GetTermin(containerTermin.ProjektID, containerTermin.LfdNr)
                            If termin IsNot Nothing Then
                                termin.Anfang = containerTermin.Anfang
                                termin.Ende = containerTermin.Ende
                                termin.Dauer = DateDiff(DateInterval.Minute, termin.Anfang, termin.Ende) / 60
                                termin.Beschreibung = containerTermin.Beschreibung
                                termin.RessourceId = containerTermin.RessourceID
                                termin.EventID = containerTermin.EventID
                                ' EventIDBackup is set to the same ID as EventID for the update.
                                termin.EventIDBackup = containerTermin.EventID
                                Dim Erinnerung As tpErinnerung = Nothing
                                If ErinnerungenAktiv AndAlso containerTermin.ErinnerungAktiv Then
                                    Erinnerung = New tpErinnerung()
                                    Erinnerung.ProjektId = termin.ProjektId
                                    Erinnerung.LfdNr = termin.LfdNr
                                    Erinnerung.Meldung = termin.Beschreibung
                                    Erinnerung.Zeitabstand = UtilDouble.NZ(containerTermin.ErinnerungMinutenVorher) / -60
                                    Erinnerung.UserId = 0
                                End If
                                ' The container entry is removed only if the Google-side update
                                ' was saved.
                                If termin.TerminBearbeitenGoogle(Erinnerung) Then
                                    containerTermin.Löschen()
                                End If
                            Else
                                containerTermin.Löschen()
                            End If
                        ElseIf containerTermin.AbgleichStatus = TerminAbgleichStatus.Gelöscht Then
                            ' The appointment is deleted for the entry's resource. Only on success
                            ' are the container entry and the stored Google link removed.
                            Dim termin As New tpTermin(containerTermin.ProjektID, containerTermin.LfdNr)
                            If termin.TerminLoeschen(containerTermin.RessourceID) Then
                                containerTermin.Löschen()
                                Dim tmpLöschTermin As New GKalenderLöschTermin
                                tmpLöschTermin.EventID = containerTermin.EventID
                                tmpLöschTermin.KalenderID = containerTermin.KalenderID
                                tmpLöschTermin.Löschen()
                            End If
                        End If
                    Else
                        'Termin soll nicht bearbeitet werden
                        containerTermin.Löschen()
                    End If
                Next
            End If
        Catch ex As Exception
            ' Passed on as is; entries not yet handled stay in the container.
            Throw ex
        End Try

        ' Returns True whenever no exception occurs, even if some entries could not be saved.
        Return True
    End Function

    ''' <summary>
    ''' Gleicht die Termine der beiden Kalender ab
    ''' </summary>
    ''' <returns>True wenn man die Termine abgleichen möchte</returns>
    Public Shared Function AlleTermineAbgleichen() As Boolean
        ' Both sides must be loaded into the container before the dialog, because the dialog shows
        ' and marks entries as selected. A failed Google load stops the run before anything is
        ' changed.
        GKalenderContainerTerminProvider.LoadTpTermineToContainer()
        If Not GKalenderContainerTerminProvider.LoadGoogleTermineToContainer() Then Return False
        ' Cancelling the dialog returns False with nothing transferred.
        If tpGKalenderContainerAuswahl.OpenAuswahlDialog() <> Windows.Forms.DialogResult.OK Then
            Return False
        End If
        ' The history entry is written before any transfer, so a run is logged even if a transfer
        ' later throws.
        GKalenderHistorieProvider.HistorieEintragAnlegen(GKalenderHistorieProvider.AbgleichAblauf.Standard)
        ' Planner changes go to Google first, then Google changes are imported. The return values
        ' of both are ignored; only exceptions stop the run.
        TpTermineAnGoogleÜbertragen()
        GoogleTermineImportieren()

        Return True
    End Function

    Public Shared Sub GoogleKalenderÖffnen()
        Dim Url As String = Abgleich_GoogleKalenderURL
        Try
            If Not UtilString.IsStringLeer(Url) Then
                If UtilString.Left(Url, 4).ToLower <> "www." AndAlso UtilString.Left(Url, 4).ToLower <> "http" Then
                    Url = "http://" & Url
                End If
            End If
            ' Any exception while starting the browser ends in the message below instead of
            ' reaching the caller.
            Process.Start(Url)
        Catch ex As Exception
            MsgBox("Die Google Kalender URL ist nicht gültig. " & vbCrLf & Url, MsgBoxStyle.Exclamation, "Hinweis")
        End Try
    End Sub

    Public Shared Function GetAutoSyncIntervallMinutenText(ByVal IntervallMinuten As Integer) As String
        ' Up to 60 the value is shown in minutes. Above that it is divided as a floating-point
        ' number: 120 gives "2 Stunden", while 90 gives 1.5 formatted in the current culture.
        If IntervallMinuten <= 60 Then
            Return IntervallMinuten & " Minuten"
        Else
            Return (IntervallMinuten / 60) & " Stunden"
        End If
    End Function

    ''' <summary>Entfernt die Googleverknüpfung zu Google Kalender</summary>
    Public Shared Sub GoogleKontoVerknüpfungEntfernen()
        'RefreshToken löschen so dass der Zugriff ungültig wird
        VorgabeStr.SaveVorgabewert("GKalender_RefreshToken", "XYZ")
        'KalenderVerknüpfung der Terminen und Objekten entfernen
        tpConnect.SqlConnector.RunSql("UPDATE pm_RessourcenBelegung SET EventID=NULL, Geändert=NULL, GeändertGoogle=NULL")
        ' All appointments and objects lose their Google event IDs, calendar IDs and change times,
        ' so a later link starts without old matches.
        tpConnect.SqlConnector.RunSql("UPDATE pm_Objekte SET GKalenderID=NULL")
        'Googledaten weg
        tpConnect.SqlConnector.RunSql("TRUNCATE TABLE pm_GKalender")
        ' Container, history and deleted-event tables are emptied along with the calendar table,
        ' so no sync data is left from the removed account.
        tpConnect.SqlConnector.RunSql("TRUNCATE TABLE pm_GKalenderContainerTemp")
        tpConnect.SqlConnector.RunSql("TRUNCATE TABLE pm_GKalenderHistorieKopf")
        tpConnect.SqlConnector.RunSql("TRUNCATE TABLE pm_GKalenderHistorieDetails")
        tpConnect.SqlConnector.RunSql("TRUNCATE TABLE pm_GKalenderTermineGelöscht")
    End Sub

End Class
