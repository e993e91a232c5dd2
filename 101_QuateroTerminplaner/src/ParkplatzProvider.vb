' Manages parked appointments: it lists them, turns a parked entry or a customer-service due entry
' into a real appointment when it is dropped on a resource and a time, moves an existing
' appointment back into the parking list, and shows nearby appointments on a map. When an entry is
' dropped, a tpTermin is built, its target objects are collected (group members or the single
' resource, plus any project or Vorgang objects) and TerminAnlegen is called. Only after that
' succeeds are follow-up steps run, such as creating a work order and deleting the parked entry.
' For the map, the public overloads hand off to a private routine. That routine passes
' GeocodeTerminAdressen as a callback to a selection dialog, then geocodes the starting point and
' the selected appointments and draws both groups on a map.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Terminplaner.Allgemein.tpObjekttypId

Public Class ParkplatzProvider

#Region "Methoden"

    ''' <summary>
    ''' Both filters are sent as LIKE-style patterns to the stored procedure TP_GetParkplatzView.
    ''' The free-text filter is wrapped in % on both sides and cut to 255 characters. The
    ''' responsible-person filter is "%" (match all) unless it is restricted to the current user,
    ''' and it is cut to 50 characters.
    ''' </summary>
    Public Shared Function GetParkplatzView(ByVal Filter As String, ByVal FilterNachZuständiger As Boolean) As DataTable
        Dim cmd As SqlClient.SqlCommand = tpConnect.SqlConnector.CreateSqlCommand
        cmd.CommandType = CommandType.StoredProcedure
        cmd.CommandText = "TP_GetParkplatzView"

        'FilterParameter setzen
        cmd.Parameters.AddWithValue("@Filter", UtilString.NZLeft("%" & Filter & "%", 255))
        Dim FilterZuständiger As String = "%"
        If FilterNachZuständiger Then
            FilterZuständiger = Basis.ZugriffRecht.GetCurrentUserName()
        End If
        cmd.Parameters.AddWithValue("@FilterZuständiger", UtilString.NZLeft(FilterZuständiger, 50))
        Dim dt As DataTable = tpConnect.SqlConnector.GetData(cmd)

        Return dt
    End Function

    ''' <summary>
    ''' Creates a real appointment from a parked entry dropped at DropDateTime on DropRessourceID.
    ''' It returns True once the appointment exists, even if no work order follows, and False when
    ''' the resource is missing or TerminAnlegen fails. In those two cases the parked entry is left
    ''' untouched.
    ''' </summary>
    Public Shared Function ParkTerminVerarbeiten(ByVal ParkTermin As ParkplatzTermin, ByVal DropDateTime As DateTime, ByVal DropRessourceID As Integer) As Boolean

        Dim Tm As New tpTermin
        Tm.Anfang = DropDateTime
        Dim Ressource As tpObjekt = tpObjekt.GetObjekt(DropRessourceID)

        ' There are three ways to set the time span: all-day uses the default all-day start and
        ' length, a stored span keeps its original duration, and otherwise the default appointment
        ' length is used.
        If ParkTermin.ZeitraumAktiv Then
            If ParkTermin.Ganztägig Then
                Dim StandardGanztägigAnfang As Date = tpTermin.VorgabeGanztägigAnfang
                ' The drop day is kept, but the clock time is replaced by the default all-day
                ' start, with seconds set to zero. So a drop at 15:20 still starts at the
                ' configured start hour and minute.
                Tm.Anfang = New Date(DropDateTime.Year, DropDateTime.Month, DropDateTime.Day, StandardGanztägigAnfang.Hour, StandardGanztägigAnfang.Minute, 0)
                Tm.Ende = Tm.Anfang.AddHours(tpTermin.VorgabeGanztägigStunden)
            Else
                ' Only the length of the parked span is reused, not its date. A parked 08:00–10:30
                ' entry dropped at 14:00 becomes 14:00–16:30.
                Dim Span As TimeSpan = ParkTermin.Ende - ParkTermin.Anfang
                Tm.Ende = Tm.Anfang.Add(Span)
            End If
        Else
            ' The decimal hour value is split into whole hours (Fix) and its fractional part,
            ' which is turned into minutes. A default of 1.5 gives 1 hour plus 30 minutes.
            Dim StandardTerminDauer As Double = tpTermin.VorgabeTerminDauer
            Tm.Ende = Tm.Anfang.AddHours(Fix(StandardTerminDauer))
            Tm.Ende = Tm.Ende.AddMinutes(60 * UtilDouble.GetNachkomma(StandardTerminDauer))
        End If
        Tm.RessourceId = DropRessourceID

        ' The resource is checked only after the times are set, but nothing has been saved yet, so
        ' stopping here leaves no trace.
        If Ressource Is Nothing Then
            MsgBox("Das ausgewählte Personal/Arbeitsmittel existiert nicht! Anlegen wurde abgebrochen.", MsgBoxStyle.Exclamation)
            Return False
        End If

        ' The target list starts with one slot for the single-resource case. It is resized to the
        ' member count when the resource is a group.
        Dim ToObjekte(0) As tpObjekt

        'Bei Gruppe alle Objekte nehmen, sonst grundsätzliches Objekt
        If tpObjekt.GetTypId(Ressource.RessourceId) = Gruppe Then
            Dim Mitglieder As List(Of tpObjekt) = tpObjekt.GetGruppe(Ressource.RessourceId)
            If Mitglieder.Count > 0 Then
                ReDim ToObjekte(Mitglieder.Count - 1)
                Dim intPos As Integer
                For Each MitObjekt As tpObjekt In Mitglieder
                    ToObjekte(intPos) = MitObjekt
                    intPos += 1
                Next
            End If
        Else
            ToObjekte(0) = Ressource
        End If


        'Projekt/Vorgang Objekt zuordnen
        If Not UtilString.IsStringLeer(ParkTermin.ProjektNr) Then
            ' The project's planner object is added only if the project is registered in the
            ' planner under type P. A duplicate check on RessourceId keeps a resource that is
            ' already listed from being added twice.
            If tpProjektObjektProvider.IsProjektInTerminplaner(ParkTermin.ProjektNr, tpProjektObjektProvider.ProjektArt.P) Then
                Dim ProjektObjekt As tpObjekt = tpProjektObjektProvider.GetObjektToProjekt(ParkTermin.ProjektNr, tpProjektObjektProvider.ProjektArt.P)
                If ProjektObjekt IsNot Nothing Then
                    Dim q = (From o As tpObjekt In ToObjekte Where o.RessourceId = ProjektObjekt.RessourceId).FirstOrDefault
                    If q Is Nothing Then
                        ' ReDim Preserve to index Length grows the array by exactly one. With 2
                        ' entries (indices 0–1), the new object goes into index 2.
                        Dim intPos As Integer = ToObjekte.Length
                        ReDim Preserve ToObjekte(intPos)
                        ToObjekte(intPos) = New tpObjekt(ProjektObjekt.RessourceId, ProjektObjekt.Bezeichnung, ProjektObjekt.TypId)
                    End If
                End If
            End If

        End If

        'Projekt/Vorgang Objekt zuordnen
        If Not UtilString.IsStringLeer(ParkTermin.VorgangNr) Then
            ' The last two characters of the Vorgang number are dropped before the lookup under
            ' type V. This matches the customer-service path, which appends "01" to a Vorgang
            ' number, so "12345601" is looked up as "123456".
            Dim VorgangsNummer As String = ParkTermin.VorgangNr.Substring(0, ParkTermin.VorgangNr.Length - 2)
            If tpProjektObjektProvider.IsProjektInTerminplaner(VorgangsNummer, tpProjektObjektProvider.ProjektArt.V) Then
                Dim VorgangObjekt As tpObjekt = tpProjektObjektProvider.GetObjektToProjekt(VorgangsNummer, tpProjektObjektProvider.ProjektArt.V)
                If VorgangObjekt IsNot Nothing Then
                    Dim q = (From o As tpObjekt In ToObjekte Where o.RessourceId = VorgangObjekt.RessourceId).FirstOrDefault
                    If q Is Nothing Then
                        Dim intPos As Integer = ToObjekte.Length
                        ReDim Preserve ToObjekte(intPos)
                        ToObjekte(intPos) = New tpObjekt(VorgangObjekt.RessourceId, VorgangObjekt.Bezeichnung, VorgangObjekt.TypId)
                    End If
                End If
            End If
        End If

        ' A positive project ID from the parked entry wins. Otherwise the default appointment type
        ' is used as ProjektId.
        If ParkTermin.ProjektID > 0 Then
            Tm.ProjektId = ParkTermin.ProjektID
        Else
            Tm.ProjektId = tpTermin.VorgabeTerminart
        End If

        Tm.KdNr = ParkTermin.KundenNr
        ' Dauer is stored in hours, computed from whole minutes. 14:00 to 16:30 gives 150 / 60 =
        ' 2.5.
        Tm.Dauer = DateDiff(DateInterval.Minute, Tm.Anfang, Tm.Ende) / 60
        Tm.Beschreibung = ParkTermin.Beschreibung
        Tm.ProjektNr = ParkTermin.ProjektNr
        Tm.VorgangNr = ParkTermin.VorgangNr
        Tm.Sachbearbeiter = Basis.ZugriffRecht.GetCurrentUserName
        Tm.Zuständiger = ParkTermin.Zuständiger
        'Terminvalidierung soll beim Anlegen nicht ausgeführt werden können,
        'da ein Parkplatz Termin auch schon durchgeführte Termine enthalten kann!
        Tm.MeldungenAusgeben = False
        'Termin anlegen
        Tm.LfdNr = Tm.NeueLfdNr
        If Tm.TerminAnlegen(Nothing, ToObjekte, Nothing) Then
            'bei Outlook einbinden
            If Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.Terminplaner, "TerminNachOutlook", False) Then
                Tm.TerminNachOutlook(True)
            End If

            ' By default the parked entry is deleted after the appointment is created. Entries
            ' that came from order intake are deleted only once a Vorgang number has actually been
            ' produced, so the intake data is not lost.
            Dim boolTerminLöschen As Boolean = True

            If ParkTermin.Herkunft = ParkplatzTermin.HerkunftArt.Auftragsannahme Then
                boolTerminLöschen = False '--> erst nach Bestätigung der Frage löschen
                If Basis.Forms.EvrovanMsgBox.Show("Soll für den Termin ein Arbeitsauftrag angelegt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Auftrag anlegen", "Nicht anlegen", _
                                  "Terminpark", "ArbErstellen", "Regie Arbeitsauftrag anlegen") = MsgBoxResult.Yes Then
                    '--> ArbeitsAuftragAnlegen <--
                    If ParkTermin.AnnahmeTermin IsNot Nothing Then
                        ' Outside test mode, the work order is created in the Access application
                        ' through Run. The positional arguments must match the order the Access
                        ' procedure ArbeitsAuftragAnlegen expects. Its return value becomes the
                        ' appointment's Vorgang number.
                        If Not Basis.App.IsTest Then
                            Dim db As Microsoft.Office.Interop.Access.Application = Quatero.Basis.App.AccessApplication
                            db.Run("ActivateAccess")
                            Tm.VorgangNr = db.Run("ArbeitsAuftragAnlegen", _
                            ParkTermin.AnnahmeTermin.KundenNummer, _
                            1, _
                            ParkTermin.Beschreibung, _
                            Tm.Anfang.ToShortDateString, _
                            Tm.Anfang.ToShortTimeString, _
                            Ressource.Bezeichnung, _
                            True, _
                            1, _
                            "", _
                            ParkTermin.AnnahmeTermin.AusstattungsNummer, _
                            ParkTermin.AnnahmeTermin.Zeitspanne, _
                            ParkTermin.AnnahmeTermin.Erteilt_Durch, _
                            ParkTermin.AnnahmeTermin.Erteilt_Am, _
                            ParkTermin.AnnahmeTermin.B_KundenNummer, _
                            1, _
                            ParkTermin.AnnahmeTermin.B_Anrede, _
                            ParkTermin.AnnahmeTermin.B_Name1, _
                            ParkTermin.AnnahmeTermin.B_Name2, _
                            ParkTermin.AnnahmeTermin.B_zuHänden, _
                            ParkTermin.AnnahmeTermin.B_Strasse, _
                            ParkTermin.AnnahmeTermin.B_PLZ, _
                            ParkTermin.AnnahmeTermin.B_Land, _
                            ParkTermin.AnnahmeTermin.B_Ort, _
                            ParkTermin.AnnahmeTermin.B_Telefon, _
                            ParkTermin.AnnahmeTermin.B_Mobil, _
                            ParkTermin.AnnahmeTermin.B_Suchname, _
                            ParkTermin.AnnahmeTermin.Erteilt_Wie, _
                            "", _
                            True)

                            'Vorgangsnummer in Termin übernehmen 
                            If Not UtilString.IsStringLeer(Tm.VorgangNr) Then
                                '--> Regieverknüpfung anlegen
                                Tm.TerminRegieVerknüpfungAnlegen()
                                ' The entry is marked for deletion only when Access returned a
                                ' non-empty Vorgang number, and that happens after the appointment
                                ' has been linked to it.
                                boolTerminLöschen = True
                            End If
                        Else
                            ' In test mode, tpRegieProvider creates the Vorgang instead. It gets
                            ' the billing-side intake fields mapped onto an Arbeitsstelle address,
                            ' with B_zuHänden placed in Name3.
                            Dim du As New tpRegieProvider
                            Tm.VorgangNr = du.VorgangAnlegen(Tm, _
                                                            ParkTermin.AnnahmeTermin.Erteilt_Durch, _
                                                            ParkTermin.AnnahmeTermin.Erteilt_Am, _
                                                            ParkTermin.AnnahmeTermin.Erteilt_Wie, _
                                                            New Quatero.RegieDaten.Anschrift.Arbeitsstelle() With _
                                                            { _
                                                                .KundenNummer = ParkTermin.AnnahmeTermin.B_KundenNummer, _
                                                                .Gruppe = 1, _
                                                                .Suchname = ParkTermin.AnnahmeTermin.B_Suchname, _
                                                                .Anrede = ParkTermin.AnnahmeTermin.B_Anrede, _
                                                                .Name1 = ParkTermin.AnnahmeTermin.B_Name1, _
                                                                .Name2 = ParkTermin.AnnahmeTermin.B_Name2, _
                                                                .Name3 = ParkTermin.AnnahmeTermin.B_zuHänden, _
                                                                .Name4 = "", _
                                                                .Straße = ParkTermin.AnnahmeTermin.B_Strasse, _
                                                                .PLZ = ParkTermin.AnnahmeTermin.B_PLZ, _
                                                                .Ort = ParkTermin.AnnahmeTermin.B_Ort, _
                                                                .Land = ParkTermin.AnnahmeTermin.B_Land, _
                                                                .Telefon = ParkTermin.AnnahmeTermin.B_Telefon, _
                                                                .Handy = ParkTermin.AnnahmeTermin.B_Mobil _
                                                            }, _
                                                            ParkTermin.AnnahmeTermin.AusstattungsNummer, _
                                                            False)
                            ' Here any Vorgang number that is not Nothing lets the parked entry be
                            ' deleted.
                            If Tm.VorgangNr IsNot Nothing Then
                                boolTerminLöschen = True
                            End If
                        End If
                    Else
                        ' Without intake data no order can be created. boolTerminLöschen stays
                        ' False, so the parked entry remains.
                        MsgBox("Auftragsannahme Daten nicht gefunden!", MsgBoxStyle.Exclamation)
                    End If
                Else
                    ' Declining the question also keeps the parked entry, and the user is told
                    ' why.
                    MsgBox("Der Termin wurde NICHT aus dem Parkplatz gelöscht, da kein Arbeitsauftrag erstellt wurde." & vbNewLine _
                           & "Ansosten würden evtl. wichtige Informationen zum Auftrag aus der Auftragsannahme gelöscht werden." _
                           , MsgBoxStyle.Information, "Hinweis")
                End If
            Else
                ' For entries from other sources, an existing Vorgang number is linked to the new
                ' appointment before the parked entry is removed.
                If Not UtilString.IsStringLeer(Tm.VorgangNr) Then
                    Tm.TerminRegieVerknüpfungAnlegen()
                End If
            End If

            If boolTerminLöschen Then
                'Termin löschen
                ParkTermin.Löschen()
            End If
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same drop flow for customer-service due entries. The entry's planned length is used when it
    ''' is positive, otherwise the default length. No project or Vorgang objects are added, and the
    ''' appointment type comes from the default for due dates.
    ''' </summary>
    Public Shared Function ParkKDTerminVerarbeiten(ByVal ParkKDTermin As ParkplatzKDTermin, ByVal DropDateTime As DateTime, ByVal DropRessourceID As Integer) As Boolean

        Dim Tm As New tpTermin
        Tm.Anfang = DropDateTime
        Dim PlanDauer As Double
        If ParkKDTermin.PlanDauer > 0 Then
            PlanDauer = ParkKDTermin.PlanDauer
        Else
            PlanDauer = tpTermin.VorgabeTerminDauer
        End If
        ' PlanDauer is in decimal hours, split into whole hours and minutes. A plan of 2.25 gives
        ' 2 hours plus 15 minutes.
        Tm.Ende = Tm.Anfang.AddHours(Fix(PlanDauer))
        Tm.Ende = Tm.Ende.AddMinutes(60 * UtilDouble.GetNachkomma(PlanDauer))
        Tm.RessourceId = DropRessourceID
        Dim Ressource As tpObjekt = tpObjekt.GetObjekt(DropRessourceID)
        If Ressource Is Nothing Then
            MsgBox("Das ausgewählte Personal/Arbeitsmittel existiert nicht! Anlegen wurde abgebrochen.", MsgBoxStyle.Exclamation)
            Return False
        End If

        Dim ToObjekte(0) As tpObjekt

        'Bei Gruppe alle Objekte nehmen, sonst grundsätzliches Objekt
        If tpObjekt.GetTypId(Ressource.RessourceId) = Gruppe Then
            Dim Mitglieder As List(Of tpObjekt) = tpObjekt.GetGruppe(Ressource.RessourceId)
            If Mitglieder.Count > 0 Then
                ReDim ToObjekte(Mitglieder.Count - 1)
                Dim intPos As Integer
                For Each MitObjekt As tpObjekt In Mitglieder
                    ToObjekte(intPos) = MitObjekt
                    intPos += 1
                Next
            End If
        Else
            ToObjekte(0) = Ressource
        End If

        Tm.ProjektId = tpTermin.VorgabeTerminartFälligkeiten
        Tm.KdNr = ParkKDTermin.KundenNr
        Tm.Dauer = DateDiff(DateInterval.Minute, Tm.Anfang, Tm.Ende) / 60
        Tm.Beschreibung = ParkKDTermin.Beschreibung
        Tm.ProjektNr = ""
        Tm.Sachbearbeiter = Basis.ZugriffRecht.GetCurrentUserName
        Tm.MeldungenAusgeben = False
        'Termin anlegen
        Tm.LfdNr = Tm.NeueLfdNr
        ' The appointment is created before the due-entry ID is checked. A False result here can
        ' therefore come after a successful TerminAnlegen, and callers cannot tell from the return
        ' value alone whether an appointment exists.
        If Tm.TerminAnlegen(Nothing, ToObjekte, Nothing) Then
            If ParkKDTermin.FälligkeitsID <= 0 Then
                MsgBox("Fälligkeit konnte nicht gefunden werden! Wartungsauftrag kann nicht angelegt werden.", MsgBoxStyle.Exclamation, "Hinweis")
                Return False
            End If
            If Basis.Forms.EvrovanMsgBox.Show("Soll für den Termin ein Wartungsauftrag angelegt werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Auftrag anlegen", "Nicht anlegen", _
                              "TerminFälligk", "WartErstellen", "Regie Wartungsauftrag anlegen") = MsgBoxResult.Yes Then
                ' The transfer creates the maintenance Vorgang from the due entry.
                ' NachÜbergabeVorgangAnzeigen is turned off so the Vorgang is opened only at the
                ' end, after linking and position setup. The new number is read from
                ' ÜbergabeLastVorgangsNr once the transfer has run.
                Dim KDR As New Quatero.Kundendienst.Allgemein.KDRegieProviderBasis
                KDR.NachÜbergabeVorgangAnzeigen = False
                KDR.KD_RegieÜbergabeFälligkeit(ParkKDTermin.FälligkeitsID)
                Dim NeueVorgangsnummer As String = KDR.ÜbergabeLastVorgangsNr
                If Not UtilString.IsStringLeer(NeueVorgangsnummer) Then
                    ' "01" is appended to turn the Vorgang number into the position-level number
                    ' stored on the appointment. The Vorgang itself is opened with the number
                    ' without that suffix.
                    Tm.VorgangNr = NeueVorgangsnummer & "01"
                    Tm.TerminRegieVerknüpfungAnlegen()
                    '2. Position anlegen
                    Tm.RegieauftragAnpassen(Tm, Nothing)
                    '3.Vorgang öffnen
                    Quatero.Kundendienst.Allgemein.KDRegieProviderBasis.ShowVorgang(NeueVorgangsnummer)
                End If
                ' True is returned only when the user chose to create the order. Choosing not to
                ' create it falls through to False even though the appointment was created.
                Return True
            End If
        End If

        Return False
    End Function

    ''' <summary>
    ''' Moves an appointment back into the parking list. Each of up to three warnings (other
    ''' resources, series members, reminder) must be answered with Yes. Any other answer returns
    ''' False before anything is changed.
    ''' </summary>
    Public Shared Function TerminInParkplatzVerschieben(ByVal Tm As tpTermin) As Boolean
        If Tm.ExistsOtherRessources Then
            If Basis.Forms.EvrovanMsgBox.Show("Am Termin sind noch weitere Personal/Arbeitsmittel beteiligt. Wenn Sie den Termin jetzt parken wird dieser vom Haupttermin getrennt!", EvrovanMsgBoxStyle.ButtonYesNoCustum _
                               Or EvrovanMsgBoxStyle.DefaultButtonNo, "Ignorieren", "Abbrechen", "Termin parken Rückfrage") <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        ' The series warning is shown only for appointments that have a series ID and other
        ' appointments in that series.
        If Tm.SerienId > 0 Then
            If Tm.ExistsOtherTermineToSerie Then
                If Basis.Forms.EvrovanMsgBox.Show("Zum Termin existieren weitere Termine in einer Serie. Wenn Sie den Termin jetzt parken wird dieser von der Serie getrennt!", EvrovanMsgBoxStyle.ButtonYesNoCustum _
                                   Or EvrovanMsgBoxStyle.DefaultButtonNo, "Ignorieren", "Abbrechen", "Termin parken Rückfrage") <> MsgBoxResult.Yes Then
                    Return False
                End If
            End If
        End If

        '"Termin mit Erinnerung"
        If Tm.ExistsErinnerung Then
            If Basis.Forms.EvrovanMsgBox.Show("Zum Termin existiert eine Erinnerung. Wenn Sie den Termin jetzt parken wird die Erinnerung verworfen!", EvrovanMsgBoxStyle.ButtonYesNoCustum _
                               Or EvrovanMsgBoxStyle.DefaultButtonNo, "Ignorieren", "Abbrechen", "Termin parken Rückfrage") <> MsgBoxResult.Yes Then
                Return False
            End If
        End If

        ' The parked copy keeps the exact start and end with ZeitraumAktiv set and Ganztägig
        ' cleared. Dropping it again therefore restores the same length through the stored-span
        ' branch in ParkTerminVerarbeiten.
        Dim oParkTm As New ParkplatzTermin
        oParkTm.Anlagedatum = Today
        oParkTm.Beschreibung = Tm.Beschreibung
        oParkTm.RessourceID = Tm.RessourceId
        oParkTm.ProjektID = Tm.ProjektId
        oParkTm.KundenNr = Tm.KdNr
        oParkTm.ProjektNr = Tm.ProjektNr
        oParkTm.VorgangNr = Tm.VorgangNr
        oParkTm.Sachbearbeiter = Basis.ZugriffRecht.GetCurrentUserName
        oParkTm.Anfang = Tm.Anfang
        oParkTm.Ende = Tm.Ende
        oParkTm.Ganztägig = False
        oParkTm.ZeitraumAktiv = True
        oParkTm.Zuständiger = Tm.Zuständiger
        oParkTm.Anlegen()

        ' The parked entry is saved first, and only then is the appointment deleted, and only for
        ' this appointment's own resource.
        Tm.TerminLoeschen(Tm.RessourceId)

        Return True
    End Function

    ''' <summary>
    ''' Each public overload fills exactly one of the two field sets and passes Nothing for the
    ''' other. This decides which template branch builds the starting point's popup text.
    ''' </summary>
    Public Shared Sub TermineInDerNäheAnzeigen(ByVal ZielAdr As Quatero.Adressen.Allgemein.Adresse, ByVal ZielFelderParkplatz As Quatero.Terminplaner.tpVorgabeGoogleMaps.FelderParkplatz)
        TermineInDerNäheAnzeigen(ZielAdr, ZielFelderParkplatz, Nothing)
    End Sub

    Public Shared Sub TermineInDerNäheAnzeigen(ByVal ZielAdr As Quatero.Adressen.Allgemein.Adresse, ByVal ZielFelderFälligkeiten As Quatero.Terminplaner.tpVorgabeGoogleMaps.FelderFälligkeiten)
        TermineInDerNäheAnzeigen(ZielAdr, Nothing, ZielFelderFälligkeiten)
    End Sub

    Private Shared Sub TermineInDerNäheAnzeigen(ByVal ZielAdr As Quatero.Adressen.Allgemein.Adresse, ByVal ZielFelderParkplatz As Quatero.Terminplaner.tpVorgabeGoogleMaps.FelderParkplatz, ByVal ZielFelderFälligkeiten As Quatero.Terminplaner.tpVorgabeGoogleMaps.FelderFälligkeiten)
        ' Builds two map layers: the starting address as its own type, and every selected
        ' appointment near it as a second type. Each layer is geocoded separately, and any
        ' geocoding failure or empty selection ends the routine without showing the map.
        frmMapsInfo.ShowInfoFenster()

        'Termine auswählen
        Dim frm As New frmGeolocateTermineAuswahl
        frm.ZielAdresse = ZielAdr
        ' The dialog gets GeocodeTerminAdressen as its search callback. Only when the dialog
        ' closes with OK are its GeolocatedTerminAdressen read and drawn.
        frm.FindenCallback = AddressOf GeocodeTerminAdressen
        If frm.ShowDialog = DialogResult.OK Then


            'Geolocate Ergebnisse zu Map Objekten Transformieren und auf Karte zeichnen
            Dim gmp As New Quatero.Adressen.Allgemein.MapsProvider

            Dim GeolocatedTerminAdressen As List(Of GeolocateTerminAdresse) = frm.GeolocatedTerminAdressen

            'Typ Auswahl Ziel Adresse erstellen
            Dim mt_AusgangsPunkt As New Quatero.Adressen.Allgemein.MapsTyp(gmp.GetNextMapsTypId(), "Ausgangspunkt")
            mt_AusgangsPunkt.backcolor = "#1d54a7"
            mt_AusgangsPunkt.forecolor = "#ffffff"
            gmp.AddMapsTypIfNotExists(mt_AusgangsPunkt)

            'Location für Ziel-Adresse erstellen und eintragen
            Dim ml_AusgangsPunkt As New Quatero.Adressen.Allgemein.MapsLocation
            ml_AusgangsPunkt.Adr = ZielAdr
            If ZielFelderParkplatz IsNot Nothing Then
                ' The sidebar HTML is built from the Navigation template and the info window from
                ' the ToolTip template. Placeholders in both are filled from the DataTable built
                ' from the parking fields.
                Dim VorgabeToolTip As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Parkplatz
                Dim VorgabeInfoFenster As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Parkplatz
                Dim Platzhalter As Quatero.Basis.Datentypen.Platzhalter = New Quatero.Basis.Datentypen.Platzhalter(tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableParkplatz(ZielFelderParkplatz))
                ml_AusgangsPunkt.SetSidebarHtml(Platzhalter.PlatzhalterErsetzen(VorgabeToolTip))
                ml_AusgangsPunkt.SetInfoHtml(ZielAdr, Platzhalter.PlatzhalterErsetzen(VorgabeInfoFenster))
            End If
            If ZielFelderFälligkeiten IsNot Nothing Then
                Dim VorgabeToolTip As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Fälligkeiten
                Dim VorgabeInfoFenster As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Fälligkeiten
                Dim Platzhalter As Quatero.Basis.Datentypen.Platzhalter = New Quatero.Basis.Datentypen.Platzhalter(tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableFälligkeiten(ZielFelderFälligkeiten))
                ml_AusgangsPunkt.SetSidebarHtml(Platzhalter.PlatzhalterErsetzen(VorgabeToolTip))
                ml_AusgangsPunkt.SetInfoHtml(ZielAdr, Platzhalter.PlatzhalterErsetzen(VorgabeInfoFenster))
            End If
            ml_AusgangsPunkt.typid = mt_AusgangsPunkt.id

            'Location Collection erstellen und füllen
            Dim oMapsLocationCollection_AusgangsPunkt As New Quatero.Adressen.Allgemein.MapsLocationCollection
            oMapsLocationCollection_AusgangsPunkt.Add(ml_AusgangsPunkt)

            'Ausgangspunkt geocoden
            Dim bresultLoadingTermine As Boolean = gmp.SetLocationsAndGeocode(oMapsLocationCollection_AusgangsPunkt)
            If Not bresultLoadingTermine Then
                MsgBox("Beim Laden der Geolocations für die Ausgangspunkt Adresse gab es ein Problem!", MsgBoxStyle.Exclamation, "Achtung")
                Exit Sub
            End If


            'Typ Auswahl Termine aus der Umgebung erstellen
            'Location Collection für eine Gruppe von Terminen erstellen
            Dim VorgabeToolTipTermine As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsNavigation_Termine
            Dim VorgabeInfoFensterTermine As String = tpVorgabeGoogleMaps.GetVorgabeGoogleMapsToolTip_Termine

            Dim mt_Umgebung As New Quatero.Adressen.Allgemein.MapsTyp(gmp.GetNextMapsTypId(), "In der Nähe")
            mt_Umgebung.backcolor = "#e35054"
            mt_Umgebung.forecolor = "#ffffff"
            gmp.AddMapsTypIfNotExists(mt_Umgebung)

            'Location für alle ausgewählten Termine erstellen
            Dim oMapsLocationCollection_Umgebung As New Quatero.Adressen.Allgemein.MapsLocationCollection()
            ' A numbered address is reloaded in full from the address master with Nachlesen. An
            ' unnumbered one is rebuilt from the geolocated address's name and location fields.
            For Each loc As GeolocateTerminAdresse In GeolocatedTerminAdressen
                Dim myAdr As New Quatero.Adressen.Allgemein.Adresse
                myAdr.Gruppe = 1
                myAdr.Nummer = loc.Adresse.Nummer
                If myAdr.Nummer > 0 Then
                    myAdr.Nachlesen()
                Else
                    myAdr.Name1 = loc.Adresse.Name1
                    myAdr.Name2 = loc.Adresse.Name2
                    myAdr.PLZ = loc.Adresse.PLZ
                    myAdr.Ort = loc.Adresse.Ort
                    myAdr.Strasse = loc.Adresse.Strasse
                End If

                'nur Adressen anzeigen welche auch wirklich Adressdaten besitzen
                If UtilString.IsStringLeer(myAdr.Ort) = False OrElse UtilString.IsStringLeer(myAdr.Strasse) = False Then
                    Dim ml As New Quatero.Adressen.Allgemein.MapsLocation
                    ml.Adr = myAdr

                    Dim felder As New tpVorgabeGoogleMaps.FelderTermine
                    felder.PersonalArbeitsmittel = loc.Termin.PersonalArbeitsmittel
                    felder.Beschreibung = loc.Termin.Beschreibung
                    ' The time part is padded with Format "00", so a start at 7:05 appears as
                    ' "07:05" after the short date.
                    felder.Beginn = loc.Termin.Anfang.ToShortDateString + " " + Microsoft.VisualBasic.Strings.Format(loc.Termin.Anfang.Hour, "00") + ":" + Microsoft.VisualBasic.Strings.Format(loc.Termin.Anfang.Minute, "00")
                    felder.Ende = loc.Termin.Ende.ToShortDateString + " " + Microsoft.VisualBasic.Strings.Format(loc.Termin.Ende.Hour, "00") + ":" + Microsoft.VisualBasic.Strings.Format(loc.Termin.Ende.Minute, "00")
                    felder.KundenNr = myAdr.Nummer
                    felder.KundenName = myAdr.Name1
                    felder.KundenName2 = myAdr.Name2
                    felder.KundenStraße = myAdr.Strasse
                    felder.KundenLand = myAdr.Land
                    felder.KundenPLZ = myAdr.PLZ
                    felder.KundenOrt = myAdr.Ort
                    felder.KundenTelefon = myAdr.Telefon
                    felder.KundenMobil = myAdr.Handy
                    felder.Terminart = loc.Termin.TerminartBeschreibung
                    felder.VorgangsNr = loc.Termin.VorgangNr
                    felder.AbANummer = ""
                    felder.WatNummer = ""
                    felder.ProjektNr = loc.Termin.ProjektNr
                    felder.Sachbearbeiter = loc.Termin.Sachbearbeiter
                    Dim oRechAdr As Quatero.Adressen.Allgemein.Adresse = loc.Termin.GetRechnungsAdresse
                    If oRechAdr IsNot Nothing Then
                        ' A billing address with number 0 shows an empty number instead of "0".
                        felder.RechKundenNr = IIf(oRechAdr.Nummer = 0, "", oRechAdr.Nummer)
                        felder.RechKundenName = oRechAdr.Name1
                        felder.RechKundenName2 = oRechAdr.Name2
                        felder.RechKundenStraße = oRechAdr.Strasse
                        felder.RechKundenLand = oRechAdr.Land
                        felder.RechKundenPLZ = oRechAdr.PLZ
                        felder.RechKundenOrt = oRechAdr.Ort
                        felder.RechKundenTelefon = oRechAdr.Telefon
                        felder.RechKundenMobil = oRechAdr.Handy
                    End If
                    Dim dt As DataTable = tpVorgabeGoogleMaps.GeneratePlatzhalterDataTableTermine(felder)
                    Dim Platzhalter As Quatero.Basis.Datentypen.Platzhalter = New Quatero.Basis.Datentypen.Platzhalter(dt)
                    ml.SetSidebarHtml(Platzhalter.PlatzhalterErsetzen(VorgabeToolTipTermine))

                    ml.SetInfoHtml(myAdr, Platzhalter.PlatzhalterErsetzen(VorgabeInfoFensterTermine))
                    ml.typid = mt_Umgebung.id
                    oMapsLocationCollection_Umgebung.Add(ml)
                End If
            Next
            ' If the filter at the address check removed every address, the user gets a message
            ' and no map is shown.
            If oMapsLocationCollection_Umgebung.Count > 0 Then
                bresultLoadingTermine = gmp.SetLocationsAndGeocode(oMapsLocationCollection_Umgebung)
                If Not bresultLoadingTermine Then
                    MsgBox("Beim Laden der Geolocations gab es ein Problem!", MsgBoxStyle.Exclamation, "Achtung")
                    Exit Sub
                End If
            Else

                MsgBox("Keine Termine mit einer Adresse in der Auswahl!", MsgBoxStyle.Exclamation, "Hinweis")
                Exit Sub
            End If

            'Locations anzeigen
            gmp.ShowLocationsOnMap("InDerNähe")
        End If
    End Sub

