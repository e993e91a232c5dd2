' Converts the working-time entries of the order's incoming basket into stored time records
' (Stunden) and, depending on the settings, into wage positions and mobile time bookings. It also
' exports stored times back into the basket for the iPad location, and fills position texts and
' prices from basket positions. StundenDatenLesen is the main path. It replaces the records of one
' appointment with the basket's entries, then either walks the stored records to write one
' position per record through StundenPosSchreiben and book that record through MobileZeitenBuchen,
' or books all records at once without position prices. Errors are shown in a message box and not
' passed on, so callers continue after a failed step.
Imports QUATERO.GC_Dateien
Imports Microsoft.SqlServer.Server
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Drawing.Image


Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank.UTF8

Partial Public Class EvrovanWarenKorb
    Partial Class AuftragsDaten

        ''' <summary>
        ''' Computes hours for one time record and hands them to the mobile time booking. A work
        ''' entry keeps its full span. Any other type subtracts its pause, which is stored in
        ''' minutes: 08:00–10:30 gives 150 / 60 = 2.5 h, and with Pause 30 a non-work entry gives
        ''' 2.5 − 0.5 = 2.0 h.
        ''' </summary>
        Private Sub ZeitenSatzBuchen(clsPositionsDaten As RegiePositionen, Zeiten As Stunden, clsRegieAuftrag As RegieAuftrag, MitPositonsDaten As Boolean)
            Try
                Dim Dauer As Double
                Dim Pause As Double
                Dim Menge As Double


                ' Records whose start or end year is not after 2000 are skipped silently and
                ' produce no booking.
                If UtilDate.NZ(Zeiten.Von).Year > 2000 AndAlso UtilDate.NZ(Zeiten.Bis).Year > 2000 Then
                    If Zeiten.Typ = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Arbeit Then
                        'Arbeitszeit
                        Pause = 0
                        Dauer = NZ(DateAndTime.DateDiff(DateInterval.Minute, UtilDate.NZ(Zeiten.Von), UtilDate.NZ(Zeiten.Bis))) / 60
                    Else
                        'Pausenzeit abziehen
                        Pause = NZ(Zeiten.Pause, 0) / 60
                        Dauer = NZ(DateAndTime.DateDiff(DateInterval.Minute, UtilDate.NZ(Zeiten.Von), UtilDate.NZ(Zeiten.Bis))) / 60 - Pause
                    End If

                    ' Without position data, the quantity stays 1 and the rate stays 0. With it,
                    ' the position's Vk1 and its Multi (set by StundenPosSchreiben as Ek/Vk1) are
                    ' passed, and Multi is rounded to an integer by CInt.
                    Menge = 1
                    Dim Vk1 As Double = 0
                    If MitPositonsDaten Then
                        Vk1 = NZ(clsPositionsDaten.Positionen.Vk1)
                        Menge = NZ(clsPositionsDaten.Positionen.Multi, 1)
                    End If

                    ' Customer, group, cost centre and AW_Taktung come from the order header, so
                    ' the caller must have run KopfLesen on clsRegieAuftrag first.
                    Quatero.Zeiterfassung.ZeitErfAllgemein.InsertMobileZeit("R", clsPositionsDaten.VorgangsNummer, NZ(Zeiten.Monteur), NZ(clsRegieAuftrag.AdresseArbeit.KundenNummer), clsRegieAuftrag.AdresseArbeit.Gruppe, NZ(Zeiten.Von.Date), NZ(Zeiten.Von), NZ(Zeiten.Bis), Dauer, "ABA Online", NZ(clsRegieAuftrag.Auftrag.Kostenstelle_1), 0, CInt(Menge), Vk1, 0, CInt(Pause), Zeiten.Typ, NZ(clsRegieAuftrag.Auftrag.AW_Taktung, 0))
                End If

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Does nothing unless WEB_ABA_MobileStundenBuchen is set. The order header is loaded here
        ''' because ZeitenSatzBuchen needs it for every record.
        ''' </summary>
        Private Sub MobileZeitenBuchen(ByVal VorgangsNummer As String, clsPositionsDaten As RegiePositionen, Zeiten As Stunden, NurAktuellenSatzBuchen As Boolean)
            Try
                Dim Vorgaben As Quatero.RegieDaten.Vorgaben = VorgabenVerwalten.globalVorgaben
                If Vorgaben.WEB_ABA_MobileStundenBuchen Then
                    Dim clsRegieDaten As New RegieAuftrag(VorgangsNummer)
                    clsRegieDaten.KopfLesen()
                    ' True books only the record the Stunden cursor points at, with the current
                    ' position's prices. False books every record from First onward without
                    ' position data and leaves the caller's cursor at the end.
                    If NurAktuellenSatzBuchen Then
                        ZeitenSatzBuchen(clsPositionsDaten, Zeiten, clsRegieDaten, True)
                    Else
                        If Zeiten.First Then
                            Do
                                ZeitenSatzBuchen(clsPositionsDaten, Zeiten, clsRegieDaten, False)
                            Loop Until Not Zeiten.NextStunden
                        End If
                    End If
                    clsRegieDaten = Nothing
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Adds one wage position for a time entry and saves it. Zero Monteurnummer means the
        ''' device's own fitter (m_GeräteNummer). A negative number is used by its absolute value.
        ''' </summary>
        Private Sub StundenPosSchreiben(ByVal HKZ As String, ByVal Bestellnr As String, ZeitinMinuten As Double,
                                        ZeitAlsText As String, ByRef clsPositionsDaten As RegiePositionen, Optional ByVal Monteurnummer As Integer = 0, Optional ByVal IstArbeitsZeit As Boolean = False)


            Dim ArtikelObjekt As New Artikel.Daten.ArtikelSatzVerarbeiten
            Dim clsMonteur As Monteure
            ' Without both a main code and an order number there is no article to look up, so no
            ' position is written.
            If IsStringLeer(HKZ) AndAlso IsStringLeer(Bestellnr) Then
                Exit Sub
            End If
            If Monteurnummer = 0 Then
                clsMonteur = New Monteure(m_GeräteNummer)
            Else
                If Monteurnummer < 0 Then
                    Monteurnummer = Monteurnummer * -1
                End If
                clsMonteur = New Monteure(Monteurnummer)
            End If


            Try

                ' Unless hours must go last, existing positions are shifted by one and the new
                ' wage position becomes the first, numbered "001". Otherwise it is appended.
                If VorgabenVerwalten.globalVorgaben().KT_StundenImmerAmEnde = False Then
                    clsPositionsDaten.Positionen.Verschieben(1, 1)
                    clsPositionsDaten.Positionen.AddArtikel_Lohn()
                    clsPositionsDaten.Positionen.LaufendeNummer = 1
                    clsPositionsDaten.Positionen.PositionsNummer = "001"
                Else
                    clsPositionsDaten.Positionen.AddArtikel_Lohn()
                End If
                clsPositionsDaten.Positionen.BestellNummer = NZ(Bestellnr)
                clsPositionsDaten.Positionen.HKZ = NZ(HKZ)


                ' When quantities are kept in hours, the minutes are converted, for example 90 min
                ' becomes 1.5. An empty time is left as it is.
                If NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_ZeitenInStunden, 0) And Not UtilDouble.NumLeer(ZeitinMinuten) Then
                    ZeitinMinuten = NZ(ZeitinMinuten, 0) / 60
                End If

                clsPositionsDaten.Positionen.Stueck = NZ(ZeitinMinuten, 0)
                ArtikelObjekt.DatenSourceFürOpenFestlegen = Quatero.Artikel.Daten.Sätze.DatenSourceBeimLesen.Artikel

                ArtikelObjekt.HKZ = NZ(HKZ)
                ArtikelObjekt.BestellNr = NZ(Bestellnr)
                ' Texts, purchase price, list price and unit come from the article master only if
                ' the search finds a record. Otherwise the values set by AddArtikel_Lohn stay.
                If ArtikelObjekt.SucheStarten_Bestellnr Then
                    If ArtikelObjekt.ReadFirst Then
                        clsPositionsDaten.Positionen.Text1 = NZ(ArtikelObjekt.m_ArtikelSatz.Text1)
                        clsPositionsDaten.Positionen.Text2 = NZ(ArtikelObjekt.m_ArtikelSatz.Text2)
                        clsPositionsDaten.Positionen.Text3 = NZ(ArtikelObjekt.m_ArtikelSatz.Text3)
                        clsPositionsDaten.Positionen.Ek = NZ(ArtikelObjekt.m_ArtikelSatz.EK, 0)
                        clsPositionsDaten.Positionen.Vk1 = NZ(ArtikelObjekt.m_ArtikelSatz.ListenVk)
                        clsPositionsDaten.Positionen.Vk2 = clsPositionsDaten.Positionen.Vk1
                        clsPositionsDaten.Positionen.MengenEinheit = NZ(ArtikelObjekt.m_ArtikelSatz.MengenEinheit)

                    End If
                End If
                ' For work time with the per-fitter setting, the fitter's own rates replace the
                ' article prices. They are per hour when quantities are hours, otherwise per
                ' minute, so a rate of 60 per hour becomes 1 per minute to match the minute
                ' quantity.
                If IstArbeitsZeit AndAlso NZ(VorgabenVerwalten.globalVorgaben().ABA_MonteurVerrechnungsSatzVomMonteur, 0) Then
                    clsMonteur.MonteurLohnkostenErmitteln()
                    If NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_ZeitenInStunden, 0) Then
                        clsPositionsDaten.Positionen.Vk1 = NZ(clsMonteur.VerrechnungsStatzProStunde, 0)
                        clsPositionsDaten.Positionen.Ek = NZ(clsMonteur.LohnKostenProStunde_Eigen, 0)
                    Else
                        clsPositionsDaten.Positionen.Vk1 = NZ(clsMonteur.VerrechnungsStatzProStunde, 0) / 60
                        clsPositionsDaten.Positionen.Ek = NZ(clsMonteur.LohnKostenProStunde_Eigen, 0) / 60
                    End If
                    clsPositionsDaten.Positionen.Vk2 = clsPositionsDaten.Positionen.Vk1
                End If


                ' Text1 and the fitter name are joined and cut to 40 characters, so a long article
                ' text can push the name out.
                If NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_TextPlusMonteur, 0) Then
                    clsPositionsDaten.Positionen.Text1 = Left(clsPositionsDaten.Positionen.Text1 & " " & clsMonteur.GetMonteurName, 40)
                End If

                ' Text2 is always replaced by the date and time span, overriding the article's
                ' second text line.
                clsPositionsDaten.Positionen.Text2 = Left(NZ(ZeitAlsText), 40)

                ' Multi is set only when both prices are non-empty, which avoids dividing by zero.
                ' With Ek 30 and Vk1 60, Multi becomes 0.5.
                If Not UtilDouble.NumLeer(clsPositionsDaten.Positionen.Vk1) AndAlso
                    Not UtilDouble.NumLeer(clsPositionsDaten.Positionen.Ek) Then
                    clsPositionsDaten.Positionen.Multi = clsPositionsDaten.Positionen.Ek /
                                                     clsPositionsDaten.Positionen.Vk1
                End If


                clsPositionsDaten.Positionen.DatenSchreiben()
            Catch ex As Exception
                MsgBox("StundenPosSchreiben: " & ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Rebuilds the appointment's time records from the basket and then turns them into
        ''' positions and bookings. It returns at once when the basket has no time list.
        ''' </summary>
        Private Sub StundenDatenLesen(ByVal AuftragsDaten As Quatero.RegieDaten.Auftragsdaten, ByRef clsPositionsDaten As RegiePositionen, ByRef AuftragGUID As String)

            If Me.m_Warenkorb.Arbeitszeit Is Nothing Then
                Exit Sub
            End If
            Try

                Dim Zähler As Integer
                ' Clears the 10 × 2 per-device and per-fitter totals, so figures from an earlier
                ' basket do not carry over into SumZeit's work.
                For Arbeitsgerät As Integer = 0 To 9
                    For Monteur As Integer = 0 To 1
                        AnfahrtMonteure(Arbeitsgerät, Monteur) = 0
                        ArbeitszeitMonteure(Arbeitsgerät, Monteur) = 0
                        PauseMonteure(Arbeitsgerät, Monteur) = 0
                    Next
                Next
                Dim clsStunden As New Stunden
                Dim TerminNr As String = AuftragsDaten.AktuelleTerminNr

                ' With an order GUID, the appointment number is looked up in KT_ABA_Termin, with
                ' single quotes doubled so that quotes inside values do not break the SQL. If
                ' nothing is found, the order's current appointment number is kept.
                If IsStringLeer(AuftragGUID) = False Then
                    Dim StrTerminnummer As String = NZ(RegieAuftrag.SqlConnector.DLookUp("LfdNr", "KT_ABA_Termin", "Nummer='" & (AuftragsDaten.Nummer & "").Replace("'", "''") & "' AND AuftragGUID='" & (AuftragGUID & "").Replace("'", "''") & "'"))
                    If IsStringLeer(StrTerminnummer) = False Then
                        TerminNr = StrTerminnummer
                    End If
                End If

                clsStunden.LfdNr_Termin = TerminNr
                clsStunden.VorgangNummer = AuftragsDaten.Nummer

                ' Deleting the appointment's existing records first means a repeated import
                ' replaces the times instead of duplicating them.
                clsStunden.StundenLöschen()

                Dim ZeileText As String = ""
                Dim Arbeitszeiten As New Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitStruct

                Dim ZeitSchlüssel As Long
                ' One Stunden object is reused for every entry. Each field is set again before
                ' DatenSchreiben, and missing entries are skipped.
                For Zähler = 0 To Me.m_Warenkorb.Arbeitszeit.Count - 1
                    ZeileText = ""

                    ZeitSchlüssel = 0
                    Arbeitszeiten = Me.m_Warenkorb.Arbeitszeit(Zähler)
                    If Arbeitszeiten Is Nothing Then Continue For


                        ' Totals are collected per entry only when times are to become positions.
                        If VorgabenVerwalten.globalVorgaben.ABA_ZeitInPositionenWandeln  Then
                            SumZeit(Arbeitszeiten, clsPositionsDaten, clsStunden)
                        End If
                        clsStunden.Typ = NZ(Arbeitszeiten.ZeitTyp)
                        ' The remark names the time type. Unknown types get an empty remark, which
                        ' the travel-route text may then extend.
                        If NZ(clsStunden.Typ) = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Anfahrt Then
                            clsStunden.Bemerkung = "Anfahrtszeit"
                        ElseIf NZ(clsStunden.Typ) = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Arbeit Then
                            clsStunden.Bemerkung = "Arbeitszeit"
                        ElseIf NZ(clsStunden.Typ) = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Pause Then
                            clsStunden.Bemerkung = "Pausenzeit"
                        Else
                            clsStunden.Bemerkung = ""
                        End If

                        clsStunden.Von = Arbeitszeiten.Anfang
                        clsStunden.Bis = Arbeitszeiten.Ende
                        clsStunden.Verrechnet = True
                        clsStunden.Monteur = NZ(Arbeitszeiten.ZeitMonteurNr)
                        clsStunden.Kostenstelle = ""
                        clsStunden.Pause = 0
                        ' Running numbers are 1-based and follow the basket order: the third entry
                        ' gets LfdNr 3.
                        clsStunden.LfdNr = Zähler + 1

                    If NZ(Arbeitszeiten.FahrStrecke) <> "" Then
                        clsStunden.Bemerkung = NZ(clsStunden.Bemerkung, "") & ", Fahrtstrecke: " & NZ(Arbeitszeiten.FahrStrecke)
                    End If
                    ' Duration is stored in minutes. A given duration of 1:45 gives 1 × 60 + 45 =
                    ' 105. Otherwise the duration is taken from start and end when both are given.
                    If Arbeitszeiten.DauerSpecified Then
                        clsStunden.Dauer = NZ(Arbeitszeiten.Dauer.Hour * 60, 0) + NZ(Arbeitszeiten.Dauer.Minute, 0)
                    ElseIf Arbeitszeiten.DauerSpecified = False AndAlso Arbeitszeiten.AnfangSpecified AndAlso Arbeitszeiten.EndeSpecified Then
                        clsStunden.Dauer = DateAndTime.DateDiff(DateInterval.Minute, clsStunden.Von, clsStunden.Bis)

                    End If

                    clsStunden.DatenSchreiben(Stunden.Schreibart.Anlegen)

                Next
                clsStunden.PausenFürAktuellenVorgangSuchenUndSchreiben()

                If VorgabenVerwalten.globalVorgaben.ABA_ZeitInPositionenWandeln Then


                    ' Walks the stored records of the order's current appointment number. Only
                    ' records with a valid start and both years after 2000 become positions.
                    clsStunden.LfdNr_Termin = AuftragsDaten.AktuelleTerminNr
                    If clsStunden.First() Then
                        Do
                            If IsDate(clsStunden.Von) AndAlso UtilDate.NZ(clsStunden.Von).Year > 2000 AndAlso UtilDate.NZ(clsStunden.Bis).Year > 2000 Then

                                ' The position's second text line is built from the short date,
                                ' the start time and the end time in the current culture's short
                                ' formats.
                                ZeileText = NZ(FormatDateTime(clsStunden.Von, DateFormat.ShortDate)) & " " & NZ(FormatDateTime(clsStunden.Von, DateFormat.ShortTime)) & "-" & NZ(FormatDateTime(clsStunden.Bis, DateFormat.ShortTime))
                                If clsStunden.Typ = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Anfahrt Then
                                    StundenPosSchreiben(NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_HKZ_Anfahrt), NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Anfahrt), clsStunden.Dauer, ZeileText, clsPositionsDaten, clsStunden.Monteur, False)
                                End If

                                If clsStunden.Typ = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Arbeit Then
                                    ' Work positions use the duration minus the stored pause.
                                    ' Travel and pause positions use the full duration. Each type
                                    ' takes its HKZ and order number from the settings.
                                    StundenPosSchreiben(NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_HKZ_Arbeit), NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Arbeit), clsStunden.Dauer - clsStunden.Pause, ZeileText, clsPositionsDaten, clsStunden.Monteur, True)
                                End If

                                If clsStunden.Typ = Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitTyp.Pause Then
                                    StundenPosSchreiben(NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_HKZ_Pause), NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Pause), clsStunden.Dauer, ZeileText, clsPositionsDaten, clsStunden.Monteur, False)
                                End If
                                ' Booking right after the position is written lets
                                ' ZeitenSatzBuchen read that position's Vk1 and Multi for this
                                ' record.
                                MobileZeitenBuchen(AuftragsDaten.Nummer, clsPositionsDaten, clsStunden, True)
                            End If
                        Loop Until clsStunden.NextStunden = False
                    End If
                Else
                    ' Without conversion to positions, every stored record is booked in one pass,
                    ' with quantity 1 and rate 0.
                    MobileZeitenBuchen(AuftragsDaten.Nummer, clsPositionsDaten, clsStunden, False)
                End If

            Catch ex As Exception
                MsgBox("StundenDatenLesen:" & ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Only for the iPad location and an order with a number: reads the stored times of the
        ''' current appointment, defaulting to "01", and adds them to the basket's time list.
        ''' </summary>
        Private Sub StundenDatenSchreiben(ByRef clsRegieDaten As RegieAuftrag)

            Try
                If m_Standort = WebService.TelbeNia.NotebookAbgleich.AuftragsTyp.IPad Then
                    If Not IsStringLeer(clsRegieDaten.Auftrag.Nummer) Then
                        Dim clsStunden As New Stunden
                        Dim DtStunden As New DataTable


                        clsStunden.VorgangNummer = clsRegieDaten.Auftrag.Nummer
                        clsStunden.LfdNr_Termin = NZ(clsRegieDaten.Auftrag.AktuelleTerminNr, "01")

                        ' Each record becomes a new basket entry. Start and end are marked as
                        ' specified only when present.
                        If clsStunden.Random Then
                            Do
                                Dim Arbeitszeiten As New Quatero.WebService.TelbeNia.WarenkorbXML.ArbeitszeitStruct
                                If Not IsStringLeer(clsStunden.Von) Then
                                    Arbeitszeiten.AnfangSpecified = True
                                    Arbeitszeiten.Anfang = clsStunden.Von
                                End If

                                If Not IsStringLeer(clsStunden.Bis) Then
                                    Arbeitszeiten.EndeSpecified = True
                                    Arbeitszeiten.Ende = clsStunden.Bis
                                End If

                                Arbeitszeiten.LfdNr = clsStunden.LfdNr
                                ' Duration is never sent, so a reader must derive it from start
                                ' and end, as StundenDatenLesen does when DauerSpecified is false.
                                Arbeitszeiten.DauerSpecified = False
                                Arbeitszeiten.ZeitTyp = NZ(clsStunden.Typ)
                                Arbeitszeiten.ZeitMonteurNr = NZ(clsStunden.Monteur)


                                ' Entries are appended to the existing list, so records already
                                ' there stay and the list must exist beforehand.
                                Me.m_Warenkorb.Arbeitszeit.Add(Arbeitszeiten)
                            Loop Until clsStunden.NextStunden = False

                        End If
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try



        End Sub


        ''' <summary>
        ''' True when the position's order number equals the configured number for travel, work or
        ''' pause time. An empty number matches any of these that is also empty.
        ''' </summary>
        Private Function IstEinArbeistzeitArtikel(ByRef clsPositionsDaten As RegiePositionen) As Boolean
            Return NZ(clsPositionsDaten.Positionen.BestellNummer) = NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Anfahrt) OrElse NZ(clsPositionsDaten.Positionen.BestellNummer) = NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Arbeit) OrElse NZ(clsPositionsDaten.Positionen.BestellNummer) = NZ(VorgabenVerwalten.globalVorgaben().Web_ABA_Bestellnr_Pause)
        End Function


        ''' <summary>
        ''' Fills a position for office use. Article data is refreshed by ident when matching by
        ''' ident, otherwise by main code plus order number, and only when those keys are present.
        ''' </summary>
        Private Sub PositionenDatenFürBüro(ByRef clsPositionsDaten As RegiePositionen, WarenPos As Quatero.WebService.TelbeNia.WarenkorbXML.WarenkorbPosition)

            If Me.m_ArtikelAbgleichÜberIdent Then
                If UtilDouble.NumLeer(clsPositionsDaten.Positionen.ArtikelIdent) = False Then
                    clsPositionsDaten.Positionen.ArtikelDatenInSatzSchreiben(clsPositionsDaten.Positionen.ArtikelIdent)
                End If
            Else

                If Not IsStringLeer(clsPositionsDaten.Positionen.BestellNummer) AndAlso Not IsStringLeer(clsPositionsDaten.Positionen.HKZ) Then
                    clsPositionsDaten.Positionen.ArtikelDatenInSatzSchreiben(0, clsPositionsDaten.Positionen.HKZ, clsPositionsDaten.Positionen.BestellNummer)
                End If

            End If

            ' The basket's net price becomes the purchase price only if the article data gave
            ' none.
            If UtilDouble.NumLeer(clsPositionsDaten.Positionen.Ek) Then
                If WarenPos.NettoPreisSpecified Then
                    clsPositionsDaten.Positionen.Ek = NZ(WarenPos.NettoPreis)
                End If
            End If

            ' Texts are taken from the basket when the position has no first text line, or when
            ' the setting allows overwriting texts of existing articles.
            If IsStringLeer(clsPositionsDaten.Positionen.Text1) OrElse VorgabenVerwalten.globalVorgaben().Web_ABA_TexteNurBeiNeuenArtikeln = False Then
                If IsStringLeer(WarenPos.Kurztext1) Then
                    Dim restKt As String = NZ(WarenPos.Kurztext)
                    ' Before cutting it into up to three 40-character lines, the short text is
                    ' brought to CRLF line breaks, either by turning LF into CRLF or, when it has
                    ' no breaks, by wrapping it at 40 characters.
                    If InStr(restKt, vbLf) <> 0 Then restKt = restKt.Replace(vbLf, vbCrLf) Else restKt = FlattenString(restKt, 40, vbCrLf, " ")
                    clsPositionsDaten.Positionen.Text1 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
                    clsPositionsDaten.Positionen.Text2 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
                    clsPositionsDaten.Positionen.Text3 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
                Else
                    clsPositionsDaten.Positionen.Text1 = Left(WarenPos.Kurztext1, 40)
                    clsPositionsDaten.Positionen.Text2 = Left(WarenPos.Kurztext2, 40)
                    clsPositionsDaten.Positionen.Text3 = Left(WarenPos.Kurztext3, 40)
                End If
            End If

            ' The long text is always overwritten, trimmed and with LF converted to CRLF, even
            ' when the short texts were kept.
            clsPositionsDaten.Positionen.Langtext = Trim(NZ(WarenPos.Langtext)).Replace(vbLf, vbCrLf)
        End Sub

        ''' <summary>
        ''' Fills a position for notebook use straight from the basket with no article lookup.
        ''' Texts, ident, article number and, when given, the net price as purchase price are all
        ''' overwritten.
        ''' </summary>
        Private Sub PositionenDatenFürNotebook(ByRef clsPositionsDaten As RegiePositionen, WarenPos As Quatero.WebService.TelbeNia.WarenkorbXML.WarenkorbPosition)


            If IsStringLeer(WarenPos.Kurztext1) Then
                Dim restKt As String = NZ(WarenPos.Kurztext)
                If InStr(restKt, vbLf) <> 0 Then restKt = restKt.Replace(vbLf, vbCrLf) Else restKt = FlattenString(restKt, 40, vbCrLf, " ")
                clsPositionsDaten.Positionen.Text1 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
                clsPositionsDaten.Positionen.Text2 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
                clsPositionsDaten.Positionen.Text3 = Left(CutBeforeChar(restKt, vbCrLf, "l"), 40)
            Else
                clsPositionsDaten.Positionen.Text1 = Left(WarenPos.Kurztext1, 40)
                clsPositionsDaten.Positionen.Text2 = Left(WarenPos.Kurztext2, 40)
                clsPositionsDaten.Positionen.Text3 = Left(WarenPos.Kurztext3, 40)
            End If

            clsPositionsDaten.Positionen.Langtext = Trim(NZ(WarenPos.Langtext)).Replace(vbLf, vbCrLf)
            clsPositionsDaten.Positionen.ArtikelIdent = NZ(WarenPos.ArtikelID)

            ' The basket's order number is stored as the article number.
            clsPositionsDaten.Positionen.ArtikelNummer = NZ(WarenPos.BestellNr)

            If WarenPos.NettoPreisSpecified Then
                clsPositionsDaten.Positionen.Ek = NZ(WarenPos.NettoPreis, 0)
            End If
        End Sub

        Private Sub ManuellenArtikelHKZZuweisen(ByRef WarenPos As Quatero.WebService.TelbeNia.WarenkorbXML.WarenkorbPosition, KalkulationsArt As String)

            Try

            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try

        End Sub

        ''' <summary>
        ''' Only acts when the UGL basket has positions. It then replaces m_Warenkorb with the UGL
        ''' basket, so PositionsDatenLesen and every later read of m_Warenkorb work on the UGL data.
        ''' </summary>
        Private Sub UGL_PositionenEinfügen(VorgangsNummer As String)

            If Me.m_UGL_Warenkorb.Position IsNot Nothing Then
                Me.m_Warenkorb = Me.m_UGL_Warenkorb

                Dim clsPositionsDaten As RegiePositionen
                Dim clsRegieDaten As New RegieAuftrag(VorgangsNummer)
                ' The header is read before the positions object is built, because RegiePositionen
                ' takes the loaded Auftrag.
                clsRegieDaten.KopfLesen()
                clsPositionsDaten = New RegiePositionen(clsRegieDaten.Auftrag, "")
                Me.PositionsDatenLesen(clsPositionsDaten, False)

            End If

        End Sub

    End Class
End Class
