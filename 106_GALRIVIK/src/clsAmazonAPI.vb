' Searches the Amazon Product Advertising API for titles and turns each returned item into a
' clsBaseArtikel for the bibliography framework. SucheAbsetzen signs a paged ItemSearch query and
' keeps the response text in GefundeneTitel. It then calls GefundeneDatenÜbernehmen repeatedly;
' each call cuts the next Item block out of that text and fills objCurArtikel with text fields,
' marked-up prices, availability and stock data. The counters intCurDocument and intAnzahlGefunden
' tie this loop to EndeErgebnisseErreicht, which ends a page after every tenth item, and
' intCurPage advances between calls. getArtikelViaISBN reuses the same response text, parser and
' counters for a single lookup by EAN or ISBN.
Imports System.Collections.Generic
Imports System.Xml
Imports System.IO
Imports System.Net

Public Class clsAmazonAPI
    Inherits clsBaseBibliographieAPI

    ''' <summary>
    ''' Access keys and secret keys are stored under the same integer index, so index n in both
    ''' dictionaries forms one credential pair; loadKeys fills indexes 1 and 2.
    ''' </summary>
    Dim dicAccessKeys As New Dictionary(Of Integer, String)
    Dim dicSecretKeys As New Dictionary(Of Integer, String)

    ' The Access and Secret Key is a unique key that is required for
    ' accessing Amazon Product Advertising API 

    Dim MY_AWS_ACCESS_KEY_ID As String = ""
    ''' <summary>
    ''' Both values are replaced in the constructor by the pair that loadKeys draws, so every
    ''' request signed by one instance uses the same pair.
    ''' </summary>
    Dim MY_AWS_SECRET_KEY As String = ""

    'Put your Associate Key ID here 

    Dim MY_ASSOCIATE_KEY_ID As String = "YOUR_ASSOCIATE_TAG"

    ' The region you are interested in 
    Dim DESTINATION As String = "ecs.amazonaws.de"

    ''' <summary>
    ''' Overwritten by the constructor argument; DESTINATION is derived from it there.
    ''' </summary>
    Dim Region As AmazonRegion = AmazonRegion.Deutschland

    Const [NAMESPACE] As String = "http://webservices.amazon.com/AWSECommerceService/2009-03-31"

    ''' <summary>
    ''' Supplies the price markup settings read in GefundeneDatenÜbernehmen. It is taken from
    ''' Grunddaten.AmazonZugang when the instance is created, while some other lines read
    ''' Grunddaten.AmazonZugang directly.
    ''' </summary>
    Public Zugang As clsAmazonZugang = Grunddaten.AmazonZugang

    ''' <summary>
    ''' Number of items taken over so far. It is incremented once per successful
    ''' GefundeneDatenÜbernehmen and compared with intAnzahlGefunden and with multiples of ten to
    ''' decide when a page or the whole search ends.
    ''' </summary>
    Private intCurDocument As Integer
    ''' <summary>
    ''' Holds the TotalPages value of the last response.
    ''' </summary>
    Private intDocumentsFound As Integer
    Private intCounterDatenuebernahme As Integer
    Private strErgebnis() As String
    ''' <summary>
    ''' Response text of the last request after umlaut replacement; each GefundeneDatenÜbernehmen
    ''' call cuts the next Item block from it.
    ''' </summary>
    Private GefundeneTitel As String = ""
    ''' <summary>
    ''' ItemSearch page requested next; SucheAbsetzen advances it after finishing a page, so the
    ''' next call continues where the previous one stopped.
    ''' </summary>
    Private intCurPage As Integer = 1

    ''' <summary>
    ''' Maps the chosen region to the API host used for signing. A region not listed in the Select
    ''' keeps the German host from the field initializer, and the credential pair is chosen last.
    ''' </summary>
    Public Sub New(ByVal Region As AmazonRegion)
        Me.Region = Region

        Select Case Me.Region
            Case AmazonRegion.Deutschland
                DESTINATION = "ecs.amazonaws.de"
            Case AmazonRegion.Frankreich
                DESTINATION = "ecs.amazonaws.fr"
            Case AmazonRegion.Italien
                DESTINATION = "webservices.amazon.it"
            Case AmazonRegion.UK
                DESTINATION = "ecs.amazonaws.co.uk"
            Case AmazonRegion.USA
                DESTINATION = "ecs.amazonaws.com"
        End Select

        loadKeys()
    End Sub

    ''' <summary>
    ''' Registers two credential pairs and picks one at random. Random.Next(1, 3) excludes the upper
    ''' bound, so intKey is 1 or 2; if the lookup fails, the pair at index 1 is used.
    ''' </summary>
    Private Sub loadKeys()
        dicAccessKeys.Add(1, "YOUR_AWS_ACCESS_KEY_ID_1")
        dicSecretKeys.Add(1, "YOUR_AWS_SECRET_KEY_1")
        dicAccessKeys.Add(2, "YOUR_AWS_ACCESS_KEY_ID_2")
        dicSecretKeys.Add(2, "YOUR_AWS_SECRET_KEY_2")

        Dim intKey As Integer
        Dim rnd As New Random
        intKey = rnd.Next(1, 3)

        Try
            MY_AWS_ACCESS_KEY_ID = dicAccessKeys(intKey)
            MY_AWS_SECRET_KEY = dicSecretKeys(intKey)
        Catch ex As Exception
            MY_AWS_ACCESS_KEY_ID = dicAccessKeys(1)
            MY_AWS_SECRET_KEY = dicSecretKeys(1)
        End Try
    End Sub

    ''' <summary>
    ''' Builds a CartCreate request for one fixed offer listing with quantity 1, signs it with the
    ''' instance credentials and host, and passes the signed URL to FetchTitle.
    ''' </summary>
    Public Sub createCart()

        Dim cartURL As String

        Dim request As String = "Service=AWSECommerceService&Version=2009-03-31&Operation=CartCreate&Item.1.OfferListingId=Ho46Hryi78b4j6Qa4HdSDD0Jhan4MILFeRSa9mK%2B6ZTpeCBiw0mqMjOG7ZsrzvjqUdVqvwVp237ZWaoLqzY11w%3D%3D&Item.1.Quantity=1"
        Dim helper As SignedRequestHelper = New SignedRequestHelper(MY_AWS_ACCESS_KEY_ID, _
                                                                    MY_AWS_SECRET_KEY, _
                                                                        MY_ASSOCIATE_KEY_ID, _
                                                                            DESTINATION)

        Dim requestUrl As String = helper.Sign(request)
        cartURL = FetchTitle(requestUrl)
    End Sub

