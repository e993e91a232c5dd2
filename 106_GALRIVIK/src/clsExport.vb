' Turns lists of clsBaseArtikel into export output and order hand-offs. The outputs are an
' indented label/value text file, an XML file wrapped in an artikelist element, pipe-delimited
' clipboard rows for an external order program, cover JPEG files and a plain identifier list. The
' short entry points (ExportWarenkorb, ExportTXT(), ExportXML(), exportSingleArtikel,
' ExportListArtikel) read the export path and the TXT-or-XML choice from ObjectHandler.Grunddaten,
' then call the list-taking ExportTXT or ExportXML. Those build each article from
' getAutorenString, getPreisString, getSchlagwortString and getVerlagStringXML. BestellenF7 either
' hands off to the quantity-prompting ExportSortWWS, or checks quantities with MengeCheckenOK and
' passes the articles to BestellenGALRIVIK or ExportBiblosWINClipboard.
Option Explicit On
Imports System.IO

Public Class clsExport

    ''' <summary>
    ''' Helper instances used across the methods: objStrings converts text for the DOS option and
    ''' the Verlag line, objxml saves the temporary article state after a cart is cleared, and
    ''' objUtil shows messages, checks folders and reads or writes files. ExportCoverToFile and
    ''' BestellenF7 create their own local clsUtils instead of using this field.
    ''' </summary>
    Dim objStrings As New clsString
    Dim objxml As New clsXML
    Dim objUtil As New clsUtils

    ''' <summary>
    ''' Appends one text record per marked article to Speicherpfad and returns True once the loop
    ''' completes, even if single articles failed and were reported through FehlerSenden. A Nothing
    ''' or empty list returns True without touching the file. A missing path or folder returns False
    ''' after a message. A blocked ebook stops the whole run with False. ExportTXT(Object) uses the
    ''' return value to decide whether the cart is cleared, so an empty cart counts as exported.
    ''' </summary>
    Public Function ExportTXT(ByVal ColArtikel As List(Of clsBaseArtikel), ByVal Speicherpfad As String, Optional ByVal SortimentAnzeigeLibrasErzwingen As Boolean = False) As Boolean
        Dim neueDatei As System.IO.FileStream

        Try
            'Erst mal checken das wir was vernünftiges exportieren...
            If ColArtikel Is Nothing Then
                Return True
            End If

            If ColArtikel.Count = 0 Then
                Return True
            End If


            '26.11.2013 - checke ob der Pfad stimmt und die Libras-Spur dann nicht verbaut ist
            If (Speicherpfad Is Nothing) Then
                objUtil.showMessageOK("Es wurde kein Pfad zum Exportieren angegeben. Export wird abgebrochen", "FEHLER")
                Return False
            End If

            If Speicherpfad = "" Then
                objUtil.showMessageOK("Es wurde kein Pfad zum Exportieren angegeben. Export wird abgebrochen", "FEHLER")
                Return False
            End If

            ' checkAndCreateFolder receives only the directory part, so Speicherpfad must name a
            ' file: for C:\Export\liste.txt the folder C:\Export is checked or created. Any
            ' exception in these checks, for example from GetDirectoryName on a malformed path,
            ' lands in the Catch below and returns False.
            If Not objUtil.checkAndCreateFolder(IO.Path.GetDirectoryName(Speicherpfad)) Then
                objUtil.showMessageOK("Der Exportpfad konnte nicht gefunden bzw. erzeugt werden. Export wird abgebrochen", "FEHLER")
                Return False
            End If
        Catch ex As Exception
            objUtil.showMessageOK("Beim Exportieren ist ein Fehler aufgetreten", "Fehler")
            Return False
        End Try


        Dim dateiPfad As String = Speicherpfad

        ' An existing file is opened in Append mode, so records accumulate across runs; otherwise
        ' the file is created. Opening the stream and creating the writer happen outside the Try
        ' above, so an IO exception here propagates to the caller without a message.
        If File.Exists(Speicherpfad) Then
            neueDatei = New System.IO.FileStream(dateiPfad, FileMode.Append)
        Else
            neueDatei = New System.IO.FileStream(dateiPfad, FileMode.Create)
        End If
        Dim objStreamWriter As System.IO.StreamWriter
        ' Encoding.Default writes in the system's ANSI code page. When propExportTXTDOS is set,
        ' selected values are also passed through objStrings.WinToDos before writing, while labels
        ' and most other fields are written unconverted.
        objStreamWriter = New System.IO.StreamWriter(neueDatei, System.Text.Encoding.Default)

        ' Per-article strings, reset to empty at the end of each successfully written record.
        Dim strAutoren As String
        Dim strPreise As String
        Dim strSchlagworte As String

        For Each Artikel As clsBaseArtikel In ColArtikel
            ' Nothing entries and entries whose WarenkorbMarkiert is False are skipped silently,
            ' so only marked articles reach the file.
            If Not Artikel Is Nothing Then
                If Artikel.WarenkorbMarkiert = True Then
                    ' The ebook block needs three things together: DisableEbookExport set, a
                    ' non-empty EbookFormat or EbookKopierschutz, and SuchArt.DB_UMBREIT appearing
                    ' in DatenbankHerkunft. On a hit the writer is closed and False is returned at
                    ' once. Records written for earlier articles in this call stay in the file
                    ' because Close flushes them, and later articles are not written.
                    If (ObjectHandler.Grunddaten.UmbreitZugang.DisableEbookExport = True) AndAlso (((Not Artikel.EbookFormat = "") Or Not Artikel.EbookKopierschutz = "") And Artikel.DatenbankHerkunft.Contains(SuchArt.DB_UMBREIT)) Then
                        ' The message names the EAN, or the ISBN when the EAN is empty.
                        objUtil.showMessageOK("Das Exportieren von Ebooks von Umbreit wurde in den Einstellungen deaktiviert. Der Artikel mit der EAN " & IIf(Artikel.EAN = "", Artikel.ISBN, Artikel.EAN) & " wird nicht exportiert.", "Ebook Export unterbunden")
                        Try
                            objStreamWriter.Close()
                        Catch ex As Exception

                        End Try

                        Return False
                    End If

                    Try


                        ' ISBNVorbereiten replaces Nothing in ISBN, ISBNFormatiert, EAN and
                        ' EANFormatiert with empty strings on the article object itself. This lets
                        ' the Equals calls and comparisons in the identifier branches below run
                        ' without throwing on those four properties.
                        ISBNVorbereiten(Artikel)

                        ' Text mode of getAutorenString joins names with ' / ' and returns an
                        ' empty string when nothing usable remains, which suppresses the Autor(en)
                        ' line below.
                        strAutoren = getAutorenString(Artikel, False)
                        If ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True Then
                            strAutoren = objStrings.WinToDos(strAutoren)
                        End If
                        ' The text form of getPreisString ends every price with ' / ', so two
                        ' prices come out like 'EUR 12,50 [2] / EUR 13,00 [2] / ', with the
                        ' culture's decimal separator. The € to EUR replacement happens later,
                        ' when the Preis line is written.
                        strPreise = getPreisString(Artikel, False).ToString
                        strSchlagworte = getSchlagwortString(Artikel, False).ToString

                        If ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True Then
                            strSchlagworte = objStrings.WinToDos(strSchlagworte)
                        End If

                        ' Most labels are padded with leading spaces to the width of '
                        ' Aufl./Ersch.jahr:', so values line up after the colon. New labels need
                        ' the same padding to keep that alignment.
                        If strAutoren.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("        Autor(en): " & strAutoren)
                        End If
                        ' Untertitel is written before Titel. Both go through WinToDos only when
                        ' propExportTXTDOS is set.
                        If Artikel.Untertitel.Equals(String.Empty) = False Then
                            If ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True Then
                                objStreamWriter.WriteLine("       Untertitel: " & objStrings.WinToDos(Artikel.Untertitel))
                            Else
                                objStreamWriter.WriteLine("       Untertitel: " & Artikel.Untertitel)
                            End If
                        End If
                        If Artikel.Titel.Equals(String.Empty) = False Then
                            If ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True Then
                                objStreamWriter.WriteLine("            Titel: " & objStrings.WinToDos(Artikel.Titel))
                            Else
                                objStreamWriter.WriteLine("            Titel: " & Artikel.Titel)
                            End If
                        End If

                        ' Three mutually exclusive layouts write the identifier lines, all
                        ' labelled ISBN. The first applies when NameComLagerServer contains the
                        ' server name tested here, and it strips hyphens from every value. The
                        ' second applies when a LiBras connection string is configured; it writes
                        ' ISBN and EAN as stored and leaves out EANCollection. The third writes
                        ' EANCollection plus ISBN and EAN unchanged. The server-name test wins
                        ' when both the first and second conditions hold.
                        If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer.Contains("lagerserver.example") Then

                            ' Additional edition numbers from EANCollection are written only when
                            ' KeinAuflagenExport is False. Any exception while reading the
                            ' collection is swallowed, and lines written before it remain.
                            If ObjectHandler.Grunddaten.Allgemein.KeinAuflagenExport = False Then
                                If Not Artikel.EANCollection Is Nothing Then
                                    Try
                                        If Artikel.EANCollection.Count > 0 Then
                                            For i As Integer = 0 To Artikel.EANCollection.Count - 1
                                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EANCollection(i).strW.Replace("-", ""))
                                            Next
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If

                            ' For each pair the formatted value is preferred, and the raw value is
                            ' used only when the formatted one is empty or exactly '0'; '0' counts
                            ' as absent in both. Example: ISBNFormatiert '12-34' gives the single
                            ' line 'ISBN: 1234'. Both sides of the non-short-circuiting And are
                            ' evaluated, which is possible because ISBNVorbereiten has already
                            ' replaced Nothing.
                            If (Not Artikel.ISBNFormatiert.Equals(String.Empty) And Not Artikel.ISBNFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBNFormatiert.Replace("-", ""))
                            ElseIf (Not Artikel.ISBN.Equals(String.Empty) And Not Artikel.ISBN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBN.Replace("-", ""))
                            End If

                            ' The EAN pair follows the same preference. An article with both an
                            ' ISBN and an EAN therefore produces two ISBN lines, and values
                            ' repeated in EANCollection are not filtered out.
                            If (Not Artikel.EANFormatiert.Equals(String.Empty) And Not Artikel.EANFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EANFormatiert.Replace("-", ""))
                            ElseIf (Not Artikel.EAN.Equals(String.Empty) And Not Artikel.EAN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EAN.Replace("-", ""))
                            End If
                        ElseIf ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString <> "" Then

                            ' In this branch values keep their hyphens, unlike in the server-name
                            ' branch above.
                            If (Not Artikel.ISBNFormatiert.Equals(String.Empty) And Not Artikel.ISBNFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBNFormatiert)
                            ElseIf (Not Artikel.ISBN.Equals(String.Empty) And Not Artikel.ISBN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBN)
                            End If

                            If (Not Artikel.EANFormatiert.Equals(String.Empty) And Not Artikel.EANFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EANFormatiert)
                            ElseIf (Not Artikel.EAN.Equals(String.Empty) And Not Artikel.EAN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EAN)
                            End If
                        Else



                            'zusätzliche ISBN von einem vorhanden Artikel exportieren - z.B. Bestpreis etc.
                            If ObjectHandler.Grunddaten.Allgemein.KeinAuflagenExport = False Then
                                ' Same edition-number output as in the first branch but without
                                ' hyphen removal; exceptions are swallowed in the same way.
                                If Not Artikel.EANCollection Is Nothing Then
                                    Try
                                        If Artikel.EANCollection.Count > 0 Then
                                            For i As Integer = 0 To Artikel.EANCollection.Count - 1
                                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EANCollection(i).strW)
                                            Next
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If


                            If (Not Artikel.ISBNFormatiert.Equals(String.Empty) And Not Artikel.ISBNFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBNFormatiert)
                            ElseIf (Not Artikel.ISBN.Equals(String.Empty) And Not Artikel.ISBN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.ISBN)
                            End If

                            If (Not Artikel.EANFormatiert.Equals(String.Empty) And Not Artikel.EANFormatiert = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EANFormatiert)
                            ElseIf (Not Artikel.EAN.Equals(String.Empty) And Not Artikel.EAN = "0") Then
                                objStreamWriter.WriteLine("             ISBN: " & Artikel.EAN)
                            End If
                        End If


                        ' Edition and publication date share one line. When both are present they
                        ' are joined with a space; otherwise whichever one is non-empty is
                        ' written; when both are empty nothing is written.
                        If Artikel.Auflage.Equals(String.Empty) = False And Artikel.Erscheinungsdatum.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine(" Aufl./Ersch.jahr: " & Artikel.Auflage & " " & Artikel.Erscheinungsdatum)
                        ElseIf Artikel.Auflage.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine(" Aufl./Ersch.jahr: " & Artikel.Auflage)
                        ElseIf Artikel.Erscheinungsdatum.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine(" Aufl./Ersch.jahr: " & Artikel.Erscheinungsdatum)
                        End If



                        If Artikel.Einband.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("          Einband: " & Artikel.Einband)
                        End If

                        If strPreise.Equals(String.Empty) = False Then
                            ' Every € in the joined price string becomes EUR on output, so the
                            ' line reads like 'Preis: EUR 12,50 [2] / '.
                            objStreamWriter.WriteLine("            Preis: " & Replace(strPreise, "€", "EUR"))
                        End If

                        '08.05.2014 - feature #23
                        'alle Bundlevariationen separat als "Detailpreis" anzeigen
                        If Not ObjectHandler.Grunddaten.Allgemein.DoNotExportBundleInfo Then
                            ' Each bundle component produces one Preisdetail line, taken from its
                            ' first price only. The block is skipped when DoNotExportBundleInfo is
                            ' set, when the article is not a bundle, or when
                            ' ContainedBundleArtikel is Nothing or empty.
                            If Artikel.isBundleArtikel = True AndAlso Not Artikel.ContainedBundleArtikel Is Nothing AndAlso Artikel.ContainedBundleArtikel.Count > 0 Then
                                For i As Integer = 0 To Artikel.ContainedBundleArtikel.Count - 1
                                    If Not Artikel.ContainedBundleArtikel(i) Is Nothing Then
                                        Dim tmpBundle = Artikel.ContainedBundleArtikel(i)
                                        Try


                                            Dim taxCategory As String = ""
                                            Dim productCategory As String = ""

                                            ' The bracketed tax code follows the same mapping as
                                            ' the text form of getPreisString (Halb [1], Voll [2],
                                            ' Ohne [0]). Here any other MWSTArt falls back to [1],
                                            ' whereas getPreisString omits the code.
                                            Select Case tmpBundle.Preise(0).MWSTArt
                                                Case TypMWSTArt.Halb
                                                    taxCategory = "[1]"
                                                Case TypMWSTArt.Voll
                                                    taxCategory = "[2]"
                                                Case TypMWSTArt.Ohne
                                                    taxCategory = "[0]"
                                                Case Else
                                                    taxCategory = "[1]"
                                            End Select

                                            ' Only Dienstleitung maps to DIG; Warenlieferung and
                                            ' every other value map to PHY.
                                            Select Case tmpBundle.Leistungsart
                                                Case BundleLeistungsArt.Dienstleitung
                                                    productCategory = "DIG"
                                                Case BundleLeistungsArt.Warenlieferung
                                                    productCategory = "PHY"
                                                Case Else
                                                    productCategory = "PHY"
                                            End Select


                                            ' Example: a component whose first price has VKBrutto
                                            ' 4.99 and MWSTArt Voll, with Leistungsart
                                            ' Dienstleitung, writes 'Preisdetail: EUR 4,99 [2]
                                            ' DIG' (decimal separator per culture). If Preise is
                                            ' Nothing or empty, the exception is caught just below
                                            ' and that component gets no line.
                                            objStreamWriter.WriteLine("      Preisdetail: EUR " & Format(tmpBundle.Preise(0).VKBrutto, "0.00") & " " & taxCategory & " " & productCategory)
                                        Catch ex As Exception

                                        End Try

                                        tmpBundle = Nothing
                                    End If
                                Next
                            End If
                        End If


                        If Artikel.Reihe.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("            Reihe: " & Artikel.Reihe)
                        End If
                        ' The publisher name is written in one of three forms: through WinToDos
                        ' when propExportTXTDOS is set, unchanged for the BestellenBei values
                        ' listed in the Select, and through UmlauteWiederherstellenXML for every
                        ' other supplier.
                        If Artikel.Verlag.Equals(String.Empty) = False Then
                            If ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True Then
                                objStreamWriter.WriteLine("      Verlagsbez.: " & objStrings.WinToDos(Artikel.Verlag))
                            Else
                                Select Case Artikel.BestellenBei
                                    Case BestellenBeiBarsortiment.Könemann,
                                         BestellenBeiBarsortiment.Bratavan,
                                         BestellenBeiBarsortiment.Umbreit,
                                         BestellenBeiBarsortiment.KNV,
                                         BestellenBeiBarsortiment.Könemann_Verlag,
                                         BestellenBeiBarsortiment.Bratavan_Verlag
                                        objStreamWriter.WriteLine("      Verlagsbez.: " & Artikel.Verlag, False)
                                    Case Else
                                        objStreamWriter.WriteLine("      Verlagsbez.: " & objStrings.UmlauteWiederherstellenXML(Artikel.Verlag, False))
                                End Select
                            End If
                        End If
                        If strSchlagworte.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("       Schlagwort: " & strSchlagworte)
                        End If
                        ' WG-Index is written on its own line and is also glued in front of the
                        ' Warengruppe value on the next line, without a separator. Example: index
                        ' '1' and group 'Roman' give 'WG-Index: 1' and then 'Warengruppe: 1Roman'.
                        If Artikel.WarengruppeIndex.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("         WG-Index: " & Artikel.WarengruppeIndex)
                        End If
                        If Artikel.Warengruppe.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("      Warengruppe: " & Artikel.WarengruppeIndex & Artikel.Warengruppe)
                        End If
                        ' Each supplier number is written only when non-empty. None of them go
                        ' through WinToDos.
                        If Artikel.KNVNummer.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("           KNV-Nr: " & Artikel.KNVNummer)
                        End If
                        If Artikel.BratavanNummer.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("         Bratavan-Nr: " & Artikel.BratavanNummer)
                        End If
                        If Artikel.UmbreitNummer.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("       Umbreit-Nr: " & Artikel.UmbreitNummer)
                        End If
                        If Artikel.KOENummer.Equals(String.Empty) = False Then
                            objStreamWriter.WriteLine("           KOE-Nr: " & Artikel.KOENummer)
                        End If
                        ' Page count and dimensions share one line, joined by ' - '. In this
                        ' format dimensions alone, without a page count, are not written.
                        If Artikel.Seiten.Equals(String.Empty) = False Then
                            If Artikel.Abmessungen.Equals(String.Empty) = False Then
                                objStreamWriter.WriteLine("       Seitenzahl: " & Artikel.Seiten & " - " & Artikel.Abmessungen)
                            Else
                                objStreamWriter.WriteLine("       Seitenzahl: " & Artikel.Seiten)
                            End If
                        End If




                        '16.05.2012
                        If Not Artikel.LibrasLieferantNr.Equals(String.Empty) Then
                            'eigentlich nur wenn Libras aktiv
                            'Prüfen ob wir die Libras Lieferantenummer überschreiben so oder sie ausgeben

                            If ObjectHandler.Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen Then
                                ' When ImmerBeiStandardLieferantBestellen is set, the configured
                                ' standard supplier number replaces the article's own number. This
                                ' happens only for articles that have a non-empty
                                ' LibrasLieferantNr to begin with.
                                objStreamWriter.WriteLine("LibrasLieferantNr: " & ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_StandardLieferant)
                            Else
                                objStreamWriter.WriteLine("LibrasLieferantNr: " & Artikel.LibrasLieferantNr)
                            End If

                        End If


                        ' The quantity line appears when more than one copy is ordered. With
                        ' propUseLibrasLagerserver set, it appears for any quantity; with that
                        ' option off, a quantity of 1 or less leaves the line out.
                        If Artikel.MengeBestellen > 1 Then
                            objStreamWriter.WriteLine("   MengeBestellen: " & Artikel.MengeBestellen.ToString)
                        Else
                            If ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver = True Then
                                objStreamWriter.WriteLine("   MengeBestellen: " & Artikel.MengeBestellen.ToString)
                            End If
                        End If

                        '27.11.2013 - es sollen nur Ziffern in der Gewichtsangabe stehen
                        If (Not Artikel.Gewicht Is Nothing AndAlso Artikel.Gewicht <> "") Then
                            ' The regular expression removes every character that is not a digit
                            ' or a dot. For example, '350 g' becomes '350' and '1.2 kg' becomes
                            ' '1.2'.
                            objStreamWriter.WriteLine("          Gewicht: " & Text.RegularExpressions.Regex.Replace(Artikel.Gewicht.ToString, "[^.0-9]", ""))
                        End If

                        '26.11.2013 - ermöglicht nun gezwungen das Exportieren als Sortimentsartikel in Libras anzuzeigen (Verwendung über Popup Kontext-Menü eingebaut)
                        If SortimentAnzeigeLibrasErzwingen Then
                            ' The SORTIMENT marker is decided by the caller for the whole run, not
                            ' per article. Every record written in this call gets it when
                            ' SortimentAnzeigeLibrasErzwingen is True.
                            objStreamWriter.WriteLine("       ExportMode: SORTIMENT")
                        End If

                        '19.07.2013
                        If ObjectHandler.Grunddaten.Allgemein.VerlagsadresseExportieren Then
                            'ID,Firma,Abteilung,Name1,Name2,Anrede,HausNummer,Kurzbez,Verlagskurzbezeichnung,Strasse,Postfach,Postfach_PLZ,PLZ,Ort,Info,Telefon,Fax,Email,URL,Auslieferung,Verkehrsnummer,ISBNPrefix,GLN,BAG
                            If Not Artikel.AdresseVerlag Is Nothing Then
                                ' The publisher address block is written only when
                                ' VerlagsadresseExportieren is set and AdresseVerlag is not
                                ' Nothing. Unlike getVerlagStringXML, it does not check
                                ' DatenVorhanden. Each non-empty field goes on its own line.
                                With Artikel.AdresseVerlag

                                    If Not .AnsetzungFirma = "" Then
                                        ' IIf evaluates both branches before choosing, so WinToDos
                                        ' runs on each value even when the DOS option is off; only
                                        ' the selected result is written.
                                        objStreamWriter.WriteLine("           Verlag: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.AnsetzungFirma), .AnsetzungFirma))
                                    End If

                                    If Not .VerlagsKurzbezeichnung = "" Then
                                        objStreamWriter.WriteLine("  Verlagskurzbez.: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.VerlagsKurzbezeichnung), .VerlagsKurzbezeichnung))
                                    End If

                                    If Not .Strasse = "" Then
                                        objStreamWriter.WriteLine("          Strasse: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.Strasse), .Strasse))
                                    End If

                                    If Not .Ort = "" Then
                                        objStreamWriter.WriteLine("              Ort: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.Ort), .Ort))
                                    End If

                                    If Not .Postfach = "" Then
                                        objStreamWriter.WriteLine("         Postfach: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.Postfach), .Postfach))
                                    End If

                                    If Not .PLZ = "" Then
                                        objStreamWriter.WriteLine("     PLZ-Postfach: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.PLZ), .PLZ))
                                    End If

                                    If Not .Telefon = "" Then
                                        objStreamWriter.WriteLine("          Telefon: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.Telefon), .Telefon))
                                    End If

                                    If Not .Fax = "" Then
                                        objStreamWriter.WriteLine("          Telefax: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.Fax), .Fax))
                                    End If

                                    If Not .ISBNPrefix = "" Then
                                        objStreamWriter.WriteLine("   ISBN-Verlagsnr: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.ISBNPrefix), .ISBNPrefix))
                                    End If

                                    If Not .BAG = "" Then
                                        objStreamWriter.WriteLine("              BAG: " & IIf(ObjectHandler.Grunddaten.Allgemein.propExportTXTDOS = True, objStrings.WinToDos(.BAG), .BAG))
                                    End If

                                    If Not .Verkehrsnummer = "" Then
                                        ' Verkehrsnummer is always written unconverted, whatever
                                        ' the DOS option says.
                                        objStreamWriter.WriteLine("       VerlagsVKN: " & .Verkehrsnummer)
                                    End If
                                End With
                            End If


                        End If
                        ' Three empty lines close each record and separate it from the next.
                        objStreamWriter.WriteLine("")
                        objStreamWriter.WriteLine("")
                        objStreamWriter.WriteLine("")

                        strAutoren = ""
                        strPreise = ""
                        strSchlagworte = ""
                    Catch ex As Exception
                        ' A failure for one article opens the FehlerSenden dialog, and the loop
                        ' then continues with the next article. Lines already written for the
                        ' failed article remain in the file, and the method still returns True.
                        ' The dialog names the ISBN, or the EAN when the ISBN is empty.
                        Dim frm As New FehlerSenden(ObjectHandler.MainForm, "Export von """ & IIf(Not Artikel.ISBN = "", Artikel.ISBN, Artikel.EAN) & """ (DB: " & Artikel.DatenbankHerkunft & ") fehlgeschlagen", "Export Textformat", "ISBN/EAN " & IIf(Not Artikel.ISBN = "", Artikel.ISBN, Artikel.EAN) & " konnte nicht exportiert werden. Contoso muss überprüfen warum der Artikel nicht exportiert werden konnte und benötigt dazu die ISBN/EAN.")
                        frm.ShowDialog()
                    End Try
                End If
            End If
        Next

        ' Close flushes the buffered text and releases the file. It runs here only when the loop
        ' finishes without an early return.
        objStreamWriter.Close()

        Return True

    End Function

    ''' <summary>
    ''' Sets ISBN, ISBNFormatiert, EAN and EANFormatiert from Nothing to an empty string on the
    ''' passed article, so later string comparisons can call methods on them. Other properties such
    ''' as Titel or Verlag are not touched, so ExportTXT still depends on those being non-Nothing.
    ''' </summary>
    Private Sub ISBNVorbereiten(ByRef aartikel As clsBaseArtikel)
        If aartikel.ISBN Is Nothing Then
            aartikel.ISBN = ""
        End If
        If aartikel.ISBNFormatiert Is Nothing Then
            aartikel.ISBNFormatiert = ""
        End If
        If aartikel.EAN Is Nothing Then
            aartikel.EAN = ""
        End If
        If aartikel.EANFormatiert Is Nothing Then
            aartikel.EANFormatiert = ""
        End If
    End Sub

    ''' <summary>
    ''' Rewrites Speicherpfad as one artikelist document: any articles already in the file, followed
    ''' by one artikel element per marked article. Returns True once written. An empty list returns
    ''' False without touching the file, unlike ExportTXT, so ExportXML(Boolean) then leaves the
    ''' cart alone. The existing content is read fully into memory before FileMode.Create truncates
    ''' the file, so old articles survive only in that copy until the final Write.
    ''' </summary>
    Function ExportXML(ByVal ColArtikel As List(Of clsBaseArtikel), ByVal Speicherpfad As String, Optional ByVal SortimentAnzeigeLibrasErzwingen As Boolean = False) As Boolean
        'das passt so ist aber nicht variabel wenn mehrere nacheinander exportiert werden
        Dim dateiPfad As String = Speicherpfad
        Dim strAutoren As String
        Dim strXML As String = ""
        Dim strXMLFile As String = ""
        Dim strPreise As String
        Dim strSchlagworte As String

        If ColArtikel.Count > 0 Then
            'nur exportieren wenn was vorliegt

            'ebook check wurde aus der Haupt-Export Sub hierher verschoben



            If File.Exists(dateiPfad) Then
                'datei existiert, bitte nur schließenden </artikelist>-Tag entfernen - dann kann der weitere Export erfolgen
                strXMLFile = objUtil.FileToString(dateiPfad)
                ' Removing the closing tag lets new artikel elements be appended after the old
                ' ones; the tag is added back once after the loop. Example:
                ' '<artikelist><artikel>…</artikel></artikelist>' becomes
                ' '<artikelist><artikel>…</artikel>' here.
                strXMLFile = strXMLFile.Replace("</artikelist>", "")
            End If
            ' FileMode.Create truncates an existing file. From here until the Write after the
            ' loop, the file on disk is empty and its previous articles exist only in strXMLFile.
            Dim neueDatei As New System.IO.FileStream(dateiPfad, FileMode.Create)
            Dim streamWriter As New System.IO.StreamWriter(neueDatei, System.Text.Encoding.Default)

            'ID,Firma,Abteilung,Name1,Name2,Anrede,HausNummer,Kurzbez,Verlagskurzbezeichnung,Strasse,Postfach,Postfach_PLZ,PLZ,Ort,Info,Telefon,Fax,Email,URL,Auslieferung,Verkehrsnummer,ISBNPrefix,GLN,BAG

            For Each Artikel As clsBaseArtikel In ColArtikel
                If Not Artikel Is Nothing Then
                    If Artikel.WarenkorbMarkiert Then

                        If (ObjectHandler.Grunddaten.UmbreitZugang.DisableEbookExport = True) AndAlso (((Not Artikel.EbookFormat = "") Or Not Artikel.EbookKopierschutz = "") And Artikel.DatenbankHerkunft.Contains(SuchArt.DB_UMBREIT)) Then
                            objUtil.showMessageOK("Das Exportieren von Ebooks von Umbreit wurde in den Einstellungen deaktiviert. Der Artikel mit der EAN " & IIf(Artikel.EAN = "", Artikel.ISBN, Artikel.EAN) & " wird nicht exportiert.", "Ebook Export unterbunden")
                            Try
                                streamWriter.Close()
                            Catch ex As Exception

                            End Try
                            Return False
                        End If

                        ' The file was created just above, so File.Exists is True here. The
                        ' opening artikelist tag is therefore prepended on the first marked
                        ' article whenever strXMLFile does not contain it yet, including when the
                        ' file was new.
                        If File.Exists(dateiPfad) = True Then
                            If (Not strXMLFile.Contains("<artikelist>")) Then
                                strXMLFile = "<artikelist>" & strXMLFile
                            End If
                        End If
                        Try

                            ' In XML mode the helpers return ready-made element sequences (autor,
                            ' preis, schlagwort), which are wrapped below in autoren, preise and
                            ' schlagworte.
                            strAutoren = getAutorenString(Artikel, True)
                            strPreise = getPreisString(Artikel, True)
                            strSchlagworte = getSchlagwortString(Artikel, True).ToString

                            ' Each artikel element is built in strXML and appended to strXMLFile
                            ' only once complete. An exception midway therefore drops the partial
                            ' element instead of writing it.
                            strXML = strXML & "<artikel>"
                            If strAutoren.Equals(String.Empty) = False Then
                                strXML = strXML & "<autoren>" & strAutoren & "</autoren>"
                            End If
                            If Artikel.Titel.Equals(String.Empty) = False Then
                                strXML = strXML & "<titel>" & Artikel.Titel & "</titel>"
                            End If
                            If Artikel.Untertitel.Equals(String.Empty) = False Then
                                strXML = strXML & "<untertitel>" & Artikel.Untertitel & "</untertitel>"
                            End If

                            'bitte nicht immer alle Nummern einfügen sondern nur in dem Fall wenn es wirklich vorhanden ist
                            If Not Artikel.EAN Is Nothing Then
                                If Artikel.EAN.Equals(String.Empty) = False Then
                                    strXML = strXML & "<ean>" & Artikel.EAN & "</ean>"
                                End If
                            End If
                            If Not Artikel.ISBN Is Nothing Then
                                If Artikel.ISBN.Equals(String.Empty) = False Then
                                    strXML = strXML & "<isbn>" & Artikel.ISBN & "</isbn>"
                                End If
                            End If
                            ' Each element below appears only when its property is non-empty, in
                            ' the fixed order of this code. Element names do not always match the
                            ' property names: BratavanNummer becomes librinr, Klappentext becomes
                            ' kurzbeschreibung and Zusatztext becomes zugangstext.
                            If Artikel.Auflage.Equals(String.Empty) = False Then
                                strXML = strXML & "<auflage>" & Artikel.Auflage & "</auflage>"
                            End If
                            If Artikel.Einband.Equals(String.Empty) = False Then
                                strXML = strXML & "<einband>" & Artikel.Einband & "</einband>"
                            End If
                            If strPreise.Equals(String.Empty) = False Then
                                strXML = strXML & "<preise>" & strPreise & "</preise>"
                            End If
                            If Artikel.Reihe.Equals(String.Empty) = False Then
                                strXML = strXML & "<reihe>" & Artikel.Reihe & "</reihe>"
                            End If
                            If Artikel.Verlag.Equals(String.Empty) = False Then
                                strXML = strXML & "<verlagsbezeichnung>" & Artikel.Verlag & "</verlagsbezeichnung>"
                            End If
                            If strSchlagworte.Equals(String.Empty) = False Then
                                strXML = strXML & "<schlagworte>" & strSchlagworte & "</schlagworte>"
                            End If
                            If Artikel.WarengruppeIndex.Equals(String.Empty) = False Then
                                strXML = strXML & "<wgindex>" & Artikel.WarengruppeIndex & "</wgindex>"
                            End If
                            If Artikel.Warengruppe.Equals(String.Empty) = False Then
                                strXML = strXML & "<wg>" & Artikel.Warengruppe & "</wg>"
                            End If
                            If Artikel.Band.Equals(String.Empty) = False Then
                                strXML = strXML & "<band>" & Artikel.Band & "</band>"
                            End If
                            If Artikel.KNVNummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<knvnr>" & Artikel.KNVNummer & "</knvnr>"
                            End If
                            If Artikel.KOENummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<koenr>" & Artikel.KOENummer & "</koenr>"
                            End If
                            If Artikel.BratavanNummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<librinr>" & Artikel.BratavanNummer & "</librinr>"
                            End If
                            If Artikel.UmbreitNummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<umbreitnr>" & Artikel.UmbreitNummer & "</umbreitnr>"
                            End If
                            If Artikel.SBZNumer.Equals(String.Empty) = False Then
                                strXML = strXML & "<sbznr>" & Artikel.SBZNumer & "</sbznr>"
                            End If
                            If Artikel.Schulbuchnummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<schulbuchnr>" & Artikel.Schulbuchnummer & "</schulbuchnr>"
                            End If
                            If Artikel.Abmessungen.Equals(String.Empty) = False Then
                                strXML = strXML & "<abmessung>" & Artikel.Abmessungen & "</abmessung>"
                            End If
                            If Artikel.Aenderungsdatum.Equals(String.Empty) = False Then
                                strXML = strXML & "<aenderungsdatum>" & Artikel.Aenderungsdatum & "</aenderungsdatum>"
                            End If
                            If Artikel.Erfassungsdatum.Equals(String.Empty) = False Then
                                strXML = strXML & "<erfasungsdatum>" & Artikel.Erfassungsdatum & "</erfasungsdatum>"
                            End If
                            If Artikel.Erscheinungsdatum.Equals(String.Empty) = False Then
                                strXML = strXML & "<erscheinungsdatum>" & Artikel.Erscheinungsdatum & "</erscheinungsdatum>"
                            End If
                            If Artikel.ErscheinungsJahr.Equals(String.Empty) = False Then
                                strXML = strXML & "<erscheinungsjahr>" & Artikel.ErscheinungsJahr & "</erscheinungsjahr>"
                            End If
                            If Artikel.Beilage.Equals(String.Empty) = False Then
                                strXML = strXML & "<beilage>" & Artikel.Beilage & "</beilage>"
                            End If
                            If Artikel.EDISNummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<edis-nr>" & Artikel.EDISNummer & "</edis-nr>"
                            End If
                            If Artikel.FSK.Equals(String.Empty) = False Then
                                strXML = strXML & "<altersempfehlung>" & Artikel.FSK & "</altersempfehlung>"
                            End If
                            If Artikel.Gewicht.Equals(String.Empty) = False Then
                                strXML = strXML & "<gewicht>" & Artikel.Gewicht & "</gewicht>"
                            End If
                            If Artikel.Herausgeber.Equals(String.Empty) = False Then
                                strXML = strXML & "<herausgeber>" & Artikel.Herausgeber & "</herausgeber>"
                            End If
                            If Artikel.Klappentext.Equals(String.Empty) = False Then
                                strXML = strXML & "<kurzbeschreibung>" & Artikel.Klappentext & "</kurzbeschreibung>"
                            End If
                            If Artikel.Kurztitel.Equals(String.Empty) = False Then
                                strXML = strXML & "<kurztitel>" & Artikel.Kurztitel & "</kurztitel>"
                            End If
                            If Artikel.Lieferbar.Equals(String.Empty) = False Then
                                strXML = strXML & "<lieferbar>" & Artikel.Lieferbar & "</lieferbar>"
                            End If
                            If Artikel.Lieferbarkeitsdatum.Equals(String.Empty) = False Then
                                strXML = strXML & "<lieferbarabDatum>" & Artikel.Lieferbarkeitsdatum & "</lieferbarabdatum>"
                            End If
                            If Artikel.MengeLieferbar.Equals(String.Empty) = False Then
                                strXML = strXML & "<mengelieferbar>" & Artikel.MengeLieferbar & "</mengelieferbar>"
                            End If
                            If Artikel.Meldenummer.Equals(String.Empty) = False Then
                                strXML = strXML & "<meldeschluessel>" & Artikel.Meldenummer & "</meldeschluessel>"
                            End If
                            If Artikel.Packungsgroese.Equals(String.Empty) = False Then
                                strXML = strXML & "<packungsgroesse>" & Artikel.Packungsgroese & "</packungsgroesse>"
                            End If
                            If Artikel.Remissionsrecht.Equals(String.Empty) = False Then
                                strXML = strXML & "<remissionsrecht>" & Artikel.Remissionsrecht & "</remissionsrecht>"
                            End If
                            If Artikel.Sprache.Equals(String.Empty) = False Then
                                strXML = strXML & "<sprache>" & Artikel.Sprache & "</sprache>"
                            End If
                            ' Only the first entry of Sprachschluessel is exported. That entry is
                            ' checked for Nothing, but the collection itself must exist and have
                            ' an element at index 0.
                            If Not Artikel.Sprachschluessel(0) Is Nothing Then
                                If Artikel.Sprachschluessel(0).Equals(String.Empty) = False Then
                                    strXML = strXML & "<sprachschluessel>" & Artikel.Sprachschluessel(0) & "</sprachschluessel>"
                                End If
                            End If
                            If Artikel.Zugansdatum.Equals(String.Empty) = False Then
                                strXML = strXML & "<zugangsdatum>" & Artikel.Zugansdatum & "</zugangsdatum>"
                            End If
                            If Artikel.Zusatztext.Equals(String.Empty) = False Then
                                strXML = strXML & "<zugangstext>" & Artikel.Zusatztext & "</zugangstext>"
                            End If

                            ' mengebestellen is written only for positive quantities.
                            ' mengezugewiesen, wurdebestellt and vormerken are written for every
                            ' article, the two flags as 1 or 0.
                            If Artikel.MengeBestellen > 0 Then
                                strXML = strXML & "<mengebestellen>" & Artikel.MengeBestellen & "</mengebestellen>"
                            End If

                            'zusätzliche ISBN von einem vorhanden Artikel exportieren - z.B. Bestpreis etc.
                            If ObjectHandler.Grunddaten.Allgemein.KeinAuflagenExport = False Then
                                ' Edition numbers from EANCollection are grouped inside one
                                ' weitereisbn element with one auflagenisbn child each, written as
                                ' stored, without hyphen removal.
                                If Not Artikel.EANCollection Is Nothing Then
                                    Try
                                        If Artikel.EANCollection.Count > 0 Then
                                            strXML = strXML & "<weitereisbn>"
                                            For i As Integer = 0 To Artikel.EANCollection.Count - 1
                                                strXML = strXML & "<auflagenisbn>" & Artikel.EANCollection(i).strW & "</auflagenisbn>"
                                            Next
                                            strXML = strXML & "</weitereisbn>"
                                        End If
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If

                            If Not Artikel.DatenbankHerkunft = "" Then
                                strXML = strXML & "<Herkunft>" & Artikel.DatenbankHerkunft & "</Herkunft>"
                            End If

                            strXML = strXML & "<mengezugewiesen>" & Artikel.MengeZugeweiesen & "</mengezugewiesen>"

                            If Artikel.WurdeBestellt = True Then
                                strXML = strXML & "<wurdebestellt>1</wurdebestellt>"
                            Else
                                strXML = strXML & "<wurdebestellt>0</wurdebestellt>"
                            End If
                            If Artikel.Vormerken = True Then
                                strXML = strXML & "<vormerken>1</vormerken>"
                            Else
                                strXML = strXML & "<vormerken>0</vormerken>"
                            End If


                            '22.04.2014 - bundles hinzufügen
                            If Not ObjectHandler.Grunddaten.Allgemein.DoNotExportBundleInfo AndAlso Artikel.isBundleArtikel AndAlso Not Artikel.ContainedBundleArtikel Is Nothing Then
                                strXML = strXML & "<bundleitems>"

                                For i As Integer = 0 To Artikel.ContainedBundleArtikel.Count - 1
                                    If Not Artikel.ContainedBundleArtikel(i) Is Nothing Then
                                        Dim tmpBundle = Artikel.ContainedBundleArtikel(i)
                                        strXML = strXML & "<item>"

                                        If Not tmpBundle.ID = "" Then
                                            strXML = strXML & "<bundleid>" & tmpBundle.ID & "</bundleid>"
                                        End If

                                        If Not tmpBundle.Artikelnummer = "" Then
                                            strXML = strXML & "<bundleartikelnumber>" & tmpBundle.Artikelnummer & "</bundleartikelnumber>"
                                        End If

                                        If Not tmpBundle.Anzahl = "" Then
                                            strXML = strXML & "<bundleamount>" & tmpBundle.Anzahl & "</bundleamount>"
                                        End If

                                        ' The emptiness test is on LeistungsartText, but the value
                                        ' written is Leistungsart, so the element holds
                                        ' Leistungsart converted to a string.
                                        If Not tmpBundle.LeistungsartText = "" Then
                                            strXML = strXML & "<bundlecategory>" & tmpBundle.Leistungsart & "</bundlecategory>"
                                        End If

                                        ' A component without a Titel gets the fixed title 'Anteil
                                        ' Print'. Both remaining branches write the same text, so
                                        ' the index i does not affect it.
                                        If Not tmpBundle.Titel = "" Then
                                            strXML = strXML & "<bundletitle>" & tmpBundle.Titel & "</bundletitle>"
                                        ElseIf i > 0 Then
                                            strXML = strXML & "<bundletitle>Anteil Print</bundletitle>"
                                        Else
                                            strXML = strXML & "<bundletitle>Anteil Print</bundletitle>"
                                        End If

                                        If tmpBundle.HasEAN Then
                                            strXML = strXML & "<bundlehasean>true</bundlehasean>"
                                        Else
                                            strXML = strXML & "<bundlehasean>false</bundlehasean>"
                                        End If


                                        If Not tmpBundle.Zolltarifnummer = "" Then
                                            strXML = strXML & "<bundledutynumber>" & tmpBundle.Zolltarifnummer & "</bundledutynumber>"
                                        End If


                                        ' Price details come from the first price only. Both
                                        ' bundlewkz and bundlevk depend on WKZ being non-empty.
                                        ' bundlemwst is written only for the three known MWSTArt
                                        ' values.
                                        If Not tmpBundle.Preise Is Nothing AndAlso Not tmpBundle.Preise(0) Is Nothing Then
                                            If Not tmpBundle.Preise(0).WKZ.Equals(String.Empty) Then
                                                strXML = strXML & "<bundlewkz>" & Replace(tmpBundle.Preise(0).WKZ, "€", "EUR") & "</bundlewkz>"
                                            End If

                                            If Not tmpBundle.Preise(0).WKZ.Equals(String.Empty) Then
                                                strXML = strXML & "<bundlevk>" & Replace(tmpBundle.Preise(0).VKBrutto.ToString, "€", "EUR") & "</bundlevk>"
                                            End If

                                            Select Case tmpBundle.Preise(0).MWSTArt
                                                Case TypMWSTArt.Halb
                                                    strXML = strXML & "<bundlemwst>halb</bundlemwst>"
                                                Case TypMWSTArt.Voll
                                                    strXML = strXML & "<bundlemwst>voll</bundlemwst>"
                                                Case TypMWSTArt.Ohne
                                                    strXML = strXML & "<bundlemwst>ohne</bundlemwst>"
                                            End Select

                                        End If


                                        strXML = strXML & "</item>"


                                        tmpBundle = Nothing
                                    End If
                                Next

                                strXML = strXML & "</bundleitems>"
                            End If


                            ' getVerlagStringXML returns an empty string unless publisher export
                            ' is enabled and the address has data, so the verlag element is
                            ' optional.
                            strXML &= getVerlagStringXML(Artikel)

                            '17.07.2013
                            If ObjectHandler.Grunddaten.LibrasZugang.LiBrasConnectionString <> "" Then
                                ' The article's own supplier number is used unless
                                ' ImmerBeiStandardLieferantBestellen forces the standard one. An
                                ' article without its own number still gets the standard number
                                ' when that option is on and the standard number is non-empty. All
                                ' of this applies only when a LiBras connection string is
                                ' configured.
                                If Not Artikel.LibrasLieferantNr.Equals(String.Empty) Then

                                    If ObjectHandler.Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen Then
                                        strXML = strXML & "<LibrasLieferantNr>" & ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_StandardLieferant & "</LibrasLieferantNr>"
                                    Else
                                        strXML = strXML & "<LibrasLieferantNr>" & Artikel.LibrasLieferantNr & "</LibrasLieferantNr>"
                                    End If

                                ElseIf ObjectHandler.Grunddaten.LibrasZugang.ImmerBeiStandardLieferantBestellen And Not ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_StandardLieferant = "" Then
                                    strXML = strXML & "<LibrasLieferantNr>" & ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_StandardLieferant & "</LibrasLieferantNr>"
                                End If

                            End If

                            '26.11.2013
                            If SortimentAnzeigeLibrasErzwingen Then
                                strXML &= "<exportmode>SORTIMENT</exportmode>"
                            End If

                            ' The finished element moves from strXML into strXMLFile, and the
                            ' working strings are cleared for the next article.
                            strXML = strXML & "</artikel>"
                            strXMLFile = strXMLFile & strXML
                            strXML = ""
                            strAutoren = ""
                            strPreise = ""
                            strSchlagworte = ""
                        Catch ex As Exception
                            ' As in ExportTXT, a failure is reported per article and the loop
                            ' continues. Clearing strXML below drops the partial element.
                            Dim frm As New FehlerSenden(ObjectHandler.MainForm, "Export von """ & IIf(Not Artikel.ISBN = "", Artikel.ISBN, Artikel.EAN) & """ (DB: " & Artikel.DatenbankHerkunft & ") fehlgeschlagen", "Export Textformat", "ISBN/EAN " & IIf(Not Artikel.ISBN = "", Artikel.ISBN, Artikel.EAN) & " konnte nicht exportiert werden. Contoso muss überprüfen warum der Artikel nicht exportiert werden konnte und benötigt dazu die ISBN/EAN.")
                            frm.ShowDialog()

                            strXML = ""
                            strAutoren = ""
                            strPreise = ""
                            strSchlagworte = ""
                        End Try
                    End If
                End If
            Next

            ' The closing tag is added back once, and the whole document, old articles included,
            ' is written in a single Write. Close then flushes and releases the file.
            strXMLFile = strXMLFile & "</artikelist>"

            streamWriter.Write(strXMLFile)
            streamWriter.Close()

            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Builds the optional verlag element for ExportXML from AdresseVerlag. It returns an empty
    ''' string when VerlagsadresseExportieren is off, when AdresseVerlag is Nothing, or when
    ''' DatenVorhanden is False; otherwise it writes one child per non-empty field.
    ''' exportisStammnummerList records whether the stammnummern wrapper has been opened, so the
    ''' wrapper appears only around at least one real prefix.
    ''' </summary>
    Function getVerlagStringXML(a As clsBaseArtikel)
        Dim ergebnis As String = ""
        Dim exportisStammnummerList As Boolean = False

        If ObjectHandler.Grunddaten.Allgemein.VerlagsadresseExportieren Then
            'Verlagsinformationen / Adressinformationen ausgeben
            'ID,Firma,Abteilung,Name1,Name2,Anrede,HausNummer,Kurzbez,Verlagskurzbezeichnung,Strasse,Postfach,Postfach_PLZ,PLZ,Ort,Info,Telefon,Fax,Email,URL,Auslieferung,Verkehrsnummer,ISBNPrefix,GLN,BAG

            If Not a.AdresseVerlag Is Nothing AndAlso a.AdresseVerlag.DatenVorhanden Then

                ergebnis &= "<verlag>"

                ' AnsetzungFirma is preferred for verlagname, with Name1 as the fallback. When
                ' both are empty, no verlagname element is written.
                If Not a.AdresseVerlag.AnsetzungFirma = "" Then
                    ergebnis = ergebnis & "<verlagname>" & a.AdresseVerlag.AnsetzungFirma & "</verlagname>"
                ElseIf Not a.AdresseVerlag.Name1 = "" Then
                    ergebnis = ergebnis & "<verlagname>" & a.AdresseVerlag.Name1 & "</verlagname>"
                End If

                If Not a.AdresseVerlag.VerlagsKurzbezeichnung = "" Then
                    ergebnis = ergebnis & "<verlagkurzbezeichnung>" & a.AdresseVerlag.VerlagsKurzbezeichnung & "</verlagkurzbezeichnung>"
                End If
                If Not a.AdresseVerlag.Strasse = "" Then
                    ergebnis = ergebnis & "<verlagstrasse>" & a.AdresseVerlag.Strasse & "</verlagstrasse>"
                End If
                If Not a.AdresseVerlag.PLZ = "" Then
                    ergebnis = ergebnis & "<verlagplz>" & a.AdresseVerlag.PLZ & "</verlagplz>"
                End If
                If Not a.AdresseVerlag.Ort = "" Then
                    ergebnis = ergebnis & "<verlagort>" & a.AdresseVerlag.Ort & "</verlagort>"
                End If
                If Not a.AdresseVerlag.Telefon = "" Then
                    ergebnis = ergebnis & "<verlagtelefon>" & a.AdresseVerlag.Telefon & "</verlagtelefon>"
                End If

                If Not a.AdresseVerlag.Fax = "" Then
                    ergebnis = ergebnis & "<verlagfax>" & a.AdresseVerlag.Fax & "</verlagfax>"
                End If

                If Not a.AdresseVerlag.Email = "" Then
                    ergebnis = ergebnis & "<verlagemail>" & a.AdresseVerlag.Email & "</verlagemail>"
                End If
                If Not a.AdresseVerlag.URL = "" Then
                    ergebnis = ergebnis & "<verlagwebsite>" & a.AdresseVerlag.URL & "</verlagwebsite>"
                End If
                If Not a.AdresseVerlag.Auslieferung = "" Then
                    ergebnis = ergebnis & "<verlagauslieferung>" & a.AdresseVerlag.Auslieferung & "</verlagauslieferung>"
                End If
                If Not a.AdresseVerlag.Verkehrsnummer = "" Then
                    ergebnis = ergebnis & "<verlagverkehrsnummer>" & a.AdresseVerlag.Verkehrsnummer & "</verlagverkehrsnummer>"
                End If

                If Not a.AdresseVerlag.ISBNPrefix = "" Then
                    ' ISBNPrefix may hold several comma-separated prefixes. Example: '12, 345,'
                    ' splits into '12', ' 345' and '', giving
                    ' <stammnummern><prefix>12</prefix><prefix>345</prefix></stammnummern>; the
                    ' trimmed empty entry is skipped. A value made only of commas and spaces
                    ' produces no stammnummern element.
                    Dim tmpListeISBNPrefix As List(Of String) = Split(a.AdresseVerlag.ISBNPrefix, ",").ToList

                    If Not tmpListeISBNPrefix Is Nothing Then
                        If tmpListeISBNPrefix.Count > 0 Then
                            For i As Integer = 0 To tmpListeISBNPrefix.Count - 1

                                If Not Trim(tmpListeISBNPrefix(i)) = "" Then
                                    If Not exportisStammnummerList Then
                                        ergebnis = ergebnis & "<stammnummern>"
                                        exportisStammnummerList = True
                                    End If

                                    ergebnis = ergebnis & "<prefix>" & Trim(tmpListeISBNPrefix(i)) & "</prefix>"
                                End If

                            Next

                            If exportisStammnummerList Then
                                ergebnis = ergebnis & "</stammnummern>"
                            End If
                        End If
                    End If

                End If


                ergebnis &= "</verlag>"
            End If
        End If
        Return ergebnis
    End Function


    ''' <summary>
    ''' Joins the names in aArtikel.Autoren, either as autor elements (XML True) or as text
    ''' separated by ' / ' with the trailing separator cut off. Example in text mode: names 'A' and
    ''' 'B' give 'A / B / ', which becomes 'A / B'. Text mode skips names that are empty or exactly
    ''' '0'; XML mode skips only empty names.
    ''' </summary>
    Function getAutorenString(aArtikel As clsBaseArtikel, Optional XML As Boolean = False) As String
        Dim strPart As String = ""
        ' On Error Resume Next makes any failing statement, such as reading Count of a Nothing
        ' collection, continue with the next statement instead of raising. Callers then get
        ' whatever strPart holds by the end.
        On Error Resume Next
        Dim tmpCollection As clsAutorenCollection
        tmpCollection = aArtikel.Autoren

        For i As Integer = 0 To tmpCollection.Count - 1

            If XML = True Then
                If Not tmpCollection(i).Name.Equals(String.Empty) Then
                    strPart = strPart & "<autor>" & tmpCollection(i).Name & "</autor>"
                End If
            Else
                If Not tmpCollection(i).Name = "" And Not tmpCollection(i).Name = "0" Then
                    strPart = strPart & tmpCollection(i).Name & " / "
                End If
            End If
        Next
        ' The whole result becomes empty when nothing was collected, or when the joined text
        ' contains the character 0 anywhere, in either mode, not only when a name equals '0'.
        If strPart.Equals(String.Empty) = True Or strPart.Contains("0") Then
            getAutorenString = ""
            Exit Function
        End If
        ' Only text mode produces the trailing ' / '; XML output never ends with it, so this cut
        ' leaves XML untouched.
        If Right(strPart, 3) = " / " Then
            strPart = Left(strPart, Len(strPart) - 3)
        End If
        getAutorenString = strPart
    End Function
    ''' <summary>
    ''' Formats every entry of aArtikel.Preise, either as preis elements or as one text line, with
    ''' errors suppressed by On Error Resume Next. XML mode cleans the currency: € becomes EUR, the
    ''' markers (D), (A) and (umgerechnet) are removed, the rest is trimmed, and EUR is used when
    ''' WKZ is empty. Example in text mode: currency 'EUR(D)', VKBrutto 12.5 and MWSTArt Voll give
    ''' 'EUR(D) 12,50 [2] / ', which the replacement after the Select turns into 'EUR 12,50 [2] / '.
    ''' </summary>
    Function getPreisString(aArtikel As clsBaseArtikel, Optional XML As Boolean = False) As String
        Dim strPart As String = ""
        On Error Resume Next
        For i = 0 To aArtikel.Preise.Count - 1
            If XML = True Then
                strPart = strPart & "<preis>"
                If Not aArtikel.Preise(i).WKZ.Equals(String.Empty) Then
                    strPart = strPart & "<wkz>" & Trim(Replace(aArtikel.Preise(i).WKZ, "€", "EUR", 1, -1, CompareMethod.Binary).Replace("(D)", "").Replace("(A)", "").Replace("(umgerechnet)", "")) & "</wkz>"
                Else
                    strPart &= "<wkz>EUR</wkz>"
                End If
                ' vk holds VKBrutto's default string form with any € replaced, not the two-decimal
                ' format used in text mode.
                If Not aArtikel.Preise(i).VKBrutto.ToString.Equals(String.Empty) Then
                    strPart = strPart & "<vk>" & Replace(aArtikel.Preise(i).VKBrutto.ToString, "€", "EUR") & "</vk>"
                End If
                ' mwst is written only for Halb, Voll and Ohne; other values leave the element
                ' out. Text mode writes those prices without a bracketed code.
                Select Case aArtikel.Preise(i).MWSTArt
                    Case TypMWSTArt.Halb
                        strPart = strPart & "<mwst>halb</mwst>"
                    Case TypMWSTArt.Voll
                        strPart = strPart & "<mwst>voll</mwst>"
                    Case TypMWSTArt.Ohne
                        strPart = strPart & "<mwst>ohne</mwst>"
                End Select
                strPart = strPart & "</preis>"
            Else
                Select Case aArtikel.Preise(i).MWSTArt
                    Case TypMWSTArt.Halb
                        strPart = strPart & objStrings.nz(aArtikel.Preise(i).WKZ, "€") & " " & Format(aArtikel.Preise(i).VKBrutto, "0.00") & " [1] / "
                    Case TypMWSTArt.Voll
                        strPart = strPart & objStrings.nz(aArtikel.Preise(i).WKZ, "€") & " " & Format(aArtikel.Preise(i).VKBrutto, "0.00") & " [2] / "
                    Case TypMWSTArt.Ohne
                        strPart = strPart & objStrings.nz(aArtikel.Preise(i).WKZ, "€") & " " & Format(aArtikel.Preise(i).VKBrutto, "0.00") & " [0] / "
                    Case Else
                        strPart = strPart & objStrings.nz(aArtikel.Preise(i).WKZ, "€") & " " & Format(aArtikel.Preise(i).VKBrutto, "0.00") & " / "
                End Select
                ' The cleanup runs on the whole accumulated string after each price, so earlier
                ' entries are cleaned again. The trailing ' / ' of the last price is kept.
                strPart = Replace(strPart, " (umgerechnet)", "").Replace("EUR(D)", "EUR").Replace("EUR(A)", "EUR")
            End If
        Next
        If strPart.Equals(String.Empty) = True Then
            getPreisString = ""
            Exit Function
        End If
        getPreisString = strPart
    End Function
    ''' <summary>
    ''' Joins aArtikel.Schlagwort either as schlagwort elements in XML mode, skipping empty entries,
    ''' or as text with a space after every entry. Example: 'Krimi' and 'Thriller' give 'Krimi
    ''' Thriller ', trailing space kept. A Nothing list returns an empty string. An exception on one
    ''' entry is swallowed, so the remaining entries are still processed.
    ''' </summary>
    Function getSchlagwortString(aArtikel As clsBaseArtikel, Optional XML As Boolean = False) As String
        Dim strPart As String = ""

        If Not aArtikel.Schlagwort Is Nothing Then
            For i = 0 To aArtikel.Schlagwort.Count - 1
                Try
                    If XML = True Then
                        If aArtikel.Schlagwort(i).Equals(String.Empty) Then
                            ' In XML mode the GoTo jumps past the append to the label at the end
                            ' of that branch, which skips an empty keyword.
                            GoTo nextone
                        End If
                        strPart = strPart & "<schlagwort>" & aArtikel.Schlagwort(i) & "</schlagwort>"
nextone:
                    Else
                        strPart = strPart & aArtikel.Schlagwort(i) & " "
                    End If
                Catch ex As Exception

                End Try
            Next
        End If
        ' The emptiness test trims first, so a text result made only of spaces counts as empty. A
        ' non-empty result is returned untrimmed.
        If Trim(strPart).Equals(String.Empty) Then
            getSchlagwortString = ""
            Exit Function
        End If
        getSchlagwortString = strPart
    End Function

    ''' <summary>
    ''' Exports the whole cart in the configured format after three checks: the cart is not empty,
    ''' the directory part of propExportPfad exists, and MengeCheckenOK accepts every quantity. A
    ''' failed check shows a push info or stops, exports nothing and leaves the cart unchanged.
    ''' propExportTXT is tested before propExportXML, so TXT wins when both are set.
    ''' </summary>
    Sub ExportWarenkorb()
        'Wird nur aufgerufen wenn Kontrollfeld Vorhanden ist!
        'Artikel die mit Kontrollfeld kommen sollen
        'bzw bereits eingetragen wurden.

        'checke erst ob was im Warenkorp liegt

        If ArtikelHandler.Warenkorb.Count > 0 Then

            'checke ob der Exportpfad noch gültig ist
            If Not ObjectHandler.Grunddaten.Allgemein.propExportPfad = "" Then
                Try
                    ' The directory is only tested here, not created. GetDirectoryName can throw
                    ' on a malformed path, and the Catch reports that with the same message.
                    If IO.Directory.Exists(IO.Path.GetDirectoryName(ObjectHandler.Grunddaten.Allgemein.propExportPfad)) = False Then
                        objUtil.showPushInfo("Die Artikel konnten nicht exportiert werden weil der Exportpfad nicht gültig ist.", 10)
                        Exit Sub
                    End If
                Catch ex As Exception
                    objUtil.showPushInfo("Die Artikel konnten nicht exportiert werden weil der Exportpfad nicht gültig ist.", 10)
                    Exit Sub
                End Try
            Else
                objUtil.showPushInfo("Die Artikel konnten nicht exportiert werden weil der Exportpfad nicht eingetragen ist.", 10)
                Exit Sub
            End If

            'Ergänzung 2013
            'Checke erst ob der Anwender auch alle Mengen eingetragen hat. Sollten welche noch fehlen soll jetzt diese Frage kommen, und wenn nicht gebrauch vom Export gemacht
            'werden kann, dann erst gar nicht erst das Popup für die Mengen aufrufen - nicht gleich den Warenkorb löschen sondern nur die Automatik anhalten

            For i As Integer = 0 To ArtikelHandler.Warenkorb.Count - 1
                ' The first quantity the user declines stops the whole export, and the cart is
                ' kept for a later attempt.
                If Not MengeCheckenOK(ArtikelHandler.Warenkorb(i).MengeBestellen) Then
                    Exit Sub
                End If
            Next


            If ObjectHandler.Grunddaten.Allgemein.propExportTXT Then
                ExportTXT()
            ElseIf ObjectHandler.Grunddaten.Allgemein.propExportXML Then
                ExportXML()
            End If

            ' After the format-specific export, the cart is cleared and the temporary article
            ' state saved here, independent of what that export returned; ExportTXT() and
            ' ExportXML() already do the same on success.
            ArtikelHandler.ClearWarenkorb(True)

            objxml.tempArtikelSpeichern(False)
            ObjectHandler.MainForm.InfoLeisteSetzen("Der Artikel wurde erfolgreich exportiert", HinweisTyp.Ok)

            If ObjectHandler.Grunddaten.Allgemein.SwitchToLibrasAfterExport Then
                objUtil.setBaseWWSFrontWindow()
            End If

        End If
    End Sub

    ''' <summary>
    ''' Exports a given list in the configured format to the configured path. It makes no quantity
    ''' checks, saves no covers, leaves the cart alone and ignores the export's result. Articles in
    ''' the list are written only if WarenkorbMarkiert is set.
    ''' </summary>
    Public Sub ExportListArtikel(ByVal list As List(Of clsBaseArtikel))
        If ObjectHandler.Grunddaten.Allgemein.propExportTXT Then
            ExportTXT(list, ObjectHandler.Grunddaten.Allgemein.propExportPfad, False)
        ElseIf ObjectHandler.Grunddaten.Allgemein.propExportXML Then
            ExportXML(list, ObjectHandler.Grunddaten.Allgemein.propExportPfad, False)
        End If

        If ObjectHandler.Grunddaten.Allgemein.SwitchToLibrasAfterExport Then
            objUtil.setBaseWWSFrontWindow()
        End If
    End Sub

    ''' <summary>
    ''' Parameterless entry point for exporting the cart as text; it forwards False as the SORTIMENT
    ''' flag.
    ''' </summary>
    Sub ExportTXT()
        ExportTXT(False)
    End Sub
    ''' <summary>
    ''' Optionally saves cover images first, then exports the cart as text. Only when that export
    ''' returns True does it clear the cart and then save the temporary article state. The Object
    ''' argument is converted to Boolean when it is passed to the list-taking ExportTXT.
    ''' </summary>
    Sub ExportTXT(ByVal SortimentAnzeigeLibrasErzwingen As Object)
        'not 21.11.2013 - also in jedem Fall als normalen Artikel exportieren

        If ObjectHandler.Grunddaten.Allgemein.ExportCover Then
            ' Covers are written before the text export, and they stay written even if the export
            ' later fails or is aborted.
            ExportCoverToFile(ArtikelHandler.Warenkorb)
        End If

        If ExportTXT(ArtikelHandler.Warenkorb, ObjectHandler.Grunddaten.Allgemein.propExportPfad, SortimentAnzeigeLibrasErzwingen) Then

            ArtikelHandler.ClearWarenkorb(True)

            objxml.tempArtikelSpeichern(False)
        End If
    End Sub
    Sub ExportXML()
        ExportXML(False)

    End Sub

    ''' <summary>
    ''' XML counterpart of ExportTXT(Object): covers first, then ExportXML on the cart. The cart is
    ''' cleared only when ExportXML returns True, which requires a non-empty cart and no ebook
    ''' block.
    ''' </summary>
    Sub ExportXML(ByVal SortimentAnzeigeLibrasErzwingen As Boolean)
        'not 21.11.2013 - also in jedem Fall als normalen Artikel exportieren

        If ObjectHandler.Grunddaten.Allgemein.ExportCover Then
            ExportCoverToFile(ArtikelHandler.Warenkorb)
        End If

        If ExportXML(ArtikelHandler.Warenkorb, ObjectHandler.Grunddaten.Allgemein.propExportPfad, SortimentAnzeigeLibrasErzwingen) Then

            ArtikelHandler.ClearWarenkorb(True)

            objxml.tempArtikelSpeichern(False)
        End If
    End Sub

    ''' <summary>
    ''' Wraps one article in a new list and exports it in the configured format to the configured
    ''' path, without clearing the cart. The list holds artikel.Clone rather than the article
    ''' itself. The clone is written only if its WarenkorbMarkiert is True, because both exporters
    ''' skip unmarked entries. mitWWSWechsel lets callers suppress the window switch; ExportSortWWS
    ''' does so for parked articles.
    ''' </summary>
    Sub exportSingleArtikel(ByVal artikel As clsBaseArtikel, Optional ByVal mitWWSWechsel As Boolean = True, Optional ByVal SortimentAnzeigeLibrasErzwingen As Boolean = False)
        If Not artikel Is Nothing Then
            Dim tmplist As New List(Of clsBaseArtikel)
            tmplist.Add(artikel.Clone)

            If ObjectHandler.Grunddaten.Allgemein.propExportTXT Then
                ExportTXT(tmplist, ObjectHandler.Grunddaten.Allgemein.propExportPfad, SortimentAnzeigeLibrasErzwingen)
            ElseIf ObjectHandler.Grunddaten.Allgemein.propExportXML Then
                ExportXML(tmplist, ObjectHandler.Grunddaten.Allgemein.propExportPfad, SortimentAnzeigeLibrasErzwingen)
            End If

            ' The success notice is shown whatever the export returned, and also when neither
            ' format flag is set.
            ObjectHandler.MainForm.InfoLeisteSetzen("Der Artikel wurde erfolgreich exportiert", HinweisTyp.Ok)

            If ObjectHandler.Grunddaten.Allgemein.SwitchToLibrasAfterExport And mitWWSWechsel Then
                objUtil.setBaseWWSFrontWindow()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves each article's cover image as a JPEG named after its EAN, or its ISBN when the EAN is
    ''' empty, in ExportCoverPath. Articles in the list are handled whether marked or not. Articles
    ''' without ImageURL, without an Image, with a small image or with neither identifier are
    ''' skipped. Errors from Save are ignored.
    ''' </summary>
    Private Sub ExportCoverToFile(ByVal lst As List(Of clsBaseArtikel))
        Dim iFormat As Imaging.ImageFormat = Imaging.ImageFormat.Jpeg
        ' A local clsUtils is used here instead of the objUtil field.
        Dim objUtil As New clsUtils

        If ObjectHandler.Grunddaten.Allgemein.ExportCoverPath = "" Then
            objUtil.showMessageOK("Es wurde kein Exportpfad für Cover angegeben. Speicherung des Coverbildes wird abgebrochen", "Fehler")
            Exit Sub
        End If

        Try
            ' A failure to create the folder is ignored. The Save calls below then fail one by one
            ' and are ignored too.
            objUtil.checkAndCreateFolder(ObjectHandler.Grunddaten.Allgemein.ExportCoverPath)
        Catch ex As Exception

        End Try


        For Each a As clsBaseArtikel In lst

            ' ImageURL must be non-empty, and Image must exist and be larger than 10 pixels in
            ' both height and width. A 10x200 image is skipped because its height is not greater
            ' than 10. AndAlso guards the Nothing check, so Height and Width are read only when an
            ' image exists.
            If Not a.ImageURL = "" Then
                'irgendein Bild ausgwählt
                If Not a.Image Is Nothing AndAlso (a.Image.Height > 10 And a.Image.Width > 10) Then
                    If Not a.EAN = "" Then
                        Try
                            ' MakeValidDirName is applied to the folder, and the identifier plus
                            ' '.jpg' is appended; an article with EAN '123' becomes 123.jpg in
                            ' that folder.
                            a.Image.Save(objUtil.MakeValidDirName(ObjectHandler.Grunddaten.Allgemein.ExportCoverPath) & a.EAN & ".jpg", iFormat)
                        Catch ex As Exception

                        End Try
                    Else
                        If Not a.ISBN = "" Then
                            Try
                                a.Image.Save(objUtil.MakeValidDirName(ObjectHandler.Grunddaten.Allgemein.ExportCoverPath) & a.ISBN & ".jpg", iFormat)
                            Catch ex As Exception

                            End Try
                        End If

                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Exports the currently selected articles one at a time, asking for a quantity per article
    ''' with showInputBoxForExport. Cancel stops the remaining articles. OK exports the article with
    ''' a window switch and then clears ExportArtikelF7. Parking exports it without the switch and
    ''' keeps the collected list. Each article that gets this far is first added as a clone to
    ''' ExportArtikelF7, and afterwards its MengeBestellen is set back to 1.
    ''' </summary>
    Private Sub ExportSortWWS()
        Dim lst As List(Of clsBaseArtikel)
        Dim Menge As Integer = 1

        ' The selected internal numbers are resolved against ArtikelHandler.fertigeArtikel; the
        ' cart plays no part here.
        lst = objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr(), ArtikelHandler.fertigeArtikel)

        If Not lst Is Nothing AndAlso lst.Count > 0 Then
            'ok es sind Artikel vorhanden
            For i As Integer = 0 To lst.Count - 1
                If Not lst(i) Is Nothing Then
                    ' Unlike ExportTXT and ExportXML, this check ignores DatenbankHerkunft. With
                    ' DisableEbookExport set, any article with an ebook format or copy protection
                    ' ends the whole run, including the articles after it.
                    If ObjectHandler.Grunddaten.UmbreitZugang.DisableEbookExport = True AndAlso (Not lst(i).EbookKopierschutz = "" Or Not lst(i).EbookFormat = "") Then
                        objUtil.showMessageOK("Das Exportieren von Ebooks von Umbreit wurde in den Einstellungen deaktiviert. Der Artikel mit der EAN " & IIf(lst(i).EAN = "", lst(i).ISBN, lst(i).EAN) & " wird nicht exportiert.", "Ebook Export unterbunden")
                        Exit Sub
                    End If

                    ' The identifier shown in the prompt is the first non-empty one in the order
                    ' EAN, ISBN, BratavanNummer, KNVNummer, UmbreitNummer. The current count of
                    ' ExportArtikelF7 is passed to the prompt.
                    Dim mr As EingabeResult
                    'ok da nun sowohl bratavan als Umbreit artikel enthalten sein können, gilt es zu prüfen welche Nummer am aufkommendsten ist.
                    If Not lst(i).EAN = "" Then
                        mr = objUtil.showInputBoxForExport(Menge, lst(i).EAN, -1, 1, ArtikelHandler.ExportArtikelF7.Count)
                    ElseIf Not lst(i).ISBN = "" Then
                        mr = objUtil.showInputBoxForExport(Menge, lst(i).ISBN, -1, 1, ArtikelHandler.ExportArtikelF7.Count)
                    ElseIf Not lst(i).BratavanNummer = "" Then
                        mr = objUtil.showInputBoxForExport(Menge, lst(i).BratavanNummer, -1, 1, ArtikelHandler.ExportArtikelF7.Count)
                    ElseIf Not lst(i).KNVNummer = "" Then
                        mr = objUtil.showInputBoxForExport(Menge, lst(i).KNVNummer, -1, 1, ArtikelHandler.ExportArtikelF7.Count)
                    ElseIf Not lst(i).UmbreitNummer = "" Then
                        mr = objUtil.showInputBoxForExport(Menge, lst(i).UmbreitNummer, -1, 1, ArtikelHandler.ExportArtikelF7.Count)

                    End If

                    If Menge = "-1" Or mr = EingabeResult.Cancel Then
                        'Benutzer hat abgebrochen
                        objUtil.showPushInfo("Export wurde abgebrochen", 5)
                        Exit For
                    End If

                    If Not IsNumeric(Menge) Then
                        objUtil.showPushInfo("Es wurde eine ungültige Menge einetragen. Export wird abgebrochen", 5)
                        Exit For
                    End If

                    Try
                        ' A declined quantity warning ends the loop for this article and all
                        ' following ones.
                        If Not MengeCheckenOK(Menge) Then
                            lst = Nothing
                            Exit For
                        End If

                        ' If assigning the quantity throws, the Catch falls back to a quantity of
                        ' 1 and processing continues.
                        lst(i).MengeBestellen = Menge
                    Catch ex As Exception
                        'ok kein Übergabeparameter - also im default mode alles normal übergeben
                        lst(i).MengeBestellen = 1
                    End Try


                    ' The article is recorded in ExportArtikelF7 before it is exported. With OK
                    ' the list is cleared right after; parked articles keep accumulating there
                    ' across prompts.
                    ArtikelHandler.addExportArtikelF7(lst(i).Clone)
                    If mr = EingabeResult.OK Then

                        'ok auf alle Fälle hinzufügen und dann Liste leeren:
                        Me.exportSingleArtikel(lst(i).Clone, True, False)
                        ArtikelHandler.ExportArtikelF7.Clear()
                    ElseIf mr = EingabeResult.Parking Then
                        Me.exportSingleArtikel(lst(i).Clone, False, False)
                    End If

                    ' Setting MengeBestellen of lst(i) back to 1 happens after its clones were
                    ' added and exported.
                    lst(i).MengeBestellen = 1

                End If
            Next

        End If
    End Sub

    ''' <summary>
    ''' Returns False only when WarnenWennBestellmengeGroeserAls is enabled, BestellMenge exceeds
    ''' WarnenWennBestellmengeGroeserAlsX, and the user does not choose to continue; every other
    ''' case returns True. Example: with a limit of 10, a quantity of 10 passes without a question,
    ''' while 11 opens the Yes/No dialog. Callers abandon their whole operation on False.
    ''' </summary>
    Function MengeCheckenOK(BestellMenge As Integer) As Boolean
        If ObjectHandler.Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAls Then
            If BestellMenge > ObjectHandler.Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAlsX Then


                If objUtil.showMessageYesNo("Es wurde eine Bestellmenge größer " & ObjectHandler.Grunddaten.Allgemein.WarnenWennBestellmengeGroeserAlsX & " eingetragen. Soll der Vorgang fortgesetzt werden?", "Bestellmenge beachten", "Vorgang fortsetzen", "Vorgang abbrechen", MessageBoxStyle.Standard) <> DialogResult.Yes Then

                    Return False
                End If

                Return True
            Else
                Return True
            End If
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Collects articles for an order and hands them either to the external order program through
    ''' ExportBiblosWINClipboard or to the order book through BestellenGALRIVIK. With ExportViaF7
    ''' set and export True, it delegates entirely to ExportSortWWS. Otherwise the articles come
    ''' from the selected list, from the marked cart articles or from the whole cart, depending on
    ''' the cart and Modus. Afterwards the cart is cleared, automatically or after a question, only
    ''' for cart-based orders that succeeded.
    ''' </summary>
    Sub BestellenF7(ByVal Modus As Bestellmodus, Optional ByVal export As Boolean = True)
        Dim ColArtikel As New List(Of clsBaseArtikel)

        Dim Bestelldatensatzuebergabe As Boolean
        Dim bestellt As Boolean

        Dim objUtil As New clsUtils

        Bestelldatensatzuebergabe = False
        bestellt = False

        If ObjectHandler.Grunddaten.Allgemein.ExportViaF7 Then
            If export Then
                Me.ExportSortWWS()
                Exit Sub
            End If
        End If

        'Modus checken für Verhalten beim Bestellen - kann aber noch geändert werden!

        Dim lst As List(Of clsBaseArtikel) = objUtil.getArtikelListViaListInterneNr(objUtil.getListInterneNr, ArtikelHandler.fertigeArtikel)
        Dim interneNr As Long = objUtil.getInterneNr

        ' With an empty cart only the selected list articles count, and only those with
        ' WarenkorbMarkiert set. With the external program each one is taken as is. Otherwise
        ' showFormbestelldaten must return True for the article to be included, so a cancelled
        ' form drops just that article. Bestelldatensatzuebergabe stays False in this branch, so
        ' the cart-clearing step at the end is skipped.
        If ArtikelHandler.Warenkorb.Count = 0 Then
            'keine Artikel im_Warenkorb

            If Not lst Is Nothing Then
                If lst.Count > 0 Then
                    For i As Integer = 0 To lst.Count - 1
                        Dim tmpArt = lst(i)
                        If Not tmpArt Is Nothing Then
                            tmpArt = tmpArt.Clone
                        End If
                        If tmpArt.WarenkorbMarkiert = True Then


                            'wenn externes Bestellprogramm -->
                            If ObjectHandler.Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen = True Then
                                'er will bei BiblosWin Käiffe machen
                                ColArtikel.Add(tmpArt)
                                tmpArt = Nothing
                            Else
                                If ArtikelHandler.showFormbestelldaten(tmpArt, False, 1) = True Then
                                    ColArtikel.Add(tmpArt)
                                    tmpArt = Nothing
                                End If
                            End If
                        End If
                    Next
                End If
            End If
        Else

            'Artikel die mit Kontrollfeld kommen sollen
            'bzw bereits eingetragen wurden.
            If lst.Count > 0 Then
                ' The question is created in every case but shown only with Modus MitFrage. In the
                ' other modes, Modus itself selects the branch through the Or conditions below.
                Dim dlg = New Quatero.Basis.Forms.EvrovanMsgBox("Soll der Warenkorb oder nur der aktuell ausgwählte Artikel aus der Liste der gefundenen Titel übertragen werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Warenkorb übertragen", "markierten Artikel übertragen", "Bestellvorgang", "FormName", "Tag")

                If Modus = Bestellmodus.MitFrage Then
                    dlg.ShowDialog()
                End If
                ' The cart branch takes clones of the marked cart articles only. With the internal
                ' order program and SchnellerBestellweg, missing order data is entered once for
                ' all of them through BestelldatenFuerAlleUebernehmen. Cancelling that form aborts
                ' the whole order without saving the temporary state.
                If dlg.Result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Or Modus = Bestellmodus.WarenkorbUebertragen Then 'Warenkorb übertragen

                    'checke, die markierten  Artikel und füge nur diese hinzu wenn also nur die markten Artikel im Warenkorb liegen, ansonsten bitte alle dort vorhanden Artikel hinzufügen
                    For i As Integer = 0 To ArtikelHandler.Warenkorb.Count - 1
                        If ArtikelHandler.Warenkorb(i).WarenkorbMarkiert = True Then
                            ColArtikel.Add(ArtikelHandler.Warenkorb(i).Clone)
                        End If
                    Next

                    '20.11.2013 - Anpassung wegen Bestellbuch
                    If ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm = True AndAlso ObjectHandler.Grunddaten.SettingsOrder.SchnellerBestellweg = True AndAlso Not Me.BestelldatenFuerAlleEingetragen(ColArtikel) Then
                        If Me.BestelldatenFuerAlleUebernehmen(ColArtikel, True, False, True) = False Then
                            objUtil.showMessageOK("Aktion wurde durch den Benutzer abgebrochen", "Fehler")
                            Exit Sub
                        End If
                    End If

                    Bestelldatensatzuebergabe = True
                ElseIf dlg.Result = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanNo Or Modus = Bestellmodus.ArtikelAusListeUebertragen Then 'nur ausgewählter artikel
                    '15.11.2013
                    'vor dem Übertragen genau checken, wie viele Artikel weitergegeben werden: nur einer oder alle - daher hier mit einer for-next Schleife arbeiten
                    For i As Integer = 0 To lst.Count - 1
                        ' This branch takes every selected list article, marked or not, and does
                        ' not set Bestelldatensatzuebergabe, so the cart is not cleared
                        ' afterwards.
                        Dim tmpArt = lst(i)
                        If Not tmpArt Is Nothing Then
                            tmpArt = tmpArt.Clone
                        End If
                        'wenn externes Bestellprogramm -->
                        If ObjectHandler.Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen = True Then
                            'er will bei BiblosWin Käiffe machen
                            ColArtikel.Add(tmpArt)
                        Else
                            'Libras oder Galrivik nur Einladen
                            If ArtikelHandler.showFormbestelldaten(tmpArt, False, 1) = True Then
                                ColArtikel.Add(tmpArt)
                                tmpArt = Nothing
                            End If
                        End If
                    Next

                End If
            Else
                ' A non-empty cart with no selected list article sends the whole cart, marked or
                ' not, as clones. The same shared order-data step is applied.
                For i As Integer = 0 To ArtikelHandler.Warenkorb.Count - 1
                    ColArtikel.Add(ArtikelHandler.Warenkorb(i).Clone)
                Next

                If ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm = True AndAlso ObjectHandler.Grunddaten.SettingsOrder.SchnellerBestellweg = True AndAlso Not Me.BestelldatenFuerAlleEingetragen(ColArtikel) Then
                    If Me.BestelldatenFuerAlleUebernehmen(ColArtikel, True, False, True) = False Then
                        objUtil.showMessageOK("Aktion wurde durch den Benutzer abgebrochen", "Fehler")
                        Exit Sub
                    End If
                End If

                Bestelldatensatzuebergabe = True
            End If
        End If

        '15.11.2013
        'Mengen checken - warnung ausgeben wenn Menge zu groß
        'liste geht grundsätzlich immer auch bei nur einem Artikel - ein Eintrag 
        For i As Integer = 0 To ColArtikel.Count - 1
            ' One declined quantity warning stops the order before anything is dispatched or
            ' saved.
            If Not Me.MengeCheckenOK(ColArtikel(i).MengeBestellen) Then
                Exit Sub
            End If
        Next

        Dim fertig As Boolean = False


        If ColArtikel.Count > 0 Then
            'Export oder Bestellprogramm?
            'Galrivik Bestellmodul ausführen
            '
            If ObjectHandler.Grunddaten.SettingsOrder.ExternesBestellprogrammbenutzen = True Then
                'Bestellprogramm benutzen

                '3. um BiblosWIN zu starten - ist diese Datei vorhanden, darf nicht der Pfad ohne Dateiname eingetragen sein
                If Not ObjectHandler.Grunddaten.SettingsOrder.PfadExternesBestellprogramm = "" And File.Exists(ObjectHandler.Grunddaten.SettingsOrder.PfadExternesBestellprogramm) = True Then
                    'ok, es geht los, er will bei BiblosWin Käiffen

                    fertig = ExportBiblosWINClipboard(ColArtikel)
                Else
                    'Fehler
                    ObjectHandler.MainForm.SetInfoLeiste.Invoke("Der Pfad zum externen Bestellprogramm BiblosWin oder die angegebene Datei darin konnte nicht gefunden werden. Bestellung wird abgerbrochen.", HinweisTyp.Bad)
                    ' The path to the external program must name an existing file. Otherwise a
                    ' message goes to the main form's info bar and the method returns without
                    ' clearing or saving anything.
                    Exit Sub
                End If

            ElseIf ObjectHandler.Grunddaten.SettingsOrder.UseGalrivikBestellprogramm Then
                'GALRIVIK Bestellprogramm nutzen
                If Not ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten = "" And IO.Directory.Exists(ObjectHandler.Grunddaten.SettingsOrder.PfadBestelldaten) Then
                    ' bestellt records that the order book was used, which later decides whether
                    ' the order overview is brought to the front. If PfadBestelldaten is empty or
                    ' missing, only a message is shown; fertig stays False and nothing is cleared.
                    bestellt = True
                    fertig = Me.BestellenGALRIVIK(ColArtikel)
                    LogDB.LogEintrag(LOGMODUL.ORDER, ColArtikel.Count & " Artikel wurden erfolgreich in das Bestellbuch übertragen. - OK = " & fertig.ToString)
                Else
                    'Fehler
                    objUtil.showMessageOK("Das GALRIVIK Bestellmodul konnte nicht geöffnet werden. Bestellung wird abgebrochen.", "Fehler beim Bestellen")
                End If

            End If


        End If


        'If Bestelldatensatzuebergabe -> Warenkorb clearen, und lokalen Datensatz speichern
        If Bestelldatensatzuebergabe Then
            '07.11.2013 - add all
            If ObjectHandler.Grunddaten.Allgemein.ClearWarenkorbNachBestellung Then
                'automatksch leeren
                If fertig Then
                    ' Automatic clearing requires ClearWarenkorbNachBestellung and a successful
                    ' hand-off (fertig). The overview is brought forward only after an order-book
                    ' order and only when BestellbuchNichtOeffnen is off; any error from that call
                    ' is ignored.
                    LogDB.LogEintrag(LOGMODUL.ORDER, "ClearWarenkorb nach Bestellbuchübermittlung - Automatisch: Ja.")
                    ArtikelHandler.ClearWarenkorb(True)
                    If Not ObjectHandler.Grunddaten.SettingsOrder.BestellbuchNichtOeffnen And bestellt Then

                        Try

                            ObjectHandler.GetCurrentBestellÜbersicht.BringToFront()
                        Catch ex As Exception

                        End Try

                    End If

                End If

            Else
                'Leeren ist Aufgabe des Anwenders
                If fertig Then
                    ' Without automatic clearing the user decides. Answering No keeps the cart,
                    ' and that choice is only logged.
                    If objUtil.showMessageYesNo("Soll der Warenkorb jetzt geleert werden?", "Leeren", "Warenkorb leeren", "Warenkorb nicht leeren", MessageBoxStyle.Standard) = DialogResult.Yes Then
                        LogDB.LogEintrag(LOGMODUL.ORDER, "ClearWarenkorb nach Bestellbuchübermittlung - Automatisch: Nein.")
                        ArtikelHandler.ClearWarenkorb(True)
                        If Not ObjectHandler.Grunddaten.SettingsOrder.BestellbuchNichtOeffnen And bestellt Then
                            Try
                                ObjectHandler.GetCurrentBestellÜbersicht.BringToFront()
                            Catch ex As Exception

                            End Try

                        End If

                    Else
                        LogDB.LogEintrag(LOGMODUL.ORDER, "ClearWarenkorb nach Bestellbuchübermittlung - Frage wurde mit nein Beantwortet - Automatisch: Nein.")
                    End If
                End If

            End If


        End If

        ' The temporary article state is saved after every call that reaches this point, whether
        ' or not anything was ordered.
        objxml.tempArtikelSpeichern(False)

        If fertig = True Then
            ObjectHandler.MainForm.InfoLeisteSetzen("Die Artikel wurden erfolgreich an die externe Bestellsoftware übergeben.", HinweisTyp.Ok)
        End If

    End Sub

    ''' <summary>
    ''' Applies one set of order data to the whole cart and shows a notice at the end. It neither
    ''' marks the articles as having order data nor copies the supplier choice.
    ''' </summary>
    Public Sub BestelldatenFuerAlleUebernehmenWarenkorb()
        Me.BestelldatenFuerAlleUebernehmen(ArtikelHandler.Warenkorb, False, True, False)
    End Sub

    ''' <summary>
    ''' Returns True for Nothing, for an empty list, or for a list in which every article has
    ''' BestelldatenEingetragen set. Returns False at the first article without it.
    ''' </summary>
    Public Function BestelldatenFuerAlleEingetragen(ByRef lst As List(Of clsBaseArtikel)) As Boolean
        'checke ob für alleTitel die Kundenbestellnummer eingetragen wurde oder nicht,
        'wenn nicht müssen die Daten nochmals abgefragt werden.
        Dim ergebnis As Boolean = True

        If lst Is Nothing Then
            Return True
        End If

        For i As Integer = 0 To lst.Count - 1
            If Not lst(i).BestelldatenEingetragen Then
                ergebnis = False
                Exit Function
            End If
        Next

        Return ergebnis

    End Function

    ''' <summary>
    ''' Shows the order-data form once for the first article and copies its pickup name, note, order
    ''' and department marks, customer ID, reservation, stock-order and publisher-order flags to
    ''' every article, the first included. A cancelled form returns False, with a push info when
    ''' mitHinweis is True. An empty list skips the form but still returns True with the success
    ''' notice.
    ''' </summary>
    Public Function BestelldatenFuerAlleUebernehmen(ByRef list As List(Of clsBaseArtikel), Optional setBestelldatenEingetragen As Boolean = False, Optional mitHinweis As Boolean = True, Optional LieferantAbgleichen As Boolean = False) As Boolean
        'Bestelldaten für alle Artikel übernehbmen
        LogDB.LogEintrag(LOGMODUL.WARENKORB, "Einheitliche Bestelldaten werden eingetragen")

        If list.Count > 0 Then
            Dim tmpart As clsBaseArtikel = list(0)

            ' The first article and the list count go to showFormbestelldaten, and the entered
            ' values are read back from that same article object.
            If ArtikelHandler.showFormbestelldaten(tmpart, False, list.Count) = False Then
                If mitHinweis Then
                    objUtil.showPushInfo("Aktion wurde abgebrochen, Bestelldaten wurden nicht übernommen", 10)
                End If


                Return False
            Else
                For i As Integer = 0 To list.Count - 1
                    list(i).Abholername = tmpart.Abholername
                    list(i).Notiz = tmpart.Notiz
                    list(i).Bestellkennzeichen = tmpart.Bestellkennzeichen
                    list(i).Abteilungskennzeichen = tmpart.Abteilungskennzeichen
                    list(i).KundenID = tmpart.KundenID
                    ' BestelldatenEingetragen is set to the parameter. BestellenF7 passes True so
                    ' the quick-order check does not ask again; the cart variant passes False.
                    list(i).BestelldatenEingetragen = setBestelldatenEingetragen
                    list(i).Vormerken = tmpart.Vormerken
                    list(i).LagerBestellung = tmpart.LagerBestellung
                    list(i).Verlagsbestellung = tmpart.Verlagsbestellung
                    ' The supplier is copied only when LieferantAbgleichen is True; the
                    ' publisher-order mapping below runs in either case.
                    If LieferantAbgleichen = True Then
                        list(i).BestellenBei = tmpart.BestellenBei
                    End If

                    ' The publisher-order flag switches the supplier between each base value that
                    ' has a _Verlag counterpart and that counterpart. With Verlagsbestellung set,
                    ' a base value becomes its _Verlag variant; without it, a _Verlag value goes
                    ' back to its base value. Other suppliers stay as they are.
                    If list(i).Verlagsbestellung Then
                        If list(i).BestellenBei = BestellenBeiBarsortiment.Könemann Then
                            list(i).BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag
                        ElseIf list(i).BestellenBei = BestellenBeiBarsortiment.Bratavan Then
                            list(i).BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag
                        End If
                    Else
                        If list(i).BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag Then
                            list(i).BestellenBei = BestellenBeiBarsortiment.Könemann
                        ElseIf list(i).BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag Then
                            list(i).BestellenBei = BestellenBeiBarsortiment.Bratavan
                        End If
                    End If
                Next
            End If

        End If

        If mitHinweis Then
            objUtil.showPushInfo("Bestelldaten wurden für alle Artikel übernommen", 5)
        End If

        Return True
    End Function

    ''' <summary>
    ''' Logs the identifier each article is transferred under, shows the order module positioned
    ''' relative to the main form, and passes the list to createOrder, whose result is returned.
    ''' Messages and the module's visibility depend on BestellbuchNichtOeffnen and on the
    ''' SofortBestLief and SofortBestOK flags that createOrder leaves on the module.
    ''' </summary>
    Public Function BestellenGALRIVIK(ByVal colArtikel As List(Of clsBaseArtikel)) As Boolean
        'ok wir bestellen mit GALRIVIK

        'Bestellubersicht öffnen und Artikel vorhanden
        Dim objBestellmodul = ObjectHandler.Bestelluebersicht
        LogDB.LogEintrag(LOGMODUL.ORDER, "Übertragung in Bestellbuch wurde gestartet - Anzahl Artikel: " & colArtikel.Count)

        'auf edie Gültigkeit checken

        For i As Integer = 0 To colArtikel.Count - 1
            Try


                ' The logged identifier is the first match in the order EAN, ISBN, then a supplier
                ' number that fits BestellenBei; an article that matches none is not logged.
                ' Logging errors are caught per article, so they cannot stop the transfer.
                If colArtikel(i).EAN <> "" Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "EAN " & colArtikel(i).EAN & " wird in Bestellbuch übertragen")
                ElseIf colArtikel(i).ISBN <> "" Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "ISBN " & colArtikel(i).ISBN & " wird in Bestellbuch übertragen")
                ElseIf colArtikel(i).BratavanNummer <> "" And (colArtikel(i).BestellenBei = BestellenBeiBarsortiment.Könemann _
                                                            Or colArtikel(i).BestellenBei = BestellenBeiBarsortiment.Könemann_Verlag _
                                                            Or colArtikel(i).BestellenBei = BestellenBeiBarsortiment.Bratavan _
                                                            Or colArtikel(i).BestellenBei = BestellenBeiBarsortiment.Bratavan_Verlag) Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "BratavanNummer " & colArtikel(i).BratavanNummer & " wird in Bestellbuch übertragen")
                ElseIf colArtikel(i).KNVNummer <> "" And colArtikel(i).BestellenBei = BestellenBeiBarsortiment.KNV Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "KNVNummer " & colArtikel(i).KNVNummer & " wird in Bestellbuch übertragen")
                ElseIf colArtikel(i).UmbreitNummer <> "" And colArtikel(i).BestellenBei = BestellenBeiBarsortiment.Umbreit Then
                    LogDB.LogEintrag(LOGMODUL.ORDER, "UmbreitNummer " & colArtikel(i).UmbreitNummer & " wird in Bestellbuch übertragen")
                End If


            Catch ex As Exception
                LogDB.LogEintrag(LOGMODUL.ORDER, ex.Message)
            End Try

        Next
        'show the form
        'location um 25 Punkte verschieben wenn, dann sonst nicht damit sie sich nicht perfekt dort überlagert.
        objUtil.setlocation(objBestellmodul, ObjectHandler.MainForm)
        ObjectHandler.WaitHandler.show(objBestellmodul)

        ' setLocked(False) follows as soon as createOrder returns, so the module is released for
        ' the next order even when createOrder returned False.
        Dim result As Boolean = objBestellmodul.createOrder(colArtikel, False, False)

        '26.11.2013 - da objBestellmodul Static ist muss ich dort den Sperrvermerk entfernen
        objBestellmodul.setLocked(False)

        'Meist läuft dies jetzt sowieso im Hintergrund - also als selbst keine Option zum Einblenden mehr anbieten

        If Not ObjectHandler.Grunddaten.SettingsOrder.BestellbuchNichtOeffnen Then
            If result Then

                ' When the order book may open, it is shown if the immediate order did not run, or
                ' ran and failed. A successful immediate order is only logged.
                If objBestellmodul.SofortBestLief Then
                    If objBestellmodul.SofortBestOK Then
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Sofort Bestellung erfolgreich abgeschlossen, keine Fehler aufgetreten")
                    Else
                        objUtil.showPushInfo("Beim der Sofortbestellung ist ein Fehler aufgetreten. Der Vorgang wurde nicht versendet! Das Bestellbuch wird nun geöffnet.", 5)
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Sofort Bestellung fehlerhaft beendet, Fehlerprotokoll prüfen")
                        objBestellmodul.Show(True)
                    End If

                Else
                    objBestellmodul.Show(True)
                End If

            Else
                ' A failed createOrder is reported as an immediate-order error only if that order
                ' ran and was not OK; otherwise it is reported as a transfer error.
                If objBestellmodul.SofortBestLief And Not objBestellmodul.SofortBestOK Then
                    objUtil.showPushInfo("Unbekannter Fehler bei der Sofortbestellung. Der Vorgang wurde nicht versendet!", 5)
                    LogDB.LogEintrag(LOGMODUL.ORDER, "Unbekannter Fehler bei der Sofortbestellung. Der Vorgang wurde nicht versendet!")
                Else
                    LogDB.LogEintrag(LOGMODUL.ORDER, "Beim Übertragen in das Bestellmodul ist ein Fehler aufgetreten.")
                    objUtil.showPushInfo("Beim Übertragen in das Bestellmodul ist ein Fehler aufgetreten.", 5)
                End If
            End If
        Else
            ' With BestellbuchNichtOeffnen set, the module is never shown. Outcomes are reported
            ' through push infos, worded for one or several articles, and the immediate-order
            ' failure stays visible longer.
            If result Then
                If objBestellmodul.SofortBestLief Then
                    If objBestellmodul.SofortBestOK Then
                        LogDB.LogEintrag(LOGMODUL.ORDER, "Sofort Bestellung erfolgreich abgeschlossen, keine Fehler aufgetreten")
                        If colArtikel.Count = 1 Then
                            objUtil.showPushInfo("Der Artikel wurde in das Bestellmodul übertragen und bestellt", 5)
                        ElseIf colArtikel.Count > 1 Then
                            objUtil.showPushInfo("Die Artikel wurden in das Bestellmodul übertragen und bestellt", 5)
                        End If

                    Else
                        If colArtikel.Count = 1 Then
                            objUtil.showPushInfo("Der Artikel wurde in das Bestellmodul übertragen, bei der Sofortbestellung ist jedoch ein Fehler aufgetreten.", 20)
                        ElseIf colArtikel.Count > 1 Then
                            objUtil.showPushInfo("Die Artikel wurden in das Bestellmodul übertragen, bei der Sofortbestellung ist jedoch ein Fehler aufgetreten.", 20)
                        End If
                    End If

                Else
                    If colArtikel.Count = 1 Then
                        objUtil.showPushInfo("Der Artikel wurde in das Bestellmodul übertragen", 5)
                    ElseIf colArtikel.Count > 1 Then
                        objUtil.showPushInfo("Die Artikel wurden in das Bestellmodul übertragen", 5)
                    End If
                End If

            Else
                If objBestellmodul.SofortBestLief And Not objBestellmodul.SofortBestOK Then
                    objUtil.showPushInfo("Unbekannter Fehler bei der Sofortbestellung. Der Vorgang wurde nicht versendet!", 5)
                    LogDB.LogEintrag(LOGMODUL.ORDER, "Unbekannter Fehler bei der Sofortbestellung. Der Vorgang wurde nicht versendet!")
                Else
                    LogDB.LogEintrag(LOGMODUL.ORDER, "Beim Übertragen in das Bestellmodul ist ein Fehler aufgetreten.")
                    objUtil.showPushInfo("Beim Übertragen in das Bestellmodul ist ein Fehler aufgetreten.", 5)
                End If
            End If
        End If

        ' SofortBestLief is reset because the same module object is reused, so the next call does
        ' not see a leftover flag.
        objBestellmodul.SofortBestLief = False


        Return result

    End Function

    ''' <summary>
    ''' Builds one pipe-delimited row per article, puts all rows on the clipboard and then starts
    ''' the program at PfadExternesBestellprogramm. Each row has 100 positions, each followed by
    ''' '|', and only the positions handled in the Select are filled; a line break ends the row.
    ''' Returns True once the program is started. Returns False, after a message, when clipboard
    ''' access or the start throws.
    ''' </summary>
    Public Function ExportBiblosWINClipboard(ByVal ColArtikel As List(Of clsBaseArtikel)) As Boolean
        Dim tmpString As String = ""

        Try
            'Einlesen des Warenkorbs
            For i As Integer = 0 To ColArtikel.Count - 1
                Try
                    ' k runs from 1 to 100 and a '|' follows every position, so each value's
                    ' column is fixed by its k: the ISBN at k 3 always comes after exactly two
                    ' pipes. Positions not listed, and listed ones with only a comment, stay
                    ' empty.
                    For k = 1 To 100
                        Select Case k
                            ' Position 2 gets a short origin label, chosen by the first tested
                            ' substring found in DatenbankHerkunft. Nothing is written when none
                            ' matches.
                            Case 2
                                'Grosse Bezeichner
                                If ColArtikel(i).DatenbankHerkunft.Contains("KNV") Then
                                    tmpString &= "KV-Online"
                                ElseIf ColArtikel(i).DatenbankHerkunft.Contains("Könemann") Then
                                    tmpString &= "KÖ"
                                ElseIf ColArtikel(i).DatenbankHerkunft.Contains(SuchArt.DB_VLB) Then
                                    tmpString &= "VLO"
                                ElseIf ColArtikel(i).DatenbankHerkunft.Contains("Bratavan") Then
                                    tmpString &= "Bratavan-Online"
                                End If


                            Case 3
                                'ISBN
                                If Not ColArtikel(i).ISBN = "" Then
                                    tmpString &= ColArtikel(i).ISBN
                                End If
                            Case 9
                                'Autor
                                tmpString &= getAutorenString(ColArtikel(i), False)
                            Case 10
                                'Text1
                                If Not ColArtikel(i).Titel = "" Then
                                    ' Text values replace '|' with '-' so they cannot shift the
                                    ' following columns. Identifiers and supplier numbers such as
                                    ' ISBN, EAN, WarengruppeIndex and KNVNummer are written
                                    ' without that replacement.
                                    tmpString &= ColArtikel(i).Titel.Replace("|", "-")
                                End If
                            Case 11
                                'Text2
                                If Not ColArtikel(i).Untertitel = "" Then
                                    tmpString &= ColArtikel(i).Untertitel.Replace("|", "-")
                                End If
                            Case 17
                                'Erscheinungsjahr
                                If Not ColArtikel(i).Erscheinungsdatum = "" Then
                                    tmpString &= ColArtikel(i).Erscheinungsdatum.Replace("|", "-")
                                End If


                            Case 18
                                'Umfang 1x 2
                                If Not ColArtikel(i).Seiten = "" And Not ColArtikel(i).Abmessungen = "" Then
                                    tmpString &= ColArtikel(i).Seiten.Replace("|", "-") & " - " & ColArtikel(i).Abmessungen.Replace("|", "-")
                                ElseIf Not ColArtikel(i).Seiten = "" Then
                                    tmpString &= ColArtikel(i).Seiten.Replace("|", "-")
                                ElseIf Not ColArtikel(i).Abmessungen = "" Then
                                    tmpString &= ColArtikel(i).Abmessungen.Replace("|", "-")
                                End If


                            Case 19
                                'Höhe & Gewicht

                                If Not ColArtikel(i).Gewicht = "" Then
                                    tmpString &= ColArtikel(i).Gewicht.Replace("|", "-")
                                End If

                            ' Only the first price is used. When Preise has no first entry, the
                            ' exception sends the article to the per-article Catch below.
                            Case 24
                                'Artikelpreis
                                If Not ColArtikel(i).Preise(0).VKBrutto.ToString = "" Then
                                    tmpString &= ColArtikel(i).Preise(0).VKBrutto.ToString
                                End If

                            Case 26
                                'Sparte
                                If Not ColArtikel(i).Einband = "" Then
                                    tmpString &= ColArtikel(i).Einband.Replace("|", "-")
                                End If
                            Case 34
                                'Verlag = Verlagsbezeichnung
                                If Not ColArtikel(i).Verlag = "" Then
                                    tmpString &= ColArtikel(i).Verlag.Replace("|", "-")
                                End If
                            Case 37
                                'Buchgruppen-Index
                                If Not ColArtikel(i).WarengruppeIndex = "" Then
                                    tmpString &= ColArtikel(i).WarengruppeIndex
                                End If
                            Case 38
                                'Buchgruppe
                                If Not ColArtikel(i).Warengruppe = "" Then
                                    tmpString &= ColArtikel(i).Warengruppe
                                End If
                            Case 40
                                'Bratavan-Nummer
                                If Not ColArtikel(i).BratavanNummer = "" Then
                                    tmpString &= ColArtikel(i).BratavanNummer
                                End If
                            Case 41
                                'KNV-Nummer
                                If Not ColArtikel(i).KNVNummer = "" Then
                                    tmpString &= ColArtikel(i).KNVNummer
                                End If

                            Case 44
                                'Inhalt
                                If Not ColArtikel(i).Klappentext = "" Then
                                    tmpString &= ColArtikel(i).Klappentext.Replace("|", "-")
                                End If

                            Case 68
                                'EAN kann leer sein
                                If Not ColArtikel(i).EAN = "" Then
                                    tmpString &= ColArtikel(i).EAN
                                End If
                            Case 75
                                'KOE Nummer
                                If Not ColArtikel(i).KOENummer = "" Then
                                    tmpString &= ColArtikel(i).KOENummer
                                End If
                            Case 77
                                'Menge lieferbar
                                If Not ColArtikel(i).MengeLieferbar = "" Then
                                    tmpString &= ColArtikel(i).MengeLieferbar
                                End If
                            Case 78
                                '78=autorenfreigabe

                            Case 79
                                '79=Format

                            Case 80
                                '80=disponibel bis

                            Case 81
                                '81=oldverkaufspreis

                            Case 82
                                '82=hlevel zk

                            Case 83
                                '83=hlevel

                            Case 84
                                '84 = vlevel

                        End Select
                        tmpString = tmpString & "|"
                    Next
                    tmpString = tmpString & vbNewLine

                Catch ex As Exception
                    ' A failing article shows a message and the loop moves on to the next one;
                    ' positions appended before the failure stay in tmpString.
                    objUtil.showMessageOK("Bei der Übergabe des Artikels mit der ISBN " & ColArtikel(i).EAN & "ist ein Fehler aufgetreten. Bitte prüfen Sie diesen Artikel oder informieren Sie den Contoso Support", "Fehler")
                End Try
            Next

            ' Clear and then SetText replace the clipboard content with all rows at once, before
            ' Process.Start opens the external program.
            Clipboard.Clear()
            Clipboard.SetText(tmpString)


            'lokales Programm starten und Datei aufmachen
            Process.Start(ObjectHandler.Grunddaten.SettingsOrder.PfadExternesBestellprogramm)
            tmpString = ""
            Return True
        Catch ex As Exception
            objUtil.showMessageOK("Bei der Übergabe der Artikel nach BiblosWin ist ein Fehler aufgetreten. Die Artikel konnten eventuell nicht korrekt übergeben werden. Bitte überprüfen Sie diesen Vorgang oder informieren Sie den Contoso Support", "Fehler")
            Return False
        End Try


    End Function

    ''' <summary>
    ''' Asks for a target file and writes one identifier per line for every article in the list,
    ''' marked or not: the trimmed EAN, or the trimmed ISBN when the EAN is empty. Articles with
    ''' neither are skipped. When no article has one, nothing is written and no message appears. A
    ''' cancelled dialog does nothing.
    ''' </summary>
    Public Sub exportISBNList(ByVal lst As List(Of clsBaseArtikel))
        Dim sfile As String = ""
        Dim sfd As New SaveFileDialog
        sfd.InitialDirectory = "C:\"
        sfd.Filter = "Text Dateien (*.txt)|*.txt"
        sfd.FileName = "ISBNStapel.txt"

        If sfd.ShowDialog = DialogResult.OK Then
            sfile = sfd.FileName

            Dim isbnListe As String = ""

            For i As Integer = 0 To lst.Count - 1
                If Not Trim(lst(i).EAN) = "" Then
                    isbnListe &= Trim(lst(i).EAN) & vbNewLine
                ElseIf Not Trim(lst(i).ISBN) = "" Then
                    isbnListe &= Trim(lst(i).ISBN) & vbNewLine
                End If
            Next

            If Not isbnListe = "" Then
                ' FileWriteLine receives the folder with a trailing backslash and the file name
                ' separately, with FileMode.Create passed along as the mode.
                objUtil.FileWriteLine(IO.Path.GetDirectoryName(sfile) & "\", IO.Path.GetFileName(sfile), isbnListe, IO.FileMode.Create)

                objUtil.showMessageOK("Die ISBN Liste wurde erfolgreich unter " & sfile & " gespeichert", "Speicher OK")
            End If


        End If
    End Sub
End Class
