''' <summary>
''' Queries an online antiquarian book catalogue over HTTP, turns its tilde-separated response lines
''' into clsBaseArtikel objects, and sends orders for chosen positions back to the same service.
''' SucheAbsetzen fetches the whole response into strErgebnis, then repeatedly calls
''' GefundeneDatenÜbernehmen, which parses the line at intCurDocument into objCurArtikel and
''' advances that index. AddNewArtikel hands each parsed article to the shared result list and the
''' main form. startBestellung builds one GET request per order position with BestellsatzErzeugen,
''' after the e-mail check and the terms dialog. getLagerbestand separately asks a JSON search API
''' for stock quantities.
''' </summary>
Public Class clsBuchfreundAPI
    Inherits clsBaseBibliographieAPI

    ''' <summary>
    ''' Access settings (URL, hit limit, price surcharges, order e-mail), taken from
    ''' ObjectHandler.Grunddaten in the constructor.
    ''' </summary>
    Public Zugang As clsBuchfreundZugang
    ''' <summary>
    ''' Produces the query-string part of the search URL from the current search criteria.
    ''' </summary>
    Dim objKrit As clsBuchfreundKrit

    Dim intDocumentsFound As Integer
    ''' <summary>
    ''' Zero-based index of the next record to parse. The response line read is this value plus 2,
    ''' and GefundeneDatenÜbernehmen increments it after each successful parse.
    ''' </summary>
    Dim intCurDocument As Integer
    ''' <summary>
    ''' Lines of the last response. SucheAbsetzen fills it and GefundeneDatenÜbernehmen reads it;
    ''' TestZugangsdaten overwrites it too.
    ''' </summary>
    Dim strErgebnis() As String

    ''' <summary>
    ''' Nothing to close, because each search opens and closes its own HTTP request.
    ''' </summary>
    Overrides Sub CloseDatabase()
    End Sub

    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        ' Results are exhausted once the record index reaches the count, which SucheAbsetzen may
        ' have capped at the maximum hit number.
        Return intCurDocument >= intAnzahlGefunden
    End Function
    Protected Overrides Function EndeSucheErreicht() As Boolean
        ' Never reports the search as finished, so only SucheAbsetzen's own return value ends a
        ' search.
        Return False
    End Function
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim strWork() As String
        Dim strAutorname As String = ""
        Dim dblPreis As Double
        Dim dblPreisOriginal As Double

        ' Records start at response index 2. A line without any "~" yields a single field and ends
        ' parsing, which also stops the loop in SucheAbsetzen.
        strWork = strErgebnis(intCurDocument + 2).Split(CType("~", Char()))
        If strWork.Length = 1 Then
            Return False
        End If
        With objCurArtikel
            If strWork(0) <> "" Then
                ' A 10-character first field is stored as ISBN and formatted with hyphens if it
                ' has none; any other non-empty length, such as 13 characters, is stored as EAN.
                If Len(strWork(0)) = 10 Then
                    .ISBN = strWork(0)
                    .ISBNFormatiert = .ISBN

                    If Not .ISBNFormatiert.Contains("-") Then
                        .ISBNFormatiert = objEAN.FormatISBN(.ISBNFormatiert)
                    End If
                Else
                    .EAN = strWork(0)
                End If
            End If
            If strWork(1) <> "" Then
                .Autoren.Add(New cls4BitAutor(strWork(1)))
            End If
            .Titel = strWork(2)
            .Untertitel = strWork(3)
            If strWork(4) <> "" Then
                .Schlagwort = New clsBaseCollection
                .Schlagwort.Add(strWork(4))
            End If
            .Verlag = strWork(5)
            .ErscheinungsJahr = strWork(6)
            .Zusatztext = strWork(7)
            .BestellnummerBuchfreund = strWork(8)
            ' Both prices are reset per record so that a failed parse below cannot carry over a
            ' value from the previous article.
            dblPreis = 0
            dblPreisOriginal = 0
            'PreisFormatieren -> reverse Preishandling enthalten
            Try
                ' The period is swapped for a comma before conversion, so "12.50" becomes "12,50"
                ' and parses as 12.5 under a culture that uses the comma as decimal separator.
                dblPreis = CType(strWork(9).Replace(".", ","), Double)
                dblPreisOriginal = dblPreis
                ' The percentage markup depends on the unmarked price. Up to the base amount from
                ' Grunddaten it uses PreisProzentsatz, above it PreisProzentsatzÜberSockel,
                ' rounded to one decimal. For example, 12.34 with "10" gives 13.574, which rounds
                ' to 13.6.
                If Zugang.PreisanzeigeErhoehen = True And Zugang.PreisProzentsatz <> "" Then
                    Try
                        If dblPreisOriginal <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag Then
                            dblPreis = Math.Round(dblPreis * ((1 + CInt(Zugang.PreisProzentsatz) / 100)), 1, MidpointRounding.AwayFromZero)
                        Else
                            dblPreis = Math.Round(dblPreis * ((1 + CInt(Zugang.PreisProzentsatzÜberSockel) / 100)), 1, MidpointRounding.AwayFromZero)
                        End If
                    Catch ex As Exception
                        ' If the percentage cannot be applied, the price falls back to the raw
                        ' field value.
                        dblPreis = CType(strWork(9), Double)
                    End Try
                End If
                ' The fixed surcharge is added on top of any percentage markup, chosen again by
                ' comparing the original price with the base amount. An empty setting counts as 0
                ' through nz.
                If Zugang.PreisanzeigeErhoehenFix = True And Zugang.PreisFix <> "" Then
                    Try
                        If dblPreisOriginal <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag Then
                            dblPreis = dblPreis + CType((Replace(objStrings.nz(Zugang.PreisFix, 0), ".", ",")), Double)
                        Else
                            dblPreis = dblPreis + CType((Replace(objStrings.nz(Zugang.PreisFixÜberSockel, 0), ".", ",")), Double)
                        End If
                    Catch ex As Exception
                        ' A failure here resets the price to the unmarked value, discarding the
                        ' percentage markup applied above.
                        dblPreis = CType(strWork(9).Replace(".", ","), Double)
                    End Try
                End If

                ' The postage surcharge is added last, with the same base-amount choice and the
                ' same reset to the raw price on failure.
                If Zugang.PortoAufschlagen = True And Zugang.Portoaufschlag <> "" Then
                    Try
                        If dblPreisOriginal <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag Then
                            dblPreis = dblPreis + CType((Replace(objStrings.nz(Zugang.Portoaufschlag, 0), ".", ",")), Double)
                        Else
                            dblPreis = dblPreis + CType((Replace(objStrings.nz(Zugang.PortoaufschlagÜberSockel, 0), ".", ",")), Double)
                        End If
                    Catch ex As Exception
                        dblPreis = CType(strWork(9).Replace(".", ","), Double)
                    End Try
                End If

            Catch ex As Exception
                dblPreis = CType(strWork(9).Replace(".", ","), Double)
            End Try
            ' The final price is rounded to two decimals only when percentage markup is enabled.
            If Zugang.PreisanzeigeErhoehen = True Then
                dblPreis = Math.Round(dblPreis, 2)
            End If

            ' The displayed price goes into Preise and is then currency-converted. PreiseOriginal
            ' keeps the unmarked price parsed with Val, which always reads a period as the decimal
            ' point, so "12.50" gives 12.5 in any culture.
            .Preise.AddArtikelPreis(New clsArtikelPreis(CDbl(dblPreis.ToString), strWork(10), TypMWSTArt.NichtDefiniert))
            .PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(Val(strWork(9)), strWork(10), TypMWSTArt.NichtDefiniert))
            objDouble.WaehrungUmrechnen(.Preise)

            .MengeLieferbar = strWork(11)
            .VersandNachLand = strWork(12)
            .AntiquariatID = strWork(13)
            .SellerName = strWork(14)
            If strWork(15) <> "" Then
                ' The image URL is rewritten from the "_m.jpg" variant to the plain ".jpg" file
                ' name.
                .ImageURL = strWork(15).Replace("_m.jpg", ".jpg")
            End If
            .PageURL = strWork(16)
            ' Field 20 is the order base URL. Fields 17 to 19 are not read.
            .BestellURL = Trim(strWork(20))

            ' A trailing "?" is needed because BestellsatzErzeugen appends "bestellnr=..."
            ' directly to this URL.
            If Right(objCurArtikel.BestellURL, 1) <> "?" Then
                objCurArtikel.BestellURL = objCurArtikel.BestellURL & "?"
            End If

            .RechtlicheHinweise.Add("Buchfreund Katalog liefert keine Verlagsdaten")

            'Filialbestand und Lagerbestand aus Server des Kunden ermitteln
            If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer = True Then
                If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            Else
                'LiBraS Server
                If ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver = True Then
                    ' The EAN is looked up first. The ISBN is tried only when the EAN gave the
                    ' "-/-/-" no-data marker or no usable branch stock, that is an empty list or a
                    ' null first entry.
                    If objCurArtikel.EAN <> "" Then
                        objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                        objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    End If
                    If objCurArtikel.ISBN <> "" Then
                        If objCurArtikel.MengeAufLager.Contains("-/-/-") Then
                            objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                        End If
                        If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände(0) Is Nothing Then
                            objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                        End If
                    End If
                Else
                    'LiBraS SQL Filialbestandsabfrage erzwingen
                    If ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich = True And ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
                        If objCurArtikel.EAN <> "" Then
                            objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                        End If
                        If objCurArtikel.ISBN <> "" Then
                            If objCurArtikel.Filialbestände.Count = 0 OrElse objCurArtikel.Filialbestände(0) Is Nothing Then
                                objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                            End If
                        End If
                    End If
                End If
            End If

        End With
        ' Runs after the With block so that the EAN check sees all fields, including stock data.
        ' Each article then gets the next internal sequence number and is tagged with its order
        ' source and search origin.
        Call objStrings.checkEAN(objCurArtikel)
        objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern.ToString
        objCurArtikel.BestellenBei = BestellenBeiBarsortiment.Buchfreund
        objCurArtikel.DatenbankHerkunft = SuchArt.DB_Buchfreund
        ' Advancing here is what moves the loop in SucheAbsetzen to the next response line.
        intCurDocument += 1
        Return True
    End Function
    ''' <summary>
    ''' Left empty because the catalogue supplies no publisher data, as the legal notice added to
    ''' each article states.
    ''' </summary>
    Protected Overrides Sub GetVerlagsdaten(objAdr As clsBaseAdresse)
    End Sub
    Overrides ReadOnly Property KurzBez() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' Always succeeds because there is no connection to open.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Returns True when the search is over. A failed request or a "no record" message jumps to the
    ''' label and returns True; otherwise the result is whether all capped results were consumed.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean
        Dim strSendString As String = ""
        Dim strURL As String = ""
        Dim SRQ As System.Net.WebRequest
        Dim SR As System.IO.StreamReader
        Dim Antwort As String = ""
        Dim Datenstrom As System.IO.Stream
        Dim blnEndeSuche As Boolean

        Try
            intDocumentsFound = 0
            strSendString = objKrit.getSuchKrit(Me, False)
            strURL = Zugang.propURL & strSendString
            Try
                ' Umlauts are replaced before the request is built. The timeout is 10 seconds, and
                ' the body is read as ISO-8859-1.
                SRQ = System.Net.WebRequest.Create(objStrings.UmlauteErsetzenURL(strURL))
                SRQ.Timeout = 10000
                Datenstrom = SRQ.GetResponse.GetResponseStream()
                SR = New System.IO.StreamReader(Datenstrom, System.Text.Encoding.GetEncoding("iso-8859-1"))
                Antwort = clsBaseFunctions.nz(objStrings.UmlauteErsetzen(SR.ReadToEnd), "")
                SR.Close()
                Datenstrom.Close()

            Catch ex As Exception
                blnEndeSuche = True
                GoTo _ExitFunction
            End Try
            ' The response is split on line feeds. Line index 2 is where the service reports that
            ' no record was found.
            strErgebnis = objStrings.UmlauteErsetzen(Antwort).Split(Chr(10))
            If strErgebnis(2).Contains("Keinen Datensatz gefunden") Then
                blnEndeSuche = True
                GoTo _ExitFunction
            End If
            ' Three lines are not records. For example, an 8-line response gives 5 documents, and
            ' with a maximum of 3 hits only 3 are parsed.
            intDocumentsFound = CInt(clsBaseFunctions.nz(strErgebnis.Count, 0)) - 3
            intAnzahlGefunden = intDocumentsFound
            If intAnzahlGefunden > CDbl(Zugang.getMaxHits) Then
                intAnzahlGefunden = Zugang.getMaxHits
            End If
            ' The loop always parses at least once. It stops early on an unparseable line and
            ' otherwise runs until EndeErgebnisseErreicht.
            Do
                objCurArtikel = New clsBaseArtikel
                If GefundeneDatenÜbernehmen() = False Then
                    Exit Do
                End If
                AddNewArtikel(objCurArtikel)
            Loop Until EndeErgebnisseErreicht()
        Catch ex As Exception
        End Try
        ' Exceptions during parsing are swallowed, so a partial result list still returns
        ' normally.
        Return intCurDocument >= intAnzahlGefunden
_ExitFunction:
        Return blnEndeSuche
    End Function

    ''' <summary>
    ''' Sends one order request per position. It stops at the first incomplete position, after any
    ''' earlier positions have already been sent. It returns NichtAllesLieferbar if the service
    ''' rejected any position with code 2 or 3.
    ''' </summary>
    Public Function startBestellung(ByRef order As GALRIVIK.clsBaseOrder) As BestellungSendenResult
        Dim postdata As String
        Dim bestellsatz As String
        Dim blnBestellungNurTeilweiseBestätigt As Boolean = False

        ' The order e-mail and the terms dialog are checked before any position is sent, so
        ' cancelling either sends nothing.
        If objStrings.isValidEmail(Zugang.EmailAdresse) = False Then
            objUtil.showMessageOK("Die hinterlegte Email Adresse hat kein gültiges Format. Die Bestellung kann nicht fortgesetzt werden", "Falsche Emailadresse")
            Return BestellungSendenResult.BestellungAbgebrochen
        End If
        If Me.showBestellAGBInfo() = False Then
            Return BestellungSendenResult.BestellungAbgebrochen
        End If
        If order Is Nothing = False Then
            For i As Integer = 0 To order.Positionen.Count - 1
                postdata = ""
                bestellsatz = BestellsatzErzeugen(order.Positionen(i))
                If bestellsatz = "FAIL" Or bestellsatz = "" Then
                    order.Positionen(i).HervorhebenBestellbuch = True
                    objUtil.showMessageOK("Die Position mit der BestellNr " & order.Positionen(i).Bestellnummer & " kann nicht bestellt werden, da nicht alle erforderlichen Daten ausgefüllt sind. Bitte überprüfen Sie Ihre Eingaben und versuchen Sie es erneut.", "Datenfehler")
                    Return BestellungSendenResult.BestellungAbgebrochen
                End If
                ' Building the Uri throws for a malformed order string before anything is sent for
                ' this position.
                Dim theURL As Uri = New Uri(bestellsatz)

                ' The reply body is a single code. Any reply other than "1", "2" or "3", including
                ' an empty one, leaves the position unchanged and does not mark the order as
                ' partial.
                postdata = objUtil.downloadContentHTTPWebRequest(bestellsatz, 10000, "ISO-8859-1")
                Select Case postdata
                    Case "1" ' Bestellung bestätigt.
                        order.Positionen(i).BestellungBuchfreundOK = True
                        order.Positionen(i).MengeZugeweiesen = order.Positionen(i).MengeBestellen

                    Case "2" ' Datensatz unvollständig
                        objUtil.showMessageOK("Die Position mit der BestellNr " & order.Positionen(i).Bestellnummer & " konnte nicht ausgeführt werden, da nicht alle Daten versorgt sind. Bitte Informieren Sie den Kontorsoft Support.", "Buchfreund meldet Datenfehler")
                        order.Positionen(i).BestellungBuchfreundOK = False
                        blnBestellungNurTeilweiseBestätigt = True
                        order.Positionen(i).MengeZugeweiesen = 0
                        order.Positionen(i).Meldenummer = "2"
                        order.Positionen(i).MeldeText = "Keine Adressdaten gefunden"
                        order.isAllesLieferbar = False

                    Case "3" ' Keine gültige Bestellung übermittelt.
                        objUtil.showMessageOK("Die Position mit der BestellNr " & order.Positionen(i).Bestellnummer & " konnte nicht ausgeführt werden, da eine ungültige BestellNr ermittelt wurde.", "Buchfreund meldet Datenfehler")
                        order.Positionen(i).BestellungBuchfreundOK = False
                        order.Positionen(i).MengeZugeweiesen = 0
                        order.Positionen(i).Meldenummer = "3"
                        order.Positionen(i).MeldeText = "Keine gültige Bestellnummer"
                        blnBestellungNurTeilweiseBestätigt = True
                        order.isAllesLieferbar = False
                End Select
            Next
            If blnBestellungNurTeilweiseBestätigt = True Then
                Return BestellungSendenResult.NichtAllesLieferbar
            Else
                Return BestellungSendenResult.BestellungOK
            End If
        Else
            objUtil.showMessageOK("Es wurden kein gültiger Bestellvorgang gefunden gefunden. Bestellung wird abgebrochen", "Fehler")
            Return BestellungSendenResult.BestellungAbgebrochen
        End If

    End Function

    ''' <summary>
    ''' Shows the terms page in a modal frmWeb dialog placed relative to the main form. The result
    ''' is whatever the form stored in AGBOK.
    ''' </summary>
    Private Function showBestellAGBInfo() As Boolean
        Dim frmWebInstance As frmWeb
        frmWebInstance = New frmWeb("http://www.buchfreund.de/conditions.html", True)
        objUtil.setlocation(frmWebInstance, ObjectHandler.MainForm)
        frmWebInstance.ShowDialog(2)
        Return frmWebInstance.AGBOK
    End Function

    ''' <summary>
    ''' Returns "FAIL" for a missing position, incomplete invoice data, or incomplete data for a
    ''' separate delivery address. Otherwise it returns the full order URL with the invoice address
    ''' and, if present, the delivery address as li* parameters. Street and house number are joined
    ''' with a space.
    ''' </summary>
    Private Function BestellsatzErzeugen(ByVal position As clsBaseArtikel) As String
        If position Is Nothing = False Then
            Dim Bestellsatz As String = ""
            If position.Rechnungsadresse.AlleDatenVersorgt = False Then Return "FAIL"
            If position.AbweichendeLieferadresse = True And position.Lieferadresse.AlleDatenVersorgt = False Then Return "FAIL"
            'Rechnungsadresse
            Bestellsatz += Trim(position.BestellURL) & "bestellnr=" & position.BestellnummerBuchfreund & "&antiquariatId=" & position.AntiquariatID & "&email=" & Me.Zugang.EmailAdresse & "&menge=" & position.MengeBestellen & "&reVorname=" & position.Rechnungsadresse.Vorname & "&reZuname=" & position.Rechnungsadresse.Nachname & "&reFirmaCo=" & position.Rechnungsadresse.Firmenname & "&reStrasseNr=" & position.Rechnungsadresse.Strasse & " " & position.Rechnungsadresse.Hausnummer & "&rePlz=" & position.Rechnungsadresse.PLZ & "&reOrt=" & position.Rechnungsadresse.Ort & "&reLand=" & position.Rechnungsadresse.Land
            'Lieferadresse
            If position.AbweichendeLieferadresse = True Then
                Bestellsatz += "&liVorname=" & position.Lieferadresse.Vorname & "&liZuname=" & position.Lieferadresse.Nachname & "&liFirmaCo=" & position.Lieferadresse.Firmenname & "&liStrasseNr=" & position.Lieferadresse.Strasse & " " & position.Lieferadresse.Hausnummer & "&liPlz=" & position.Lieferadresse.PLZ & "&liOrt=" & position.Lieferadresse.Ort & "&liLand=" & position.Lieferadresse.Land
            End If

            Return Bestellsatz
        End If
        Return "FAIL"

    End Function

    ''' <summary>
    ''' The article is stored in the shared result list first. The form updates are then marshalled
    ''' to the UI thread through Invoke: the result button is highlighted with the current capped
    ''' count, and the article is added to the form.
    ''' </summary>
    Public Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)

        ArtikelHandler.GefundeneArtikel_Buchfreund.Add(Artikel)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_Buchfreund, intAnzahlGefunden)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), New Object() {Artikel})

    End Sub

    ''' <summary>
    ''' Sends a fixed title query with a 10-second timeout. Because Split always yields at least one
    ''' element, the result is True whenever the request and read succeed; a failing request throws
    ''' to the caller.
    ''' </summary>
    Public Function TestZugangsdaten(ByVal Benutzername As String, ByVal Passwort As String) As Boolean
        Dim strURL As String = ""
        Dim SRQ As System.Net.WebRequest
        Dim SR As System.IO.StreamReader
        Dim Antwort As String = ""
        Dim Datenstrom As System.IO.Stream

        strURL = Zugang.propURL & "titel=Harry Potter"
        SRQ = System.Net.WebRequest.Create(objStrings.UmlauteErsetzenURL(strURL))
        SRQ.Timeout = 10000
        Datenstrom = SRQ.GetResponse.GetResponseStream()
        SR = New System.IO.StreamReader(Datenstrom, System.Text.Encoding.UTF7)
        Antwort = objStrings.UmlauteErsetzen(SR.ReadToEnd)
        SR.Close()
        Datenstrom.Close()
        strErgebnis = objStrings.UmlauteErsetzen(Antwort).Split(vbCr)
        If strErgebnis.Count > 0 Then
            Return True

        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Binds the access settings and the criteria builder and sets curDB. These must be set before
    ''' SucheAbsetzen, which reads both.
    ''' </summary>
    Public Sub New()
        Zugang = ObjectHandler.Grunddaten.BuchfreundZugang
        objKrit = New clsBuchfreundKrit
        curDB = "Buchfreund"

    End Sub

    ''' <summary>
    ''' Returns stock as "n/0/0/0", or "-/-/-" when there is no ISBN or EAN or the API reports an
    ''' error. The ISBN takes precedence over the EAN in the JSON search body.
    ''' </summary>
    Public Function getLagerbestand(aArtikel As clsBaseArtikel) As String
        Dim Url As String = ""
        Dim strAPIResonse As String = ""
        Dim strlgstand As String = ""
        Dim Jsonstring As String = ""
        Dim Buffer() As Byte
        If aArtikel.ISBN <> String.Empty Then
            Jsonstring = "{ ""searchType"": 5, ""searchParam"": """ & aArtikel.ISBN & """, ""page"": 1}"
        Else
            If aArtikel.EAN <> String.Empty Then
                Jsonstring = "{ ""searchType"": 5, ""searchParam"": """ & aArtikel.EAN & """, ""page"": 1}"
            Else
                Return "-/-/-"
            End If
        End If

        Buffer = System.Text.Encoding.UTF8.GetBytes(Jsonstring)

        Try

            Url = "https://web.whbook.de/api/book/search"

            Dim HttpWReq As System.Net.WebRequest
            Dim HttpWResp As System.Net.HttpWebResponse
            Dim StreamReader As IO.StreamReader

            Try

                HttpWReq = System.Net.WebRequest.Create(Url)
                CType(HttpWReq, System.Net.HttpWebRequest).Method = "POST"
                CType(HttpWReq, System.Net.HttpWebRequest).ContentLength = Buffer.Length
                ' POST with a 5-second timeout. Any failure is reported in the info bar and leaves
                ' an empty response text.
                CType(HttpWReq, System.Net.HttpWebRequest).Timeout = 5000

                'Custon Header erstellen, da sonst Serverfehler 406
                CType(HttpWReq, System.Net.HttpWebRequest).Headers.Add("Apikey", ObjectHandler.Grunddaten.Allgemein.WhBookApiKey)
                CType(HttpWReq, System.Net.HttpWebRequest).Headers.Add("Modul", "search_book")
                Dim NeueAnfrage As System.IO.Stream = (CType(HttpWReq, System.Net.HttpWebRequest)).GetRequestStream()
                NeueAnfrage.Write(Buffer, 0, Buffer.Length)
                NeueAnfrage.Close()

                HttpWResp = CType(HttpWReq.GetResponse(), System.Net.HttpWebResponse)

                If HttpWResp.StatusCode = Net.HttpStatusCode.OK Then
                    Dim Datenstrom As System.IO.Stream = HttpWResp.GetResponseStream()
                    StreamReader = New IO.StreamReader(Datenstrom, System.Text.Encoding.UTF8)
                    strAPIResonse = StreamReader.ReadToEnd()
                    StreamReader.Close()
                    Datenstrom.Close()
                Else
                    strAPIResonse = ""
                    UpdateInfoLeiste("VLB meldet: " & CInt(HttpWResp.StatusCode) & " - " & HttpWResp.StatusDescription, HinweisTyp.Bad)
                End If
            Catch ex As System.Net.WebException
                strAPIResonse = ""
                UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
            Catch ex As Exception
                strAPIResonse = ""
                UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
            End Try
            Dim serializer As New System.Web.Script.Serialization.JavaScriptSerializer
            Dim searchResult As Object
            Dim i As Integer
            ' The deserialized object is accessed late-bound as a dictionary, so a missing key or
            ' an unexpected shape throws. That exception is swallowed by the outer Catch, which
            ' returns the response text.
            searchResult = serializer.Deserialize(Of Object)(strAPIResonse)
            Dim lgstd As Integer = 0
            serializer = Nothing

            If searchResult("error") = True Then
                Return "-/-/-"
            End If
            Try

                ' For one hit, its MENGE is used. For several hits, all MENGE values are summed;
                ' for example, 2 and 3 give "5/0/0/0". With zero hits, the raw response text is
                ' returned.
                If searchResult("booksFound") = 1 Then
                    lgstd = searchResult("books")(0)("MENGE")
                    strlgstand = lgstd.ToString & "/0/0/0"
                    Return strlgstand
                Else
                    If searchResult("booksFound") > 1 Then
                        For i = 0 To searchResult("books").Length - 1
                            lgstd += searchResult("books")(i)("MENGE")
                        Next
                        strlgstand = lgstd.ToString & "/0/0/0"
                        Return strlgstand
                    End If
                End If
            Catch ex As Exception
                Return "-/-/-"
            End Try
            Return strAPIResonse
        Catch ex As Exception
        End Try

        Return strAPIResonse

    End Function

End Class
