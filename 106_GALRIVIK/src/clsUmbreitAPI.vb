' Queries a remote book catalogue over HTTP and turns its pipe-delimited reply lines into
' clsBaseArtikel objects for the search form. SucheAbsetzen builds a getpageex request from the
' stored credentials, the search criteria and the offset intCurDocument, splits the reply on
' carriage returns into strErgebnis, and then calls GefundeneDatenÜbernehmen repeatedly. Each call
' maps one line, chosen by intCounterDatenuebernahme, and advances both counters until
' EndeErgebnisseErreicht reports a page boundary. The session-based calls (getText, prepareebook,
' commitebook) use the session id cached in ObjectHandler.UmbreitSession, which OpenDatabase
' renews once 600 seconds have passed since login. Stock quantities come separately from a telnet
' exchange in StartQuickOla, which getUmbreitLieferbarkeit runs through an asynchronous delegate.
Imports GALRIVIK.cls4BitMailer
Imports Quatero.Artikel
Imports Quatero.Basis
Imports System.IO
Imports System.Net
Imports System.Threading
Imports Quatero.Basis.Forms
Imports System.Web.Services.Protocols
Imports Quatero.Controls

''' <summary>
''' Fills the base class search hooks (SucheAbsetzen, GefundeneDatenÜbernehmen,
''' EndeErgebnisseErreicht, OpenDatabase, CloseDatabase) for this catalogue, and adds blurb, stock
''' and ebook-order calls.
''' </summary>
Public Class clsUmbreitAPI
    Inherits clsBaseBibliographieAPI
    ''' <summary>
    ''' Read once when the object is created. It supplies the base URL, credentials, page size
    ''' (propRecordsPerRead), hit cap, and the OLA host and port.
    ''' </summary>
    Public Zugang As clsUmbreitZugang = ObjectHandler.Grunddaten.UmbreitZugang
    ''' <summary>
    ''' Builds the query-string suffix, beginning with "&amp;", that SucheAbsetzen appends to the
    ''' getpageex request.
    ''' </summary>
    Dim objKrit As New clsUmbreitKrit

    Dim strVerkehrsnummer As String
    ''' <summary>
    ''' Only passed to Umbreit_logout; the session id actually sent in requests is the shared
    ''' ObjectHandler.UmbreitSession.
    ''' </summary>
    Dim SessionID As String
    Dim SoapID As String

    Dim intOpenCount As Integer
    Dim SatzNr As Integer
    ''' <summary>
    ''' Absolute position of the next record across all pages. It is sent as offset= and compared
    ''' with intAnzahlGefunden to decide whether the search is finished.
    ''' </summary>
    Dim intCurDocument As Integer
    Dim intDocumentsFound As Integer

    Dim intCounterDatenuebernahme As Integer
    Dim strErgebnis() As String

    ''' <summary>
    ''' Set by GefundeneDatenÜbernehmen for a line without any pipe. SucheAbsetzen then skips adding
    ''' the article and clears the flag.
    ''' </summary>
    Dim blnArtikelHatKeinenInhalt As Boolean = False


    ''' <summary>
    ''' Sends a one-record sample search with the given credentials and returns True if the reply
    ''' contains any text. GetResponse is not wrapped in a Try, so a timeout (10 s) or HTTP error
    ''' propagates to the caller.
    ''' </summary>
    Public Function TestZugangsdaten(ByVal Benutzername As String, ByVal Passwort As String) As Boolean

        Dim strAnfrage As String = ""
        Dim strErgebnis As String = ""
        Dim strDaten As Stream
        Dim webReq As WebRequest
        Dim AntwortTreffer As StreamReader

        strAnfrage = Zugang.propURL & "getpageex" & "?" & "anmeldename=" & Benutzername & "&passwort=" & Passwort & "&count=1&MitBild=1&offset=0&Such_Stichwort=Harry"

        webReq = HttpWebRequest.Create(objStrings.UmlauteErsetzenURL(strAnfrage))
        webReq.Timeout = 10000
        strDaten = webReq.GetResponse.GetResponseStream
        AntwortTreffer = New System.IO.StreamReader(strDaten, System.Text.Encoding.UTF7)

        strErgebnis = objStrings.UmlauteErsetzen(AntwortTreffer.ReadToEnd)
        AntwortTreffer.Close()
        strDaten.Close()
        If strErgebnis <> "" Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Fetches one page at offset intCurDocument and maps its records. Returns True once all capped
    ''' hits are consumed, and also when the request itself fails. Returns False when the page ended
    ''' with hits still remaining, or when there are more than 50000 hits.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean

        Dim strAnfrage As String = ""
        Dim strErgebnis As String = ""
        Dim strDaten As Stream
        Dim AntwortTreffer As StreamReader
        Dim strRohdaten As String = ""

        Try
            intDocumentsFound = 0

            strRohdaten = objKrit.getSuchKrit(Me, False)
            ' count= asks for one page and offset= continues from the last consumed record.
            ' Example: with page size 20, the second call sends offset=20 because the first page
            ' advanced intCurDocument to 20.
            strAnfrage = Zugang.propURL & "getpageex" & "?" & "anmeldename=" & Zugang.propBenutzer & "&passwort=" & Zugang.propPassword & "&count=" & Zugang.propRecordsPerRead & "&MitBild=1&MitAudio=1&MitVideo=1&offset=" & intCurDocument & strRohdaten

            Dim webReq001 As WebRequest

            Try

                webReq001 = HttpWebRequest.Create(objStrings.UmlauteErsetzenURL(strAnfrage))
                webReq001.Timeout = 20000
                strDaten = webReq001.GetResponse.GetResponseStream
                AntwortTreffer = New System.IO.StreamReader(strDaten, System.Text.Encoding.UTF7)

                strErgebnis = nz(objStrings.UmlauteErsetzen(AntwortTreffer.ReadToEnd), "")
                AntwortTreffer.Close()
                strDaten.Close()

            Catch ex As Exception
                Return True
            End Try

            ' The reply is split on CR only, so a trailing line feed stays attached to the
            ' following line.
            Me.strErgebnis = objStrings.UmlauteErsetzen(strErgebnis).Split(Chr(13))

            ' The header line's "count:" value, read up to the next pipe; nz turns a missing value
            ' into 0.
            intDocumentsFound = nz(objStrings.ParseOnix(Me.strErgebnis(0), "count:", "|"), "0")

            ' The total hit count is parsed from the whole reply text, not only the header line.
            intAnzahlGefunden = nz(objStrings.ParseOnix(strErgebnis, "Suchergebnis: ", "|"), "0")

            ' Above 50000 hits nothing is mapped and the user gets a warning in the info bar.
            If intAnzahlGefunden > 50000 Then
                UpdateInfoLeiste("Umbreit meldet, dass die Suchanfrage zu ungenau ist (mehr als 50.000 Treffer). Ergebnisausgabe wurde unterdrückt. Bitte verfeinern Sie Ihre Suche", HinweisTyp.Bad)
                Return False
            End If

            ' Caps the total so the search stops early. Example: 300 hits with a cap of 100 makes
            ' the loop return True after the 100th record.
            If intAnzahlGefunden > Me.Zugang.getMaxHits Then intAnzahlGefunden = Me.Zugang.getMaxHits

            ' Each pass maps one line. Empty lines still advance the counters but are not added.
            ' If the reply has fewer lines than the page size implies, the index in
            ' GefundeneDatenÜbernehmen throws, and the outer Catch leaves the result to the final
            ' comparison.
            Do
                objCurArtikel = New clsBaseArtikel
                If Not GefundeneDatenÜbernehmen() Then Exit Do
                If blnArtikelHatKeinenInhalt = False Then
                    AddNewArtikel(objCurArtikel)
                Else
                    blnArtikelHatKeinenInhalt = False
                End If
                If intCurDocument >= intAnzahlGefunden Then Return True
            Loop Until EndeErgebnisseErreicht()

            intCounterDatenuebernahme = 0
        Catch ex As Exception

        End Try

        ' False means more hits remain beyond this page and a further call continues at the new
        ' offset.
        Return intCurDocument >= intAnzahlGefunden

    End Function

    ''' <summary>
    ''' Ensures a session, then requests getText by EAN (or ISBN if there is no EAN) with hyphens
    ''' removed and a 5 s timeout. Returns the pipe-delimited reply for insertKlappentext to parse,
    ''' or "" when login fails, neither identifier is set, or the request fails.
    ''' </summary>
    Public Function getKlappentext(ByVal artikel As clsBaseArtikel) As String

        Dim rueckmeldung As String = ""
        Dim Abfrage As String = ""
        Dim strErgebnis As String = ""

        If OpenDatabase() = False Then Return ""

        Try


            intDocumentsFound = 0
            If artikel.EAN <> "" Then
                Abfrage = Zugang.propURL & "getText?session_id=" & ObjectHandler.UmbreitSession & "&isbn=" & Replace(artikel.EAN, "-", "")
            ElseIf artikel.ISBN <> "" Then
                Abfrage = Zugang.propURL & "getText?session_id=" & ObjectHandler.UmbreitSession & "&isbn=" & Replace(artikel.ISBN, "-", "")
            Else
                Return ""
            End If

            rueckmeldung = nz(objStrings.UmlauteErsetzen(getNetResult(Abfrage, 5000)), "")
            Return rueckmeldung

        Catch ex As Exception

        End Try

        Return rueckmeldung

    End Function

    ''' <summary>
    ''' Calls Login with the stored credentials. The reply is either the session id or error text,
    ''' and it is "" when getNetResult failed.
    ''' </summary>
    Public Function getSessionID() As String


        Dim rueckmeldung As String = ""
        Dim Abfrage As String = ""
        Dim strErgebnis As String = ""

        Try
            Abfrage = Zugang.propURL & "Login?anmeldename=" & Zugang.propBenutzer & "&passwort=" & Zugang.propPassword

            strErgebnis = Me.getNetResult(Abfrage, 5000)
            Return strErgebnis

        Catch ex As Exception
            Return rueckmeldung
        End Try

        Return rueckmeldung

    End Function

    ''' <summary>
    ''' Shared GET helper for getKlappentext, getSessionID, prepareEbook and CommitEbook. Any
    ''' exception yields "" and its message is shown in the info bar, so callers only need to test
    ''' for an empty result.
    ''' </summary>
    Private Function getNetResult(ByVal Abfrage As String, ByVal TimeOutValue As Integer) As String
        Dim strErgebnis As String = ""
        Dim strDaten As Stream
        Dim webReq As WebRequest
        Dim AntwortTreffer As StreamReader

        Try
            webReq = HttpWebRequest.Create(objStrings.UmlauteErsetzenURL(Abfrage))

            webReq.Timeout = TimeOutValue
            strDaten = webReq.GetResponse.GetResponseStream
            AntwortTreffer = New System.IO.StreamReader(strDaten, System.Text.Encoding.UTF7)
            strErgebnis = AntwortTreffer.ReadToEnd
            AntwortTreffer.Close()
            strDaten.Close()
        Catch ex As Exception
            strErgebnis = ""
            UpdateInfoLeiste("Umbreit meldet: " & ex.Message, HinweisTyp.Bad)
        End Try
        Return strErgebnis

    End Function

    ''' <summary>
    ''' Stores the article in the shared result list, then uses Control.Invoke to run the hit-count
    ''' highlight and the row insertion on the main form's UI thread. Invoke blocks until the form
    ''' has processed each call.
    ''' </summary>
    Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)

        ArtikelHandler.GefundeneArtikel_Umbreit.Add(Artikel)

        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_Umbreit, intAnzahlGefunden)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)
    End Sub

    ''' <summary>
    ''' Unconditionally reports the search as finished.
    ''' </summary>
    Protected Overrides Function EndeSucheErreicht() As Boolean

        Return True

    End Function
    ''' <summary>
    ''' Maps record line intCounterDatenuebernahme + 1 into objCurArtikel by fixed positions after
    ''' splitting on "|". It then adds prices, discounts, media and stock, and finally advances both
    ''' counters. Every path that does not throw returns True.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean

        Dim curErgebnis() As String
        Dim curErgebnis2() As String
        Dim curREC As String = ""
        Dim IstEbook As Boolean = False

        ' +1 skips the header at index 0.
        curErgebnis2 = strErgebnis(intCounterDatenuebernahme + 1).Split("|")

        ' A line without any pipe, such as the empty text after the last CR, still counts as
        ' consumed so the offset stays aligned with the server.
        If curErgebnis2.Length = 1 Then
            intCurDocument = intCurDocument + 1
            intCounterDatenuebernahme = intCounterDatenuebernahme + 1
            blnArtikelHatKeinenInhalt = True
            Return True
        End If
        ' The author field is added only when non-empty; empty fields are otherwise copied as they
        ' are.
        If curErgebnis2(8) <> "" Then objCurArtikel.Autoren.Add(New cls4BitAutor(curErgebnis2(8)))

        objCurArtikel.EAN = curErgebnis2(67)
        ' The ISBN field is discarded when it reads 000 once hyphens are removed (for example
        ' "0-00"), or when it contains an M in either case.
        If curErgebnis2(2).Replace("-", "") = "000" Or UCase(curErgebnis2(2)).Contains("M") Then
            objCurArtikel.ISBN = ""
        Else
            objCurArtikel.ISBN = curErgebnis2(2)
        End If

        ' The ISBN goes through PrettyISBN first; FormatISBN is applied only if the result still
        ' has no hyphen.
        objCurArtikel.ISBNFormatiert = objCurArtikel.ISBN
        objCurArtikel.ISBNFormatiert = objEAN.PrettyISBN(objCurArtikel.ISBNFormatiert)

        objCurArtikel.EANFormatiert = objCurArtikel.EAN
        If objCurArtikel.EANFormatiert.Contains("-") = False Then objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)

        If objCurArtikel.ISBNFormatiert.Contains("-") = False Then objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBNFormatiert)

        objCurArtikel.Auflage = curErgebnis2(16)
        objCurArtikel.Titel = curErgebnis2(9)
        objCurArtikel.Untertitel = curErgebnis2(10)
        objCurArtikel.Einband = curErgebnis2(25)
        objCurArtikel.ErscheinungsJahr = objStrings.UmbreitMakeDate(curErgebnis2(66), DatumArt.Year)
        objCurArtikel.Gewicht = curErgebnis2(18)
        objCurArtikel.Zusatztext = curErgebnis2(41)
        objCurArtikel.Sprache = curErgebnis2(68)
        objCurArtikel.Band = curErgebnis2(34)
        objCurArtikel.Schulbuchnummer = curErgebnis2(35)
        ' A non-empty field 30 opens a modal message box, which halts mapping until the user
        ' closes it.
        If curErgebnis2(30) <> "" Then MsgBox(curErgebnis2(30))

        ' The price counts as gross only when field 20 is exactly "LP".
        Dim MWSTBruttoKZ As Boolean = (curErgebnis2(20) = "LP")
        Dim curMwStArt As TypMWSTArt
        ' VAT code in field 27: 0 gives Ohne, 1 gives Halb, 2 or 4 give Voll, 6 marks a bundle,
        ' and anything else gives NichtDefiniert.
        Select Case curErgebnis2(27)
            Case "0"
                curMwStArt = TypMWSTArt.Ohne
            Case "1"
                curMwStArt = TypMWSTArt.Halb
            Case "4", "2"
                curMwStArt = TypMWSTArt.Voll
            Case "6"
                objCurArtikel.isBundleArtikel = True
                ' Field 97 lists the bundle parts separated by "^", each with "°"-separated
                ' subfields: 0 is the VAT code, 2 the price in ten-thousandths, 3 the article
                ' number, 4 PHY or DIG, and 5 the binding.
                If curErgebnis2(97) IsNot Nothing Then
                    If Not curErgebnis2(97) = "" Then
                        objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                        Dim strArt() As String = curErgebnis2(97).Split("^")
                        For i = 0 To strArt.Count - 1
                            If strArt(i) IsNot Nothing Then
                                If strArt(i) <> "" Then
                                    Dim strSubArt() As String = strArt(i).Split("°")
                                    Dim objBundle As New clsBundleArtikel
                                    Dim curMwStArt2 As TypMWSTArt
                                    ' A part with too few subfields or a non-numeric price throws
                                    ' here and is skipped. Because Add is the last step, nothing
                                    ' of that part is stored.
                                    Try
                                        Select Case strSubArt(0)
                                            Case "0"
                                                curMwStArt2 = TypMWSTArt.Ohne
                                            Case "1"
                                                curMwStArt2 = TypMWSTArt.Halb
                                            Case "4", "2"
                                                curMwStArt2 = TypMWSTArt.Voll
                                        End Select


                                        ' The first part's VAT code becomes the VAT type for the
                                        ' article's main price. A bundle without parts keeps the
                                        ' enum's default value.
                                        If i = 0 Then
                                            curMwStArt = curMwStArt2
                                        End If
                                        ' The price is scaled from ten-thousandths. Example:
                                        ' 129900 / 10000 gives 12.99.
                                        objBundle.Preise.AddArtikelPreis(New clsArtikelPreis((CLng(strSubArt(2)) / 10000), "€", curMwStArt2))
                                        objBundle.Artikelnummer = strSubArt(3)
                                        Select Case strSubArt(4)
                                            Case "PHY"
                                                objBundle.Leistungsart = BundleLeistungsArt.Warenlieferung
                                                objBundle.Titel = ("Anteil Print")
                                            Case "DIG"
                                                objBundle.Leistungsart = BundleLeistungsArt.Dienstleitung
                                                objBundle.Titel = ("Anteil Digital")
                                        End Select
                                        objBundle.Einband = strSubArt(5)
                                        objBundle.Anzahl = 1
                                        objCurArtikel.ContainedBundleArtikel.Add(objBundle)
                                    Catch ex As Exception

                                    End Try

                                End If
                            End If
                        Next
                    End If
                End If
            Case Else
                curMwStArt = TypMWSTArt.NichtDefiniert
        End Select
        ' Val reads the leading number using a period as the decimal separator regardless of
        ' culture, and gives 0 for an empty field. The same amount goes into Preise and
        ' PreiseOriginal, but only Preise is passed to currency conversion.
        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(Val(curErgebnis2(23)), "€", curMwStArt, MWSTBruttoKZ))

        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(Val(curErgebnis2(23)), "€", curMwStArt, MWSTBruttoKZ))

        objDouble.WaehrungUmrechnen(objCurArtikel.Preise)

        objCurArtikel.Warengruppe = curErgebnis2(37)
        ' An empty product group falls back to the configured standard group, but only when that
        ' option is enabled.
        If Trim(objCurArtikel.Warengruppe) = "" AndAlso ObjectHandler.Grunddaten.Allgemein.StandardWarengruppeEintragen = True Then objCurArtikel.Warengruppe = ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe

        objCurArtikel.WarengruppeIndex = curErgebnis2(36)
        objCurArtikel.Verlag = curErgebnis2(33)

        objCurArtikel.Seiten = curErgebnis2(48)
        objCurArtikel.Abmessungen = curErgebnis2(17)
        objCurArtikel.Reihe = curErgebnis2(22)
        objCurArtikel.BratavanNummer = curErgebnis2(39)
        objCurArtikel.KNVNummer = curErgebnis2(40)
        ' Field 99 is guarded because reading past the end of the split array throws. Indexes up
        ' to 94 are read without a guard, so a line with fewer fields throws out of this method.
        Try
            objCurArtikel.SeriesIdentifier = curErgebnis2(99)
        Catch ex As Exception

        End Try

        ' Field 77 feeds availability, MengeLieferbar ("ab " plus the value) and
        ' Lieferbarkeitsdatum. For availability, text that CBool cannot convert sets False, and
        ' report number 000 forces True afterwards.
        If curErgebnis2(77) <> "" Then
            Try
                objCurArtikel.Lieferbar = CBool(curErgebnis2(77))
            Catch ex As Exception
                objCurArtikel.Lieferbar = False
            End Try
        End If
        If curErgebnis2(60) = "000" Then objCurArtikel.Lieferbar = True
        objCurArtikel.MengeLieferbar = IIf(curErgebnis2(77) <> String.Empty, "ab " & curErgebnis2(77), "").ToString
        objCurArtikel.BarsortimentSiegel = curErgebnis2(4)
        objCurArtikel.SBZNumer = curErgebnis2(6)
        objCurArtikel.EDISNummer = curErgebnis2(7)


        objCurArtikel.UmbreitNummer = curErgebnis2(5)

        objCurArtikel.Herausgeber = curErgebnis2(12)

        objCurArtikel.KNVNummer = curErgebnis2(40)
        objCurArtikel.UmbreitProduktgruppe = curErgebnis2(39)

        objCurArtikel.Zugansdatum = curErgebnis2(44)
        objCurArtikel.Aenderungsdatum = objStrings.UmbreitMakeDate(curErgebnis2(45), DatumArt.Datum)
        objCurArtikel.FSK = curErgebnis2(65)
        objCurArtikel.Erscheinungsdatum = objStrings.UmbreitMakeDate(curErgebnis2(66), DatumArt.Datum)
        objCurArtikel.Erfassungsdatum = objStrings.UmbreitMakeDate(curErgebnis2(74), DatumArt.Datum)
        objCurArtikel.Lieferbarkeitsdatum = objStrings.UmbreitMakeDate(curErgebnis2(77), DatumArt.Datum)

        ' Field 78 = "01" means no return right; any other value means yes. Either answer gets
        ' field 63 appended after " - " when that field is present.
        If curErgebnis2(78) = "01" Then
            objCurArtikel.Remissionsrecht = "nein"
            If curErgebnis2(63) <> "" Then objCurArtikel.Remissionsrecht &= " - " & curErgebnis2(63)
        Else
            objCurArtikel.Remissionsrecht = "ja"
            If curErgebnis2(63) <> "" Then objCurArtikel.Remissionsrecht &= " - " & curErgebnis2(63)
        End If

        objCurArtikel.Packungsgroese = curErgebnis2(84)
        objCurArtikel.Meldenummer = curErgebnis2(60)
        ' Report number 000 counts as no report. A known number with a server text gets its text
        ' replaced by the local table entry; a failed lookup keeps the server text.
        If objCurArtikel.Meldenummer = "000" Then objCurArtikel.Meldenummer = ""
        objCurArtikel.MeldeText = curErgebnis2(59)
        If objCurArtikel.Meldenummer <> "" And objCurArtikel.MeldeText <> "" Then
            Try
                objCurArtikel.MeldeText = ObjectHandler.Meldenummern.Umbreit(CInt(objCurArtikel.Meldenummer))
            Catch ex As Exception

            End Try
        End If
        ' Field 62 holds quantity-discount pairs separated by ";". Example: "1-30;10-35" gives
        ' Rabatt 30, 35 and RabattStaffel 1, 10. Each non-empty entry needs a hyphen, otherwise
        ' index 1 throws. Without field 62, field 61 is used as the discount from quantity 1.
        If Trim(curErgebnis2(62)) <> "" Then
            Dim strRabatte() As String = curErgebnis2(62).Split(";")
            If strRabatte.Length > 0 Then
                For i = 0 To strRabatte.Count - 1
                    If Trim(strRabatte(i)) <> "" Then
                        objCurArtikel.Rabatt.Add(Trim(strRabatte(i).Split("-")(1)))
                        objCurArtikel.RabattStaffel.Add(Trim(strRabatte(i).Split("-")(0)))
                    End If
                Next
            End If
        ElseIf curErgebnis2(61) <> "" Then
            objCurArtikel.Rabatt.Add(curErgebnis2(61))
            objCurArtikel.RabattStaffel.Add("1")
        End If

        objCurArtikel.RechtlicheHinweise.Add("Umbreit Katalog liefert keine Verlagsdaten")


        Dim curSchlagwort As String = curErgebnis2(15)
        objCurArtikel.Schlagwort = New clsBaseCollection

        objCurArtikel.DatenbankHerkunft = SuchArt.DB_UMBREIT


        ' Field 31 holds image URLs separated by ";", and the first becomes the main image. Extra
        ' images are collected only with more than two entries, and copies of the main URL are
        ' skipped. Example: "a;b" keeps only a, while "a;b;c" adds b and c.
        Dim curPictureURL() As String = curErgebnis2(31).Split(";")
        If curPictureURL.Count > 0 Then
            objCurArtikel.ImageURL = curPictureURL(0)
            If curPictureURL.Count > 2 Then
                For i = 1 To curPictureURL.Count - 1
                    If Trim(curPictureURL(i)) <> "" Then
                        If curPictureURL(i) <> objCurArtikel.ImageURL Then
                            If objCurArtikel.WeitereBilder Is Nothing Then objCurArtikel.WeitereBilder = New clsBaseCollection
                            objCurArtikel.WeitereBilder.Add(curPictureURL(i))
                        End If
                    End If
                Next
            End If
        End If
        ' Only the first of the comma-separated URLs is kept.
        objCurArtikel.AudioURL = curErgebnis2(79).Split(",")(0)
        objCurArtikel.VideoURL = curErgebnis2(80).Split(",")(0)
        objCurArtikel.PDFURL = curErgebnis2(81).Split(",")(0)
        objCurArtikel.EbookFormat = curErgebnis2(91)
        objCurArtikel.EbookKopierschutz = curErgebnis2(92)
        objCurArtikel.EbookTextInfo = curErgebnis2(93)
        objCurArtikel.EbookSalesPermission = curErgebnis2(94)

        ' Any ebook field marks the article as a digital product: ZIP means an audiobook download,
        ' anything else EBOOK. prepareEbook accepts only the EBOOK value.
        If objCurArtikel.EbookFormat <> "" Or objCurArtikel.EbookKopierschutz <> "" Or objCurArtikel.EbookTextInfo <> "" Then
            If UCase(objCurArtikel.EbookFormat) = "ZIP" Then
                objCurArtikel.Produkttyp = ("HÖRBUCH-DOWNLOAD")
            Else
                objCurArtikel.Produkttyp = ("EBOOK")
            End If
        End If

        ' Stock source by priority: the COM stock server if enabled and named. Otherwise LiBraS by
        ' EAN, retried by ISBN when the quantity holds the "-/-/-" marker or the branch list is
        ' empty. Failing both, branch stock only, when the forced comparison is on and a
        ' connection string exists.
        If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
            If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then
                ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
            End If
        ElseIf ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
            If objCurArtikel.EAN <> "" Then

                objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
            End If
            If objCurArtikel.ISBN <> "" Then
                If objCurArtikel.MengeAufLager.Contains("-/-/-") Then objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
            End If
        ElseIf ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich And ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
            If objCurArtikel.EAN <> "" Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
            If objCurArtikel.ISBN <> "" Then If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
        End If
        ' The counters advance only after all mapping succeeds, so an exception earlier leaves
        ' this record unconsumed.
        Me.checkAndParseTitelreihe(objCurArtikel)
        objStrings.checkEAN(objCurArtikel)
        objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern().ToString
        objCurArtikel.LibrasLieferantNr = ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_Umbreit
        objCurArtikel.BestellenBei = BestellenBeiBarsortiment.Umbreit
        intCurDocument = intCurDocument + 1
        intCounterDatenuebernahme = intCounterDatenuebernahme + 1

        Return True
    End Function
    ''' <summary>
    ''' Sets AllgemeinesStichwort from the text before the first colon, else the first hyphen, in
    ''' the title, and only then in the subtitle. The text is run through removeNumbersFromString
    ''' and trimmed. An empty title or no separator gives "". Example: "Reihe: Titel" gives "Reihe".
    ''' </summary>
    Private Sub checkAndParseTitelreihe(ByRef artikel As clsBaseArtikel)
        Dim strTitelreihe() As String = Nothing
        Dim strRueckgabe As String = ""

        If artikel.Titel <> "" Then
            If artikel.Titel.Contains(":") Then
                strTitelreihe = Split(artikel.Titel, ":", 2)
            ElseIf artikel.Titel.Contains("-") Then
                strTitelreihe = Split(artikel.Titel, "-", 2)
            ElseIf artikel.Untertitel.Contains(":") Then
                strTitelreihe = Split(artikel.Untertitel, ":", 2)
            ElseIf artikel.Untertitel.Contains("-") Then
                strTitelreihe = Split(artikel.Untertitel, "-", 2)
            End If
        End If

        Try
            If Not strTitelreihe Is Nothing Then
                If strTitelreihe(0) <> "" Then
                    strRueckgabe = strTitelreihe(0)
                    strRueckgabe = objStrings.removeNumbersFromString(strRueckgabe)
                End If
            End If
        Catch ex As Exception

        End Try
        ' Protects Trim from a Nothing returned by the helper.
        If strRueckgabe Is Nothing Then strRueckgabe = ""

        artikel.AllgemeinesStichwort = Trim(strRueckgabe)

    End Sub

    ''' <summary>
    ''' Runs the blurb lookup on a new thread. The thread reads objCurArtikel when it runs, not when
    ''' it is started.
    ''' </summary>
    Private Sub insertKlappentextDirekt()
        Dim ThreadExecute As New Thread(AddressOf insertKlappentextCurArtikel)
        ThreadExecute.Start()
    End Sub
    Private Sub insertKlappentextCurArtikel()
        insertKlappentext(objCurArtikel, False)
    End Sub
    ''' <summary>
    ''' Fetches the getText reply and parses it into the article.
    ''' </summary>
    Public Sub insertKlappentext(ByRef artikel As clsBaseArtikel, ByVal mitQuellenAngabe As Boolean)
        Dim AbrufErgebnis As String = getKlappentext(artikel)
        insertKlappentext(artikel, AbrufErgebnis, mitQuellenAngabe)
    End Sub
    ''' <summary>
    ''' The reply fields are split on "|": 0 is the author portrait, 1 the blurb with double line
    ''' breaks collapsed, 2 a reader opinion, and 6 replaces Zusatztext. With too few fields the
    ''' exception is swallowed, and fields already assigned stay set; with three fields, Zusatztext
    ''' is left unchanged.
    ''' </summary>
    Public Sub insertKlappentext(ByRef artikel As clsBaseArtikel, ByVal UmbreitRueckmeldung As String, ByVal mitQuellenAngabe As Boolean)
        Dim strErgebnis As String = UmbreitRueckmeldung

        If Trim(strErgebnis) <> "" Then
            Try
                Dim curErgebnis() As String = Split(strErgebnis, "|")

                artikel.Klappentext = nz(Trim(curErgebnis(1)).Replace(vbCrLf & vbCrLf, vbCrLf), "")
                If artikel.Klappentext <> "" And mitQuellenAngabe Then artikel.Klappentext = "Quelle: Umbreit" & vbCrLf & artikel.Klappentext
                artikel.AutorenPortrait = Trim(curErgebnis(0))
                If Trim(curErgebnis(2)) <> "" Then artikel.Lesermeinung.Add(Trim(curErgebnis(2)))
                artikel.Zusatztext = Trim(curErgebnis(6))
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Page boundary test. Example: with page size 20 it is True at 20, 40 and so on, which ends
    ''' the SucheAbsetzen loop after each full page.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        If intCurDocument Mod ObjectHandler.Grunddaten.UmbreitZugang.propRecordsPerRead = 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Assigning Nothing to the ByVal parameter changes only the local reference; the caller's
    ''' address object is untouched.
    ''' </summary>
    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)
        objAdr = Nothing
    End Sub
    Public Overrides ReadOnly Property KurzBez As String
        Get
            Return "Umbreit"
        End Get
    End Property
    Public Overrides Function OpenDatabase() As Boolean

        Dim blnResult As Boolean = Umbreit_login()
        Return blnResult
    End Function
    ''' <summary>
    ''' Clears the cached session so the next OpenDatabase performs a fresh login.
    ''' </summary>
    Public Overrides Sub CloseDatabase()
        Umbreit_logout(SessionID)
    End Sub
    ''' <summary>
    ''' Reuses the cached session for up to 600 seconds after the last login, counted from login
    ''' rather than from last use. A reply containing ERROR in any case is shown and clears the
    ''' cache; an empty reply (network failure) also clears it.
    ''' </summary>
    Private Function Umbreit_login() As Boolean
        If ObjectHandler.UmbreitSession = "" Or DateDiff(DateInterval.Second, ObjectHandler.UmbreitLastLogin, DateTime.Now) > 600 Then
            Dim rueckmeldung As String = getSessionID()
            If rueckmeldung <> "" Then
                If rueckmeldung.ToUpper.Contains("ERROR") Then
                    UpdateInfoLeiste("Umbreit meldet: " & rueckmeldung, HinweisTyp.Ok)
                    ObjectHandler.UmbreitSession = ""
                    Return False
                Else
                    ObjectHandler.UmbreitSession = rueckmeldung
                    ObjectHandler.UmbreitLastLogin = DateTime.Now
                    Return True
                End If
            Else
                ObjectHandler.UmbreitSession = ""
                Return False
            End If
        Else
            Return True
        End If
    End Function
    ''' <summary>
    ''' Only clears the shared cache; no request is sent to the server.
    ''' </summary>
    Private Function Umbreit_logout(ByVal Session As String) As Boolean

        ObjectHandler.UmbreitSession = ""
        Return True

    End Function
    ''' <summary>
    ''' Same code table as the main VAT switch, except that code 2 maps to NichtDefiniert here.
    ''' </summary>
    Private Function getMWST(ByVal str As String) As TypMWSTArt
        Select Case str
            Case "0"
                Return TypMWSTArt.Ohne
            Case "1"
                Return TypMWSTArt.Halb
            Case "4"
                Return TypMWSTArt.Voll
            Case Else
                Return TypMWSTArt.NichtDefiniert
        End Select
    End Function

    ''' <summary>
    ''' Telnet stock query: connect, send the user id, send the password, then send "id^ISBN^^2". A
    ''' reply of "-1" stops the sequence. ENDE and disconnect are sent even if Connect failed. The
    ''' result is field 5 of the "^"-split reply; "nix", or a reply too short (including "" after a
    ''' failed step), returns "".
    ''' </summary>
    Public Function StartQuickOla(ByVal ISBN As String, ByVal AnfrageMenge As String) As String

        Dim TelClient As New TelnetClient
        Dim rueckmeldung As String = ""
        Dim telID As String = ""
        Dim telPW As String = ""
        Dim telANF As String = ""
        Dim telErgebnis As String = ""
        Dim Result As String = ""

        If TelClient.Connect(Zugang.OLAURL, Zugang.OLAPort) = True Then

            telID = "<OLA_USER_ID>"

            telPW = "<OLA_PASSWORD>"
            Result = TelClient.SendCommand(telID)
            If Result <> "-1" Then
                Result = TelClient.SendCommand(telPW)
                If Result <> "-1" Then
                    telANF = telID & "^" & ISBN & "^^2"
                    telErgebnis = TelClient.SendCommand(telANF)
                End If
            End If
        End If
        TelClient.SendCommand("ENDE")
        TelClient.disconnect()

        If telErgebnis <> "nix" Then
            Try
                rueckmeldung = telErgebnis.Split("^")(5).ToString
            Catch ex As Exception
                Return ""
            End Try
        Else

            Return ""
        End If
        Return rueckmeldung

    End Function

    Private Delegate Sub getLagerdatenUmbreit(ByRef Artikel As clsBaseArtikel, ByVal AnfrageMenge As String)
    ''' <summary>
    ''' Runs downloadLagerdaten on a thread-pool thread via BeginInvoke, without a callback, so the
    ''' caller returns before the article is updated.
    ''' </summary>
    Public Sub getUmbreitLieferbarkeit(ByRef artikel As clsBaseArtikel, ByVal AnfrageMenge As String)
        Dim myThread As getLagerdatenUmbreit = New getLagerdatenUmbreit(AddressOf downloadLagerdaten)
        myThread.BeginInvoke(artikel, AnfrageMenge, Nothing, Nothing)
    End Sub

    Private Delegate Sub insertLagerDatenUmbreit(ByRef artikel As clsBaseArtikel)
    ''' <summary>
    ''' Prefers the ISBN over the EAN here, unlike the blurb lookup. A positive numeric quantity
    ''' clears the report number and text. A non-numeric quantity throws in CInt and leaves them as
    ''' they are.
    ''' </summary>
    Public Sub downloadLagerdaten(ByRef Artikel As clsBaseArtikel, ByVal AnfrageMenge As String)

        If Artikel.ISBN <> "" Then
            Artikel.MengeLieferbar = nz(StartQuickOla(Artikel.ISBN, AnfrageMenge), "n.v.")
        ElseIf Artikel.EAN <> "" Then
            Artikel.MengeLieferbar = nz(StartQuickOla(Artikel.EAN, AnfrageMenge), "n.v.")
        End If
        Try
            If CInt(Artikel.MengeLieferbar) > 0 Then
                Artikel.Meldenummer = ""
                Artikel.MeldeText = ""
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Looks up one article by EAN (or ISBN), filtered by curDB, asking for two records. Only a
    ''' total of exactly one is mapped. It reuses intCurDocument as the offset and reads line
    ''' intCounterDatenuebernahme + 1, so it depends on those counters' current values. Returns
    ''' Nothing on request failure or any other count.
    ''' </summary>
    Public Function getArtikelViaISBN(ByVal artikel As clsBaseArtikel) As clsBaseArtikel
        Dim objArtikel As clsBaseArtikel = Nothing

        Dim strAnfrage As String = ""
        Dim strErgebnis As String = ""
        Dim strDaten As Stream
        Dim AntwortTreffer As StreamReader

        Dim strRequestTemp As String = ""

        If artikel.EAN <> "" Then
            strRequestTemp = "&Such_isbn=" & Replace(artikel.EAN.ToString, "-", "")
        ElseIf artikel.ISBN <> "" Then
            strRequestTemp = "&Such_isbn=" & Replace(artikel.ISBN.ToString, "-", "")
        End If

        Try
            intDocumentsFound = 0


            strRequestTemp = strRequestTemp & "&Such_Filter=" & curDB
            strAnfrage = Zugang.propURL & "getpageex" & "?" & "anmeldename=" & Zugang.propBenutzer & "&passwort=" & Zugang.propPassword & "&count=2&MitBild=1&offset=" & intCurDocument & strRequestTemp


            Dim webReq001 As WebRequest

            Try

                webReq001 = HttpWebRequest.Create(objStrings.UmlauteErsetzenURL(strAnfrage))
                webReq001.Timeout = 10000
                strDaten = webReq001.GetResponse.GetResponseStream
                AntwortTreffer = New System.IO.StreamReader(strDaten, System.Text.Encoding.UTF7)

                strErgebnis = nz(objStrings.UmlauteErsetzen(AntwortTreffer.ReadToEnd), "")
                ' Warns about rejected credentials but still goes on to parse the reply.
                If strErgebnis.Contains("nicht korrrekt") Then
                    UpdateInfoLeiste("Umbreit meldet: Zugangsdaten sind falsch.", HinweisTyp.Bad)
                End If


                AntwortTreffer.Close()
                strDaten.Close()

            Catch ex As Exception
                Return Nothing
            End Try
            Me.strErgebnis = objStrings.UmlauteErsetzen(strErgebnis).Split(Chr(13))



            intAnzahlGefunden = nz(objStrings.ParseOnix(strErgebnis, "Suchergebnis: ", "|"), "0")
            If intAnzahlGefunden <> 1 Then
                objArtikel = Nothing
                ' Exit Try skips to the final Return with Nothing.
                Exit Try
            Else
                objCurArtikel = New clsBaseArtikel

                If GefundeneDatenÜbernehmen() Then
                    objArtikel = objCurArtikel
                Else
                    objArtikel = Nothing
                End If
            End If

        Catch ex As Exception
        End Try
        Return objArtikel
    End Function

    ''' <summary>
    ''' Requires a session, then calls prepareebook with a 20 s timeout and logs the reply. ERROR
    ''' text, a DUMMY reply, or any reply without a pipe shows a message and returns "". Otherwise
    ''' the raw pipe-delimited reply is returned to the caller.
    ''' </summary>
    Public Function prepareEbook(ByVal ISBN As String) As String
        Dim rueckmeldung As String = ""
        If OpenDatabase() = False Then Return rueckmeldung

        Dim Abfrage As String = Zugang.propURL & "prepareebook?session_id=" & ObjectHandler.UmbreitSession & "&isbn=" & ISBN
        rueckmeldung = getNetResult(Abfrage, 20000)
        LogDB.LogEintrag(LOGMODUL.ORDER, "Umbreit Ebook-Bestellung vorbereiten - " & rueckmeldung)
        If rueckmeldung.ToUpper.Contains("ERROR") Then
            objUtil.showMessageOK(rueckmeldung, "Fehler beim Bestellen")
            Return ""
        ElseIf rueckmeldung.Contains("|") = False Then
            If rueckmeldung.ToUpper.Contains("DUMMY") Then
                objUtil.showMessageOK("Mit Testzugangsdaten können keine Ebooks bestellt werden.", "Demo Modus")
                Return ""
            Else
                objUtil.showMessageOK("Unbekannter Fehler beim Bestellen. Umbreit lieferte eine unbekannte Rückmeldung", "Fehler beim Bestellen")
                Return ""
            End If
        End If

        Return rueckmeldung
    End Function
    ''' <summary>
    ''' Accepts only articles typed EBOOK, preferring the EAN over the ISBN. If neither identifier
    ''' is set, "" is returned without a message.
    ''' </summary>
    Public Function prepareEbook(ByVal artikel As clsBaseArtikel) As String
        If artikel.Produkttyp = "EBOOK" Then
            If artikel.EAN <> "" Then
                Return prepareEbook(artikel.EAN)
            ElseIf artikel.ISBN <> "" Then
                Return prepareEbook(artikel.ISBN)
            End If
        Else
            objUtil.showMessageOK("Der angegebene Artikel ist kein Ebook. Bestellung wird abgebrochen", "Kein gültiges Ebook")
        End If

        Return ""
    End Function

    ''' <summary>
    ''' Does not call OpenDatabase, so it relies on the shared session still holding the id from an
    ''' earlier call such as prepareEbook. The reply is logged, and ERROR text yields "" after a
    ''' message.
    ''' </summary>
    Public Function CommitEbook(ByVal Token As String, ByVal TitelID As String) As String
        Dim rueckmeldung As String = ""
        Dim Abfrage As String = Zugang.propURL & "commitebook?session_id=" & ObjectHandler.UmbreitSession & "&token=" & Token & "&titel_id=" & TitelID
        rueckmeldung = getNetResult(Abfrage, 20000)
        LogDB.LogEintrag(LOGMODUL.ORDER, "Umbreit Ebook Bestätigung - " & rueckmeldung)
        If rueckmeldung.ToUpper.Contains("ERROR") Then
            objUtil.showMessageOK(rueckmeldung, "Fehler beim Bestellen")
            Return ""
        End If

        Return rueckmeldung
    End Function

End Class
