''' <summary>
''' Connects LiBraS to the Umbreit catalogue web service at BaseURL through HTTPS GET requests whose
''' parameters sit in the query string. An ISBN search (StartISBNSearch) stores the response, split
''' into lines, in gefundeneTitel; GefundeneDatenÜbernehmen then maps the '|'-separated fields of
''' the second line onto objCurArtikel, so the two must run in that order, as getArtikelViaResult
''' does. Ebook orders take two steps: prepareebook returns a token and a title id, and commitebook
''' takes both; each step logs in again through getSessionID. Network failures come back as empty
''' strings or the literal "ERROR" rather than as exceptions, and the base-class database hooks do
''' nothing here.
''' </summary>
Public Class clsUmbreitAPI
    Inherits clsBaseLiBraSArtikelImport
    Implements IDisposable
    ''' <summary>
    ''' Starts as a one-element array, so GefundeneDatenÜbernehmen exits at its length check until a
    ''' search has stored at least two lines.
    ''' </summary>
    Private gefundeneTitel() As String = {""}
    Private intAnzahlgefunden As Integer = 0
    ''' <summary>
    ''' Written by getSessionID's fallback path and by getKlappentext; an empty string means no
    ''' valid session.
    ''' </summary>
    Private UmbreitSession As String = ""
    ''' <summary>
    ''' Every request appends an endpoint name and its query parameters to this base address.
    ''' </summary>
    Private BaseURL As String = "https://www.umbreitkatalog.de/ws/v2/"
    Public Overrides Sub CloseDatabase()
    End Sub

    Public Overrides Function EndISBNSearch(ISBN As String) As Boolean
        Return True
    End Function

    Friend Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseLiBraSAdresse)

    End Sub

    ''' <summary>
    ''' Always True, so prepareEbook always goes on to call the service.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' Logs in with WebLogin and WebPwd and returns the raw login answer with a 5000 ms timeout.
    ''' The code after the label runs only when the Try block throws; it then treats any answer
    ''' containing "ERROR" (any case) as no session.
    ''' </summary>
    Public Function getSessionID() As String 'Wurde die Anmeldung erfolgreich durchgeführt, so wird die Session-ID zurückgegeben.
        Dim Antwort As String = ""
        Dim Abfrage As String = ""
        Dim Result As String = ""
        Dim Abfrage2 As String = ""
        Try
            Abfrage = BaseURL & "Login?anmeldename=" & WebLogin & "&passwort=" & WebPwd
            'https://www.umbreitkatalog.de/ws/v2/Login?anmeldename="Ihr Anmeldename"&passwort="Ihr Passwort"
            Result = getNetResult(Abfrage, 5000)
            Return Result
        Catch ex As Exception
            GoTo weiter
        End Try
