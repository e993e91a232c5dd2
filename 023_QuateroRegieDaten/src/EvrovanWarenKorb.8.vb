' Moves order data in both directions between the cart object m_Warenkorb and the regie order,
' position and address records. Reading runs through PositionsDatenLesen, AuftragsDatenLesen and
' AnschriftLesen. AuftragsDatenLesen fills the header and appointment, then branches on m_Standort
' to DatenImBüroEinlesen or DatenAufNoteEinlesen before saving. Writing runs through
' AuftragsDatenSchreiben and AdressDatenSchreiben, which builds both cart addresses with
' AnschriftSchreiben. The class fields m_Warenkorb, m_Standort and m_ArtikelAbgleichÜberIdent are
' shared by all of these. Most methods catch errors and show them in a message box rather than
' passing them on.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.WebService.TelbeNia
Partial Public Class EvrovanWarenKorb

    Partial Public Class AuftragsDaten

        ''' <summary>
        ''' Adds one article to clsPositionsDaten for each non-null cart position, fills it from the
        ''' cart, derives EK or the multiplier, and saves it at once. If the cart's position list is
        ''' Nothing, the method returns without changing anything.
        ''' </summary>
        Private Sub PositionsDatenLesen(ByRef clsPositionsDaten As RegiePositionen, Optional ByVal VorhandenePositionenLöschen As Boolean = True)
            Dim objPos As New WarenkorbXML.WarenkorbPosition
            Try

                If m_Warenkorb.Position Is Nothing Then
                    Exit Sub
                Else
                    ' Existing positions are deleted only when the cart has at least one position
                    ' to replace them. An empty cart leaves the old positions in place.
                    If (m_Warenkorb.Position.Count > 0 And VorhandenePositionenLöschen = True) Then clsPositionsDaten.Löschen(True)
                End If
                For lngI As Integer = 0 To m_Warenkorb.Position.Count - 1
                    objPos = m_Warenkorb.Position(lngI)
                    If Not objPos Is Nothing Then
                        ' Zähler is set from the craftsman's position number before AddArtikel
                        ' creates the article for this position.
                        clsPositionsDaten.Zähler = UtilInt.NZ(objPos.HandwerkerPositionsNr)
                        clsPositionsDaten.Positionen.AddArtikel("AP")
                        ' The order number is cut to 15 characters and the HKZ to 4 to fit the
                        ' regie fields.
                        clsPositionsDaten.Positionen.BestellNummer = UtilString.Left(UtilString.NZ(objPos.ArtikelNr), 15)
                        clsPositionsDaten.Positionen.HKZ = UtilString.Left(UtilString.NZ(objPos.HKZ), 4)
                        ' This flag is overwritten for every position, so after the loop it
                        ' reflects only the last non-null one. For example, IDs "12" then "" leave
                        ' it False. It is set before the location-specific helper is called.
                        If UtilString.IsStringLeer(objPos.ArtikelID) Then
                            m_ArtikelAbgleichÜberIdent = False
                        Else
                            m_ArtikelAbgleichÜberIdent = True
                            clsPositionsDaten.Positionen.ArtikelIdent = UtilInt.NZ(objPos.ArtikelID, 0)

                        End If

                        ' Any m_Standort other than Buero goes the notebook route here.
                        ' AuftragsDatenLesen instead only shows a message for a target it does not
                        ' know.
                        If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                            PositionenDatenFürBüro(clsPositionsDaten, objPos)
                        Else
                            PositionenDatenFürNotebook(clsPositionsDaten, objPos)
                        End If
                        AllgemeineFunktionen.LogSchreiben(UtilString.NZ(clsPositionsDaten.Positionen.KopfNummer) & ": HKZ:" & UtilString.NZ(objPos.HKZ) & ": Best:" & UtilString.NZ(UtilString.Left(UtilString.NZ(objPos.ArtikelNr), 15)) & ": ID:" & UtilString.NZ(objPos.ArtikelID), Basis.ProgLog.Wichtigkeit.kritisch)
                        ' Kennziffer changes only when ArtikelArt came with the XML: Material
                        ' gives "LP" and Lohn gives "AP". For manuell, the HKZ assignment is
                        ' handed to ManuellenArtikelHKZZuweisen together with the calculation
                        ' type. Any other value leaves Kennziffer as it is.
                        If objPos.ArtikelArtSpecified Then
                            Select Case objPos.ArtikelArt
                                Case WarenkorbXML.ArtikelArtTyp.Material
                                    clsPositionsDaten.Positionen.Kennziffer = "LP"
                                Case WarenkorbXML.ArtikelArtTyp.Lohn
                                    clsPositionsDaten.Positionen.Kennziffer = "AP"
                                Case WarenkorbXML.ArtikelArtTyp.manuell
                                    ManuellenArtikelHKZZuweisen(objPos, clsPositionsDaten.Positionen.KalkulationsArt)
                            End Select
                        End If

                        clsPositionsDaten.Positionen.Stueck = UtilDouble.NZ(objPos.Menge)
                        ' When an offer price is present, it becomes both Vk1 and Vk2.
                        If objPos.AngebotsPreisSpecified Then
                            clsPositionsDaten.Positionen.Vk1 = UtilDouble.NZ(objPos.AngebotsPreis)
                            clsPositionsDaten.Positionen.Vk2 = UtilDouble.NZ(objPos.AngebotsPreis)
                        End If
                        If Not UtilString.IsStringLeer(objPos.MengenEinheitText) Then
                            clsPositionsDaten.Positionen.MengenEinheit = UtilString.Left(UtilString.NZ(objPos.MengenEinheitText), 4)
                        End If
                        ' The surcharge overwrites MultiZuschlag only when it is not empty.
                        ' Otherwise the value left by the location helper stays.
                        If Not UtilDouble.NumLeer(objPos.Zuschlag) Then
                            clsPositionsDaten.Positionen.MultiZuschlag = UtilDouble.NZ(objPos.Zuschlag)
                        End If
                        ' These steps run after the prices and surcharge are set. With no EK, EK
                        ' is derived from VK; with an EK, the multiplier is derived from EK and
                        ' VK.
                        If UtilDouble.NumLeer(clsPositionsDaten.Positionen.Ek) Then
                            clsPositionsDaten.EKAusVKBerechnen()
                        Else
                            clsPositionsDaten.MultiAusEkVKBerechnen()
                        End If

                        ' Each position is saved inside the loop. An exception partway through
                        ' leaves earlier positions saved and skips the rest, because the catch
                        ' wraps the whole loop.
                        clsPositionsDaten.Positionen.DatenSchreiben()
                    End If
                Next
            Catch ex As Exception
                ' The error is only displayed, so the caller gets no sign of failure.
                MsgBox("RegiePositionen von Warenkorb lesen: " & ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Copies the cart header into Auftrag and ABATerminDaten and lets the location helper fill
        ''' its part. It then mirrors the work text, installer and appointment into ABATerminDaten
        ''' and saves the order before the appointment data. NeuerVorgang matters only for work
        ''' orders.
        ''' </summary>
        Private Sub AuftragsDatenLesen(ByRef clsRegieDaten As RegieAuftrag, ByVal NeuerVorgang As Boolean)
            Try
                ' The order number and the confirmation numbers below are truncated to MaxMonteure
                ' characters, and Bezeichnung to 30.
                clsRegieDaten.Auftrag.Nummer = UtilString.Left(UtilString.NZ(clsRegieDaten.VorgangsNummer), MaxMonteure)
                clsRegieDaten.Auftrag.Bezeichnung = UtilString.Left(UtilString.NZ(m_Warenkorb.Kommission), 30)
                ' Line feeds become CR+LF, so "a" LF "b" from the XML is stored as "a" CR LF "b".
                clsRegieDaten.Auftrag.ArbeitsauftragBemerkung = UtilString.NZ(m_Warenkorb.ZusatzText).Replace(vbLf, vbCrLf)
                clsRegieDaten.ABATerminDaten.ArbeitsauftragBemerkung = UtilString.NZ(clsRegieDaten.Auftrag.ArbeitsauftragBemerkung)
                clsRegieDaten.ABATerminDaten.AuftragGUID = UtilString.NZ(m_Warenkorb.AuftragsGUID)
                ' For a work order, a new process keeps an ArbeitsAuftragsNummer that is already
                ' filled. Otherwise the number is replaced by the cart's confirmation number.
                ' Maintenance orders always take the cart number, and other order types leave both
                ' numbers untouched.
                If clsRegieDaten.Auftrag.Art = Quatero.RegieDaten.Auftragsdaten.VorgangsArten.Arbeitsauftrag Then
                    If NeuerVorgang AndAlso Not UtilString.IsStringLeer(clsRegieDaten.Auftrag.ArbeitsAuftragsNummer) Then

                    Else
                        clsRegieDaten.Auftrag.ArbeitsAuftragsNummer = UtilString.Left(UtilString.NZ(m_Warenkorb.Auftragsbestaetigungsnummer), MaxMonteure)
                    End If

                ElseIf clsRegieDaten.Auftrag.Art = Quatero.RegieDaten.Auftragsdaten.VorgangsArten.WartungsAuftrag Then
                    clsRegieDaten.Auftrag.WartungsAuftragsNummer = UtilString.Left(UtilString.NZ(m_Warenkorb.Auftragsbestaetigungsnummer), MaxMonteure)
                End If


                clsRegieDaten.Auftrag.Vor_LangtextDrucken = VorgabenVerwalten.globalVorgaben.MitLangText
                ' A cart date that is not later than the fixed cutoff is treated as unset and
                ' replaced by the current time.
                If UtilDate.NZ(m_Warenkorb.Datum) > CDate("01.01.2012") Then
                    clsRegieDaten.Auftrag.AuftragErhaltenAm = UtilDate.NZ(m_Warenkorb.Datum)
                Else
                    clsRegieDaten.Auftrag.AuftragErhaltenAm = Now

                End If
                clsRegieDaten.Auftrag.Erteilt_Durch = UtilString.NZ(m_Warenkorb.erteiltDurch)
                Dim objTermin As New WarenkorbXML.TerminTyp
                ' Termin and Zeit are taken over only when the cart has a Termin with
                ' AusfuehrungAm specified. Otherwise the existing values stay and are copied into
                ' ABATerminDaten below.
                If Not (m_Warenkorb.Termin Is Nothing) Then
                    If (m_Warenkorb.Termin.AusfuehrungAmSpecified) Then
                        objTermin = m_Warenkorb.Termin
                        clsRegieDaten.Auftrag.Termin = objTermin.AusfuehrungAm
                        clsRegieDaten.Auftrag.Zeit = objTermin.StartZeit
                    End If
                End If
                ' For an unknown location a message is shown, but saving still goes ahead.
                If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then

                    DatenImBüroEinlesen(clsRegieDaten)


                ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                    DatenAufNoteEinlesen(clsRegieDaten)
                Else
                    Basis.Forms.EvrovanMsgBox.Show("Kein gültiges Ziel angegeben")
                End If
                ' These copies must come after the helper, because DatenImBüroEinlesen rewrites
                ' DurchgeführteArbeiten.
                clsRegieDaten.ABATerminDaten.DurchgeführteArbeiten = clsRegieDaten.Auftrag.DurchgeführteArbeiten
                clsRegieDaten.ABATerminDaten.Monteur = clsRegieDaten.MonteurName
                clsRegieDaten.ABATerminDaten.AngestelltenNr = UtilInt.NZ(clsRegieDaten.MonteurNummer)
                clsRegieDaten.ABATerminDaten.Termin = clsRegieDaten.Auftrag.Termin
                clsRegieDaten.ABATerminDaten.Zeit = clsRegieDaten.Auftrag.Zeit
                ' Editing is unlocked before saving, so the stored order is not locked.
                clsRegieDaten.Auftrag.BearbeitungSperren = False
                clsRegieDaten.Auftrag.DatenSchreiben()
                clsRegieDaten.ABATerminDaten.Schreiben()
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub
        ''' <summary>
        ''' Fills m_Warenkorb from the order for sending. There is no handler here, so exceptions
        ''' reach the caller.
        ''' </summary>
        Private Sub AuftragsDatenSchreiben(ByRef clsRegieDaten As RegieAuftrag)
            m_Warenkorb.Angebotsnummer = UtilString.NZ(clsRegieDaten.VorgangsNummer)
            m_Warenkorb.Kommission = UtilString.NZ(clsRegieDaten.Auftrag.Bezeichnung)
            m_Warenkorb.ZusatzText = UtilString.NZ(clsRegieDaten.Auftrag.ArbeitsauftragBemerkung)
            m_Warenkorb.mobilAngelegtSpecified = True
            ' This value is overwritten with False for the office location further down.
            m_Warenkorb.mobilAngelegt = UtilBool.NZ(clsRegieDaten.Auftrag.MobilErfasst)
            m_Warenkorb.AnlagenBezeichnung = UtilString.NZ(clsRegieDaten.Auftrag.AusstattungsBezeichnung)
            m_Warenkorb.MonteurNummer = CStr(UtilInt.NZ(clsRegieDaten.ABATerminDaten.AngestelltenNr))
            m_Warenkorb.HistorieText = UtilString.NZ(clsRegieDaten.Auftrag.HistorieText)
            m_Warenkorb.MesswerteText = UtilString.NZ(clsRegieDaten.Auftrag.MesswerteText)
            m_Warenkorb.AusstattungText = UtilString.NZ(clsRegieDaten.Auftrag.AusstattungText)
            m_Warenkorb.ZusatzText2 = UtilString.NZ(clsRegieDaten.Auftrag.Beschreibung)
            m_Warenkorb.Sachbearbeiter = UtilString.NZ(clsRegieDaten.Auftrag.Sachbearbeiter)
            ' When this setting is on, SonderBemerkung is appended to ZusatzText on a new line.
            ' Reading the cart back later then returns both texts in ArbeitsauftragBemerkung.
            If VorgabenVerwalten.globalVorgaben().Web_ABA_ExterneBemerkungSenden Then
                m_Warenkorb.ZusatzText = m_Warenkorb.ZusatzText & vbCrLf & UtilString.NZ(clsRegieDaten.Auftrag.SonderBemerkung)
            End If
            If clsRegieDaten.Auftrag.Art = Quatero.RegieDaten.Auftragsdaten.VorgangsArten.Arbeitsauftrag Then
                m_Warenkorb.Auftragsbestaetigungsnummer = UtilString.NZ(clsRegieDaten.Auftrag.ArbeitsAuftragsNummer)
            ElseIf clsRegieDaten.Auftrag.Art = Quatero.RegieDaten.Auftragsdaten.VorgangsArten.WartungsAuftrag Then
                m_Warenkorb.Auftragsbestaetigungsnummer = UtilString.NZ(clsRegieDaten.Auftrag.WartungsAuftragsNummer)
            End If
            ' The cart date comes from Erteilt_Am. Reading fills AuftragErhaltenAm instead, so the
            ' two directions use different fields.
            m_Warenkorb.Datum = UtilDate.NZ(clsRegieDaten.Auftrag.Erteilt_Am)
            ' ZusatzText1 is overwritten only when work text exists. Otherwise the cart keeps
            ' whatever it already held.
            If Not UtilString.IsStringLeer(clsRegieDaten.ABATerminDaten.DurchgeführteArbeiten) Then
                m_Warenkorb.ZusatzText1 = clsRegieDaten.ABATerminDaten.DurchgeführteArbeiten
            End If
            ' When the employee number is empty, the device record for this location is read, and
            ' its Nummer goes into MitarbeiterNrFld of the enclosing cart object. MonteurNummer
            ' above was still built from the empty number.
            If UtilInt.NumLeer(clsRegieDaten.ABATerminDaten.AngestelltenNr) Then
                Dim objGerät As New MobileGeräteDaten
                objGerät.IN_GeräteType = m_Standort
                objGerät.MonteurNummer = clsRegieDaten.ABATerminDaten.AngestelltenNr
                objGerät.Lesen()
                m_clsEvrovanWarenKorb.MitarbeiterNrFld = UtilInt.NZ(objGerät.Nummer)
            End If
            m_Warenkorb.erteiltDurch = UtilString.NZ(clsRegieDaten.Auftrag.Erteilt_Durch)
            ' The appointment is written only when Termin is not Nothing, not empty and parses as
            ' a date. Otherwise m_Warenkorb.Termin keeps its earlier value.
            If clsRegieDaten.Auftrag.Termin IsNot Nothing AndAlso Not UtilString.IsStringLeer(clsRegieDaten.Auftrag.Termin) AndAlso IsDate(UtilDate.NZ(clsRegieDaten.Auftrag.Termin)) Then
                Dim objTermin As New WarenkorbXML.TerminTyp
                objTermin.AusfuehrungAm = CDate(clsRegieDaten.Auftrag.Termin)
                objTermin.AusfuehrungAmSpecified = True
                Try
                    ' A time that parses is reduced to the short time format of the current
                    ' culture. Any other text is passed on unchanged, and the catch falls back to
                    ' the plain text if the conversion throws.
                    If IsDate(clsRegieDaten.Auftrag.Zeit) Then
                        objTermin.StartZeit = CDate(clsRegieDaten.Auftrag.Zeit).ToShortTimeString
                    Else
                        objTermin.StartZeit = clsRegieDaten.Auftrag.Zeit
                    End If
                Catch ex As Exception
                    objTermin.StartZeit = UtilString.NZ(clsRegieDaten.Auftrag.Zeit)
                End Try
                m_Warenkorb.Termin = objTermin
            End If
            ' For the office, the cart is marked as not created on mobile and the e-mail flag
            ' comes from the settings. For the notebook, the status is neu, or teilerledigt when
            ' ABA_Status is "Sende teilerl.". The local ABA_Status then becomes "Verrechnen WEB",
            ' but it is not saved here.
            If m_Standort = NotebookAbgleich.AuftragsTyp.Buero Then
                m_Warenkorb.mobilAngelegtSpecified = True
                m_Warenkorb.mobilAngelegt = False
                m_Warenkorb.eMailSenden = UtilBool.NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_EmailAnKunden)
            ElseIf m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.neu
                If clsRegieDaten.Auftrag.ABA_Status = "Sende teilerl." Then m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.teilerledigt
                clsRegieDaten.Auftrag.ABA_Status = "Verrechnen WEB"
            End If
            ' This is set for every location, so on the notebook eMailSenden is sent with whatever
            ' value it already had.
            m_Warenkorb.eMailSendenSpecified = True
        End Sub
        ''' <summary>
        ''' Office side: appends an "Unterzeichner: " line to the work text even when no signer is
        ''' given, then maps the cart status to a text status.
        ''' </summary>
        Private Sub DatenImBüroEinlesen(ByRef clsRegieDaten As RegieAuftrag)
            clsRegieDaten.Auftrag.DurchgeführteArbeiten = UtilString.NZ(m_Warenkorb.ZusatzText1).Replace(vbLf, vbCrLf)
            clsRegieDaten.Auftrag.DurchgeführteArbeiten &= vbCrLf & "Unterzeichner: " & UtilString.NZ(m_Warenkorb.Unterzeichner)


            clsRegieDaten.Auftrag.Beschreibung = UtilString.NZ(m_Warenkorb.ZusatzText2).Replace(vbLf, vbCrLf)

            If m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.neu Then
                ' If Web_ABA_NachEmpfang is empty, "verrechnen WEB" is used as the default.
                clsRegieDaten.Auftrag.ABA_Status = NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_NachEmpfang, "verrechnen WEB")
            ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.teilerledigt Then
                clsRegieDaten.Auftrag.ABA_Status = "teilerled. WEB"
            ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.abgelehnt Then
                clsRegieDaten.Auftrag.ABA_Status = "abgelehnt WEB"
                ' A rejected order loses the GUID set earlier in AuftragsDatenLesen, so the
                ' appointment data is saved without that link.
                clsRegieDaten.ABATerminDaten.AuftragGUID = ""
            ElseIf m_Warenkorb.AuftragsStatus = WarenkorbXML.StatusTyp.storniert Then
                clsRegieDaten.Auftrag.ABA_Status = "storniert WEB"
            Else
                ' Any other status is stored as its enum name.
                clsRegieDaten.Auftrag.ABA_Status = m_Warenkorb.AuftragsStatus.ToString
            End If
        End Sub
        ''' <summary>
        ''' Notebook side: sets a fixed status and copies the descriptive texts, converting line
        ''' breaks as on the office side.
        ''' </summary>
        Private Sub DatenAufNoteEinlesen(ByRef clsRegieDaten As RegieAuftrag)
            clsRegieDaten.Auftrag.ABA_Status = "Vom Büro WEB"
            clsRegieDaten.Auftrag.Beschreibung = UtilString.NZ(m_Warenkorb.ZusatzText2).Replace(vbLf, vbCrLf)

            clsRegieDaten.Auftrag.HistorieText = UtilString.NZ(m_Warenkorb.HistorieText).Replace(vbLf, vbCrLf)
            clsRegieDaten.Auftrag.MesswerteText = UtilString.NZ(m_Warenkorb.MesswerteText).Replace(vbLf, vbCrLf)
            clsRegieDaten.Auftrag.AusstattungText = UtilString.NZ(m_Warenkorb.AusstattungText).Replace(vbLf, vbCrLf)
            clsRegieDaten.Auftrag.AusstattungsBezeichnung = UtilString.NZ(m_Warenkorb.AnlagenBezeichnung)
            clsRegieDaten.Auftrag.Sachbearbeiter = UtilString.NZ(m_Warenkorb.Sachbearbeiter)
            Dim objAdresse As New Adressen.Allgemein.Adresse
        End Sub
        ''' <summary>
        ''' Copies one regie address into the given cart address object; the fields are set on the
        ''' caller's instance. Unlike AnschriftLesen it does not truncate, and it leaves out Gruppe.
        ''' </summary>
        Private Sub AnschriftSchreiben(ByRef clsAdressDaten As RegieAdressDaten, ByVal clsWareKorbAdresse As WarenkorbXML.AdressenTyp)
            Try
                clsWareKorbAdresse.AdressNr = UtilInt.NZ(clsAdressDaten.KundenNummer)
                clsWareKorbAdresse.Anrede = UtilString.NZ(clsAdressDaten.Anrede)
                clsWareKorbAdresse.Name1 = UtilString.NZ(clsAdressDaten.Name1)
                clsWareKorbAdresse.Name2 = UtilString.NZ(clsAdressDaten.Name2)
                clsWareKorbAdresse.Name3 = UtilString.NZ(clsAdressDaten.Name3)
                clsWareKorbAdresse.Strasse = UtilString.NZ(clsAdressDaten.Straße)
                clsWareKorbAdresse.Land = UtilString.NZ(clsAdressDaten.Land)
                clsWareKorbAdresse.PLZ = UtilString.NZ(clsAdressDaten.PLZ)
                clsWareKorbAdresse.Ort = UtilString.NZ(clsAdressDaten.Ort)
                clsWareKorbAdresse.Telefonnummer = UtilString.NZ(clsAdressDaten.Telefon)
                clsWareKorbAdresse.Fax = UtilString.NZ(clsAdressDaten.Telefax)
                clsWareKorbAdresse.Mobil = UtilString.NZ(clsAdressDaten.Handy)
                clsWareKorbAdresse.Suchname = UtilString.NZ(clsAdressDaten.Suchname)
                clsWareKorbAdresse.eMail = UtilString.NZ(clsAdressDaten.Email)


            Catch ex As Exception
                MsgBox("Anschrift schreiben:" & ex.ToString)
            End Try
        End Sub
        ''' <summary>
        ''' Builds two new cart addresses: the billing address becomes Kunde and the work address
        ''' becomes LieferAdresse. On the notebook, the delivery address e-mail is replaced by
        ''' EmailEmpfänger.
        ''' </summary>
        Private Sub AdressDatenSchreiben(ByRef clsRegieDaten As RegieAuftrag)
            Dim Warenkorbadresse As New WarenkorbXML.AdressenTyp
            Dim ArbeitsAdresse As New WarenkorbXML.AdressenTyp
            AnschriftSchreiben(clsRegieDaten.AdresseRechnung, Warenkorbadresse)
            m_Warenkorb.Kunde = Warenkorbadresse
            AnschriftSchreiben(clsRegieDaten.AdresseArbeit, ArbeitsAdresse)
            If m_Standort = NotebookAbgleich.AuftragsTyp.Notebook Then
                ArbeitsAdresse.eMail = UtilString.NZ(EmailEmpfänger)
            End If
            m_Warenkorb.LieferAdresse = ArbeitsAdresse

        End Sub
        ''' <summary>
        ''' Copies a cart address into the regie address, cutting each field to its length: 40 for
        ''' names, street and Ort, 3 for Land, 6 for PLZ, 80 for phone numbers and 30 for Anrede and
        ''' Suchname. E-mail is not read. An exception stops at the failing field and leaves earlier
        ''' fields already set.
        ''' </summary>
        Private Sub AnschriftLesen(ByRef clsAdressDaten As RegieAdressDaten, ByVal clsWarenKorbAdresse As WarenkorbXML.AdressenTyp)
            Try
                clsAdressDaten.KundenNummer = UtilInt.NZ(clsWarenKorbAdresse.AdressNr)
                clsAdressDaten.Anrede = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Anrede), 30)
                clsAdressDaten.Name1 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name1), 40)
                clsAdressDaten.Name2 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name2), 40)
                clsAdressDaten.Name3 = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Name3), 40)
                clsAdressDaten.Straße = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Strasse), 40)
                clsAdressDaten.Land = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Land), 3)
                clsAdressDaten.PLZ = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.PLZ), 6)
                clsAdressDaten.Ort = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Ort), 40)
                clsAdressDaten.Telefon = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Telefonnummer), 80)
                clsAdressDaten.Telefax = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Fax), 80)
                clsAdressDaten.Handy = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Mobil), 80)
                clsAdressDaten.Suchname = UtilString.Left(UtilString.NZ(clsWarenKorbAdresse.Suchname), 30)
                ' Gruppe is set to 1 whatever the cart holds.
                clsAdressDaten.Gruppe = 1
            Catch ex As Exception
                MsgBox("Anschrift lesen:" & ex.ToString)
            End Try
        End Sub

    End Class


End Class
