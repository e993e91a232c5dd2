' Builds the outgoing order basket from order data. It checks whether an order number already
' exists in the KleinteilKopf table, maps each order position onto a basket position appended to
' m_Warenkorb, and adds up each fitter's minutes for work, travel and break time. For the times,
' SumZeit calls MonteurInFeldSuchen, which sets the three AktMonteuer indices; SumZeit then uses
' those indices to address rows of the time arrays, so the search must run before any minutes are
' added. Failures in the position and time routines are shown in a message box and not passed on.
Imports Quatero.WebService.TelbeNia
Imports Quatero.WebService.TelbeNia.WarenkorbXML
Imports Quatero.Basis.Datentypen
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports QUATERO.GC_Dateien
Imports Quatero.Dokumente.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein

Partial Public Class EvrovanWarenKorb
#Region "Auftragsdaten"
    Partial Public Class AuftragsDaten
        Private m_clsEvrovanWarenKorb As EvrovanWarenKorb  'xml-handling
        Private m_rc As Long
        Private m_FehlerTxt As String
        Private m_FehlerAnzahl As Integer
        Private m_xmlGUID As String 'eindeutige ID für NB über alle Regie-Installationen, die in der Primärdatenbank gespeichert ist, beim reinen sync wird sie mit übergeben, beim sync+ wird sie ausgewertet
        ''' <summary>
        ''' Device number handed to MobileGeräteDaten in MonteurFürZeitenErmitteln to look up the
        ''' fitter assigned to that device.
        ''' </summary>
        Private m_GeräteNummer As Integer

        Private m_AuftragsGUID As String

        Public Property m_Warenkorb() As Quatero.WebService.TelbeNia.WarenkorbXML.Warenkorb 'Eine Liste je Datei notwendig, weil sonst zugewiesener Container alle anderen überschreibt
        Public Property m_Ausstatung_Warenkorb() As KDAusstattungWarenkorb
        Public Property m_Messwerte_Warenkorb() As Quatero.WebService.TelbeNia.KDMesswerteWarenkorb
        Private Property m_UGL_Warenkorb() As Quatero.WebService.TelbeNia.WarenkorbXML.Warenkorb
        Public Property Unterschrift() As Byte()
        Public Property Unterzeichner() As String
        Public Property PDF() As Byte() 'Prod.nr: 055812
        Public Property EmailAnKundenSenden As Boolean
        Public Property EmailEmpfänger As String
        ''' <summary>
        ''' Row indices into the work, travel and break time arrays. Each is set by
        ''' MonteurInFeldSuchen only when a matching fitter number is found, and SumZeit reads it to
        ''' choose which row's minute total grows.
        ''' </summary>
        Private AktMonteuerArbeit As Integer
        Private AktMonteuerAnfahrt As Integer
        Private AktMonteuerPause As Integer
        ''' <summary>
        ''' Number of rows scanned in each time array, so the indices used range from 0 to 9.
        ''' </summary>
        Private Const MaxMonteure As Integer = 10

        ''' <summary>
        ''' Looks up Nummer in KleinteilKopf for the basket's Angebotsnummer, doubling single quotes
        ''' so that A'1 becomes 'A''1' in the SQL literal. Any non-empty result means the order is
        ''' already stored.
        ''' </summary>
        Private Function AuftragSchonDa() As Boolean
            Return Not UtilString.IsStringLeer(RegieAuftrag.SqlConnector.DLookUp("Nummer", "KleinteilKopf", "Nummer='" & Replace(m_Warenkorb.Angebotsnummer, "'", "''") & "'"))
        End Function

        ''' <summary>
        ''' Converts one position into a WarenkorbPosition and appends it to m_Warenkorb.Position.
        ''' The append is the last step, so an exception earlier on leaves the basket unchanged
        ''' apart from the message box.
        ''' </summary>
        Private Sub PositionsDatenSchreiben(ByRef clsRegieDaten As RegiePositionen)
            Try
                Dim Warenkorbposition As New WarenkorbPosition

                Warenkorbposition.HaendlerPositionsNr = clsRegieDaten.Positionen.LaufendeNummer 'Dies ist die Punktnummer
                Warenkorbposition.HandwerkerPositionsNr = clsRegieDaten.Positionen.Zähler  'dies ist die Warenkorbnummer

                Warenkorbposition.ArtikelNr = UtilString.NZ(clsRegieDaten.Positionen.BestellNummer) 'SyGA Artikelnummer
                Warenkorbposition.BestellNr = UtilString.NZ(clsRegieDaten.Positionen.ArtikelNummer) 'Hersteller Artikelnummer
                Warenkorbposition.HKZ = UtilString.NZ(clsRegieDaten.Positionen.HKZ)
                ' Kennziffer decides the article kind: AP becomes Lohn, LP becomes
                ' Angebotsposition, and any other value leaves ArtikelArtSpecified False so no
                ' kind is emitted.
                If UtilString.NZ(clsRegieDaten.Positionen.Kennziffer) = "AP" Then ' Arbeitspositionen werden unverändert übernommen
                    Warenkorbposition.ArtikelArt = WarenkorbXML.ArtikelArtTyp.Lohn
                    Warenkorbposition.ArtikelArtSpecified = True
                ElseIf UtilString.NZ(clsRegieDaten.Positionen.Kennziffer) = "LP" Then ' Leistungsposition Kennung wird gesetzt
                    Warenkorbposition.ArtikelArt = WarenkorbXML.ArtikelArtTyp.Angebotsposition
                    Warenkorbposition.ArtikelArtSpecified = True
                Else 'übrige Positionen werden unverändert übernommen und Kennung wird nicht gesetzt
                    Warenkorbposition.ArtikelArtSpecified = False
                End If
                ' The combined short text always contains both separating spaces, so Text1 'Rohr',
                ' an empty Text2 and Text3 'DN20' give 'Rohr  DN20'. The three separate fields
                ' below keep the untrimmed values.
                Warenkorbposition.Kurztext = Trim(UtilString.NZ(clsRegieDaten.Positionen.Text1)) & " " & Trim(UtilString.NZ(clsRegieDaten.Positionen.Text2)) & " " & Trim(UtilString.NZ(clsRegieDaten.Positionen.Text3))
                'XMl_Warenkorb #056328/20180702: Text auf 3 Felder aufgeteilt (eckig)
                Warenkorbposition.Kurztext1 = UtilString.NZ(clsRegieDaten.Positionen.Text1, "")
                Warenkorbposition.Kurztext2 = UtilString.NZ(clsRegieDaten.Positionen.Text2, "")
                Warenkorbposition.Kurztext3 = UtilString.NZ(clsRegieDaten.Positionen.Text3, "")

                ' Long text is copied only when the global setting allows it; otherwise Langtext
                ' stays unset.
                If VorgabenVerwalten.globalVorgaben.Web_ABA_ArtikelMitLangText Then
                    Warenkorbposition.Langtext = Trim(UtilString.NZ(clsRegieDaten.Positionen.Langtext))
                End If

                Warenkorbposition.Menge = UtilDouble.NZ(clsRegieDaten.Positionen.Stueck)

                ' KalkulationsArt 'L' takes the offer price from Vk1; every other value, including
                ' an empty one, takes Vk2.
                If UtilString.NZ(clsRegieDaten.Positionen.KalkulationsArt) = "L" Then
                    Warenkorbposition.AngebotsPreis = UtilDouble.NZ(clsRegieDaten.Positionen.Vk1)
                Else
                    Warenkorbposition.AngebotsPreis = UtilDouble.NZ(clsRegieDaten.Positionen.Vk2)
                End If

                'Handelsmengeneinheitstext mit abgleichen bzw mitsenden 20081110
                'hinzugefügt: #057129/20180712
                Warenkorbposition.MengenEinheitText = UtilString.NZ(clsRegieDaten.Positionen.MengenEinheit)


                ' The offer price is always flagged as present, even when a null Vk field turned
                ' it into zero.
                Warenkorbposition.AngebotsPreisSpecified = True


                ' Ek defaults to 0 when null. The net price is flagged only when
                ' UtilDouble.NumLeer does not consider it empty, so an empty purchase price is
                ' left out of the basket.
                Warenkorbposition.NettoPreis = UtilDouble.NZ(clsRegieDaten.Positionen.Ek, 0)
                If Not UtilDouble.NumLeer(Warenkorbposition.NettoPreis) Then
                    Warenkorbposition.NettoPreisSpecified = True
                Else
                    Warenkorbposition.NettoPreisSpecified = False
                End If


                Warenkorbposition.Zuschlag = UtilDouble.NZ(clsRegieDaten.Positionen.MultiZuschlag)
                Me.m_Warenkorb.Position.Add(Warenkorbposition)
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

        ''' <summary>
        ''' Scans all MaxMonteure rows of the three time arrays, whose column 0 holds a fitter
        ''' number, and records the matching row in the matching AktMonteuer index. The loop does
        ''' not stop at the first hit, so with duplicate numbers the last matching row wins.
        ''' </summary>
        Private Sub MonteurInFeldSuchen(MonteurNummer)
            Dim gefundenArbeitszeit As Boolean = False
            Dim gefundenAnfahrt As Boolean = False
            Dim gefundenPause As Boolean = False
            For i = 0 To MaxMonteure - 1
                If ArbeitszeitMonteure(i, 0) = MonteurNummer Then   'passender Monteur bereits vorhanden
                    gefundenArbeitszeit = True
                    AktMonteuerArbeit = i
                End If
                If AnfahrtMonteure(i, 0) = MonteurNummer Then   'passender Monteur bereits vorhanden
                    gefundenAnfahrt = True
                    AktMonteuerAnfahrt = i
                End If
                If PauseMonteure(i, 0) = MonteurNummer Then   'passender Monteur bereits vorhanden
                    gefundenPause = True
                    AktMonteuerPause = i
                End If
            Next
            ' A number missing from an array is written into row 0, column 0; this step does not
            ' change the AktMonteuer index for that array.
            If gefundenArbeitszeit = False Then
                ArbeitszeitMonteure(0, 0) = MonteurNummer 'Suchschema: wie zeitsumme, nur ohne Zeiten addieren
            End If
            If gefundenAnfahrt = False Then
                AnfahrtMonteure(0, 0) = MonteurNummer
            End If
            If gefundenPause = False Then
                PauseMonteure(0, 0) = MonteurNummer
            End If
        End Sub

        ''' <summary>
        ''' Zero, empty or positive input is replaced by the fitter registered for m_GeräteNummer. A
        ''' negative number marks the head fitter and is turned positive, so -7 yields 7.
        ''' </summary>
        Private Function MonteurFürZeitenErmitteln(MonteurNummer As Integer) As Integer
            If UtilInt.NumLeer(MonteurNummer) OrElse UtilInt.NZ(MonteurNummer) > 0 Then
                Dim clsMobile As New MobileGeräteDaten

                clsMobile.Nummer = Me.m_GeräteNummer
                MonteurNummer = clsMobile.GetMonteurNummerFromGerät

            Else  'negative MARNR als Merker für die Nummer des Kopfmonteurs
                MonteurNummer = UtilInt.NZ(MonteurNummer) * -1
            End If

            Return MonteurNummer
        End Function

        ''' <summary>
        ''' Adds the duration of one basket time entry, in minutes, to its fitter's row in the array
        ''' for its type, and sets the remark on clsStunden to that type's label. Time types outside
        ''' the three cases add nothing, and clsPositionsDaten is not read here.
        ''' </summary>
        Private Sub SumZeit(warenKorbZeit As ArbeitszeitStruct, ByRef clsPositionsDaten As RegiePositionen, ByRef clsStunden As Stunden)
            Try
                Dim MarNr As Long = UtilInt.NZ(warenKorbZeit.ZeitMonteurNr)
                ' Must run first so the AktMonteuer indices point at this fitter's rows before any
                ' minutes are added.
                MonteurInFeldSuchen(MarNr)
                ' An explicit duration takes priority over start and end times: a Dauer of 1:30
                ' adds 1*60+30 = 90 minutes.
                If warenKorbZeit.DauerSpecified = True Then
                    Select Case warenKorbZeit.ZeitTyp
                        Case WarenkorbXML.ArbeitszeitTyp.Arbeit
                            ArbeitszeitMonteure(AktMonteuerArbeit, 1) += (UtilInt.NZ(warenKorbZeit.Dauer.Hour * 60) + UtilInt.NZ(warenKorbZeit.Dauer.Minute))
                            clsStunden.Bemerkung = "Arbeitszeit"

                        Case WarenkorbXML.ArbeitszeitTyp.Anfahrt
                            AnfahrtMonteure(AktMonteuerAnfahrt, 1) += (UtilInt.NZ(warenKorbZeit.Dauer.Hour * 60) + UtilInt.NZ(warenKorbZeit.Dauer.Minute))
                            clsStunden.Bemerkung = "Anfahrtszeit"

                        Case WarenkorbXML.ArbeitszeitTyp.Pause
                            PauseMonteure(AktMonteuerPause, 1) += (UtilInt.NZ(warenKorbZeit.Dauer.Hour * 60) + UtilInt.NZ(warenKorbZeit.Dauer.Minute))
                            clsStunden.Bemerkung = "Pausenzeit"
                    End Select
                Else
                    ' Without a duration, both start and end must be given. A span from 08:15 to
                    ' 10:00 adds 105 minutes, and an end before the start adds a negative value.
                    ' If neither case applies, nothing is added and the remark keeps its previous
                    ' value.
                    If warenKorbZeit.AnfangSpecified And warenKorbZeit.EndeSpecified Then
                        Select Case warenKorbZeit.ZeitTyp
                            Case WarenkorbXML.ArbeitszeitTyp.Arbeit
                                clsStunden.Bemerkung = "Arbeitszeit"
                                ArbeitszeitMonteure(AktMonteuerArbeit, 1) += UtilInt.NZ(DateDiff(DateInterval.Minute, warenKorbZeit.Anfang, warenKorbZeit.Ende))
                            Case WarenkorbXML.ArbeitszeitTyp.Anfahrt
                                AnfahrtMonteure(AktMonteuerAnfahrt, 1) += UtilInt.NZ(DateDiff(DateInterval.Minute, warenKorbZeit.Anfang, warenKorbZeit.Ende))
                                clsStunden.Bemerkung = "Anfahrtszeit"
                            Case WarenkorbXML.ArbeitszeitTyp.Pause
                                PauseMonteure(AktMonteuerPause, 1) += UtilInt.NZ(DateDiff(DateInterval.Minute, warenKorbZeit.Anfang, warenKorbZeit.Ende))
                                clsStunden.Bemerkung = "Pausenzeit"
                        End Select
                    End If
                End If

                If VorgabenVerwalten.globalVorgaben.Web_ABA_ZeitenProMonteur Then
                End If
            Catch ex As Exception
                MsgBox(ex.ToString)
            End Try
        End Sub

    End Class
#End Region

End Class
