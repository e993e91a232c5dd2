' Builds the single-article detail view of a search form from one article object.
' ArtikelDetailsEintragen first fills fixed labels: identifiers, PDF, audio and video links,
' stock, and price. It then appends label and value control pairs to FlowPanel_Detaill in a fixed
' order, and afterwards sets availability, the cover and optional provider, bundle and publisher
' sections. Along the way it can fetch missing stock, branch stock and availability data from
' configured services and write the results back onto the article. The field m_CurShownArtikel
' holds the last shown article, which lets a repeated call for the same article return at once
' unless an update is forced.
Imports Quatero.Artikel

Partial Public Class Artikel_Suchen_Einzel
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements GALRIVIK.IArtikel_Suchen_Unterform

#Region "   Funktionen zum Bedienen der Detailansicht"
    ''' <summary>
    ''' Shows aArtikel in the detail area. Fetched data is written onto the article's own properties
    ''' (MengeAufLager, Filialbestände, MengeLieferbar, MeldeText, Image and others), so the
    ''' caller's object keeps it and showing it again needs fewer lookups. RabatteAnzeigen is or-ed
    ''' with a global setting before the discount tree is built. forceUpdate bypasses the early exit
    ''' for an article that is already displayed.
    ''' </summary>
    Private Sub ArtikelDetailsEintragen(ByRef aArtikel As clsBaseArtikel, ByVal RabatteAnzeigen As Boolean, Optional ByVal forceUpdate As Boolean = False)
        Dim i As Integer
        ' tmpstr is a scratch buffer shared by the edition, series and language blocks. Each of
        ' those blocks resets it to "" before use, so text from one section never leaks into the
        ' next.
        Dim tmpstr As String = ""
        ' downloadCover is set in the origin-specific block after the main Try. It makes the cover
        ' step download again even when the article already carries an image.
        Dim downloadCover As Boolean = False
        ' startCoverdownload is only set when manual stock retrieval is on and no deliverable
        ' quantity is known. Despite the name, it only switches the availability labels to their
        ' clickable "jetzt abrufen" state; it does not start any download itself.
        Dim startCoverdownload As Boolean = False

        ' Skips the whole rebuild when the same article is requested again. This avoids clearing
        ' the panel and repeating service calls on every selection event; forceUpdate lets a
        ' caller redraw after changing the article. A Nothing argument leaves m_CurShownArtikel
        ' pointing at the previous article.
        If m_CurShownArtikel.Equals(aArtikel) AndAlso Not forceUpdate Then
            Exit Sub
        Else
            If aArtikel IsNot Nothing Then
                m_CurShownArtikel = aArtikel
            End If
        End If
        ' Runs before anything is added, so every Controls.Add below appends to the panel as this
        ' call leaves it. The Update right after repaints that state before the slower lookups
        ' begin, so the user sees the area change at once.
        DetailBereichLeeren()
        '-----------------------------------------------------------------
        Me.FlowPanel_Detaill.Update()

        ' Selects the article-data tab button, because this rebuild always fills that view.
        Me.activateDetailButton(cmd_Switch_Artikeldaten)

        ' Everything up to the origin row sits in this one Try. An exception anywhere stops the
        ' remaining rows from being added and is only logged. The steps after End Try
        ' (stock-system info, availability, cover, provider, bundle and publisher data) still run.
        Try
            ' Throughout this method, "" and "0" both count as a missing value. Raw ISBN and EAN
            ' are written first. The next block on the formatted variants overwrites them when
            ' formatted values exist, and otherwise repeats the same raw rules, so the formatted
            ' form wins whenever present. Blue colour marks a field that holds a value.
            If (aArtikel.EAN <> "") And (aArtikel.EAN <> "0") And (aArtikel.ISBN <> "") And (aArtikel.ISBN <> "0") Then
                Detaill_ISBN.Text = aArtikel.ISBN
                Detaill_EAN.Text = aArtikel.EAN
                Detaill_ISBN.ForeColor = Color.Blue
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.EAN <> "") And (aArtikel.EAN <> "0") Then
                ' With only an EAN, the ISBN label shows the EAN as well, so that box is not left
                ' empty when any identifier exists. Only the EAN label is coloured in this case.
                Detaill_ISBN.Text = aArtikel.EAN
                Detaill_EAN.Text = aArtikel.EAN
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.ISBN <> "") And (aArtikel.ISBN <> "0") Then
                Detaill_ISBN.Text = aArtikel.ISBN
                Detaill_ISBN.ForeColor = Color.Blue
            End If

            If (aArtikel.EANFormatiert <> "") And (aArtikel.EANFormatiert <> "0") And _
            (aArtikel.ISBNFormatiert <> "") And (aArtikel.ISBNFormatiert <> "0") Then
                ' Same three-way choice as above, applied to the formatted strings. When neither
                ' formatted value is set, the trailing ElseIf branches repeat the raw-value
                ' choice, so the labels end up exactly as the first block left them. Example: a
                ' formatted EAN with an empty formatted ISBN puts the formatted EAN into both
                ' labels and colours only the EAN.
                Detaill_ISBN.Text = aArtikel.ISBNFormatiert
                Detaill_EAN.Text = aArtikel.EANFormatiert
                Detaill_ISBN.ForeColor = Color.Blue
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.EANFormatiert <> "") And (aArtikel.EANFormatiert <> "0") Then
                Detaill_ISBN.Text = aArtikel.EANFormatiert
                Detaill_EAN.Text = aArtikel.EANFormatiert
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.ISBNFormatiert <> "") And (aArtikel.ISBNFormatiert <> "0") Then
                Detaill_ISBN.Text = aArtikel.ISBNFormatiert
                Detaill_ISBN.ForeColor = Color.Blue
            ElseIf (aArtikel.EAN <> "") And (aArtikel.EAN <> "0") And (aArtikel.ISBN <> "") And (aArtikel.ISBN <> "0") Then
                Detaill_ISBN.Text = aArtikel.ISBN
                Detaill_EAN.Text = aArtikel.EAN
                Detaill_ISBN.ForeColor = Color.Blue
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.EAN <> "") And (aArtikel.EAN <> "0") Then
                Detaill_ISBN.Text = aArtikel.EAN
                Detaill_EAN.Text = aArtikel.EAN
                Detaill_EAN.ForeColor = Color.Blue
            ElseIf (aArtikel.ISBN <> "") And (aArtikel.ISBN <> "0") Then
                Detaill_ISBN.Text = aArtikel.ISBN
                Detaill_ISBN.ForeColor = Color.Blue
            End If

            ' A PDF URL counts as usable unless it is empty, "0", "-1" or contains one excluded
            ' host. "-1" also blocks the search offer in the next branch, so that value means no
            ' PDF entry is offered at all, only "nicht verfügbar".
            If (aArtikel.PDFURL <> String.Empty) And (aArtikel.PDFURL <> "0") And (aArtikel.PDFURL <> "-1") And (Not aArtikel.PDFURL.Contains("abcatalog.net")) Then
                Detaill_PDF.Text = "PDF Datei öffnen"
                Detaill_PDF.ForeColor = Color.Blue
            ElseIf aArtikel.DatenbankHerkunft.Contains(ObjectHandler.Grunddaten.AmazonZugang.Anzeigename) _
                And (aArtikel.PDFURL <> "-1") Then
                ' Without a usable URL, the search offer is shown only when the origin string
                ' contains the display name of the access entry held in Grunddaten.
                Detaill_PDF.Text = "Nach PDF Suchen"
                Detaill_PDF.ForeColor = Color.Blue
            Else
                Detaill_PDF.Text = "nicht verfügbar"
            End If

            If (aArtikel.AudioURL <> String.Empty) And (aArtikel.AudioURL <> "0") Then
                ' Audio and video use a simpler rule: any value other than "" or "0" turns on the
                ' blue action text. Otherwise "nicht verfügbar" is shown in the default colour.
                Detaill_Audio.Text = "jetzt anhören"
                Detaill_Audio.ForeColor = Color.Blue

            Else
                Detaill_Audio.Text = "nicht verfügbar"

            End If
            If (aArtikel.VideoURL <> String.Empty) And (aArtikel.VideoURL <> "0") Then
                Detaill_Video.Text = "jetzt ansehen"
                Detaill_Video.ForeColor = Color.Blue
            Else
                Detaill_Video.Text = "nicht verfügbar"
            End If
            ' Only one stock source is consulted, picked by the order of these tests. The first
            ' server flag wins; otherwise ComLagerServer is asked when NameComLagerServer is set;
            ' otherwise the API lookup runs when WhBookApiKey is set. Turning on two flags
            ' therefore never queries two sources.
            If ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
                If aArtikel.MengeAufLager = "-/-/-" Then
                    ' "-/-/-" is treated as "not yet fetched", because the query runs only while
                    ' the article still holds it. The lookup tries the ISBN first, then the EAN
                    ' when the result is still "-/-/-" and the EAN differs. An article that
                    ' already carries a real quantity is not queried again.
                    aArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(aArtikel.ISBN, aArtikel, False)
                    If aArtikel.MengeAufLager = "-/-/-" And Not aArtikel.ISBN = aArtikel.EAN Then
                        aArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(aArtikel.EAN, aArtikel, False)
                    End If
                End If
                ' Branch stock counts as missing when the list is empty or its first slot is
                ' Nothing. The same ISBN-then-EAN fallback as for MengeAufLager applies, and the
                ' EAN query is skipped when both codes are equal.
                If aArtikel.Filialbestände.Count = 0 Or aArtikel.Filialbestände(0) Is Nothing Then
                    aArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(aArtikel.ISBN)
                    If (aArtikel.Filialbestände.Count = 0 Or aArtikel.Filialbestände(0) Is Nothing) And Not aArtikel.ISBN = aArtikel.EAN Then
                        aArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(aArtikel.EAN)
                    End If
                End If
                If aArtikel.Filialbestände.Count > 0 And Not aArtikel.Filialbestände(0) Is Nothing Then
                    ' Sizes the branch-stock panel to fit the entries: 22 plus 55 per entry. For
                    ' example, three branches give 22 + 165 = 187. The height is left unchanged
                    ' when no entries came back.
                    Me.panel_Filialbestand.Height = 22 + 55 * aArtikel.Filialbestände.Count
                End If
            ElseIf ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
                If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ' The call receives the article object and returns nothing that is used here.
                    ' Any stock it finds must therefore arrive on the article's own properties
                    ' before MengeAufLager is read below.
                    ObjectHandler.ComLagerServer.getLagerdatenFromComServer(aArtikel, True)
                End If
            ElseIf ObjectHandler.Grunddaten.Allgemein.UseWhBookLagerAbgleich Then
                If Not ObjectHandler.Grunddaten.Allgemein.WhBookApiKey = String.Empty Then
                    If aArtikel.MengeAufLager = "-/-/-" Then
                        ' The API object is created only for this one lookup and released right
                        ' after it. It is asked only while MengeAufLager still holds the "-/-/-"
                        ' placeholder.
                        Dim wbapi As New clsBuchfreundAPI
                        aArtikel.MengeAufLager = wbapi.getLagerbestand(aArtikel)
                        wbapi = Nothing
                    End If
                End If
            End If

            ' Runs independently of the stock sources above. When the first server flag is off,
            ' the forced-branch flag is on and a connection string exists, branch stock is loaded
            ' anyway. Here the EAN is tried first and the ISBN only if the list is still empty,
            ' the reverse of the order used above.
            If Not ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver And ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich _
            And Not ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS = "" Then
                If aArtikel.EAN <> "" Then
                    aArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(aArtikel.EAN)
                End If
                If aArtikel.ISBN <> "" AndAlso (aArtikel.Filialbestände.Count = 0 Or aArtikel.Filialbestände(0) Is Nothing) Then
                    aArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(aArtikel.ISBN)
                End If
            End If

            ' zeigen: Werte aus LibrasAPI importieren 
            If aArtikel.MengeAufLager <> "" Then
                ' An empty MengeAufLager leaves the label as it was, so a missing value never
                ' overwrites the stock field with blank text.
                Detaill_AufLager.Text = aArtikel.MengeAufLager
            End If

            ' Called before the first label and value pair is appended, so anything it adds to the
            ' panel sits above all rows built below.
            insertVerkaufsranking(aArtikel)

            If (aArtikel.Produkttyp <> String.Empty) And (aArtikel.Produkttyp <> "0") Then
                ' From here on, each row is a label 120 wide followed by its value box.
                ' FlowPanel_Detaill lays controls out in the order they are added, so moving one
                ' of these blocks moves its row in the view. Produkttyp is shown in bold.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Produkttyp", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Produkttyp, False, "", False, FontStyle.Bold))
            End If
            If (aArtikel.UmbreitProduktgruppe <> String.Empty) And (aArtikel.UmbreitProduktgruppe <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Produktgruppe", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The product group is shown as its code, " - " and the description from the
                ' lookup. The lookup result is concatenated even when empty, giving the code
                ' followed by " - ".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.UmbreitProduktgruppe & " - " & ObjectHandler.UmbreitProduktgruppen.getProduktgruppenBezeichnung(aArtikel.UmbreitProduktgruppe), False, "", False, FontStyle.Bold))
            End If
            ' Both calls run between the product rows and the title-search row, so anything they
            ' append appears at exactly this position in the panel.
            checkProdukttyp(aArtikel)
            insertHinweise(aArtikel)
            ' Allg. Titelsuche
            If aArtikel.AllgemeinesStichwort <> "" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Allg. Titelsuche", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.AllgemeinesStichwort, True, "StichwortAllgemein"))
            End If
            ' Ordering rows appear only for the origin tested here and only for the product types
            ' "EBOOK" and "HÖRBUCH-DOWNLOAD". An EbookSalesPermission of "0" shows a plain notice
            ' instead of the flagged order entry. Both download types pass the same identifier
            ' "UMBREIT_ORDER_EBOOK".
            If aArtikel.DatenbankHerkunft.Contains("Umbreit") And aArtikel.Produkttyp = "EBOOK" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Ebook Bestellen", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                If aArtikel.EbookSalesPermission = "0" Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Dieses Ebook kann derzeit nicht gekauft werden! Verkaufsrecht wurde noch nicht eingeräumt."))
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Dieses Ebook kostenpflichtig bestellen", True, "UMBREIT_ORDER_EBOOK"))
                End If
            ElseIf aArtikel.DatenbankHerkunft.Contains("Umbreit") And aArtikel.Produkttyp = "HÖRBUCH-DOWNLOAD" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Hörbuch Bestellen", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                If aArtikel.EbookSalesPermission = "0" Then
                    ' The audiobook branch shows the same notice text as the ebook branch when
                    ' sales permission is "0".
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Dieses Ebook kann derzeit nicht gekauft werden! Verkaufsrecht wurde noch nicht eingeräumt."))
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Dieses Hörbuch als Download bestellen", True, "UMBREIT_ORDER_EBOOK"))
                End If
            End If

            ' Ebook Format
            If aArtikel.EbookFormat <> "" Then
                ' The three ebook rows (format, copy protection, info) test only for an empty
                ' string, so a literal "0" would be displayed.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Ebook Format", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.EbookFormat))
            End If
            ' Kopierschutz
            If aArtikel.EbookKopierschutz <> "" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Kopierschutz", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.EbookKopierschutz))
            End If
            ' EbookTextInfo anzeigen, falls vorhanden
            If aArtikel.EbookTextInfo <> "" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Ebook Info", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.EbookTextInfo))
            End If

            ' Autor
            Try
                ' Nested guards: a Nothing list or zero count adds nothing. The first author with
                ' a real name gets the "Autoren" label. Each further author gets an empty label in
                ' the panel colour, so the names line up under the first. If the first name is ""
                ' or "0" but later ones are set, those names appear without the "Autoren" heading.
                If Not aArtikel.Autoren Is Nothing Then
                    If aArtikel.Autoren.Count > 0 Then
                        If aArtikel.Autoren.Count > 0 AndAlso ((aArtikel.Autoren(0).Name <> String.Empty) And (aArtikel.Autoren(0).Name <> "0")) Then
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Autoren", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Autoren(0).Name, True, "Detaill_Autor"))
                        End If
                        ' Starts at 1 because index 0 was handled above; a list with one author
                        ' skips the loop.
                        For i = 1 To aArtikel.Autoren.Count - 1
                            If (aArtikel.Autoren(i).Name <> String.Empty) And (aArtikel.Autoren(i).Name <> "0") Then
                                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.FlowPanelFarbe))
                                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Autoren(i).Name, True, "Detaill_Autor"))
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                ' An author failure is contained here. It is logged and shown in the info bar, and
                ' the remaining rows are still built because this inner Catch keeps the outer one
                ' from firing.
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Auflisten Autoren von " & aArtikel.ISBN & " - " & ex.Message)
                ObjectHandler.MainForm.InfoLeisteSetzen("Fehler beim Auflisten der Autoren. Bitte informieren Sie den DORDEREL Support", HinweisTyp.Bad)
            End Try

            ' Herausgeber
            If (objStrings.nz(aArtikel.Herausgeber, "") <> String.Empty) And (objStrings.nz(aArtikel.Herausgeber, "") <> "0") Then
                ' The same Herausgeber test appears again further down, so an article with a
                ' publisher value shows this row in both places. This copy passes False as the
                ' second argument.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Herausgeber", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Herausgeber, False))
            End If
            ' TITEL
            If (objStrings.nz(aArtikel.Titel, "") <> String.Empty) And (objStrings.nz(aArtikel.Titel, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Titel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The title is passed True with "Detaill_Titel". This is the same True-plus-name
                ' pattern used by the rows whose text reads "zum Aufruf hier klicken" or
                ' "anklicken".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Titel, True, "Detaill_Titel"))
            End If
            ' Kurztitel
            If objStrings.nz(aArtikel.Kurztitel, "") <> String.Empty Then
                ' Kurztitel and TitelBand test only for an empty string, unlike most rows, so a
                ' literal "0" is shown.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Kurztitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Kurztitel, False))
            End If

            ' TITELBAND
            If (objStrings.nz(aArtikel.TitelBand, "") <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Titelband", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.TitelBand, False))
            End If
            ' Prices are shown only when objUtil.checkPreisAnzeigen allows it for this article.
            ' Otherwise the price label keeps whatever text it had.
            If objUtil.checkPreisAnzeigen(aArtikel) Then
                If aArtikel.Preise.Count > 0 Then
                    ' Walks the price list to the first entry whose VKBrutto text is neither empty
                    ' nor "0". With a currency code in WKZ, the value is formatted with two
                    ' decimals and that code (12.5 with "CHF" gives 12.50 CHF or 12,50 CHF,
                    ' depending on culture), and the loop stops. Without a code, "€" is appended
                    ' and the loop continues, so a later entry can overwrite the label.
                    For i = 0 To aArtikel.Preise.Count - 1
                        Try
                            If objStrings.nz(aArtikel.Preise(i).VKBrutto.ToString, "") <> String.Empty And objStrings.nz(aArtikel.Preise(i).VKBrutto.ToString, "") <> "0" Then
                                If (aArtikel.Preise(i).WKZ <> String.Empty) And (aArtikel.Preise(i).WKZ <> "0") Then
                                    Detaill_PreisD.Text = Format(aArtikel.Preise(i).VKBrutto, "0.00 " & aArtikel.Preise(i).WKZ)
                                    ' Red marks a price above the entry at the same index in
                                    ' PreiseOriginal, black otherwise. Each price is therefore
                                    ' compared only to its own original.
                                    If aArtikel.Preise(i).VKBrutto > aArtikel.PreiseOriginal(i).VKBrutto Then
                                        Detaill_PreisD.ForeColor = Drawing.Color.Red
                                    Else
                                        Detaill_PreisD.ForeColor = Drawing.Color.Black
                                    End If
                                    Exit For
                                Else
                                    Detaill_PreisD.Text = Format(aArtikel.Preise(i).VKBrutto, "0.00 €")
                                    If aArtikel.Preise(i).VKBrutto > aArtikel.PreiseOriginal(i).VKBrutto Then
                                        Detaill_PreisD.ForeColor = Drawing.Color.Red
                                    Else
                                        Detaill_PreisD.ForeColor = Drawing.Color.Black
                                    End If
                                End If
                            End If
                        Catch ex As Exception
                            ' A failure on one price entry is logged and reported in the info bar,
                            ' then the loop carries on with the next entry.
                            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim laden des Artikelpreis von " & aArtikel.ISBN & " - " & ex.Message)
                            ObjectHandler.MainForm.InfoLeisteSetzen("Beim laden des Artikelpreis ist ein Fehler aufgetreten. Bitte informieren Sie den DORDEREL Support.", HinweisTyp.Bad)
                        End Try
                    Next
                End If
            End If
            If aArtikel.PreisAenderugsdatum <> "" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Letzte Preisänderung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.PreisAenderugsdatum, False))
            End If
            ' Discounts are expanded when the caller asks for them or when RabattImmerAnzeigen is
            ' set. insertRabattFeld follows directly, so both discount parts sit together in the
            ' panel.
            insertRabattTree(aArtikel, RabatteAnzeigen Or ObjectHandler.Grunddaten.Allgemein.RabattImmerAnzeigen)
            insertRabattFeld(aArtikel)

            ' ASIN
            If (aArtikel.ASIN <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("ASIN", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.ASIN, True, "ArtikelASIN"))
            End If

            ' The three GUID rows and the search quantity test only for an empty string. Any of
            ' these GUIDs also forces insertZusatztext further down, even when the detail area is
            ' grouped.
            If (aArtikel.BELLETRA_ArtikelGUID <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("ArtikelNr", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_ArtikelGUID))
            End If
            If (aArtikel.BELLETRA_AngebotsGUID <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("AngebotsNR", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_AngebotsGUID))
            End If
            If (aArtikel.BELLETRA_GesuchsGUID <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("GesuchsNR", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_GesuchsGUID))
            End If
            If aArtikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE Then
                ' Only for the search-request origin: the validity date is compared with Date.Now.
                ' A date that is not later than now gets " - Abgelaufen" appended; yesterday's
                ' date, for example, shows as that date plus " - Abgelaufen".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Gültig bis", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                If (aArtikel.BELLETRA_GueltigBis > Date.Now) Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_GueltigBis.ToString))
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_GueltigBis.ToString & " - Abgelaufen"))
                End If
            End If
            If (aArtikel.BELLETRA_MengeGesucht <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Suchmenge", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BELLETRA_MengeGesucht))
            End If


            ' Verlag
            If (objStrings.nz(aArtikel.Verlag, "") <> String.Empty) And (objStrings.nz(aArtikel.Verlag, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verlag", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Verlag is passed True with "Detaill_Verlag", following the same pattern as title
                ' and authors.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Verlag, True, "Detaill_Verlag"))
            End If

            ' Untertitel
            If (objStrings.nz(aArtikel.Untertitel, "") <> String.Empty) And (objStrings.nz(aArtikel.Untertitel, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Untertitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Untertitel, Originaltitel, Titelübersetzung and Sachtitel pass True as the
                ' fourth argument and leave the second and third at their defaults.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Untertitel, , , True))
            End If

            ' Originaltitel
            If objStrings.nz(aArtikel.OriginalTitel, "") <> String.Empty And objStrings.nz(aArtikel.OriginalTitel, "") <> "0" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Originaltitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.OriginalTitel, , , True))
            End If

            ' TitelÜbersetzung
            If objStrings.nz(aArtikel.TitelTranslated, "") <> String.Empty And objStrings.nz(aArtikel.TitelTranslated, "") <> "0" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Titelübersetzung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.TitelTranslated, , , True))
            End If

            ' SachTitel
            If objStrings.nz(aArtikel.SachTitel, "") <> String.Empty And objStrings.nz(aArtikel.SachTitel, "") <> "0" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Sachtitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SachTitel, , , True))
            End If
            If aArtikel.DatenbankHerkunft.Contains("Umbreit") Then
                If aArtikel.MengeLieferbar = "" Then
                    ' For this origin, an unknown deliverable quantity is downloaded here. The
                    ' value is also copied onto m_CurShownArtikel, so the stored shown article
                    ' carries it too.
                    ObjectHandler.Searchhandler.Umbreit.downloadLagerdaten(aArtikel, "99")
                    m_CurShownArtikel.MengeLieferbar = aArtikel.MengeLieferbar
                End If
            End If
            ' Meldenummer
            If objStrings.nz(aArtikel.MeldeText, "") <> String.Empty And objStrings.nz(aArtikel.Meldenummer, "") <> String.Empty Then
                ' The message rows are exclusive: number and text together when both are
                ' non-empty, else the text alone, else the number alone. Only the single-field
                ' cases reject "0", so a number of "0" with a text still shows as "0 - text". All
                ' three variants are bold.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Meldenummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Meldenummer & " - " & aArtikel.MeldeText, , , , FontStyle.Bold))
            ElseIf objStrings.nz(aArtikel.MeldeText, "") <> String.Empty And objStrings.nz(aArtikel.MeldeText, "") <> "0" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Meldetext", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.MeldeText, , , , FontStyle.Bold))
            ElseIf objStrings.nz(aArtikel.Meldenummer, "") <> String.Empty And objStrings.nz(aArtikel.Meldenummer, "") <> "0" Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Meldenummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Meldenummer, , , , FontStyle.Bold))
            End If

            ' Erscheinungsjahr
            If (objStrings.nz(aArtikel.ErscheinungsJahr, "") <> String.Empty) And (objStrings.nz(aArtikel.ErscheinungsJahr, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Erscheinungsjahr", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.ErscheinungsJahr, , , , FontStyle.Bold))
            End If

            ' Erscheinungsdatum
            If (objStrings.nz(aArtikel.Erscheinungsdatum, "") <> String.Empty) And (objStrings.nz(aArtikel.Erscheinungsdatum, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Erscheinungsdatum", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Erscheinungsdatum, , , , FontStyle.Bold))
            End If

            ' Lieferbarkeitsdatum
            If (aArtikel.Lieferbarkeitsdatum <> String.Empty) And (aArtikel.Lieferbarkeitsdatum <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Lieferbar ab", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Lieferbarkeitsdatum is compared directly, without nz, before being shown under
                ' "Lieferbar ab".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Lieferbarkeitsdatum))
            End If

            ' Auflagen
            tmpstr = ""
            ' The edition text joins EANCollection(i).strW, one per line. The first element is
            ' probed before the loop. An empty collection throws at that probe, and the empty
            ' Catch drops the whole section silently; a Nothing strW in the first slot skips it
            ' too.
            If Not aArtikel.EANCollection Is Nothing Then
                Try
                    If Not aArtikel.EANCollection(0).strW Is Nothing Then
                        For i = 0 To aArtikel.EANCollection.Count - 1
                            tmpstr += aArtikel.EANCollection(i).strW & vbNewLine
                        Next
                        If tmpstr <> "" Then
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Auflagen", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(tmpstr))
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If
            ' Preisbindung
            Try
                ' Preisbindung reads only the first price. An empty price list throws there, and
                ' the empty Catch simply omits the row.
                If aArtikel.Preise(0).Preisbindung Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Preisbindung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Ja"))
                End If
            Catch ex As Exception

            End Try

            ' Subskription
            If (objStrings.nz(aArtikel.VorbestellPreis, "") <> String.Empty) And (objStrings.nz(aArtikel.VorbestellPreis, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Subskriptionspreis", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.VorbestellPreis))
            End If

            ' Format
            If (objStrings.nz(aArtikel.Abmessungen, "") <> String.Empty) And (objStrings.nz(aArtikel.Abmessungen, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Format", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Abmessungen))
            End If

            ' Einband
            If (objStrings.nz(aArtikel.Einband, "") <> String.Empty) And (objStrings.nz(aArtikel.Einband, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Einband", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' For the origin tested here, the binding code is translated through
                ' ObjectHandler.Produktformen and shown as "code - text". If the lookup returns
                ' "", only the label is added. If the lookup throws, the raw code is shown
                ' instead.
                If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB) Then
                    Try
                        Dim produktform As String = ObjectHandler.Produktformen(aArtikel.Einband)
                        If produktform <> "" Then
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Einband & " - " & produktform))
                        End If
                    Catch ex As Exception
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Einband))
                    End Try
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Einband))
                End If
            End If

            ' Beilage
            If (objStrings.nz(aArtikel.Beilage, "") <> String.Empty) And (objStrings.nz(aArtikel.Beilage, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Beilage", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Beilage))
            End If

            ' Auflage
            If (objStrings.nz(aArtikel.Auflage, "") <> String.Empty) And (objStrings.nz(aArtikel.Auflage, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Auflage", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Auflage))
            End If

            ' Laufzeit
            If (objStrings.nz(aArtikel.Laufzeit, "") <> String.Empty) And (objStrings.nz(aArtikel.Laufzeit, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Laufzeit", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Laufzeit))
            End If

            ' SeriesIdentifier
            If (objStrings.nz(aArtikel.SeriesIdentifier, "") <> String.Empty) And (objStrings.nz(aArtikel.SeriesIdentifier, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Reihentitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The series and hierarchy rows never display their identifiers. They show a fixed
                ' "anklicken" text with the names "Detaill_Serientitel" and
                ' "Detaill_Hierarchietitel".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Ja (zum abrufen anklicken)", True, "Detaill_Serientitel"))
            End If

            ' HierarchyIdentifier
            If (objStrings.nz(aArtikel.HierarchyIdentifier, "") <> String.Empty) And (objStrings.nz(aArtikel.HierarchyIdentifier, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Hierarchietitel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Ja (zum abrufen anklicken)", True, "Detaill_Hierarchietitel"))
            End If

            ' Band
            If (objStrings.nz(aArtikel.Band, "") <> String.Empty) And (objStrings.nz(aArtikel.Band, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Bandnummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Band, True, "Detaill_Bandnummer"))
            End If

            ' Reihe (Wert aus 3022 und ggf. Reihentitel aufbereiten
            If (objStrings.nz(aArtikel.Reihe, "") <> String.Empty) And (objStrings.nz(aArtikel.Reihe, "") <> "0") Then
                ' For the origin tested here, Reihe is shown raw as "Reihennummer". Otherwise a
                ' "Reihe" row sharing "Detaill_Serientitel" is added, plus a second row with
                ' composed text. For example, Reihe "12" with ReihenKZL "AB" and no ReihenText
                ' gives "Reihnnummer: 12" and "Reihenkürzel: AB" on two lines.
                If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_UMBREIT) Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Reihennummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Reihe))
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Reihe", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("Ja (zum abrufen anklicken)", True, "Detaill_Serientitel"))
                    tmpstr = ""
                    tmpstr = tmpstr & "Reihnnummer: " & aArtikel.Reihe
                    If (objStrings.nz(aArtikel.ReihenKZL, "") <> String.Empty) And (objStrings.nz(aArtikel.ReihenKZL, "") <> "0") Then
                        tmpstr = tmpstr & vbNewLine & "Reihenkürzel: " & aArtikel.ReihenKZL
                    End If
                    If (objStrings.nz(aArtikel.ReihenText, "") <> String.Empty) And (objStrings.nz(aArtikel.ReihenText, "") <> "0") Then
                        tmpstr = tmpstr & vbNewLine & "Reihentext: " & aArtikel.ReihenText
                    End If
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(tmpstr))
                End If
            End If

            ' Verlagsreihe
            If (aArtikel.Verlagsreihe <> String.Empty) And (aArtikel.Verlagsreihe <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verlagsreihe", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Verlagsreihe is compared directly, without nz, and passed True with
                ' "Verlagsreihe".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Verlagsreihe, True, "Verlagsreihe"))
            End If

            ' Seitenanzahl
            If (objStrings.nz(aArtikel.Seiten, "") <> String.Empty) And (objStrings.nz(aArtikel.Seiten, "") <> "0") Then
                ' Seiten also carries durations. Any value containing "Min" is labelled "Länge"
                ' instead of "Seitenanzahl", so "74 Min" and "320" get different headings.
                If aArtikel.Seiten.Contains("Min") Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Länge", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Seitenanzahl", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                End If

                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Seiten))
            End If

            ' FSK
            If (objStrings.nz(aArtikel.FSK, "") <> String.Empty) And (objStrings.nz(aArtikel.FSK, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("FSK Freigabe", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.FSK))
            End If

            ' Altersempfehlung
            If (objStrings.nz(aArtikel.Altersempfehlung, "") <> String.Empty) And (objStrings.nz(aArtikel.Altersempfehlung, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Altersempfehlung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Altersempfehlung))
            End If

            ' WarengruppeIndex
            If (objStrings.nz(aArtikel.WarengruppeIndex, "") <> String.Empty) And (objStrings.nz(aArtikel.WarengruppeIndex, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Warengruppenindex", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' A numeric index is looked up in ObjectHandler.WarengruppenIndex and shown as
                ' "index - text". A failing lookup or a non-numeric value falls back to the raw
                ' index.
                If IsNumeric(aArtikel.WarengruppeIndex) Then
                    Try
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.WarengruppeIndex & " - " & ObjectHandler.WarengruppenIndex(CInt(aArtikel.WarengruppeIndex)), , , True))
                    Catch ex As Exception
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.WarengruppeIndex, , , True))
                    End Try
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.WarengruppeIndex, , , True))
                End If
            End If

            ' Warengruppe
            If (objStrings.nz(aArtikel.Warengruppe, "") <> String.Empty) And (objStrings.nz(aArtikel.Warengruppe, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Warengruppe", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                If objStrings.nz(aArtikel.QuelleWarengruppe, "") <> String.Empty Then
                    ' With a QuelleWarengruppe, the source prefix is joined to the group code with
                    ' no separator. Otherwise a code that is numeric after Trim is looked up in
                    ' ObjectHandler.Warengruppen and shown as "code text"; any lookup failure
                    ' shows the code alone.
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.QuelleWarengruppe & aArtikel.Warengruppe, , , True))
                Else
                    Dim anzTxt As String = ""
                    If IsNumeric(Trim(aArtikel.Warengruppe)) Then
                        Try
                            anzTxt = aArtikel.Warengruppe & " " & ObjectHandler.Warengruppen(CInt(aArtikel.Warengruppe))
                        Catch ex As Exception
                            anzTxt = aArtikel.Warengruppe
                        End Try
                    Else
                        anzTxt = aArtikel.Warengruppe
                    End If
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(anzTxt, , , True))
                End If
            End If
            If Not aArtikel.TrackListe Is Nothing Then
                If aArtikel.TrackListe.Count > 0 Then
                    ' Tracks are listed one per row, and only the first row carries the
                    ' "Trackliste" heading. Within this method, these are the only calls passing
                    ' the extra True to the label and the last True to the value box.
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Trackliste", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, True))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.TrackListe(0), , , False, , , , True))
                    For i = 1 To aArtikel.TrackListe.Count - 1
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben, True))
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.TrackListe(i), , , False, , , , True))
                    Next
                End If
            End If

            ' Erfassungsdatum
            If (objStrings.nz(aArtikel.Erfassungsdatum, "") <> String.Empty) And (objStrings.nz(aArtikel.Erfassungsdatum, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Erfassungsdatum", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The three date rows (capture, change, access) follow the usual ""/"0" rule and
                ' show the text exactly as stored.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Erfassungsdatum))
            End If

            ' Aenderungsdatum
            If (objStrings.nz(aArtikel.Aenderungsdatum, "") <> String.Empty) And (objStrings.nz(aArtikel.Aenderungsdatum, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Änderungsdatum", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Aenderungsdatum))
            End If

            ' Zugangsdatum
            If (objStrings.nz(aArtikel.Zugansdatum, "") <> String.Empty) And (objStrings.nz(aArtikel.Zugansdatum, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Zugangsdatum", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Zugansdatum))
            End If

            ' Gewicht
            If (objStrings.nz(aArtikel.Gewicht, "") <> String.Empty) And (objStrings.nz(aArtikel.Gewicht, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Gewicht", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Gewicht))
            End If

            ' KNVNummer
            If (objStrings.nz(aArtikel.KNVNummer, "") <> String.Empty) And (objStrings.nz(aArtikel.KNVNummer, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("KNV Nr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Of the four supplier numbers, the first, third and fourth pass True with a
                ' Filter_ identifier. The KOENummer row is plain text.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.KNVNummer, True, "Filter_KNVNr"))
            End If

            ' KOENummer
            If (objStrings.nz(aArtikel.KOENummer, "") <> String.Empty) And (objStrings.nz(aArtikel.KOENummer, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Könemann Nr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.KOENummer))
            End If

            ' BratavanNr
            If (objStrings.nz(aArtikel.BratavanNummer, "") <> String.Empty) And (objStrings.nz(aArtikel.BratavanNummer, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Bratavan Nr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BratavanNummer, True, "Filter_BratavanNr"))
            End If

            ' Umbreitnummer 
            If (objStrings.nz(aArtikel.UmbreitNummer, "") <> String.Empty) And (objStrings.nz(aArtikel.UmbreitNummer, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Umbreit Nr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.UmbreitNummer, True, "Filter_UmbreitNr"))
            End If

            ' LiBraSID
            If objStrings.nz(aArtikel.LibrasArtikelnr, "") <> String.Empty Then
                ' LiBraSNummer
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("LiBraS ArtikelNr.", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' LibrasArtikelnr tests only for an empty string, so "0" is displayed.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.LibrasArtikelnr))
            End If

            ' Zusatznummern
            If (objStrings.nz(aArtikel.Schulbuchnummer, "") <> String.Empty) And (objStrings.nz(aArtikel.Schulbuchnummer, "") <> "0") Then
                ' Schulbuch-Ausgabetyp
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Schulbuchnummr", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The school-book, EDIS and SBZ numbers use the usual ""/"0" rule and plain value
                ' boxes.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Schulbuchnummer))
            End If
            If (objStrings.nz(aArtikel.EDISNummer, "") <> String.Empty) And (objStrings.nz(aArtikel.EDISNummer, "") <> "0") Then
                ' EDIS Nummer
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("EDIS Nummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.EDISNummer))
            End If
            If (objStrings.nz(aArtikel.SBZNumer, "") <> String.Empty) And (objStrings.nz(aArtikel.SBZNumer, "") <> "0") Then
                ' SBZ Nummer
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("SBZ Nummer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SBZNumer))
            End If

            ' Herausgeber
            If (objStrings.nz(aArtikel.Herausgeber, "") <> String.Empty) And (objStrings.nz(aArtikel.Herausgeber, "") <> "0") Then
                ' Second publisher row; it passes only the text, so it uses the default flags of
                ' getDetaillTextBox.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Herausgeber", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Herausgeber))
            End If

            ' Packungsgroesse (für GU-Zubehör
            If (objStrings.nz(aArtikel.Packungsgroese, "") <> String.Empty) And (objStrings.nz(aArtikel.Packungsgroese, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Packungsgröße", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Packungsgroese))
            End If

            ' Remissionsrecht
            If (objStrings.nz(aArtikel.Remissionsrecht, "") <> String.Empty) And (objStrings.nz(aArtikel.Remissionsrecht, "") <> "0") Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Remissionsrecht", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Remissionsrecht))
            End If

            ' Sprache
            If (objStrings.nz(aArtikel.Sprache, "") <> String.Empty) And (objStrings.nz(aArtikel.Sprache, "") <> "0") Then
                If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_UMBREIT) Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Sprache", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Try
                        ' For the origin tested here, the language code is lowercased and looked
                        ' up in the language table on ObjectHandler.Sprachen. A failed lookup
                        ' shows the raw value. Other origins always show the raw value.
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(ObjectHandler.Sprachen.Umbreit(LCase(aArtikel.Sprache))))
                    Catch ex As Exception
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Sprache))
                    End Try
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Sprache", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Sprache))
                End If
            End If

            ' Sprachschlüssel
            tmpstr = ""
            ' Language keys are joined with " - ", and empty or "0" keys are skipped. For the
            ' origin tested here, a numeric key gets its name from the language table, as
            ' "key(name) - ". Other keys, and keys whose lookup throws, are copied as they are.
            For i = 0 To aArtikel.Sprachschluessel.Count - 1
                If (aArtikel.Sprachschluessel(i) <> String.Empty) And (aArtikel.Sprachschluessel(i) <> "0") Then
                    If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_KNV) Then
                        Try
                            If IsNumeric(Trim(aArtikel.Sprachschluessel(i))) Then
                                tmpstr = tmpstr & aArtikel.Sprachschluessel(i) & "(" & ObjectHandler.Sprachen.KNV(CInt(aArtikel.Sprachschluessel(i))) & ") - "
                            Else
                                tmpstr = tmpstr & aArtikel.Sprachschluessel(i) & " - "
                            End If
                        Catch ex As Exception
                            tmpstr = tmpstr & aArtikel.Sprachschluessel(i) & " - "
                        End Try
                    Else
                        tmpstr = tmpstr & aArtikel.Sprachschluessel(i) & " - "
                    End If
                End If
            Next
            If tmpstr <> String.Empty Then
                ' Cuts the trailing " - " that every appended key ends with. For example, "ger -
                ' eng - " has 12 characters; Mid(…,1,9) keeps "ger - eng".
                tmpstr = Mid(tmpstr, 1, tmpstr.Length - 3)
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Sprachschlüssel", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(tmpstr, , , True))
            End If

            ' ----------------------------------------------------------------------
            ' Importdatenrahmen von Umbreit
            ' ----------------------------------------------------------------------
            tmpstr = ""

            ' The additional text block is added when grouping is off. It is also added regardless
            ' of grouping when the article carries any of the three GUIDs checked earlier.
            If Not ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren Or (aArtikel.BELLETRA_AngebotsGUID <> "" Or aArtikel.BELLETRA_ArtikelGUID <> "" Or aArtikel.BELLETRA_GesuchsGUID <> "") Then
                insertZusatztext(aArtikel)
            End If

            ' SellerID
            If (aArtikel.SellerID <> String.Empty) Then
                ' Seller fields test only for an empty string and are shown as plain text.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkäufer ID", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SellerID))
            End If

            ' SellerName
            If (aArtikel.SellerName <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkäufer", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SellerName))
            End If

            ' SellerCountry
            If (aArtikel.SellerCountry <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkaufsland", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SellerCountry))
            End If

            ' Bestellnummer
            If (aArtikel.Bestellnummer <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("BestellNr", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' Both order numbers use the label "BestellNr", so an article with both shows two
                ' rows under the same heading.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Bestellnummer))
            End If
            ' Bestellnummer aus Quatero ~~~~> Buchfreund
            If (aArtikel.BestellnummerBuchfreund <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("BestellNr", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.BestellnummerBuchfreund))
            End If

            ' Kommentar
            If (aArtikel.Comment <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Kommentar", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Comment, , , True))
            End If

            ' Versandart
            If (aArtikel.Versandart <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Versandart", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Versandart))
            End If

            ' Versandkosten
            If (aArtikel.Versandkosten <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Versandkosten", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Versandkosten))
            End If

            ' VersandkostenAusland
            If (aArtikel.VersandkostenAusland <> String.Empty) AndAlso (aArtikel.VersandkostenAusland <> "0,00") Then
                ' Foreign shipping cost is also hidden when it is the literal "0,00", not only
                ' when empty.
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Versandk. Ausland", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.VersandkostenAusland))
            End If

            ' VersandNachLand
            If (aArtikel.VersandNachLand <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Versand nach", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.VersandNachLand))
            End If

            ' ProduktURL
            If (aArtikel.PageURL <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Artikel URL", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' The URL rows show a fixed text instead of the URL, paired with the names
                ' "ArtikelURL" and "NutzermeinungURL".
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("zum Aufruf hier klicken", True, "ArtikelURL"))
            End If

            ' CustomerReviewsURL
            If (aArtikel.CustomerReviewsURL <> String.Empty) Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Nutzermeinung URL", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox("zum Aufruf hier klicken", True, "NutzermeinungURL"))
            End If

            ' Rezension/Lesermeinungen (über Webservice)
            If Not ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren Then
                ' Reader reviews, and the additional info further down, are left out when the
                ' detail area is grouped.
                insertLesermeinung(aArtikel)
            End If

            ' VerkäuferBewertung
            Try
                ' The rating text goes through nz and CDbl. A non-numeric rating throws, and the
                ' empty Catch omits the row. A rating of zero is hidden as well.
                If (aArtikel.SellerRating <> "") And (CDbl(objStrings.nz(aArtikel.SellerRating, "0")) <> 0) Then
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Verkäufer Bewertung", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.SellerRating))
                End If
            Catch ex As Exception

            End Try



            ' ----------------------------------------------------------------------
            ' Importdatenrahmen von Amazon
            ' ----------------------------------------------------------------------
            If Not ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren Then
                insertZusatzInfo(aArtikel)
            End If


            ' Unterauflagen als Bezeichnung von Titel-Comboboxen
            If Not aArtikel.Auflagen Is Nothing Then
                If aArtikel.Auflagen.Count > 0 Then
                    ' Only slot 0 is tested before the section starts. If that slot is Nothing,
                    ' the whole section is skipped even when later slots hold values. Each edition
                    ' is passed True with "Filter_EANISBN".
                    If aArtikel.Auflagen(0) IsNot Nothing Then
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Auflagen", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Auflagen(0), True, "Filter_EANISBN"))
                        For i = 1 To aArtikel.Auflagen.Count - 1
                            If aArtikel.Auflagen(i) IsNot Nothing Then
                                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                                Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.Auflagen(i), True, "Filter_EANISBN"))
                            End If
                        Next
                    End If
                End If
            End If
            ' Neuauflage
            If Not aArtikel.NeuAuflage Is Nothing Then
                If Not aArtikel.NeuAuflage = "" Then
                    ' A new-edition value gets "Filter_KNVNr" only for the origin tested here;
                    ' otherwise it is plain text.
                    If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_KNV) Then
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("NeuAuflage", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.NeuAuflage, True, "Filter_KNVNr"))
                    Else
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("NeuAuflage", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                        Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.NeuAuflage))
                    End If

                End If
            End If


            ' Herkunft
            If aArtikel.DatenbankHerkunft <> String.Empty Then
                Me.FlowPanel_Detaill.Controls.Add(getDetaillLable("Herkunft", 120, ContentAlignment.MiddleLeft, DetailColor.Hervorgehoben))
                ' For the origin equal to this constant, the Region number of the access settings
                ' picks the country suffix: 0 Deutschland, 1 Italy, 2 France, 3 USA, 4 UK. Any
                ' other number shows the origin alone.
                If (aArtikel.DatenbankHerkunft = SuchArt.DB_AMAZON) Then
                    Select Case ObjectHandler.Grunddaten.AmazonZugang.Region
                        Case 0
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft & " Deutschland", , , True))
                        Case 2
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft & " France", , , True))
                        Case 1
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft & " Italy", , , True))
                        Case 4
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft & " UK", , , True))
                        Case 3
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft & " USA", , , True))
                        Case Else
                            Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft, , , True))
                    End Select
                Else
                    Me.FlowPanel_Detaill.Controls.Add(getDetaillTextBox(aArtikel.DatenbankHerkunft, , , True))
                End If
            End If

        Catch ex As Exception
            ' Only logged here, with no info-bar message, unlike the narrower Catch blocks inside
            ' the main block.
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim laden der Artikeldetails von " & aArtikel.ISBN & " - " & ex.Message)
        End Try
        ' Runs even when the main block failed, so the stock-system info is always attempted.
        insertWWSInfo(aArtikel)
        Me.FlowPanel_Detaill.Update()
        ' For origins containing this text, a missing deliverable quantity is requested from the
        ' web service, unless manual retrieval is configured. The first response record supplies
        ' quantity and release date. The message text and number are copied only when present or
        ' specified, so earlier values survive an empty reply.
        If aArtikel.DatenbankHerkunft.Contains("KNV") Then
            If aArtikel.MengeLieferbar = "" Then
                If Not ObjectHandler.Grunddaten.KNVZugang.LagerbestandManuell Then
                    Dim knvAPI = New clsKNVAPI
                    Try
                        Dim response As KNVWebserviceV2.OLAResponseType = Nothing
                        If aArtikel.ISBN <> "" Then
                            ' When neither ISBN nor EAN is set, response stays Nothing. The With
                            ' block then throws, and the empty Catch leaves the article unchanged.
                            response = knvAPI.StartQuickOla(aArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                        ElseIf aArtikel.EAN <> "" Then
                            response = knvAPI.StartQuickOla(aArtikel, 99, "Anfrage", "ISBN", "", "", "", "", False)
                        End If
                        With response.OLAResponseRecord(0)
                            aArtikel.MengeLieferbar = .Lieferbaremenge
                            If Not .Meldetext = "" Then aArtikel.MeldeText = .Meldetext
                            If .MeldenummerSpecified Then aArtikel.Meldenummer = .Meldenummer
                            ' Erscheinungsdatum is overwritten unconditionally with the reply's
                            ' release date.
                            aArtikel.Erscheinungsdatum = .Erscheinungstermin
                        End With
                        ' MengeLieferbar is a string compared with 0 here, so Visual Basic
                        ' converts it. A non-numeric value throws into the empty Catch, leaving
                        ' Lieferbar as it was. A positive number sets Lieferbar to True; zero
                        ' leaves it unchanged.
                        If aArtikel.MengeLieferbar > 0 Then aArtikel.Lieferbar = True

                    Catch ex As Exception

                    End Try
                    knvAPI = Nothing
                Else
                    ' With manual retrieval on, nothing is queried. The flag only makes the
                    ' availability labels show the blue "jetzt abrufen" text, or "n.v." for
                    ' ebooks.
                    startCoverdownload = True
                End If
            End If

            If aArtikel.ImageURL = String.Empty Then
                If ObjectHandler.Grunddaten.KNVZugang.CoverDownloadOnlyOnDetail Then
                    ' KNV cover bei Bedarf
                    Dim knvCoverAPI = New clsKNVAPI
                    knvCoverAPI = Nothing
                    ' Set only when ImageURL is empty and the detail-only cover setting is on. The
                    ' later download still requires a non-empty ImageURL, so the flag takes effect
                    ' only if ImageURL is filled before the cover step.
                    downloadCover = True
                End If
            End If
        End If
        ' The publisher-data call runs for every article, regardless of origin, before the cover
        ' is loaded.
        getPublisherDataVLB(aArtikel)
        If Not aArtikel.WeitereBilder Is Nothing Then
            ' The extra-pictures button is shown whenever WeitereBilder is not Nothing, even if
            ' the list is empty. This method never hides it.
            cmd_weitereBilder.Visible = True
            cmd_weitereBilder.Enabled = True
        End If

        Try

            ' A picture is downloaded when the article has none or downloadCover demands it, but
            ' only if there is a URL. The second argument tells DownloadPicture whether the origin
            ' contains the constant that also yields "n.v." availability below. The result is
            ' mirrored onto m_CurShownArtikel.
            If (aArtikel.Image Is Nothing Or downloadCover) And aArtikel.ImageURL <> String.Empty Then
                aArtikel.Image = objStrings.DownloadPicture(aArtikel.ImageURL, aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB))
                m_CurShownArtikel.Image = aArtikel.Image
            End If
            If startCoverdownload Then
                ' With the manual flag, ebooks show a static "n.v." in black. Other items show the
                ' blue "jetzt abrufen" text in both availability labels.
                If objUtil.isEbook(aArtikel) Then
                    Detaill_verfuegbar.ForeColor = Color.Black
                    Detaill_MengeLieferbar.ForeColor = Color.Black
                    Detaill_verfuegbar.Text = "n.v."
                    Detaill_MengeLieferbar.Text = "n.v."
                Else
                    Detaill_verfuegbar.Text = "jetzt abrufen"
                    Detaill_MengeLieferbar.Text = "jetzt abrufen"
                    Detaill_verfuegbar.ForeColor = Color.Blue
                    Detaill_MengeLieferbar.ForeColor = Color.Blue
                End If
            Else
                ' Without the manual flag, both labels are reset to black first, so an earlier
                ' blue or orange-red colour does not carry over. One origin always shows "n.v.";
                ' others show "ja" or "nein" from Lieferbar and the quantity text unchanged.
                Detaill_verfuegbar.ForeColor = Color.Black
                Detaill_MengeLieferbar.ForeColor = Color.Black
                ' Verfügbar (Tripple)
                If aArtikel.DatenbankHerkunft.Contains(SuchArt.DB_VLB) Then
                    Detaill_verfuegbar.Text = "n.v."
                    Detaill_MengeLieferbar.Text = "n.v."
                Else
                    If objStrings.nz(aArtikel.Lieferbar.ToString, "") <> String.Empty Then
                        If aArtikel.Lieferbar Then
                            Detaill_verfuegbar.Text = "ja"
                        Else
                            Detaill_verfuegbar.Text = "nein"
                        End If
                    End If
                    ' Lieferbare Menge (Tripple)
                    If objStrings.nz(aArtikel.MengeLieferbar, "") <> String.Empty Then
                        Detaill_MengeLieferbar.Text = aArtikel.MengeLieferbar
                        ' A quantity text containing "ab " is shown in orange-red; any other text
                        ' stays black.
                        If aArtikel.MengeLieferbar.Contains("ab ") Then
                            Detaill_MengeLieferbar.ForeColor = Color.OrangeRed
                        End If
                    End If
                End If

            End If
        Catch ex As Exception
            ' A download failure is logged and reported, and setCover below still runs with
            ' whatever Image holds.
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Cover von " & aArtikel.ISBN & " downloaden - " & ex.Message)
            ObjectHandler.MainForm.InfoLeisteSetzen("Fehler beim Download des Covers. Bitte informieren Sie den DORDEREL Support", HinweisTyp.Bad)
        End Try
        Try


            Me.FlowPanel_Detaill.Update()
            ' setCover runs in its own Try after the panel repaint. A cover failure is reported
            ' separately and does not affect the rows already built. A Nothing image is passed on
            ' as is.
            setCover(aArtikel.Image, True)
            Me.Picture_main.Update()

        Catch ex As Exception
            LogDB.LogEintrag(LOGMODUL.BIBLIO, "Cover beim laden des Covers von " & aArtikel.ISBN & " - " & ex.Message)
            ObjectHandler.MainForm.InfoLeisteSetzen("Fehler beim laden des Covers. Bitte informieren Sie den DORDEREL Support", HinweisTyp.Bad)
        End Try
        ' ------------------------------------------------------------
        ' Daten zu Anbieter holen
        ' ------------------------------------------------------------
        If Not aArtikel.AdresseAnbieter Is Nothing AndAlso aArtikel.AdresseAnbieter.DatenGeholt Then
            ' Provider data is shown only when the address object exists and reports DatenGeholt;
            ' AndAlso keeps the second test from running on Nothing.
            showAnbieterData(aArtikel, True)
        End If

        If Not ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren Then

            ' ------------------------------------------------------------
            ' Bundle-Daten holen
            ' ------------------------------------------------------------
            Try
                ' Bundle and publisher sections are built only when the detail area is not
                ' grouped, each in its own Try so that one failing does not stop the other. These
                ' two report through SetInfoLeiste.Invoke rather than InfoLeisteSetzen.
                InsertBundleData(aArtikel)
            Catch ex As Exception
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Laden der Bundle-Informationen von " & aArtikel.ISBN & " - " & ex.Message)
                ObjectHandler.MainForm.SetInfoLeiste.Invoke("Beim laden der Bundle-Informationen ist ein Fehler aufgetreten. Bitte informieren Sie den dordeRel Support", HinweisTyp.Bad)
            End Try
        End If

        If Not ObjectHandler.Grunddaten.Allgemein.DetailbereichGruppieren Then

            ' ------------------------------------------------------------
            ' Daten zu Verlag holen
            ' ------------------------------------------------------------
            Try
                ' Publisher data runs last, so anything it adds follows the bundle section and
                ' every row built above.
                showPublisherData(aArtikel, True)
            Catch ex As Exception
                LogDB.LogEintrag(LOGMODUL.BIBLIO, "Fehler beim Laden der Verlagsdaten von " & aArtikel.ISBN & " - " & ex.Message)
                ObjectHandler.MainForm.SetInfoLeiste.Invoke("Beim laden der Verlagsdaten ist ein Fehler aufgetreten. Bitte informieren Sie den dordeRel Support", HinweisTyp.Bad)
            End Try
        End If
    End Sub


#End Region

End Class
