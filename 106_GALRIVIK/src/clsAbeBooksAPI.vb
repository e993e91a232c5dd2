' Queries a book-listing web service on one regional site, turns each returned listing into an
' article object and hands it to a shared result list and the main form. SucheAbsetzen builds the
' query from the search criteria, fetches the XML through getNetResult and counts its <Book>
' elements. It then calls GefundeneDatenÜbernehmen once per listing, followed by AddNewArtikel.
' Each listing is taken from GefundeneTitel. intCurDocument counts the listings mapped so far and
' is compared with intAnzahlGefunden to decide when the loop and the search are done. Prices are
' converted and then marked up according to the access settings in zugang.
Imports GALRIVIK.Konstanten
Imports System.Net
Imports System.Text
Imports System.IO
Imports System.Security.Cryptography
Imports System.Web

Public Class clsAbeBooksAPI
    Inherits clsBaseBibliographieAPI


    Private intOpenCount As Integer
    ''' <summary>
    ''' Access settings shared with the rest of the program: service URL, maximum hit count and the
    ''' price and postage markups.
    ''' </summary>
    Private zugang As clsZVABZugang = Grunddaten.ZVABZugang
    ''' <summary>
    ''' Holds the raw response XML; GefundeneDatenÜbernehmen reads the next &lt;Book&gt; block from
    ''' it on each call.
    ''' </summary>
    Private GefundeneTitel As String = ""
    ''' <summary>
    ''' Counts the listings mapped successfully; it is raised only at the end of a
    ''' GefundeneDatenÜbernehmen that did not fail.
    ''' </summary>
    Private intCurDocument As Integer = 0
    Private objKrit As New clsAbeBooksKrit
    Private intDocumentsFound As Integer


    Private intCounterDatenuebernahme As Integer
    ''' <summary>
    ''' Default site, replaced in the constructor by the host chosen for the region.
    ''' </summary>
    Private Destination As String = "abebooks.de"

    Sub New(Region As AbeBooksRegion)
        Destination = getDestination(Region)
    End Sub

    ''' <summary>
    ''' Maps the region to the site host sent as targetsite; any region not listed falls through to
    ''' the German site.
    ''' </summary>
    Private Function getDestination(Region As AbeBooksRegion) As String
        Select Case Region
            Case AbeBooksRegion.Deutschland
                Return "abebooks.de"
            Case AbeBooksRegion.Frankreich
                Return "abebooks.fr"
            Case AbeBooksRegion.Italien
                Return "abebooks.it"
            Case AbeBooksRegion.UK
                Return "abebooks.co.uk"
            Case AbeBooksRegion.USA
                Return "abebooks.com"
            Case AbeBooksRegion.ZVAB
                Return "zvab.com"
            Case Else

        End Select
        Return "abebooks.de"
    End Function


    Public Overrides Sub CloseDatabase()
    End Sub


    ''' <summary>
    ''' True once as many listings have been mapped as were counted, e.g. 5 of 5.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        If intCurDocument >= intAnzahlGefunden Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' The whole search is one request without paging, so it always counts as finished.
    ''' </summary>
    Protected Overrides Function EndeSucheErreicht() As Boolean
        Return True
    End Function

    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim strXML As String
        Dim Steuerart As TypMWSTArt
        Dim strSchlagwort As String = ""

        Try


            'Suchen einer Netnummer
            strXML = objStrings.UmlauteErsetzen(objStrings.ParseOnix_Cut(GefundeneTitel, "<Book>", "</Book>", "0"))
            If strXML = "" Or strXML = "0" Then
                Return False
            End If

            objCurArtikel.ArtikelID = objStrings.ParseOnix(strXML, "<bookId>", "</bookId>", False)
            objCurArtikel.PageURL = objStrings.ParseOnix(strXML, "<listingUrl>", "</listingUrl>", False)
            If objCurArtikel.PageURL <> "" Then
                ' Points the listing link at the German site whatever region was queried, e.g. a
                ' link on abebooks.fr is rewritten to abebooks.de, and then wraps it URL-encoded
                ' in a partner click-through link.
                objCurArtikel.PageURL = objCurArtikel.PageURL.Replace(Destination, getDestination(AbeBooksRegion.Deutschland))
                objCurArtikel.PageURL = "http://partners.webmasterplan.com/click.asp?ref=YOUR_PARTNER_ID&site=1300&diurl=" & HttpUtility.UrlEncode(objCurArtikel.PageURL) & ""
            End If
            objCurArtikel.EAN = objStrings.ParseOnix(strXML, "<isbn13>", "</isbn13>", False)
            objCurArtikel.EANFormatiert = objCurArtikel.EAN
            objCurArtikel.ISBNFormatiert = objCurArtikel.EAN
            ' ISBN is the isbn13 value without hyphens, while EAN keeps the text as delivered; the
            ' formatted fields are built below only when no hyphen is present yet.
            objCurArtikel.ISBN = clsBaseFunctions.nz(Replace(objStrings.ParseOnix(strXML, "<isbn13>", "</isbn13>", False), "-", ""), "")
            If Not objCurArtikel.EANFormatiert.Contains("-") Then
                objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)
            End If
            If Not objCurArtikel.ISBNFormatiert.Contains("-") Then
                objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBNFormatiert)
            End If
            objCurArtikel.Titel = objStrings.ParseOnix(strXML, "<title>", "</title>", False)

            objCurArtikel.Autoren.Add(New cls4BitAutor(objStrings.ParseOnix(strXML, "<author>", "</author>", False)))


            'Preis muss übernommen werden, aber umgerechnet werden

            Dim dblPreis As Double = 0
            Dim dblPreisOriginal As Double = 0
            ' Replacing the point by a comma lets the text convert under a culture with a comma as
            ' decimal separator, e.g. "12.50" becomes 12.5.
            dblPreis = CType(Replace(objStrings.ParseOnix(strXML, "<totalListingPrice>", "</totalListingPrice>", False), ".", ","), Double)
            Dim Preiswährung As String = Replace(objStrings.ParseOnix(strXML, "<vendorCurrency>", "</vendorCurrency>", False), "EUR", "€")

            Dim strMWST As String = objStrings.ParseOnix(strXML, "<>", "</>", False)
            ' Code 1 selects the half tax rate, 2 the full rate and anything else none; the choice
            ' is passed to the currency conversion.
            If strMWST = "1" Then
                Steuerart = TypMWSTArt.Halb
            ElseIf strMWST = "2" Then
                Steuerart = TypMWSTArt.Voll
            Else
                Steuerart = TypMWSTArt.Ohne
            End If
            dblPreis = objDouble.WaehrungUmrechnen(dblPreis, Preiswährung, Steuerart)
            ' The converted price before any markup; all three markup steps compare this value,
            ' not the already raised price, with the base amount.
            dblPreisOriginal = dblPreis

            If zugang.PreisanzeigeErhoehen And zugang.PreisProzentsatz <> "" Then
                Try
                    If dblPreisOriginal <= Grunddaten.Allgemein.getSockelbetrag Then
                        ' Percentage markup rounded to one decimal, e.g. 12.34 with "15" gives
                        ' 12.34 × 1.15 = 14.191 → 14.2. Above the base amount the separate
                        ' over-base percentage is used.
                        dblPreis = Math.Round(dblPreis * (1 + CType(zugang.PreisProzentsatz, Integer) / 100), 1, MidpointRounding.AwayFromZero)
                    Else
                        dblPreis = Math.Round(dblPreis * (1 + CType(zugang.PreisProzentsatzÜberSockel, Integer) / 100), 1, MidpointRounding.AwayFromZero)
                    End If
                Catch ex As Exception
                    ' If the configured percentage can't be converted, the price falls back to the
                    ' raw listingPrice, without conversion or markup.
                    dblPreis = CType(Replace(objStrings.ParseOnix(strXML, "<listingPrice>", "</listingPrice>", False), ".", ","), Double)
                End Try

            End If

            If zugang.PreisanzeigeErhoehenFix And zugang.PreisFix <> "" Then
                Try
                    If dblPreisOriginal <= Grunddaten.Allgemein.getSockelbetrag Then
                        ' Fixed markup added after the percentage markup. The base-amount
                        ' comparison still uses the unmarked price, e.g. 30 against a base of 25
                        ' selects the over-base amount here and in the postage step below.
                        dblPreis = dblPreis + objStrings.nz(zugang.PreisFix, CStr(0))
                    Else
                        dblPreis = dblPreis + objStrings.nz(zugang.PreisFixÜberSockel, CStr(0))
                    End If
                Catch ex As Exception
                    dblPreis = CType(Replace(objStrings.ParseOnix(strXML, "<listingPrice>", "</listingPrice>", False), ".", ","), Double)
                End Try
            End If
            ' Postage surcharge comes last and follows the same below/above base amount rule and
            ' fallback as the markups above.
            If zugang.PortoAufschlagen And zugang.Portoaufschlag <> "" Then
                Try
                    If dblPreisOriginal <= Grunddaten.Allgemein.getSockelbetrag Then
                        dblPreis = dblPreis + objStrings.nz(zugang.Portoaufschlag, CStr(0))
                    Else
                        dblPreis = dblPreis + objStrings.nz(zugang.PortoaufschlagÜberSockel, CStr(0))
                    End If
                Catch ex As Exception
                    dblPreis = CType(Replace(objStrings.ParseOnix(strXML, "<listingPrice>", "</listingPrice>", False), ".", ","), Double)

                End Try
            End If

            Dim strPreis As String = dblPreis.ToString
            If Not objStrings.nz(strPreis, "").Equals(String.Empty) Then
                ' Preise receives the adjusted total, while PreiseOriginal receives the vendor's
                ' listingPrice, both in the vendor currency label.
                objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(strPreis, Preiswährung))
                strPreis = Replace(objStrings.ParseOnix(strXML, "<listingPrice>", "</listingPrice>", False), ".", ",")
                objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(strPreis, Preiswährung))
            End If


            objCurArtikel.Verlag = objStrings.ParseOnix(strXML, "<publisherName>", "</publisherName>", False)
            objCurArtikel.AdresseVerlag = New clsBaseAdresse

            'Schlagworte ermitteln und einfügen
            objCurArtikel.Schlagwort = New clsBaseCollection
            strSchlagwort = ""
            strSchlagwort = objStrings.ParseOnix_Cut(strXML, "<subject>", "</subject>", "0")
            If strSchlagwort = "0" Then
                strSchlagwort = ""
            End If
            ' Each pass adds one subject. Repeated calls are expected to give the next <subject>
            ' block, and the loop ends only when the call returns "0" or an empty string.
            Do While (strSchlagwort <> "")
                objCurArtikel.Schlagwort.Add(strSchlagwort)

                strSchlagwort = ""
                strSchlagwort = objStrings.ParseOnix_Cut(strXML, "<subject>", "</subject>", "0")
                If strSchlagwort = "0" Then
                    strSchlagwort = ""
                End If
            Loop


            'Stichworte ermitteln und einfügen
            objCurArtikel.Stichwort = New clsBaseCollection
            strSchlagwort = ""
            strSchlagwort = objStrings.ParseOnix_Cut(strXML, "<keywords>", "</keywords>", "0")
            If strSchlagwort = "0" Then
                strSchlagwort = ""
            End If
            ' Same pattern as the subjects, filling the keyword collection from successive
            ' <keywords> blocks.
            Do While (strSchlagwort <> "")
                objCurArtikel.Stichwort.Add(strSchlagwort)

                strSchlagwort = ""
                strSchlagwort = objStrings.ParseOnix_Cut(strXML, "<keywords>", "</keywords>", "0")
                If strSchlagwort = "0" Then
                    strSchlagwort = ""
                End If
            Loop


            objCurArtikel.DatenbankHerkunft = "AbeBooks"

            objCurArtikel.SellerName = objStrings.ParseOnix(strXML, "<vendorName>", "</vendorName>", False)
            objCurArtikel.SellerCountry = objStrings.ParseOnix(strXML, "<vendorLocation>", "</vendorLocation>", False)
            objCurArtikel.SellerID = objStrings.ParseOnix(strXML, "<vendorId>", "</vendorId>", False)
            objCurArtikel.Comment = objStrings.ParseOnix(strXML, "<vendorDescription>", "</vendorDescription>", False)
            objCurArtikel.Versandart = objStrings.ParseOnix(strXML, "<ShippingType>", "</ShippingType>", False)
            objCurArtikel.Versandkosten = objStrings.ParseOnix(strXML, "<firstBookShipCost>", "</firstBookShipCost>", False)
            ' The shipping cost text is labelled as already contained in the shown price.
            If objCurArtikel.Versandkosten <> "" Then objCurArtikel.Versandkosten = objCurArtikel.Versandkosten & " €" & " (im Preis enthalten)"
            objCurArtikel.VersandNachLand = objStrings.ParseOnix(strXML, "<extraBookShipCost>", "</extraBookShipCost>", False)
            objCurArtikel.ErscheinungsJahr = objStrings.ParseOnix(strXML, "<publicationYear>", "</publicationYear>", False)

            objCurArtikel.ImageURL = objStrings.ParseOnix(strXML, "<catalogImage>", "</catalogImage>", False)
            ' The catalog image is preferred. The vendor image becomes the main picture only when
            ' no catalog image exists, and otherwise it is kept as an extra picture.
            If objCurArtikel.ImageURL = "" Then
                objCurArtikel.ImageURL = objStrings.ParseOnix(strXML, "<vendorImage>", "</vendorImage>", False)
            ElseIf objStrings.ParseOnix(strXML, "<vendorImage>", "</vendorImage>", False) <> "" Then
                objCurArtikel.WeitereBilder = New clsBaseCollection
                objCurArtikel.WeitereBilder.Add(objStrings.ParseOnix(strXML, "<vendorImage>", "</vendorImage>", False))
            End If

            ' Stock data come from the COM stock server when it is enabled and named; otherwise
            ' the LiBraS lookups below are used.
            If Grunddaten.Allgemein.UserComLagerServer Then
                If Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            Else
                If Grunddaten.Allgemein.propUseLibrasLagerserver Then
                    If objCurArtikel.EAN <> "" Then
                        objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                        objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    End If
                    If objCurArtikel.ISBN <> "" Then
                        ' A result containing "-/-/-" from the EAN lookup is treated as no stock
                        ' data, so the lookup is repeated with the hyphen-free ISBN.
                        If objCurArtikel.MengeAufLager.Contains("-/-/-") Then objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                        If objCurArtikel.Filialbestände.Count = 0 Or
                            objCurArtikel.Filialbestände.Item(0) Is Nothing Then
                            objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                        End If
                    End If
                Else
                    ' Without the LiBraS stock server, branch stock is still matched when forced
                    ' and a connection string is set, first by EAN, then by ISBN.
                    If Grunddaten.Allgemein.ForceLiBraSFilialabgleich And Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
                        If objCurArtikel.EAN <> "" Then
                            objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                        End If
                        If objCurArtikel.ISBN <> "" Then
                            If objCurArtikel.Filialbestände.Count = 0 Or
                                objCurArtikel.Filialbestände.Item(0) Is Nothing Then
                                objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                            End If
                        End If
                    End If
                End If
            End If


            'lfd Nr eintragen
            objCurArtikel.LfdNrIntern = getLfdNrIntern().ToString

            'LiBraS Lieferantennummer einschreiben
            objCurArtikel.LibrasLieferantNr = Grunddaten.LibrasZugang.LieferatNr_ZVAB

            'überprüft, ob nur die ISBN im EAN Feld eingetragen ist 
            objStrings.checkEAN(objCurArtikel)

            ' An empty product group is filled with the ZVAB-specific default when set, otherwise
            ' with the general default.
            If Trim(objCurArtikel.Warengruppe) = "" AndAlso Grunddaten.Allgemein.StandardWarengruppeEintragen Then
                If Grunddaten.Allgemein.StandardWarengruppe_ZVAB <> "" Then
                    objCurArtikel.Warengruppe = Grunddaten.Allgemein.StandardWarengruppe_ZVAB
                Else
                    objCurArtikel.Warengruppe = Grunddaten.Allgemein.StandardWarengruppe
                End If
            End If

            ' Counted only after every field is set, so a listing that throws is neither counted
            ' nor added.
            intCurDocument = intCurDocument + 1

        Catch ex As Exception
            ' Any exception ends the mapping for the current listing, and the caller's loop stops
            ' at the first failing listing.
            Return False
        End Try
        Return True
    End Function

    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)

    End Sub

    Public Overrides ReadOnly Property KurzBez() As String
        Get
            Return ""
        End Get
    End Property
    ''' <summary>
    ''' Ignores the given credentials and only reports whether OpenDatabase succeeds, which it
    ''' always does, since no connection has to be opened.
    ''' </summary>
    Function TestZugangsdaten(ByVal Benutzername As String, ByVal Pass As String)
        Return OpenDatabase()
    End Function
    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function


    Protected Overrides Function SucheAbsetzen() As Boolean
        Dim strNachricht As String = ""
        Dim strXML As String = ""
        Dim strKrit As String = ""

        Try
            intDocumentsFound = 0 'reset the amount of found documents

            strKrit = objKrit.getSuchKrit(Me, False)

            ' maxresults is capped at 200, e.g. a limit of 500 sends 200 and a limit of 50 sends
            ' 50. The criteria from objKrit are appended as further query parameters.
            strNachricht = zugang.propURL & "clientkey=YOUR_CLIENT_KEY" & "&outputsize=long" & "&currency=EUR" & "&destinationcountry=DEU" & "&targetsite=" & Destination & "&maxresults=" & IIf(CType(zugang.getMaxHits, Double) > 200, 200, zugang.getMaxHits) & strKrit

            strXML = getNetResult(strNachricht, 30000)

            ' The number of listings is the number of <Book> occurrences, lowered to the
            ' configured maximum below if the response holds more.
            intAnzahlGefunden = objStrings.CountStrings(strXML, "<Book>")

            If intAnzahlGefunden > CType(zugang.getMaxHits, Double) Then
                intAnzahlGefunden = CType(zugang.getMaxHits, Integer)
            End If

            ' A <messages> element is shown in the info bar, and the search returns True without
            ' adding any article.
            If strXML.Contains("<messages>") Then
                UpdateInfoLeiste(Destination + " meldet: " & objStrings.ParseOnix(strXML, "<messages>", "</messages>", False), HinweisTyp.Bad)
                Return True
            End If

            GefundeneTitel = strXML
            Do
                objCurArtikel = New clsBaseArtikel

                ' With no listings the first call already returns False, so nothing is added; the
                ' final check then gives 0 >= 0, i.e. True.
                If Not GefundeneDatenÜbernehmen() Then Exit Do

                AddNewArtikel(objCurArtikel)

                ' Stops as soon as the counted number of listings has been mapped, so books beyond
                ' the cap are not read.
                If intCurDocument >= intAnzahlGefunden Then
                    Return True
                End If

                If EndeErgebnisseErreicht() Then Exit Do

            Loop

            intCounterDatenuebernahme = 0

        Catch ex As Exception

        End Try
        ' Success means every counted listing was mapped; an early stop through a failing listing
        ' or an exception returns False.
        Return (intCurDocument >= intAnzahlGefunden)
    End Function

    ''' <summary>
    ''' Adds the article to the shared result list. The form updates go through Control.Invoke so
    ''' they run on the UI thread, and the button highlight gets the current total count.
    ''' </summary>
    Public Sub AddNewArtikel(Artikel As clsBaseArtikel)
        ArtikelHandler.GefundeneArtikel_AbeBooks.Add(Artikel)
        MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf MainForm.AddArtikelToForm.Invoke), New Object() {Artikel})
        MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf MainForm.setHighlight.Invoke), New Object() {MainForm.cmd_AbeBooks, intAnzahlGefunden})
    End Sub

    ''' <summary>
    ''' Sends the query after replacing umlauts in the URL and reads the whole response. The timeout
    ''' is in milliseconds, so 30000 waits up to 30 seconds. Any failure is reported in the info bar
    ''' and gives an empty string, which the caller counts as zero listings.
    ''' </summary>
    Private Function getNetResult(ByVal Abfrage As String, ByVal TimeOutValue As Integer) As String
        Dim strReturn As String = ""
        Try
            Dim request As WebRequest = WebRequest.Create(objStrings.UmlauteErsetzenURL(Abfrage))
            request.Timeout = TimeOutValue
            Dim response As WebResponse = request.GetResponse()
            Dim dataStream As Stream = response.GetResponseStream()
            Dim reader As New StreamReader(dataStream, System.Text.Encoding.UTF7)
            strReturn = reader.ReadToEnd()
            reader.Close()
            dataStream.Close()

        Catch ex As System.Exception
            strReturn = ""
            UpdateInfoLeiste("AbeBooks meldet: " & ex.Message, HinweisTyp.Bad)
        End Try
        Return strReturn
    End Function

End Class