#End Region

#Region "GeocodeTerminAdressen"

    ''' <summary>
    ''' Pairs an appointment with the address it was geocoded under. It is filled by
    ''' GeocodeTerminAdressen and read back through the dialog.
    ''' </summary>
    Public Class GeolocateTerminAdresse
        Public Property Termin As tpTermin
        Public Property Adresse As Quatero.Adressen.Allgemein.Adresse
    End Class

    ''' <summary>
    ''' When OK is False, GeolocatedTerminAdressen is left unset, so callers must check OK before
    ''' reading the list.
    ''' </summary>
    Public Class GeolocateResult
        Public Property OK As Boolean
        Public Property GeolocatedTerminAdressen As List(Of GeolocateTerminAdresse)
    End Class

    ''' <summary>
    ''' The signature matches GeocodeTerminAdressen, which is what is passed to the selection dialog
    ''' as its callback.
    ''' </summary>
    Public Delegate Function DelGeocodeTerminAdressen(ByVal ZielAdr As Quatero.Adressen.Allgemein.Adresse, ByVal AusgewählteTermine As DataTable, ByVal Umkreis As Integer) As GeolocateResult


    ''' <summary>
    ''' Each selected row with a town or street becomes a map location that carries a tpTermin as
    ''' RefObject. The rows must contain the columns read below. After the starting point and the
    ''' rows are geocoded, only locations inside Umkreis of the starting point are returned. Every
    ''' failure path returns OK = False, mostly after showing a message.
    ''' </summary>
    Public Shared Function GeocodeTerminAdressen(ByVal ZielAdr As Quatero.Adressen.Allgemein.Adresse, ByVal AusgewählteTermine As DataTable, ByVal Umkreis As Integer) As GeolocateResult

        Dim gmp As New Quatero.Adressen.Allgemein.MapsProvider
        Dim oMapsLocationCollection_LocationsToGeocode As New Quatero.Adressen.Allgemein.MapsLocationCollection

        'Adressdaten der ausgewählten Termine zu einer lokalen Location Collection hinzufügen
        Dim punktesAdress As Integer '--> für Geokoordination
        For Each row As DataRow In AusgewählteTermine.Rows
            Dim myAdr As New Quatero.Adressen.Allgemein.Adresse
            myAdr.Gruppe = 1
            myAdr.Nummer = UtilInt.NZ(row("KdNr"))
            myAdr.Name1 = UtilString.NZ(row("KdName1"))
            myAdr.Name2 = UtilString.NZ(row("KdName2"))
            myAdr.PLZ = UtilString.NZ(row("KdPLZ"))
            myAdr.Ort = UtilString.NZ(row("KdOrt"))
            myAdr.Strasse = UtilString.NZ(row("KdStraße"))

            'nur Adressen anzeigen welche auch wirklich Adressdaten besitzen
            If UtilString.IsStringLeer(myAdr.Ort) = False OrElse UtilString.IsStringLeer(myAdr.Strasse) = False Then
                Dim myTmObj As New tpTermin
                myTmObj.ProjektId = UtilInt.NZ(row("ProjektId"))
                myTmObj.LfdNr = UtilInt.NZ(row("LfdNr"))
                myTmObj.Beschreibung = UtilString.NZ(row("Beschreibung"))
                myTmObj.Anfang = UtilDate.NZ(row("Beginn"))
                myTmObj.Ende = UtilDate.NZ(row("Ende"))
                myTmObj.TerminartBeschreibung = UtilString.NZ(row("Terminart"))
                myTmObj.VorgangNr = UtilString.NZ(row("RegieVorgNr"))
                myTmObj.ProjektNr = UtilString.NZ(row("ProjektNr"))
                myTmObj.Sachbearbeiter = UtilString.NZ(row("Sachbearbeiter"))
                myTmObj.PersonalArbeitsmittel = UtilString.NZ(row("Personal/Arbeitsmittel"))

                Dim ml As New Quatero.Adressen.Allgemein.MapsLocation
                ml.Adr = myAdr
                ml.RefObject = myTmObj
                ml.typid = 0
                oMapsLocationCollection_LocationsToGeocode.Add(ml)

                ' Unnumbered addresses always count. Numbered ones are reloaded from the master
                ' and count only when their stored coordinates are not valid. Three rows (one
                ' unnumbered, two numbered with one lacking coordinates) plus a starting point
                ' with valid coordinates give a count of 2.
                If myAdr.Nummer <= 0 Then
                    punktesAdress = punktesAdress + 1
                Else
                    'Adresse aus Adressstamm - Geokoordinaten laden
                    myAdr.Nachlesen()
                    '--> fehlende Geokoordinaten, eintragen
                    If Not myAdr.HatGültigeGeokoordinaten() Then
                        punktesAdress = punktesAdress + 1
                    End If
                End If
            End If
        Next


        'Geokoordinaten ermitteln
        'Ziel Adresse Geokoordination feststellen/eintragen
        ZielAdr.Nachlesen()
        If Not ZielAdr.HatGültigeGeokoordinaten() Then
            punktesAdress = punktesAdress + 1
        End If


        'Locations Collection mit Google Maps Service geocoden
        If oMapsLocationCollection_LocationsToGeocode.Count > 0 Then
            Dim mapsServ As New MapsServiceProvider
            ' If the maps registration check fails for the counted number of lookups, the method
            ' returns OK = False without a message of its own.
            Dim mapsRegistriert As Boolean = mapsServ.CheckMapsRegistrierung(punktesAdress)
            If Not mapsRegistriert Then
                Return New GeolocateResult With {.OK = False}
            End If

            'Geolocate von Ziel Adresse Feststellen
            Dim ResultGeolocationZielAdr As Quatero.Adressen.Allgemein.Adresse.GeocodeResult = ZielAdr.LängengradBreitengradErmitteln
            ' Coordinates of exactly 0/0 are treated as a failed lookup, even when the geocoding
            ' result reports OK.
            If (Not ResultGeolocationZielAdr.OK) OrElse (ZielAdr.Langengrad = 0 AndAlso ZielAdr.Breitengrad = 0) Then
                MsgBox("Für die Ausgangspunkt Adresse konnten keine Geokoordination ermittelt werden!", MsgBoxStyle.Exclamation, "Achtung")
                Return New GeolocateResult With {.OK = False}
            End If

            'Locations geocoden (Koordinaten ermitteln)
            Dim resultLoadingTermine As Boolean = gmp.SetLocationsAndGeocode(oMapsLocationCollection_LocationsToGeocode)
            If resultLoadingTermine Then
                'Termine auswerten für Umkreis
                Dim oGeolocatedTerminAdressen As New List(Of GeolocateTerminAdresse)
                ' Reads the geocoded locations back from the provider's LocationsList. The
                ' starting point's coordinates are compared with each location's coordinates,
                ' converted by GetGoogleFormat, using IsImUmkreis with the caller's radius.
                For Each ml As Quatero.Adressen.Allgemein.MapsLocation In gmp.LocationsList
                    'Entfernungsberechung
                    Dim ResultGeolocationFördermasteinheiten As New Quatero.Adressen.Allgemein.Adresse.GeocodeResult With {.Breitengrad = ZielAdr.Breitengrad, .Längengrad = ZielAdr.Langengrad}
                    Dim ResultGeolocationTerminAdr As New Quatero.Adressen.Allgemein.Adresse.GeocodeResult With {.Breitengrad = ml.Adr.Breitengrad, .Längengrad = ml.Adr.Langengrad}
                    Dim ResultGeolocationTerminAdr_GoogleBreitengrad As Double = ResultGeolocationTerminAdr.GetGoogleFormat_BreitengradWert
                    Dim ResultGeolocationTerminAdr_GoogleLängengrad As Double = ResultGeolocationTerminAdr.GetGoogleFormat_LängengradWert
                    If ResultGeolocationFördermasteinheiten.IsImUmkreis(ResultGeolocationTerminAdr_GoogleBreitengrad, ResultGeolocationTerminAdr_GoogleLängengrad, Umkreis) Then
                        'Adresse ist innerhalb des eingegrenzten Umkreises
                        Dim oGeolocatedTerminAdresse As New GeolocateTerminAdresse
                        oGeolocatedTerminAdresse.Adresse = ml.Adr
                        ' RefObject holds the tpTermin attached when the row was read, so the cast
                        ' gives back the appointment that belongs to this location.
                        oGeolocatedTerminAdresse.Termin = CType(ml.RefObject, tpTermin)
                        oGeolocatedTerminAdressen.Add(oGeolocatedTerminAdresse)
                    End If
                Next

                'Test ob Adressen in Nähe gefunden wurden
                If oGeolocatedTerminAdressen.Count > 0 Then
                    Return New GeolocateResult With {.OK = True, .GeolocatedTerminAdressen = oGeolocatedTerminAdressen}
                Else
                    MsgBox("Keine Adressen in der Nähe gefunden." & vbNewLine & "Ändern Sie eventuell Ihre Eingrenzung oder den Umkreis.", MsgBoxStyle.Information, "Information - Termine finden")
                    Return New GeolocateResult With {.OK = False}
                End If
            Else
                MsgBox("Beim Laden der Geolocations gab es ein Problem!", MsgBoxStyle.Exclamation, "Achtung")
                Return New GeolocateResult With {.OK = False}
            End If
        Else
            MsgBox("Keine Termine mit einer Adresse in der Auswahl!", MsgBoxStyle.Exclamation, "Hinweis")
            Return New GeolocateResult With {.OK = False}
        End If
    End Function

#End Region

End Class
