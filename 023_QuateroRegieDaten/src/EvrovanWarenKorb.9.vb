' The nested AuftragsDaten class turns a received shopping-cart order held in m_Warenkorb into a
' regie order record, and works differently on the notebook and in the office depending on
' m_Standort. Warenkorb_DatenVerarbeiten drives the whole run. It decides from location and cart
' status whether anything is to be processed, and then either creates a new Vorgang or reuses the
' cart's number. It then reads header, order data, addresses, positions, hours and attachments in
' that order, and finally hands over to VorgangsStatusSetzenUndVerlinkungLöschen. The methods
' share the fields m_Warenkorb, m_Standort, m_GeräteNummer and m_clsEvrovanWarenKorb, and
' AuftragPlausiChecken separately validates the connection settings of the outer cart.
Option Explicit On

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.IxmeTo
Imports Quatero.WebService
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.Allgemein

Imports Quatero.Adressen
Imports Quatero.Artikel
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Kommunikation
Imports Quatero.Debitoren.Allgemein
Imports System.IO
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Zeiterfassung_NEU.Projekte
Imports Quatero.Docbox

Partial Public Class EvrovanWarenKorb

#Region "************************** Inner Classes **********************************************************"

    Partial Public Class AuftragsDaten

        ''' <summary>
        ''' Loads the master address by number and group, then overwrites its fields with the cart
        ''' values and saves it. Every text is cut to its column width; for example, a 45-character
        ''' Name1 is stored as its first 40 characters, and a null value becomes an empty string
        ''' through NZ before cutting.
        ''' </summary>
        Private Sub AdresseSpeichern(ByVal clsWarenKorbAdresse As WarenkorbXML.AdressenTyp, ByVal Gruppe As AdrGruppe)
            Dim clsAdresse As Adresse
            clsAdresse = New Adresse(CInt(clsWarenKorbAdresse.AdressNr), Gruppe)
            ' Only a missing address gets an empty record created first; an existing address is
            ' updated field by field and keeps any column not assigned below.
            If clsAdresse.Exists = False Then
                clsAdresse.AnlegenLeerSatz(False)
            End If
            clsAdresse.Nummer = UtilInt.NZ(clsWarenKorbAdresse.AdressNr)
            clsAdresse.Anrede = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Anrede), 30)
            clsAdresse.Name1 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name1), 40)
            clsAdresse.Name2 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name2), 40)
            clsAdresse.Name3 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name3), 40)
            clsAdresse.Strasse = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Strasse), 40)
            clsAdresse.Land = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Land), 3)
            clsAdresse.PLZ = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.PLZ), 6)
            clsAdresse.Ort = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Ort), 40)
            clsAdresse.Telefon = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Telefonnummer), 80)
            clsAdresse.Fax = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Fax), 80)
            clsAdresse.Handy = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Mobil), 80)
            clsAdresse.SuchName = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Suchname), 30)
            clsAdresse.eMail = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.eMail), 80)
            clsAdresse.Gruppe = Gruppe
            clsAdresse.Speichern()
        End Sub
        'kopiert von Druck_Auftrag_Termin.Adressdaten_lesen
        Private Sub AdressDatenLesen(ByRef clsRegieDaten As RegieAuftrag)
            ' The cart's Kunde fills the billing address and LieferAdresse fills the work address,
            ' and each is written under the Vorgang number. Only in the office are they also
            ' stored as master addresses, and both use group Kunde. A part that is Nothing is
            ' skipped completely.
            If m_Warenkorb.Kunde IsNot Nothing Then
                AnschriftLesen(clsRegieDaten.AdresseRechnung, m_Warenkorb.Kunde)
                clsRegieDaten.AdresseRechnung.DatenSchreiben(clsRegieDaten.VorgangsNummer)
                If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                    AdresseSpeichern(m_Warenkorb.Kunde, AdrGruppe.Kunde)
                End If
            End If
            If m_Warenkorb.LieferAdresse IsNot Nothing Then
                AnschriftLesen(clsRegieDaten.AdresseArbeit, m_Warenkorb.LieferAdresse)
                clsRegieDaten.AdresseArbeit.DatenSchreiben(clsRegieDaten.VorgangsNummer)
                If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                    AdresseSpeichern(m_Warenkorb.LieferAdresse, AdrGruppe.Kunde)
                End If
            End If
        End Sub
        'abgespeckte Version
        Private Sub AnhängeSpeichern(ByVal VorgangsNummer As String, ByVal TerminNummer As String)
            'die Unterschrift muss in das Empfangs-Verzeichnis beim Drucken aus EvrovanWaren wird immer die letzte Arbeit gedruckt. Damit erscheint dann auch die Unterschrift des letzten Termins auf dem Auftrag. Diese Lösung nur als Provisorium für das Problem
            'einfach nur das Unterschriftenbild mit übertragen, ohne Notiz. Dass sollte eigentlich die gleiche Funktion sein, wie die Anhänge. Da liegt für mich der Fehler in der Verarbeitung der Unterschrift
            'Termin:1 funktioniert nur Termin 3 : kein Empfang
            '1. das Unterschriftendbild hat eine GUID 
            '2. der Server wurde geändert und schickt die GUID
            '3. es muss beachtet werden, dass diese GUID nicht als Datei irgendwo in dem Import-Verzeichnis landet und somit unbeachtet bleibt

            'die Unterschrift muss immer in TerminNummer 1 landen, um gedruckt zu werden
            Dim Dateiname As String
            Dim clsDokumente As Dokumente
            Try
                ' Files are written only on the notebook and only when a Vorgang number exists.
                ' Both go into the receive directory of that Vorgang, and their names carry the
                ' Vorgang and Termin number, with "01" when the Termin number is null. For
                ' example, Vorgang A1 with Termin 03 gives Unterschrift_A1_03.png.
                If Not UtilString.IsStringLeer(VorgangsNummer) AndAlso m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                    'Unterschrift einfach als Datei abspeichern (kein Englischer Krampf: Die Unterschrift ist die aktuell gültige)
                    Dateiname = AllgemeineFunktionen.GetDocEmpfangsVerzeichnis(VorgangsNummer)
                    ' The signature path is kept in its own variable so that Dateiname still holds
                    ' only the directory when the PDF name is appended to it below.
                    Dim SigName As String = Dateiname & UtilString.MakeValidFileName("Unterschrift_" & VorgangsNummer & "_" & UtilString.NZ(TerminNummer, "01") & ".png")
                    If m_Warenkorb.Signatur IsNot Nothing Then
                        '20.06.2012 muessen wir nach der Unterschrift oben noch machen
                        '08.02.2011 einge der Unterschriften gehen verloren
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "Unterschrift: " & SigName, ProgLog.Wichtigkeit.sehr_kritisch)
                        ' WriteAllBytes replaces an existing file of the same name, so receiving
                        ' the same Termin again overwrites the earlier signature.
                        File.WriteAllBytes(SigName, m_Warenkorb.Signatur)
                    End If

                    If m_Warenkorb.PDF IsNot Nothing Then
                        Dateiname = Dateiname & UtilString.MakeValidFileName("ABA_" & VorgangsNummer & "_" & UtilString.NZ(TerminNummer, "01") & ".pdf")
                        ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "PDF: " & Dateiname, ProgLog.Wichtigkeit.sehr_kritisch)
                        File.WriteAllBytes(Dateiname, m_Warenkorb.PDF)

                        '24.10.2014 es wird in allen Programmen immer nur das Design-Layout gedruckt. Also nur dem Layout passende Ausdrucke. Da das immer funktioniert bleibt bei einer Anbindung des Warenkorbes nur noch das Drucken des PDF's übrig. Und das bestenfalls eben nur die Originale
                        If FileIO.FileSystem.FileExists(Dateiname) Then
                            If VorgabenVerwalten.globalVorgaben.EmpfangenenABADrucken Then
                                If AllgemeineFunktionen.AcrobatReaderVorhanden Then
                                    Try
                                        AllgemeineFunktionen.PdfDrucken(Dateiname)
                                    Catch ex As Exception
                                        EvrovanMsgBox.Show("Fehler beim Druck des PDF: " & ex.ToString, EvrovanMsgBoxStyle.PictureExclamation)
                                    End Try
                                End If
                            End If
                        End If
                    End If
                End If
                ' The Dokumente object is built on every call, whatever the location.
                ' DokumenteEmpfangen runs only with a Vorgang number, while AlteDokumenteEmpfangen
                ' always runs with MerkeBestimmtenAuftragGUID. Any exception here ends in a
                ' critical message, and the calling method then carries on.
                clsDokumente = New Dokumente(m_clsEvrovanWarenKorb, VorgangsNummer, m_Standort, m_Warenkorb.AuftragsGUID)

                clsDokumente.DocboxFrage = _DocboxFrage

                If Not UtilString.IsStringLeer(VorgangsNummer) Then
                    'es wird eimal für den Analog und einmal für den Digitalen Warenkorb aufgerufen
                    'der Teil bleibt vorerst unverändert.
                    clsDokumente.DokumenteEmpfangen()
                End If

                'Dieser Teil ist der neue der die Alten Daten üebrgibt
                clsDokumente.AlteDokumenteEmpfangen(MerkeBestimmtenAuftragGUID)

            Catch ex As Exception
                MsgBox("AnhängeSpeichern: " & ex.ToString, MsgBoxStyle.Critical)
            End Try
        End Sub
        ''' <summary>
        ''' Opens the address check form modally with the work and billing address, so processing
        ''' waits until the user closes it.
        ''' </summary>
        Private Sub KundenDatenPrüfen(ByRef Adresse_Baustelle As WarenkorbXML.AdressenTyp, ByRef Adresse_Rechnung As WarenkorbXML.AdressenTyp)
            Dim f As New Warenkorb_AdressePrüfen(Adresse_Baustelle, Adresse_Rechnung)
            f.Activate()
            f.ShowDialog()
        End Sub

        '************************************************ neu für Zeiterfassung und Regie Module ***********************************************

        ''' <summary>
        ''' Verarbeitet die Daten, passend für die regie aus dem Warenkorb
        ''' </summary>
        Private Sub Warenkorb_DatenVerarbeiten()
            ' ProzessName is moved on before each step so that the error message at the end shows
            ' the step that failed as its title.
            Dim ProzessName As String = "n.A."
            Dim _clsMobileGeräteDaten As New MobileGeräteDaten
            Dim AuftragVeraendert As Boolean = False
            Dim AuftragNeu As Boolean    'VorgangProtokollFormulare benötigt das

            Try
                ' On the notebook only carts with status TeilErledigt or LeistungErbracht are
                ' processed, and in the office only status gesehen. Any other status skips the
                ' whole order block but still reaches the status handling below.
                If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then AuftragVeraendert = m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.TeilErledigt Or
                    m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.LeistungErbracht
                If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then AuftragVeraendert = m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.gesehen
                If AuftragVeraendert Then


                    If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                        ' On the notebook the cart's own mobilAngelegt flag decides whether the
                        ' order is new, when that flag is transmitted. Otherwise, and always in
                        ' the office, a lookup with AuftragSchonDa decides.
                        If Me.m_Warenkorb.mobilAngelegtSpecified Then
                            AuftragNeu = Me.m_Warenkorb.mobilAngelegt
                            LogSchreiben($"Vorgang: {UtilString.NZ(Me.m_Warenkorb.Angebotsnummer)} wurde {If(AuftragNeu, "mobil", "im Büro")} angelegt")
                        Else
                            AuftragNeu = Not AuftragSchonDa()
                            If AuftragNeu Then LogSchreiben($"Vorgang: {UtilString.NZ(Me.m_Warenkorb.Angebotsnummer)} wurde im Büro nicht gefunden und neu angelegt")
                        End If
                    ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                        AuftragNeu = Not AuftragSchonDa()
                        If AuftragNeu Then LogSchreiben($"Vorgang: {UtilString.NZ(Me.m_Warenkorb.Angebotsnummer)} wurde auf Notebook nicht gefunden und neu angelegt")
                    End If

                    Dim clsRegieDaten As New RegieAuftrag

                    ProzessName = "Start"
                    ' Fitter number and name are taken from the mobile device that sent the cart.
                    _clsMobileGeräteDaten.Nummer = UtilInt.NZ(Me.m_GeräteNummer)
                    clsRegieDaten.MonteurNummer = _clsMobileGeräteDaten.GetMonteurNummerFromGerät()
                    clsRegieDaten.MonteurName = _clsMobileGeräteDaten.GetMonteurNameFromGerät()

                    If AuftragNeu Then
                        ' A new order takes its date and start time from the cart's Termin when
                        ' one is given. CDate throws on unreadable time text, and that error is
                        ' reported under this step. After creation the new Vorgang number is
                        ' written into the Regie_EvrovanWaren_AuftragsListe row for this ProgID
                        ' and AuftragsGUID, with single quotes doubled inside the SQL text.
                        ProzessName = "Anlegen Vorgang"
                        If Me.m_Warenkorb.Termin IsNot Nothing Then
                            If Me.m_Warenkorb.Termin.AusfuehrungAmSpecified Then clsRegieDaten.Datum = Me.m_Warenkorb.Termin.AusfuehrungAm
                            If Me.m_Warenkorb.Termin.StartZeit IsNot Nothing AndAlso Not UtilString.IsStringLeer(Me.m_Warenkorb.Termin.StartZeit) Then clsRegieDaten.Zeit = CDate(Me.m_Warenkorb.Termin.StartZeit)
                        End If

                        ' Bare line feeds from the cart text become CR+LF for the remark field,
                        ' and Erteilt_Durch is cut to 30 characters.
                        clsRegieDaten.ArbeitsauftragBemerkung = UtilString.NZ(Me.m_Warenkorb.ZusatzText).Replace(Chr(10), vbCrLf)
                        clsRegieDaten.Erteilt_Durch = UtilString.Left(UtilString.NZ(Me.m_Warenkorb.erteiltDurch), 30)
                        clsRegieDaten.KundenGruppe = AdrGruppe.Kunde

                        If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                            '       Kundendaten prüfen
                            If Me.m_Warenkorb.Kunde Is Nothing Then Me.m_Warenkorb.Kunde = New WarenkorbXML.AdressenTyp
                            'das Macht diese Form
                            If Me.m_Warenkorb.LieferAdresse IsNot Nothing Then
                                ' The address check form opens when the delivery address number is
                                ' -1 or 999999, or when there is no delivery address at all, in
                                ' which case an empty one is created first. Kunde is created
                                ' beforehand if missing, so neither the form nor the customer
                                ' number below sees Nothing.
                                If UtilInt.NZ(Me.m_Warenkorb.LieferAdresse.AdressNr) = -1 Or UtilInt.NZ(Me.m_Warenkorb.LieferAdresse.AdressNr) = 999999 Then
                                    KundenDatenPrüfen(Me.m_Warenkorb.LieferAdresse, Me.m_Warenkorb.Kunde)
                                End If
                            Else
                                Me.m_Warenkorb.LieferAdresse = New WarenkorbXML.AdressenTyp
                                KundenDatenPrüfen(Me.m_Warenkorb.LieferAdresse, Me.m_Warenkorb.Kunde)
                            End If

                            clsRegieDaten.AdresseRechnung.KundenNummer = UtilInt.NZ(Me.m_Warenkorb.Kunde.AdressNr)
                            clsRegieDaten.AdresseRechnung.Gruppe = 1
                            clsRegieDaten.KundenNummer = UtilInt.NZ(Me.m_Warenkorb.Kunde.AdressNr)
                            clsRegieDaten.KundenGruppe = UtilInt.NZ(AdrGruppe.Kunde, Me.m_Warenkorb.Kunde)
                            ' A customer group that comes out as 0 falls back to group Kunde.
                            If clsRegieDaten.KundenGruppe = 0 Then clsRegieDaten.KundenGruppe = AdrGruppe.Kunde

                            ' On a cloud device with a cart number, the Vorgang is created with
                            ' the flag True; otherwise it is created with False. The cart number
                            ' is passed in both cases.
                            If _clsMobileGeräteDaten.Is_EvrovanCloudGerät AndAlso UtilString.IsStringLeer(Me.m_Warenkorb.Angebotsnummer) = False Then
                                clsRegieDaten.VorgangAnlegen(RegieAuftrag.RegieArten.Arbeitsauftrag, "", "", True, Me.m_Warenkorb.Angebotsnummer)
                            Else
                                clsRegieDaten.VorgangAnlegen(RegieAuftrag.RegieArten.Arbeitsauftrag, "", "", False, Me.m_Warenkorb.Angebotsnummer)
                            End If

                            ProgLog.Anlegen(ProgLog.EvrovanModul.Kleinteile, "ManuellerAuftrag: " & UtilString.NZ(Me.m_Warenkorb.Angebotsnummer) & " => Vorgang:" & UtilString.NZ(clsRegieDaten.VorgangsNummer))
                            'die Angebotsnummer des Notebook gebens auf dem Warenkorb wird zur Vorgangsnummer
                            Me.m_Warenkorb.Angebotsnummer = UtilString.NZ(clsRegieDaten.VorgangsNummer)

                        ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                            'Büroauftrag wird beim Notebook immer lokal angelegt
                            clsRegieDaten.VorgangAnlegen(RegieAuftrag.RegieArten.Arbeitsauftrag, "", UtilString.NZ(Me.m_Warenkorb.Angebotsnummer), True)
                        Else
                            ' An unsupported location only shows this message; the linking update
                            ' and the header read below still run.
                            MsgBox("Vorgang anlegen - Standort wird nicht unterstützt")
                        End If

                        'verlinken
                        RegieAuftrag.SqlConnector.RunSql("Update Regie_EvrovanWaren_AuftragsListe SET VorgangsNr='" & Replace(UtilString.NZ(clsRegieDaten.VorgangsNummer), "'", "''") & "'  WHERE ProgID='" & Replace(m_clsEvrovanWarenKorb.ProgID, "'", "''") & "' AND AuftragsGUID='" & Replace(UtilString.NZ(Me.m_Warenkorb.AuftragsGUID), "'", "''") & "'")
                    Else
                        ' For an order that already exists, the cart's Angebotsnummer is used
                        ' directly as the Vorgang number.
                        clsRegieDaten.VorgangsNummer = UtilString.NZ(Me.m_Warenkorb.Angebotsnummer)
                    End If

                    ProzessName = "Kopf lesen"

                    ' LfdNr_Termin is reset first and is only set when a Termin row with this
                    ' Vorgang number and the cart's AuftragsGUID is found. If there is no GUID or
                    ' no match, it stays empty.
                    clsRegieDaten.LfdNr_Termin = ""
                    If UtilString.IsStringLeer(Me.m_Warenkorb.AuftragsGUID) = False Then
                        Dim TerminLfdNr As String
                        TerminLfdNr = UtilString.NZ(RegieAuftrag.SqlConnector.DLookUp("LfdNr", "KT_ABA_Termin", "Nummer='" & Replace(clsRegieDaten.VorgangsNummer, "'", "''") & "' AND AuftragGUID='" & Replace(Me.m_Warenkorb.AuftragsGUID, "'", "''") & "'"))
                        If Not UtilString.IsStringLeer(TerminLfdNr) Then
                            clsRegieDaten.LfdNr_Termin = TerminLfdNr
                        End If
                    End If
                    ' If the header cannot be read, all read steps are skipped and only a message
                    ' is shown; status handling still follows.
                    If clsRegieDaten.KopfLesen Then
                        ProzessName = "Auftrag lesen"
                        AuftragsDatenLesen(clsRegieDaten, AuftragNeu)

                        ProzessName = "Adresse lesen"
                        AdressDatenLesen(clsRegieDaten)

                        ProzessName = "Positionen lesen"
                        ' The positions are bound to the order read from the header, and the same
                        ' RegiePositionen instance is handed on to StundenDatenLesen.
                        Dim clsRegiePosis As New RegiePositionen(clsRegieDaten.Auftrag)
                        PositionsDatenLesen(clsRegiePosis)

                        'EvrovanWaren Termine sind nie abgerechnet => Option regie.StundenLesen = False
                        ProzessName = "Stunden lesen"
                        StundenDatenLesen(clsRegieDaten.Auftrag, clsRegiePosis, UtilString.NZ(Me.m_Warenkorb.AuftragsGUID))

                        ProzessName = "Anhänge speichern"
                        ' The Termin number comes from the order's current Termin, with "01" when
                        ' it is empty, matching the default used for the file names.
                        AnhängeSpeichern(clsRegieDaten.VorgangsNummer, UtilString.NZ(clsRegieDaten.Auftrag.AktuelleTerminNr, "01"))

                        ProzessName = "Statusupdate"

                    Else
                        EvrovanMsgBox.Show("Der Auftrag konnte in der lokalen Datenbank nicht angelegt werden - Bitte setzen Sie sich mit dem quatero Support in Verbindung", EvrovanMsgBoxStyle.PictureInformation)
                    End If

                End If
                ' This call sits outside the status check, so every cart gets its status handled,
                ' including ones that were not processed. It is skipped only when an exception was
                ' raised earlier in this Try.
                VorgangsStatusSetzenUndVerlinkungLöschen()

            Catch ex As Exception
                MsgBox("Fehler beim Verarbeiten: " & ex.ToString, MsgBoxStyle.Critical, ProzessName)
            End Try
        End Sub
        ''' <summary>
        ''' On the notebook the cart status selects the text passed to Auftrag_AufErledigtSetzen.
        ''' LeistungErbracht uses the Web_ABA_NachEmpfang setting, or "verrechnen WEB" when that is
        ''' empty. TeilErledigt and abgelehnt use fixed texts, bestaetigt does nothing, and any
        ''' other status is only reported. In the office only status gesehen is passed on, using the
        ''' global setting for that case.
        ''' </summary>
        Private Sub VorgangsStatusSetzenUndVerlinkungLöschen()
            Dim Prozess As String = ""
            Try

                If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                    'Beim Notebook geht es jetzt nur noch darum, die ACCESS-Verlinkung zu löschen, die bis dato gar nicht mehr benötigt wird

                    Prozess = "ACCESS Link löschen"
                    'setzt die Evrovan Web ID wieder zurück in Evrovan-Regie
                    Dim Server1_gelesen As Boolean = False

                    If m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.LeistungErbracht Then
                        Auftrag_AufErledigtSetzen(m_GeräteNummer, m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer, UtilString.NZ(VorgabeStr.GetVorgabewert("Web_ABA_NachEmpfang"), "verrechnen WEB"))
                    ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.TeilErledigt Then
                        Auftrag_AufErledigtSetzen(m_GeräteNummer, m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer, "teilerled. WEB")
                    ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.abgelehnt Then
                        Auftrag_AufErledigtSetzen(m_GeräteNummer, m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer, "abgelehnt WEB")
                    ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.bestaetigt Then
                        'kein Warencode
                    Else
                        EvrovanMsgBox.Show("Der Vorgang hat den Status: " & CStr(m_Warenkorb.AuftragsStatus) & ". Dieser wird noch nicht verarbeitet", EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.Protokoll)
                    End If

                ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                    If m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.gesehen Then
                        Auftrag_AufGesehenSetzen(m_GeräteNummer, m_Warenkorb.AuftragsGUID, m_Warenkorb.Angebotsnummer, UtilString.NZ(VorgabenVerwalten.globalVorgaben.Web_ABA_NachEmpfang_AufNote))
                    End If
                End If
            Catch ex As Exception
                ' In the office branch Prozess is never set, so the error caption there stays
                ' empty.
                MsgBox("Fehler beim löschen der Verlinkung: " & ex.ToString, MsgBoxStyle.Critical, Prozess)
            End Try
        End Sub


        ''' <summary>
        ''' Declared without As, so the Boolean result is returned boxed as Object. Every check
        ''' runs, and each missing value shows its own message instead of stopping at the first one.
        ''' For example, empty user and password give two messages and False.
        ''' </summary>
        Private Function AuftragPlausiChecken()
            Dim rtnValue As Boolean = True
            If UtilInt.NumLeer(m_clsEvrovanWarenKorb.Evrovan_ServerNr) Then
                EvrovanMsgBox.Show("Es wurde keine Servernummer angegeben", EvrovanMsgBoxStyle.PictureExclamation)
                rtnValue = False
            End If
            If UtilInt.NumLeer(m_clsEvrovanWarenKorb.Evrovan_KdNr) Then
                EvrovanMsgBox.Show("Es wurde keine Evrovan Kundennummer angegeben", EvrovanMsgBoxStyle.PictureExclamation)
                rtnValue = False
            End If
            ' For cloud carts the employee number is not required and is set to 1 as a side effect
            ' of the check.
            If m_clsEvrovanWarenKorb.EvrovanCloud = False Then
                If UtilInt.NumLeer(m_clsEvrovanWarenKorb.MitarbeiterNrFld) Then
                    EvrovanMsgBox.Show("Es wurde keine MitarbeiterNr angegeben", EvrovanMsgBoxStyle.PictureExclamation)
                    rtnValue = False
                End If
            Else
                m_clsEvrovanWarenKorb.MitarbeiterNrFld = 1
            End If

            ' The target device number is only demanded when the global location is the office.
            If VorgabenVerwalten.globalVorgaben.ABA_AktuellerStandort = NotebookAbgleich.AuftragsTyp.Buero Then
                If UtilInt.NumLeer(m_clsEvrovanWarenKorb.FuerMitarbeiterNrFld) Then
                    EvrovanMsgBox.Show("Es wurde nicht angegeben, auf welches Gerät übetragen werden soll", EvrovanMsgBoxStyle.PictureExclamation)
                    rtnValue = False
                End If
            End If

            If UtilString.IsStringLeer(m_clsEvrovanWarenKorb.Benutzer) Then
                EvrovanMsgBox.Show("Es wurde kein Benutzer angegeben", EvrovanMsgBoxStyle.PictureExclamation)
                rtnValue = False
            End If
            If UtilString.IsStringLeer(m_clsEvrovanWarenKorb.Passwort) Then
                EvrovanMsgBox.Show("Es wurde kein Passwort angegeben", EvrovanMsgBoxStyle.PictureExclamation)
                rtnValue = False
            End If
            Return rtnValue
        End Function

    End Class
#End Region  'Inner Classes

End Class