weiter:
        If Result <> "" Then
            If UCase(Antwort).Contains("ERROR") Then
                UmbreitSession = ""
            Else
                UmbreitSession = Antwort
            End If

        Else
            UmbreitSession = ""
        End If
        Return UmbreitSession
    End Function

    ''' <summary>
    ''' Returns the whole response body, decoded as UTF-7, or "" on any failure. Callers therefore
    ''' cannot tell a failed request from an empty answer. TimeOutValue is in milliseconds.
    ''' </summary>
    Private Function getNetResult(ByVal Abfrage As String, ByVal TimeOutValue As Integer) As String 'Diese Funktion sendet eine https-Anfrage an den Katalog und liefert die Antwort als Text zurück.
        Dim objTemp As System.IO.Stream
        Dim SR As System.IO.StreamReader
        Dim Result As String = ""
        Dim Response As System.Net.WebResponse
        Try
            Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(modString.UmlauteErsetzenURL(Abfrage))
            request.Timeout = TimeOutValue
            Response = request.GetResponse()
            objTemp = Response.GetResponseStream()
            SR = New System.IO.StreamReader(objTemp, System.Text.Encoding.UTF7)
            Result = SR.ReadToEnd()
            SR.Close()
            objTemp.Close()
        Catch ex As Exception
            Result = ""
        End Try
        Return Result
    End Function
    ''' <summary>
    ''' Creates a fresh objCurArtikel before searching, so fields from an earlier article never
    ''' carry over. The search result is not checked: the second stored line is mapped even when the
    ''' hit count was 0 or above 1.
    ''' </summary>
    Public Function getArtikelViaResult(ByVal ISBN As String) As clsBaseLiBraSArtikel
        objCurArtikel = New clsBaseLiBraSArtikel
        StartISBNSearch(ISBN)
        GefundeneDatenÜbernehmen()
        Return objCurArtikel
    End Function
    ''' <summary>
    ''' On success returns the trimmed publisher and also writes it to the ByRef argument. Otherwise
    ''' it returns "" and leaves Verlagsname untouched.
    ''' </summary>
    Public Overrides Function getVerlagsname(ISBN As String, ByRef Verlagsname As String) As String
        Dim Artikel As clsBaseLiBraSArtikel
        Artikel = getArtikelViaResult(ISBN)
        If Not Artikel Is Nothing Then
            If Trim(Artikel.Verlag) <> "" Then
                Verlagsname = Trim(Artikel.Verlag)
                Return Verlagsname
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Returns False only when the response reports zero hits or more than one. A single hit, a
    ''' failed request or any other exception returns True.
    ''' </summary>
    Public Overrides Function StartISBNSearch(ISBN As String) As Boolean
        Dim Abfrage As String = ""
        Dim sb As String = ""
        Dim fTok As String = ""

        Try
            ' Hyphens are stripped from the ISBN, so "978-3-16-148410-0" is sent as
            ' "9783161484100". count=2 limits the answer to two hits, which is enough to detect
            ' ambiguity.
            Abfrage = BaseURL & "getpageex?anmeldename=" & WebLogin & "&passwort=" & WebPwd & "&count=2&MitBild=1&offset=0&Such_isbn=" & Replace(ISBN, "-", "")
            Dim objTemp As System.IO.Stream
            Dim SR As System.IO.StreamReader
            Try
                Dim request As System.Net.WebRequest = System.Net.WebRequest.Create(modString.UmlauteErsetzenURL(Abfrage))
                request.Timeout = 20000
                Dim response = request.GetResponse()
                objTemp = response.GetResponseStream()
                SR = New System.IO.StreamReader(objTemp, System.Text.Encoding.UTF7)
                sb = modString.nz(modString.UmlauteErsetzenErweitert(SR.ReadToEnd()), "")
                SR.Close()
                objTemp.Close()
            Catch ex As Exception
                ' The request failed, so gefundeneTitel still holds whatever the previous search
                ' stored.
                Return True
            End Try
            gefundeneTitel = sb.Split(Chr(13))
            ' The count is read from the text after the marker "Suchergebnis: " with "0" as the
            ' fallback, then converted implicitly to Integer.
            Dim Anzahl As Integer = modString.nz(modString.ParseOnix(sb, "Suchergebnis: ", "|", ""), "0")
            If Anzahl > 1 Or Anzahl = 0 Then
                Return False
            End If
        Catch ex As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' Field indices up to 91 are read unconditionally, so the second line needs at least 92
    ''' '|'-separated fields, and bundle articles also need index 97. mitBild only controls the
    ''' cover download at the end.
    ''' </summary>
    Friend Overrides Sub GefundeneDatenÜbernehmen(Optional ByVal mitBild As Boolean = False)
        Dim Titel() As String
        Dim fTok As String = ""
        Dim MWStArt As TypMWSTArt
        If gefundeneTitel.Length < 2 Then
            Exit Sub
        End If
        Titel = gefundeneTitel(1).Split("|"c)
        If Titel.Length = 1 Then
            Exit Sub
        End If
        Dim Bindertyp As String
        ' The author from field 8 is only taken when the title in field 9 is non-empty.
        If Titel(9) <> "" Then
            objCurArtikel.Autor = Titel(8)
        End If
        objCurArtikel.EAN.Value = Titel(67)
        objCurArtikel.Auflage = Titel(16)
        objCurArtikel.Titel = Titel(9)
        objCurArtikel.Untertitel = Titel(10)
        objCurArtikel.Einband = Titel(25)
        If Titel(18) <> "" Then
            objCurArtikel.Gewicht = Titel(18)
        End If
        objCurArtikel.KNONr = Titel(40)
        objCurArtikel.Zusatztext = Titel(41)
        objCurArtikel.VK = Val(Titel(23))
        ' Tax code field 27 maps "0" to Ohne, "1" to Halb, and "2" or "4" to Voll. Any other code
        ' except "6" leaves MWST unchanged.
        Select Case Titel(27)
            Case "0"
                objCurArtikel.MWST = TypMWSTArt.Ohne
            Case "1"
                objCurArtikel.MWST = TypMWSTArt.Halb
            Case "4", "2"
                objCurArtikel.MWST = TypMWSTArt.Voll
            Case "6"
                'Bundle-Artikel: enthaltene Artikel aus dem Bundle-Feld übernehmen.
                objCurArtikel.isBundleArtikel = True
                If Not Titel(97) Is Nothing Then
                    If Titel(97) <> "" Then
                        objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                        ' Bundle entries are separated by '^', and each entry's fields by '°': 0
                        ' tax code, 2 price, 3 article number, 4 PHY/DIG, 5 binding.
                        Dim arrBundleArtikel() As String = Titel(97).Split("^"c)
                        For i As Integer = 0 To arrBundleArtikel.Length - 1
                            If Not arrBundleArtikel(i) Is Nothing Then
                                If arrBundleArtikel(i) <> "" Then
                                    Dim arrBundle() As String = arrBundleArtikel(i).Split("°"c)
                                    Dim objBundle As New clsBundleArtikel
                                    Try
                                        Select Case arrBundle(0)
                                            Case "0"
                                                ' An unknown tax code keeps MWStArt from the
                                                ' previous entry, or its default value for the first
                                                ' entry.
                                                MWStArt = TypMWSTArt.Ohne
                                            Case "1"
                                                MWStArt = TypMWSTArt.Halb
                                            Case "4", "2"
                                                MWStArt = TypMWSTArt.Voll
                                        End Select
                                        ' The first entry's tax type replaces the article's own
                                        ' MWST.
                                        If i = 0 Then
                                            objCurArtikel.MWST = MWStArt
                                        End If


                                        ' The raw price is divided by 10000, so "125000" becomes
                                        ' 12.5 €.
                                        objBundle.Preise.AddArtikelPreis(New clsArtikelPreis(CLng(arrBundle(2)) / 10000, "€", MWStArt))
                                        objBundle.Artikelnummer = arrBundle(3)
                                        Select Case arrBundle(4)
                                            Case "PHY"
                                                objBundle.Leistungsart = BundleLeistungsArt.Warenlieferung
                                                objBundle.Titel = "Anteil Print"
                                            Case "DIG"
                                                objBundle.Leistungsart = BundleLeistungsArt.Dienstleitung
                                                objBundle.Titel = "Anteil Digital"
                                        End Select

                                        objBundle.Einband = arrBundle(5)
                                        objBundle.Anzahl = 1
                                        ' Any exception inside an entry skips it before this Add,
                                        ' so broken entries are silently left out of the
                                        ' collection.
                                        objCurArtikel.ContainedBundleArtikel.Add(objBundle)
                                    Catch ex As Exception

                                    End Try
                                End If
                            End If
                        Next
                    End If
                End If
            Case Else

        End Select
        objCurArtikel.Warengruppe = Titel(37)
        objCurArtikel.WarGrIndex = Titel(36)
        objCurArtikel.Verlag = Titel(33)
        objCurArtikel.Reihe = Titel(22)
        objCurArtikel.BratavanNr = Titel(39)
        objCurArtikel.EbookFormat = Titel(91)
        ' A non-empty ebook format in field 91 is the only thing that marks the article as an
        ' ebook.
        If objCurArtikel.EbookFormat <> "" Then
            objCurArtikel.isEbook = True
        End If
        objCurArtikel.UmbreitNr = Titel(5)
        objCurArtikel.Erscheinung = UmbreitMakeDate(Titel(76), modString.DatumArt.Datum)
        If Titel(61) <> "" Then
            Try
                ' The dot becomes a comma before the implicit conversion, so under a comma-decimal
                ' culture "12.5" yields 0.125. If conversion fails, Rabatt keeps its previous
                ' value.
                objCurArtikel.Rabatt = Titel(61).Replace(".", ",") / 100
            Catch ex As Exception

            End Try
        End If
        Bindertyp = Titel(15)
        objCurArtikel.Schlagworte = New clsBaseCollection
        If mitBild Then
            ' Only the first of the ';'-separated image URLs in field 31 is downloaded. It is
            ' saved under the cover path as EAN plus ".jpg", and only if getCoverPath returns a
            ' path.
            Dim strTemp As String = modString.nz(Titel(31).Split(";")(0), "")
            If strTemp <> "" Then
                If Not getCoverPath() Is Nothing Then
                    DownloadPicture(New Uri(strTemp), getCoverPath() & objCurArtikel.EAN.Value & ".jpg", "")
                End If
            End If
        End If
    End Sub

    Public Function getKlappentext(ByVal EAN As String) As String
        Dim Abfrage As String = ""
        Dim sb As String = ""
        Dim fTok As String = ""
        ' Logs in again on every call. Without a session the result is "".
        UmbreitSession = getSessionID()
        If UmbreitSession <> "" Then
            Try
                ' With an empty EAN no query is built, and Abfrage stays "".
                If EAN <> "" Then
                    Abfrage = BaseURL & "getText?session_id=" & UmbreitSession & "&isbn=" & Replace(EAN, "-", "")
                End If
                sb = nz(UmlauteErsetzen(getNetResult(Abfrage, 5000)), "")
            Catch ex As Exception

            End Try

        End If


        Return sb
    End Function

    ''' <summary>
    ''' Returns the raw answer only when it contains '|', which StartOrderEbook splits into token
    ''' and title id. Any answer containing "ERROR", or one without '|', becomes "ERROR". A "DUMMY"
    ''' answer also shows a push notice about the test login.
    ''' </summary>
    Private Function prepareEbook(ByVal EAN As String) As String
        Dim sb As String = ""
        If OpenDatabase() Then
            Dim Abfrage As String = BaseURL & "prepareebook?session_id=" & getSessionID() & "&isbn=" & EAN
            sb = getNetResult(Abfrage, 20000)
            If UCase(sb).Contains("ERROR") Then
                sb = "ERROR"
            Else
                If Not sb.Contains("|") Then
                    If UCase(sb).Contains("DUMMY") Then
                        clsPushNotification.showPushInfo("Ebooks können nicht über den Testzugang bestellt werden", 10)
                        sb = "ERROR"
                    Else
                        sb = "ERROR"
                    End If
                End If
            End If

            Return sb
        Else
            Return sb
        End If
    End Function


    ''' <summary>
    ''' Returns the service's raw answer, used by StartOrderEbook as the download reference, or
    ''' "ERROR" when the answer contains "ERROR" in any case.
    ''' </summary>
    Private Function CommitEbook(ByVal Token As String, TitelID As String) As String
        Dim sb As String = ""
        Dim Abfrage As String = BaseURL & "commitebook?session_id=" & getSessionID() & "&token=" & Token & "&titel_id=" & TitelID
        'commitebook: Parameter token, titel_id; Antwort: Fehlercode und Klartext
        sb = getNetResult(Abfrage, 20000)
        If UCase(sb).Contains("ERROR") Then
            sb = "ERROR"
        Else
            Return sb
        End If
        Return sb
    End Function

    ''' <summary>
    ''' Runs prepareEbook, then CommitEbook, logging and notifying the user on each outcome. It
    ''' returns either the download answer or "ERROR", so callers only need to compare against
    ''' "ERROR" and "".
    ''' </summary>
    Public Function StartOrderEbook(EAN As String) As String
        CloseDatabase()
        Dim Result As String = prepareEbook(EAN)
        CloseDatabase()
        If Result <> "" Then
            If Result = "ERROR" Then
                Logging.Anlegen("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Vorbereitung der Bestellung von Umbreit abgelehnt.", Logging.LibrasModul.LibraS, Logging.Wichtigkeit.Schwerwiegend, Logging.LogEintragDebugLevel.Standard)
                clsPushNotification.showPushInfo("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Vorbereitung der Bestellung von Umbreit abgelehnt.", 10)
                Return "ERROR"
            Else
                ' The token is the text before the first '|', and the title id is the second
                ' field. Any further fields are ignored.
                Dim strToken As String = Result.Split("|"c)(0)
                Dim strTitelID As String = Result.Split("|"c)(1)
                Dim Download As String = ""
                Download = CommitEbook(strToken, strTitelID)
                ' An empty commit answer counts as a failure, just like "ERROR".
                If Download <> "" Then
                    If Download = "ERROR" Then
                        Logging.Anlegen("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Umbreit lieferte keinen Download-Link aus.", Logging.LibrasModul.LibraS, Logging.Wichtigkeit.Schwerwiegend, Logging.LogEintragDebugLevel.Standard)
                        clsPushNotification.showPushInfo("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Umbreit lieferte keinen Download-Link aus.", 10)
                        Return "ERROR"
                    Else
                        Logging.Anlegen("Das Ebook (EAN: " & EAN & ") wurde erfolgreich bestellt.", Logging.LibrasModul.LibraS, Logging.Wichtigkeit.Information, Logging.LogEintragDebugLevel.Standard)
                        clsPushNotification.showPushInfo("Das Ebook wurde erfolgreich bestellt.", 10)
                        Return Download
                    End If
                Else
                    Logging.Anlegen("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Umbreit lieferte keinen Download-Link aus.", Logging.LibrasModul.LibraS, Logging.Wichtigkeit.Schwerwiegend, Logging.LogEintragDebugLevel.Standard)
                    clsPushNotification.showPushInfo("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Umbreit lieferte keinen Download-Link aus.", 10)
                    Return "ERROR"
                End If
            End If
        Else
            Logging.Anlegen("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Vorbereitung der Bestellung von Umbreit abgelehnt.", Logging.LibrasModul.LibraS, Logging.Wichtigkeit.Schwerwiegend, Logging.LogEintragDebugLevel.Standard)
            clsPushNotification.showPushInfo("Das Ebook (EAN: " & EAN & ") konnte nicht bestellt werden. Vorbereitung der Bestellung von Umbreit abgelehnt.", 10)
            Return "ERROR"
        End If
    End Function


    ''' <summary>As getArtikelViaResult(ISBN), marked as read from Umbreit; the catalogue answer holds no stock and no cover.</summary>
    Public Function getArtikelViaResult(ByVal ISBN As String, MitBestandsAbfrage As Boolean, MitBild As Boolean) As clsBaseLiBraSArtikel
        ' The one-argument overload always returns its freshly created objCurArtikel, so the
        ' Nothing check never fails here. Neither flag is passed on, so GefundeneDatenÜbernehmen
        ' runs with mitBild False.
        Dim result As clsBaseLiBraSArtikel = getArtikelViaResult(ISBN)
        If result IsNot Nothing Then result.AbgerufenVon = clsBaseLiBraSArtikel.eAbgerufenVonType._Umbreit
        Return result
    End Function

    ''' <summary>The Umbreit online availability query (OLA) is switched on in the settings.</summary>
    Public Shared Function UmbreitLibrasOlaAktiv() As Boolean
        ' Reads the boolean setting "Umbreit_LibrasOlaAktiv", with False passed as the default
        ' value.
        Return Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("Umbreit_LibrasOlaAktiv", False)
    End Function

    ''' <summary>
    ''' Asks Umbreit's OLA service for the availability of a title. The service (an outside server)
    ''' is not part of this program and none is set up here: the answer is an error saying so.
    ''' </summary>
    Public Function StartWebOlaLiBraS(ISBN As String, Menge As Integer) As BaseUmbreitOlaResponse
        ' ISBN and Menge are not used. Callers must check isError before reading any availability
        ' data.
        Return New BaseUmbreitOlaResponse With {.isError = True, .Fehlertext = "Umbreit OLA: kein Dienst eingerichtet"}
    End Function

    ''' <summary>
    ''' Calls CloseDatabase, which is empty in this class, so disposing releases nothing here.
    ''' </summary>
    Public Sub Dispose() Implements IDisposable.Dispose
        CloseDatabase()
    End Sub

End Class