#Region "Funktionen"


    Private Shared Function FetchTitle(ByVal url As String) As String

        Return Nothing
    End Function


    Public Overrides Sub CloseDatabase()

    End Sub

    ''' <summary>
    ''' Ends the current page loop in SucheAbsetzen. It is called after intCurDocument has been
    ''' incremented, so it is true once every capped hit has been taken over, or after each tenth
    ''' item, treating ten items as one result page.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        If intCurDocument = intAnzahlGefunden Then
            Return True
        End If

        If intCurDocument Mod 10 = 0 Then
            Return True
        End If

        Return False
    End Function
    Protected Overrides Function EndeSucheErreicht() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Takes the next Item block out of GefundeneTitel and fills objCurArtikel from it. It returns
    ''' False when no block is left, which ends the loop in SucheAbsetzen. Tags are matched as plain
    ''' text rather than parsed as XML.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim strISBN, strTemp2, strTemp As String
        strISBN = ""
        strTemp = ""
        Dim strPreis As String
        Dim strWaehrung As String = ""
        strPreis = ""

        Dim strEinzelTitel As String

        ' ParseOnix_Cut yields the marker "0" when no block is found, so "0" and an empty string
        ' both mean there are no more items.
        strEinzelTitel = objStrings.ParseOnix_Cut(GefundeneTitel, "<Item>", "</Item>", "0") 'Ersten Titel parsen

        If strEinzelTitel Is Nothing Then
            Return False
        End If

        If strEinzelTitel = "0" Or strEinzelTitel = "" Then Return False

        'Hauptsachen
        objCurArtikel.ASIN = objStrings.ParseOnix(strEinzelTitel, "<ASIN>", "</ASIN>", False)
        objCurArtikel.PageURL = objStrings.ParseOnix(strEinzelTitel, "<DetailPageURL>", "</DetailPageURL>", False)
        objCurArtikel.CustomerReviewsURL = objStrings.ParseOnix(strEinzelTitel, "<Description>All Customer Reviews</Description><URL>", "</URL>", False)

        'Autoren-Daten
        strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<Author>", "</Author>", "0")
        ' Collects every Author element. Each ParseOnix_Cut call yields the next one and returns
        ' "0" once none remain, which ends the loop; empty author elements are skipped.
        Do
            If Not strTemp = "0" And Not strTemp = "" Then
                objCurArtikel.Autoren.Add(New cls4BitAutor(strTemp))
            End If
            strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<Author>", "</Author>", "0")
        Loop Until strTemp = "0"

        strTemp = ""
        ' A creator with the role Herausgeber is added to the author list and is also stored in
        ' Herausgeber.
        strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<Creator Role=""Herausgeber"">", "</Creator>", "0")
        If Not strTemp = "" Then objCurArtikel.Autoren.Add(New cls4BitAutor(strTemp))

        objCurArtikel.Herausgeber = strTemp
        strTemp = ""

        'ISBN, Verlag und Co
        objCurArtikel.Einband = objStrings.ParseOnix(strEinzelTitel, "<Binding>", "</Binding>", False)
        objCurArtikel.EAN = objStrings.ParseOnix(strEinzelTitel, "<EAN>", "</EAN>", False)
        objCurArtikel.ISBN = objStrings.ParseOnix(strEinzelTitel, "<ISBN>", "</ISBN>", False)

        ' When no ISBN element exists the EISBN value is used, so ISBN may hold an e-book number.
        If objCurArtikel.ISBN = "" Then
            objCurArtikel.ISBN = objStrings.ParseOnix(strEinzelTitel, "<EISBN>", "</EISBN>", False)
        End If

        objCurArtikel.EANFormatiert = objCurArtikel.EAN
        ' Values that already contain hyphens are kept as delivered; only unhyphenated numbers go
        ' through FormatISBN, and the EAN is formatted with the same routine as the ISBN.
        If Not objCurArtikel.EANFormatiert.Contains("-") Then objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)
        objCurArtikel.ISBNFormatiert = objCurArtikel.ISBN
        If Not objCurArtikel.ISBNFormatiert.Contains("-") Then objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBNFormatiert)

        objCurArtikel.Verlag = objStrings.ParseOnix(strEinzelTitel, "<Label>", "</Label>", False)
        objCurArtikel.Sprache = objStrings.ParseOnix(strEinzelTitel, "<Languages><Language><Name>", "</Name>", False)
        objCurArtikel.Einband = objStrings.ParseOnix(strEinzelTitel, "<Format>", "</Format>", False)

        'Preise
        objCurArtikel.AmazonPreise = New clsAmazonPreise()

        strTemp = objStrings.ParseOnix(strEinzelTitel, "<ListPrice>", "</ListPrice>", False)
        ' Amount holds the price in the smallest currency unit without a separator, so a decimal
        ' comma is placed two digits from the right: "1299" becomes "12,99", "45" becomes "0,45"
        ' and "7" becomes "0,07". CDbl reads the comma as a decimal point only under a culture
        ' that uses it that way.
        strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
        If strPreis.Length = 2 Then
            strPreis = "0," & strPreis
        ElseIf strPreis.Length = 1 Then
            strPreis = "0,0" & strPreis
        Else
            strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
        End If
        strWaehrung = objStrings.ParseOnix(strTemp, "<CurrencyCode>", "</CurrencyCode>", False)
        ' The list price is stored three times: as the Amazon list price, in Preise (which later
        ' receives currency conversion), and in PreiseOriginal. A value that CDbl rejects is
        ' dropped without a note.
        If Not strPreis = "" And Not strPreis = "0" Then
            Try
                objCurArtikel.AmazonPreise.setListPreis(CDbl(strPreis), strWaehrung)
                objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
                objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
            Catch ex As Exception

            End Try

        End If
        strTemp = ""

        'Neupreis
        strTemp = objStrings.ParseOnix(strEinzelTitel, "<LowestNewPrice>", "</LowestNewPrice>", False)
        ' The lowest new price goes through the same conversion and is stored like the list price,
        ' without markups.
        strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
        If strPreis.Length = 2 Then
            strPreis = "0," & strPreis
        ElseIf strPreis.Length = 1 Then
            strPreis = "0,0" & strPreis
        Else
            strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
        End If
        strWaehrung = objStrings.ParseOnix(strTemp, "<CurrencyCode>", "</CurrencyCode>", False)
        If Not strPreis = "" And Not strPreis = "0" Then
            Try
                objCurArtikel.AmazonPreise.setLowestNewPrice(CDbl(strPreis), strWaehrung)
                objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
                objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
            Catch ex As Exception

            End Try
        End If
        strTemp = ""

        'Gebrauchtpreise
        strTemp = objStrings.ParseOnix(strEinzelTitel, "<LowestUsedPrice>", "</LowestUsedPrice>", False)
        ' The lowest used price gets the configured markups. Its note depends on the earlier
        ' prices: without a list or new price the item is flagged as an offer from another seller,
        ' and with one it is flagged as a new item.
        strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
        If strPreis.Length = 2 Then
            strPreis = "0," & strPreis
        ElseIf strPreis.Length = 1 Then
            strPreis = "0,0" & strPreis
        Else
            strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
        End If
        strWaehrung = objStrings.ParseOnix(strTemp, "<CurrencyCode>", "</CurrencyCode>", False)

        If Not strPreis = "0" And Not strPreis = "" Then
            If Not objCurArtikel.AmazonPreise.isListPriceSet And Not objCurArtikel.AmazonPreise.isLowestNewPriceSet Then
                ' The third-party wording is used when the display name is not "Amazon" or the
                ' logo is replaced; otherwise the marketplace wording is shown.
                If Not Grunddaten.AmazonZugang.Anzeigename = "Amazon" Or Grunddaten.AmazonZugang.ReplaceAmazonLogo Then
                    objCurArtikel.Hinweise.Add("Angebot von Drittanbieter, u.U. keine Neuware. Preis ist kalkuliert, bitte detailierte Preisangaben beachten.")
                Else
                    objCurArtikel.Hinweise.Add("Benutzter Artikel. Preis stammt aus dem Amazon Marketplace. Preis ist kalkuliert, bitte detailierte Preisangaben beachten.")
                End If
            Else
                objCurArtikel.Hinweise.Add("Neuer Artikel in Originalverpackung. Buchpreisbindung eventuell aktiv. Keine Preiskalkulation möglich.")
            End If

            'Preis erhöhen
            Dim intTempPreis As Double = 0
            ' Markups are applied in a fixed order: the percentage with rounding to one decimal,
            ' then the fixed amount, then postage. Each step picks its tier by comparing
            ' intTempOrig, the unmarked price, with getSockelbetrag, so earlier markups never move
            ' a price into the upper tier. Example with price 10, base amount 20, 20 percent,
            ' fixed 1,50 and postage 3: 12,0, then 13,5, then 16,5.
            Dim intTempOrig As Double = 0

            intTempPreis = CDbl(strPreis)
            intTempOrig = intTempPreis

            If Zugang.PreisanzeigeErhoehen And Not Zugang.PreisProzentsatz = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        intTempPreis = Math.Round(intTempPreis * (1 + CInt(Zugang.PreisProzentsatz) / 100), 1, MidpointRounding.AwayFromZero)
                    Else
                        intTempPreis = Math.Round(intTempPreis * (1 + CInt(Zugang.PreisProzentsatzÜberSockel) / 100), 1, MidpointRounding.AwayFromZero)
                    End If

                Catch ex As Exception
                    ' A conversion failure in any step resets the value to the raw price, which
                    ' also discards markups from earlier steps.
                    intTempPreis = CDbl(strPreis)
                End Try
            End If
            If Zugang.PreisanzeigeErhoehenFix And Not Zugang.PreisFix = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        ' The setting may use a dot or a comma; the dot is replaced by a comma
                        ' before CDbl, and nz supplies 0 when the setting has no value.
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PreisFix, 0), ".", ","))
                    Else
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PreisFixÜberSockel, 0), ".", ","))
                    End If

                Catch ex As Exception
                    intTempPreis = CDbl(strPreis)

                End Try
            End If
            If Zugang.PortoAufschlagen And Not Zugang.Portoaufschlag = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.Portoaufschlag, 0), ".", ","))
                    Else
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PortoaufschlagÜberSockel, 0), ".", ","))
                    End If
                Catch ex As Exception
                    intTempPreis = CDbl(strPreis)

                End Try

            End If

            ' ToString uses the current culture, so CDbl can read the marked-up value again below.
            strPreis = intTempPreis.ToString

            If Not strPreis = "" And Not strPreis = "0" Then
                Try
                    ' Preise receives the marked-up price and PreiseOriginal the raw amount. The
                    ' raw amount has to be parsed again from strTemp because strPreis now holds
                    ' the marked-up value.
                    objCurArtikel.AmazonPreise.setLowestUsedPrice(CDbl(strPreis), strWaehrung)
                    objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
                    strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
                    If strPreis.Length = 2 Then
                        strPreis = "0," & strPreis
                    ElseIf strPreis.Length = 1 Then
                        strPreis = "0,0" & strPreis
                    Else
                        strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
                    End If
                    objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))

                Catch ex As Exception

                End Try
            End If
        Else
            ' Without a used price the new-item note is added even when no list or new price
            ' exists.
            objCurArtikel.Hinweise.Add("Neuer Artikel in Originalverpackung. Buchpreisbindung eventuell aktiv. Keine Preiskalkulation möglich.")
        End If

        'Sammlerpreis
        strTemp = objStrings.ParseOnix(strEinzelTitel, "<LowestCollectiblePrice>", "</LowestCollectiblePrice>", False)
        ' The collectible price follows the same path as the used price: a note, the tiered
        ' markups, the marked-up value in Preise, and the raw amount parsed again for
        ' PreiseOriginal.
        strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
        If strPreis.Length = 2 Then
            strPreis = "0," & strPreis
        ElseIf strPreis.Length = 1 Then
            strPreis = "0,0" & strPreis
        Else
            strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
        End If
        strWaehrung = objStrings.ParseOnix(strTemp, "<CurrencyCode>", "</CurrencyCode>", False)
        If Not strPreis = "0" And Not strPreis = "" Then
            objCurArtikel.Hinweise.Add("Artikel ist auch als Sammlerstück erhältlich.")

            'Preis erhöhen
            Dim intTempPreis As Double = 0
            Dim intTempOrig As Double = 0

            intTempPreis = CDbl(strPreis)
            intTempOrig = intTempPreis

            If Zugang.PreisanzeigeErhoehen And Not Zugang.PreisProzentsatz = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        intTempPreis = Math.Round(intTempPreis * (1 + CInt(Zugang.PreisProzentsatz) / 100), 1, MidpointRounding.AwayFromZero)
                    Else
                        intTempPreis = Math.Round(intTempPreis * (1 + CInt(Zugang.PreisProzentsatzÜberSockel) / 100), 1, MidpointRounding.AwayFromZero)
                    End If

                Catch ex As Exception
                    intTempPreis = CDbl(strPreis)
                End Try
            End If
            If Zugang.PreisanzeigeErhoehenFix And Not Zugang.PreisFix = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PreisFix, 0), ".", ","))
                    Else
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PreisFixÜberSockel, 0), ".", ","))
                    End If

                Catch ex As Exception
                    intTempPreis = CDbl(strPreis)
                End Try
            End If
            If Zugang.PortoAufschlagen And Not Zugang.Portoaufschlag = "" Then
                Try
                    If intTempOrig <= Grunddaten.Allgemein.getSockelbetrag Then
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.Portoaufschlag, 0), ".", ","))
                    Else
                        intTempPreis = intTempPreis + CDbl(Replace(objStrings.nz(Zugang.PortoaufschlagÜberSockel, 0), ".", ","))
                    End If
                Catch ex As Exception
                    intTempPreis = CDbl(strPreis)
                End Try

            End If

            strPreis = intTempPreis.ToString

            If Not strPreis = "" And Not strPreis = "0" Then
                Try
                    objCurArtikel.AmazonPreise.setLowestCollectiblePrice(CDbl(strPreis), strWaehrung)
                    objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
                    strPreis = objStrings.ParseOnix(strTemp, "<Amount>", "</Amount>", False)
                    If strPreis.Length = 2 Then
                        strPreis = "0," & strPreis
                    ElseIf strPreis.Length = 1 Then
                        strPreis = "0,0" & strPreis
                    Else
                        strPreis = objStrings.nz(objStrings.InsertCharAtPos(strPreis, Len(strPreis) - 2), "0")
                    End If
                    objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(CDbl(strPreis), strWaehrung))
                Catch ex As Exception

                End Try
            End If

        End If

        'WR-Umrechnung, falls gewuenscht.
        objDouble.WaehrungUmrechnen(objCurArtikel.Preise)
        ' Only Preise is passed to the currency conversion, so PreiseOriginal keeps the amounts in
        ' the delivered currency.
        strTemp = ""

        'Weitere Feinheiten
        objCurArtikel.Seiten = objStrings.ParseOnix(strEinzelTitel, "<NumberOfPages>", "</NumberOfPages>", False)

        ' Dimensions join height, width and length in hundredths of an inch, separated by spaces,
        ' followed by the unit attribute of the first Height tag. Weight is the hundredths-pounds
        ' value followed by its own unit attribute.
        strTemp = objStrings.ParseOnix(strEinzelTitel, "<PackageDimensions>", "</PackageDimensions>", False)
        objCurArtikel.Abmessungen = Trim(objStrings.ParseOnix(strTemp, "<Height Units=""hundredths-inches"">", "</Height>", False) & " " & objStrings.ParseOnix(strTemp, "<Width Units=""hundredths-inches"">", "</Width>", False) & " " & objStrings.ParseOnix(strTemp, "<Length Units=""hundredths-inches"">", "</Length>", False) & " " & objStrings.ParseOnix(strTemp, "<Height Units=""", """>", False))
        objCurArtikel.Gewicht = objStrings.ParseOnix(strTemp, "<Weight Units=""hundredths-pounds"">", "</Weight>", False) & " " & objStrings.ParseOnix(strTemp, "<Weight Units=""", """>", False)
        strTemp = ""

        objCurArtikel.Produkttyp = objStrings.ParseOnix(strEinzelTitel, "<ProductGroup>", "</ProductGroup>", False)
        objCurArtikel.Erscheinungsdatum = objStrings.ParseOnix(strEinzelTitel, "<PublicationDate>", "</PublicationDate>", False)
        objCurArtikel.Titel = objStrings.ParseOnix(strEinzelTitel, "<Title>", "</Title>", False)

        'EditorialReview - Kritiken Feld hier Lesermeinung
        strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<EditorialReview>", "</EditorialReview>", "0")
        ' Each EditorialReview adds two entries to Lesermeinung, its source followed by its
        ' content, so the list alternates between the two.
        Do
            If Not strTemp = "0" And Not strTemp = "" Then
                objCurArtikel.Lesermeinung.Add(objStrings.ParseOnix(strTemp, "<Source>", "</Source>", False))
                objCurArtikel.Lesermeinung.Add(objStrings.ParseOnix(strTemp, "<Content>", "</Content>", False))
            End If
            strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<EditorialReview>", "</EditorialReview>", "0")
        Loop Until strTemp = "0"

        strTemp = ""

        'Verfügbarkeit - Versand, Lieferdatum...
        Do
            ' Walks all Offer blocks; only an offer whose MerchantId equals the fixed ID below
            ' sets availability. Availability text containing "Wochen" marks the item as not
            ' deliverable even if AvailabilityType is "now". The final "0" marker matches no
            ' MerchantId, so the loop simply ends.
            strTemp = objStrings.ParseOnix_Cut(strEinzelTitel, "<Offer>", "</Offer>", "0")
            If objStrings.ParseOnix(strTemp, "<MerchantId>", "</MerchantId>", False) = "A3JWKAKR8XB7XF" Then
                strTemp2 = ""
                strTemp2 = objStrings.ParseOnix(strTemp, "<AvailabilityType>", "</AvailabilityType>", False)
                objCurArtikel.Lieferbarkeitsdatum = objStrings.ParseOnix(strTemp, "<Availability>", "</Availability>", False)
                If objCurArtikel.Lieferbarkeitsdatum.Contains("Wochen") Then
                    objCurArtikel.Lieferbar = False
                ElseIf strTemp2 = "now" Then
                    objCurArtikel.Lieferbar = True
                    objCurArtikel.Hinweise.Add("Bitte Lieferbarkeitsdatum beachten.")
                Else
                    objCurArtikel.Lieferbar = False
                End If
            End If
        Loop Until strTemp = "0"

        objCurArtikel.ImageURL = objStrings.ParseOnix(strEinzelTitel, "<LargeImage><URL>", "</URL>", False)
        objCurArtikel.AudioURL = objStrings.ParseOnix(strEinzelTitel, "", "", False)
        objCurArtikel.VideoURL = objStrings.ParseOnix(strEinzelTitel, "", "", False)
        objCurArtikel.PDFURL = objStrings.ParseOnix(strEinzelTitel, "", "", False)

        '-------------------------------------------------------
        'Verarbeiten durch Vorbereiten von programmspezifischen Daten
        '-------------------------------------------------------
        If Trim(objCurArtikel.Warengruppe) = "" Then
            ' A default Warengruppe is filled in only when none was set and the setting asks for
            ' it; the Amazon-specific default takes precedence over the general one.
            If Grunddaten.Allgemein.StandardWarengruppeEintragen Then
                If Not Grunddaten.Allgemein.StandardWarengruppe_Amazon = "" Then
                    objCurArtikel.Warengruppe = Grunddaten.Allgemein.StandardWarengruppe_Amazon
                Else
                    objCurArtikel.Warengruppe = Grunddaten.Allgemein.StandardWarengruppe
                End If
            End If
        End If

        '-------------------------------------------------------
        'Lagerdaten ermitteln
        '-------------------------------------------------------
        If Grunddaten.Allgemein.UserComLagerServer Then
            ' Stock data come from one source only, in this priority: the COM stock server, the
            ' SQL stock server, or a forced branch comparison. With the SQL server the EAN is
            ' tried first, and the ISBN is used when the stock text still contains "-/-/-" or no
            ' branch stock came back.
            If Not Grunddaten.Allgemein.NameComLagerServer = "" Then
                ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
            End If
        ElseIf Grunddaten.Allgemein.propUseLibrasLagerserver Then
            If Not objCurArtikel.EAN = "" Then
                objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
            End If
            If Not objCurArtikel.ISBN = "" Then
                If objCurArtikel.MengeAufLager.Contains("-/-/-") Then
                    objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                End If
                If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then
                    objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                End If
            End If

        ElseIf Grunddaten.Allgemein.ForceLiBraSFilialabgleich And Not Grunddaten.Allgemein.propConnectionStringLiBraS = "" Then
            If Not objCurArtikel.EAN = "" Then
                objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
            End If
            If Not objCurArtikel.ISBN = "" AndAlso (objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing) Then
                objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
            End If
        End If

        objStrings.checkEAN(objCurArtikel)
        objCurArtikel.LfdNrIntern = getLfdNrIntern.ToString
        objCurArtikel.DatenbankHerkunft = Grunddaten.AmazonZugang.Anzeigename

        ' The counters advance only after the item is complete, so EndeErgebnisseErreicht and
        ' SucheAbsetzen count it as taken over.
        intCurDocument += 1
        intCounterDatenuebernahme += 1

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
    ''' No connection is held, because each search opens its own web request, so opening always
    ''' reports success.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Fetches one result page and takes over its items. It returns True when the search is
    ''' finished: with no hits, on a web or other error, or once the capped hit count is reached. It
    ''' returns False while fewer items than that count have been taken over, with intCurPage
    ''' pointing to the next page.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean

        Dim respStream As Stream
        Dim req As WebRequest, resp As WebResponse

        Dim SearchRequest As String

        Dim doc As XmlDocument
        Dim Oldstring As String = ""

        Dim helper As SignedRequestHelper = New SignedRequestHelper(MY_AWS_ACCESS_KEY_ID, MY_AWS_SECRET_KEY, MY_ASSOCIATE_KEY_ID, DESTINATION)

        Dim AmazonKrit As New clsAmazonKrit

        doc = New XmlDocument

        ' The page number comes first and the criteria from clsAmazonKrit follow; helper.Sign
        ' turns the query into the signed request URL.
        SearchRequest = "Service=AWSECommerceService&Version=2011-08-01&Operation=ItemSearch&ResponseGroup=Large&ItemPage=" & CStr(intCurPage)
        SearchRequest &= AmazonKrit.getSuchKrit(Me, False)

        Oldstring = helper.Sign(SearchRequest)

        Dim reader As StreamReader

        Try
            req = WebRequest.Create(Oldstring)
            resp = req.GetResponse
            respStream = resp.GetResponseStream
            reader = New StreamReader(respStream, System.Text.Encoding.UTF8)
            GefundeneTitel = objStrings.UmlauteErsetzen(reader.ReadToEnd)

            Dim xmlNodeList As XmlNodeList = doc.GetElementsByTagName("Message", [NAMESPACE])
            Dim strTemp As String
            If xmlNodeList IsNot Nothing Then
                If xmlNodeList.Count > 0 Then
                    strTemp = xmlNodeList.Item(0).InnerText
                    UpdateInfoLeiste("Error: " & strTemp & "", HinweisTyp.Ok)
                    Return True
                End If
            End If

            ' An invalid request is reported, but processing continues with the response text.
            If GefundeneTitel.Contains("<IsValid>False</IsValid>") Then
                UpdateInfoLeiste("Error: Amazon meldet eine ungültige Anfrage. Bitte wenden Sie sich an den Fabrikam Support", HinweisTyp.Bad)
            End If


            If Not GefundeneTitel = "" Then
                intDocumentsFound = CInt(objStrings.nz(objStrings.ParseOnix(GefundeneTitel, "<TotalPages>", "</TotalPages>", False), "0"))
                intAnzahlGefunden = CInt(objStrings.nz(objStrings.ParseOnix(GefundeneTitel, "<TotalResults>", "</TotalResults>", False), "0"))

                ' TotalResults is capped: above 50 it becomes 50, otherwise it is limited to
                ' propMaxHits. For example, 40 results with a maximum of 25 gives 25.
                If intAnzahlGefunden > 50 Then
                    intAnzahlGefunden = 50
                ElseIf intAnzahlGefunden > CDbl(Zugang.propMaxHits) Then
                    intAnzahlGefunden = CInt(Zugang.propMaxHits)
                End If

                If intAnzahlGefunden = 0 Then Return True

                ' Each pass creates a fresh article, fills it from the next Item block and shows
                ' it. With a cap of 25 the loop leaves after items 10 and 20 to request the next
                ' page, and returns from inside the loop at 25.
                Do
                    objCurArtikel = New clsBaseArtikel

                    If Not GefundeneDatenÜbernehmen() Then Exit Do

                    AddNewArtikel(objCurArtikel)

                    If intCurDocument >= intAnzahlGefunden Then Return True

                Loop Until EndeErgebnisseErreicht()

                ' Advanced after a page so the next call fetches the following one.
                intCurPage += 1
            End If

        Catch objError As System.Net.WebException
            ' A WebException is reported as the hourly request limit being exceeded and ends the
            ' search; in a debug session the debugger breaks first.
            If System.Diagnostics.Debugger.IsAttached Then
                System.Diagnostics.Debugger.Break()
            End If
            UpdateInfoLeiste("Die Maximale Anzahl an stündlich verfügbaren Abfragen bei Amazon wurde überschritten. Suche kann nicht fortgesetzt werden", HinweisTyp.Bad)
            Return True
        Catch ex As Exception
            Return True
        End Try

        Return (intCurDocument >= intAnzahlGefunden)

    End Function

    ''' <summary>
    ''' Looks up one book by EAN, or by ISBN when no EAN is set, with hyphens removed. It returns
    ''' the first item only if its ISBN or EAN matches the given article; otherwise, or on any
    ''' error, it returns Nothing. It overwrites GefundeneTitel, objCurArtikel and the hit counters
    ''' that SucheAbsetzen relies on, and advances intCurDocument.
    ''' </summary>
    Public Function getArtikelViaISBN(artikel As clsBaseArtikel) As clsBaseArtikel

        Dim respStream As Stream
        Dim req As WebRequest, resp As WebResponse

        Dim SearchRequest As String

        Dim doc As XmlDocument
        Dim Oldstring As String = ""

        Dim helper As SignedRequestHelper = New SignedRequestHelper(MY_AWS_ACCESS_KEY_ID, MY_AWS_SECRET_KEY, MY_ASSOCIATE_KEY_ID, DESTINATION)

        Dim AmazonKrit As New clsAmazonKrit

        doc = New XmlDocument

        If artikel.ISBN = "" And artikel.EAN = "" Then
            Return Nothing
        End If

        SearchRequest = "Service=AWSECommerceService&Version=2011-08-01&Operation=ItemSearch&ResponseGroup=Large&ItemPage=1&SearchIndex=Books"

        If Not artikel.EAN = "" Then
            SearchRequest &= "&Power=" & Replace(artikel.EAN, "-", "")
        Else
            SearchRequest &= "&Power=" & Replace(artikel.ISBN, "-", "")
        End If

        Oldstring = helper.Sign(SearchRequest)

        Dim reader As StreamReader

        Try
            req = WebRequest.Create(Oldstring)
            resp = req.GetResponse
            respStream = resp.GetResponseStream
            reader = New StreamReader(respStream, System.Text.Encoding.UTF8)
            GefundeneTitel = objStrings.UmlauteErsetzen(reader.ReadToEnd)

            Dim xmlNodeList As XmlNodeList = doc.GetElementsByTagName("Message", [NAMESPACE])
            Dim strTemp As String
            If xmlNodeList IsNot Nothing Then
                If xmlNodeList.Count > 0 Then
                    strTemp = xmlNodeList.Item(0).InnerText
                    UpdateInfoLeiste("Error: " & strTemp & "", HinweisTyp.Ok)
                    Return Nothing
                End If
            End If

            If GefundeneTitel.Contains("<IsValid>False</IsValid>") Then
                UpdateInfoLeiste("Error: Amazon meldet eine ungültige Anfrage. Bitte wenden Sie sich an den Fabrikam Support", HinweisTyp.Bad)
                Return Nothing
            End If


            If Not GefundeneTitel = "" Then
                intDocumentsFound = CInt(objStrings.nz(objStrings.ParseOnix(GefundeneTitel, "<TotalPages>", "</TotalPages>", False), "0"))
                intAnzahlGefunden = CInt(objStrings.nz(objStrings.ParseOnix(GefundeneTitel, "<TotalResults>", "</TotalResults>", False), "0"))

                If intAnzahlGefunden = 0 Then Return Nothing

                objCurArtikel = New clsBaseArtikel

                If GefundeneDatenÜbernehmen() Then
                    If objCurArtikel.ISBN = artikel.ISBN Or objCurArtikel.EAN = artikel.EAN Then
                        Return objCurArtikel
                    Else
                        Return Nothing
                    End If
                End If
            End If

        Catch ex As Exception
            Return Nothing
        End Try

        Return Nothing

    End Function

    ''' <summary>
    ''' Stores the article in GefundeneArtikel_Amazon and passes the hit count and the article to
    ''' the main form; Control.Invoke runs both delegates on the thread that owns the form.
    ''' </summary>
    Private Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)
        GefundeneArtikel_Amazon.Add(Artikel)
        MainForm.Invoke(MainForm.setHighlight, MainForm.cmd_Amazon, intAnzahlGefunden)
        MainForm.Invoke(MainForm.AddArtikelToForm, Artikel)
    End Sub
#End Region

End Class
