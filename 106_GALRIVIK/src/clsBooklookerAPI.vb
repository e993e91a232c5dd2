''' <summary>
''' Queries the Booklooker web search over HTTPS and turns each result block in the tagged text
''' response into a clsBaseArtikel. SucheAbsetzen fetches the response, counts the blocks tagged
''' with SuchArt and caps that count. It then calls GefundeneDatenÜbernehmen once per block, and
''' each call fills objCurArtikel, applies configured price surcharges, looks up stock and advances
''' intCurDocument. AddNewArtikel stores each article and pushes it to the main form. OpenDatabase,
''' CloseDatabase, EndeSucheErreicht and GetVerlagsdaten are constants or empty, so SucheStarten's
''' loop depends only on what SucheAbsetzen returns.
''' </summary>
Public Class clsBooklookerAPI : Inherits clsBaseBibliographieAPI

    Public Zugang As clsBooklookerZugang = ObjectHandler.Grunddaten.BooklookerZugang
    Private objKrit As New clsBooklookerKrit
    Private SessionID As String
    Private SoapID As String
    Private intOpenCount As Integer
    Private SatzNr As Integer
    ''' <summary>
    ''' Index of the next result block to read. GefundeneDatenÜbernehmen increments it, and both end
    ''' checks compare it with intAnzahlGefunden.
    ''' </summary>
    Private intCurDocument As Integer
    Private intDocumentsFound As Integer
    Private intCounterDatenuebernahme As Integer
    ''' <summary>
    ''' Full response text kept between SucheAbsetzen and the per-article parsing calls.
    ''' </summary>
    Private strErgebnis As String
    ''' <summary>
    ''' Tag name that delimits one result in the response. It is used both to count hits and to cut
    ''' out each block.
    ''' </summary>
    Private strSuchArt As String = "Book"

    Public Property SuchArt() As String
        Get
            Return Me.strSuchArt
        End Get
        Set(ByVal value As String)
            Me.strSuchArt = value
        End Set
    End Property

    Public Overrides Sub CloseDatabase()
        'bei Booklooker nicht nötig
    End Sub

    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        ' Example: with 5 hits, after five articles intCurDocument is 5, so the results are
        ' exhausted.
        If intCurDocument >= intAnzahlGefunden Then
            Return True
        Else
            Return False
        End If
    End Function

    Protected Overrides Function EndeSucheErreicht() As Boolean
        Return True
    End Function

    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim strKommentar As String = ""
        Dim strErg As String = ""
        Dim strPreis As String = ""
        Dim dblPreis As Double = 0
        Dim dblOriginalPreis As Double = 0

        Dim strStringsuche As String = ""
        ' Reads the block between the opening and closing SuchArt tags, for example <Book> and
        ' </Book>. All later fields are parsed from this block only.
        strKommentar = objStrings.ParseOnix_Cut(strErgebnis, "<" & Me.SuchArt & ">", "</" & Me.SuchArt & ">", "0")
        objCurArtikel.Autoren.Add(New cls4BitAutor(objStrings.ParseOnix(strKommentar, "<Author>", "</Author>", False)))
        objCurArtikel.Titel = objStrings.ParseOnix(strKommentar, "<Title>", "</Title>", False)
        objCurArtikel.ErscheinungsJahr = objStrings.ParseOnix(strKommentar, "<Year>", "</Year>", False)
        objCurArtikel.Produkttyp = objStrings.ParseOnix(strKommentar, "<Edition>", "</Edition>", False)
        'NEU 9-06
        objCurArtikel.Verlag = objStrings.ParseOnix(strKommentar, "<Publisher>", "</Publisher>", False)
        objCurArtikel.ISBN = objStrings.ParseOnix(strKommentar, "<ISBN>", "</ISBN>", False)
        ' EAN and ISBN are both taken from the same ISBN tag.
        objCurArtikel.EAN = objStrings.ParseOnix(strKommentar, "<ISBN>", "</ISBN>", False)
        objCurArtikel.ISBNFormatiert = objCurArtikel.ISBN
        objCurArtikel.EANFormatiert = objCurArtikel.EAN

        ' Only unhyphenated values are passed to FormatISBN, so an already hyphenated number keeps
        ' its own form.
        If objCurArtikel.EANFormatiert.Contains("-") = False Then objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)
        If objCurArtikel.ISBNFormatiert.Contains("-") = False Then objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBNFormatiert)

        objCurArtikel.SellerCountry = objStrings.ParseOnix(strKommentar, "<Country>", "</Country>", False)

        'PREISBEHANDLUNG

        strPreis = CDbl(Replace(objStrings.ParseOnix(strKommentar, "<Price>", "</Price>", False), ".", ","))

        dblPreis = 0
        dblOriginalPreis = 0

        ' The raw price is kept in dblOriginalPreis, so every tier decision below compares the
        ' unsurcharged price with the base amount, not the running total.
        dblPreis = CDbl(strPreis)
        dblOriginalPreis = dblPreis

        ' Percentage surcharge, rounded to one decimal. Example: price 10, Prozentsatz "20", base
        ' amount 15 gives 10 × 1.2 = 12.0. Above the base amount the ÜberSockel percentage applies
        ' instead.
        If Zugang.PreisanzeigeErhoehen And Zugang.PreisProzentsatz <> "" Then
            Try
                If dblOriginalPreis <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag() Then
                    dblPreis = Math.Round(dblPreis * (1 + CInt(Zugang.PreisProzentsatz) / 100), 1, MidpointRounding.AwayFromZero)
                Else
                    dblPreis = Math.Round(dblPreis * (1 + CInt(Zugang.PreisProzentsatzÜberSockel) / 100), 1, MidpointRounding.AwayFromZero)
                End If
            Catch ex As Exception
                ' On a parse failure the price falls back to the raw value.
                dblPreis = CDbl(strPreis)
            End Try
        End If

        ' Fixed amount added after the percentage. The dot is replaced by a comma before CDbl, so
        ' a value such as "1.50" parses where the comma is the decimal separator.
        If Zugang.PreisanzeigeErhoehenFix And Zugang.PreisFix <> "" Then
            Try
                If dblOriginalPreis <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag() Then
                    dblPreis += CDbl(Replace(objStrings.nz(Zugang.PreisFix, 0), ".", ","))
                Else
                    dblPreis += CDbl(Replace(objStrings.nz(Zugang.PreisFixÜberSockel, 0), ".", ","))
                End If
            Catch ex As Exception
                ' This fallback also drops the percentage surcharge applied above.
                dblPreis = CDbl(strPreis)
            End Try
        End If

        ' Postage surcharge, chosen by the same base amount tier. The value is added last.
        If Zugang.PortoAufschlagen And Zugang.Portoaufschlag <> "" Then
            Try
                If dblOriginalPreis <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag() Then
                    dblPreis += CDbl(Replace(objStrings.nz(Zugang.Portoaufschlag, 0), ".", ","))
                Else
                    dblPreis += CDbl(Replace(objStrings.nz(Zugang.PortoaufschlagÜberSockel, 0), ".", ","))
                End If
            Catch ex As Exception
                ' As with the other fallbacks, any surcharge already added is discarded here.
                dblPreis = CDbl(strPreis)
            End Try

        End If

        'Preis das finale aufbereiten!
        strPreis = dblPreis.ToString

        'Neu 30.07.2010
        If objCurArtikel.SellerCountry = "DE" Then
            ' German sellers get the euro sign. The original price list keeps the unsurcharged
            ' response value for comparison.
            objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(strPreis, "€"))
            objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(Replace(objStrings.ParseOnix(strKommentar, "<Price>", "</Price>", False), ".", ","), "€"))
        Else
            ' Other countries get no currency symbol here. WaehrungUmrechnen then receives the
            ' surcharged price list.
            objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(strPreis, ""))
            objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(Replace(objStrings.ParseOnix(strKommentar, "<Price>", "</Price>", False), ".", ","), ""))
        End If
        'hier Waehrungsumrechnung einfügen
        objDouble.WaehrungUmrechnen(objCurArtikel.Preise)
        objCurArtikel.Zusatztext = objStrings.ParseOnix(strKommentar, "<Infotext>", "</Infotext>", False)
        objCurArtikel.Versandkosten = objStrings.ParseOnix(strKommentar, "<ShippingPrice>", "</ShippingPrice>", False)
        objCurArtikel.ImageURL = objStrings.ParseOnix(strKommentar, "<PicURL>", "</PicURL>", False)
        objCurArtikel.ArtikelID = objStrings.ParseOnix(strKommentar, "<DetailLink>", "</DetailLink>", False)
        objCurArtikel.PageURL = objStrings.ParseOnix(strKommentar, "<DetailLinkUrl>", "</DetailLinkUrl>", False)
        objCurArtikel.SellerName = objStrings.ParseOnix(strKommentar, "<Offerer>", "</Offerer>", False)
        objCurArtikel.SellerRating = objStrings.ParseOnix(strKommentar, "<RatePositive>", "</RatePositive>", False)

        'Wenn Warengruppe leer, evtl. Standardwarengruppe eintragen
        If Trim(objCurArtikel.Warengruppe) = "" Then
            ' The default product group is filled in only when the article has none and the
            ' setting is on. The Booklooker-specific group takes precedence over the general
            ' default.
            If ObjectHandler.Grunddaten.Allgemein.StandardWarengruppeEintragen = True Then
                If ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe_Booklooker <> "" Then
                    objCurArtikel.Warengruppe = ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe_Booklooker
                Else
                    objCurArtikel.Warengruppe = ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe
                End If
            End If
        End If

        ' Stock sources are tried in a fixed precedence: the COM stock server, then the LiBraS
        ' stock server, then a forced LiBraS branch comparison. Only one branch runs.
        If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
            If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
        ElseIf ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
            If objCurArtikel.ISBN <> "" Then
                ' The "-/-/-" marker in MengeAufLager triggers a LiBraS stock lookup. Branch stock
                ' is fetched only when the list is empty or its first entry is Nothing.
                If objCurArtikel.MengeAufLager.Contains("-/-/-") Then objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände.Item(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
            End If

        ElseIf ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich Then
            If ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
                ' The EAN lookup runs first. The ISBN lookup replaces its result only if it
                ' produced no usable first entry.
                If objCurArtikel.EAN <> "" Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                If objCurArtikel.ISBN <> "" Then
                    If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände.Item(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                End If
            End If
        End If
        objStrings.checkEAN(objCurArtikel)

        objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern()
        objCurArtikel.DatenbankHerkunft = curDB
        ' Advancing the index is what lets EndeErgebnisseErreicht and SucheAbsetzen detect the
        ' last block.
        intCurDocument = intCurDocument + 1
        Return True
    End Function

    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)
        ' Booklooker hat die nicht
    End Sub

    Public Overrides ReadOnly Property KurzBez() As String
        Get
            Return ""
        End Get
    End Property

    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function

    Protected Overrides Function SucheAbsetzen() As Boolean
        Dim Stream As System.IO.Stream
        Dim strUrl As String = ""
        Dim strantwort As String = ""
        Dim StreamReader As System.IO.StreamReader

        Dim strSuchanfrageBooklooker As String = ""
        Try
            intDocumentsFound = 0
            strSuchanfrageBooklooker = objKrit.getSuchKrit(Me, False)
            ' The result limit comes from propMaxHits, and objKrit appends the search criteria
            ' built from this instance's settings.
            strUrl = "https://api.booklooker.de/interface/search.php?pid=PARTNER_ID&limit=" & Zugang.propMaxHits & strSuchanfrageBooklooker
            Try
                Dim objreq As System.Net.WebRequest = System.Net.WebRequest.Create(objStrings.UmlauteErsetzenURL(strUrl))
                ' Ten-second timeout. Any network or read failure returns True at once, which ends
                ' SucheStarten's loop without results.
                objreq.Timeout = 10000
                Stream = objreq.GetResponse().GetResponseStream
                StreamReader = New System.IO.StreamReader(Stream, System.Text.Encoding.UTF7)
                strantwort = clsBaseFunctions.nz(objStrings.UmlauteErsetzen(StreamReader.ReadToEnd()), "")
                StreamReader.Close()
                Stream.Close()
            Catch ex As Exception
                Return True
            End Try

            strErgebnis = objStrings.UmlauteErsetzen(strantwort)
            ' The hit count is the number of opening SuchArt tags in the response.
            intAnzahlGefunden = objStrings.CountStrings(strErgebnis, "<" & Me.SuchArt & ">")

            ' The cap applies only when the count exceeds getMaxHits. Example: 200 tags with
            ' getMaxHits 180 becomes 180, then is limited to 150.
            If intAnzahlGefunden > CDbl(Zugang.getMaxHits) Then
                intAnzahlGefunden = CInt(Zugang.getMaxHits)
                If intAnzahlGefunden > 150 Then intAnzahlGefunden = 150
            End If

            ' If earlier calls already consumed the hits, nothing is parsed and the search ends.
            If intCurDocument >= intAnzahlGefunden Then
                Return True
            Else
                Do
                    ' Each block gets a fresh article, so no fields carry over from the previous
                    ' hit.
                    objCurArtikel = New clsBaseArtikel
                    If GefundeneDatenÜbernehmen() = False Then
                        Exit Do
                    Else
                        AddNewArtikel(objCurArtikel)
                    End If

                    If intCurDocument >= intAnzahlGefunden Then
                        ' Returning True here ends SucheStarten's loop once the capped number of
                        ' blocks has been read.
                        Return True
                    End If
                Loop Until EndeErgebnisseErreicht()

                intCounterDatenuebernahme = 0

            End If
        Catch ex As Exception
        End Try
        ' Also reached after an exception in the outer Try, which is discarded. The method then
        ' returns True only if every counted block was processed.
        Return intCurDocument >= intAnzahlGefunden

    End Function

    ''' <summary>
    ''' Sends a fixed sample query and reports success when the response is non-empty. The request
    ''' has no Try block, so network exceptions reach the caller.
    ''' </summary>
    Public Function TestZugangsdaten(ByVal Benutzername As String, ByVal Passwort As String) As Boolean
        Dim Stream As System.IO.Stream
        Dim strUrl As String = ""
        Dim strantwort As String = ""
        Dim StreamReader As System.IO.StreamReader
        Dim objreq As System.Net.WebRequest
        strUrl = "https://api.booklooker.de/interface/search.php?pid=PARTNER_ID&medium=book&author=Houellebecq&title=Element*"
        objreq = System.Net.WebRequest.Create(objStrings.UmlauteErsetzenURL(strUrl))
        objreq.Timeout = 10000
        Stream = objreq.GetResponse().GetResponseStream
        StreamReader = New System.IO.StreamReader(Stream, System.Text.Encoding.UTF7)
        strantwort = objStrings.UmlauteErsetzen(StreamReader.ReadToEnd())
        StreamReader.Close()
        Stream.Close()
        If strantwort <> "" Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)
        ' The article is appended to the Booklooker-specific list, not to GefundeneArtikel, which
        ' ArtikelDetailsHolen searches.
        ArtikelHandler.GefundeneArtikel_Booklooker.Add(Artikel)
        ' The highlight receives the capped total hit count, not the number of articles added so
        ' far. Both calls are marshalled to the UI thread through Invoke.
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_Booklooker, intAnzahlGefunden)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)
    End Sub


End Class
