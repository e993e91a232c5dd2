''' <summary>
''' Looks up one book by ISBN in the VLB web API and copies its data into the inherited current
''' article, objCurArtikel. OpenDatabase logs in lazily and caches the session token in curSession,
''' which every later request sends as a bearer header; CloseDatabase logs out and clears it.
''' StartISBNSearch runs a product search and keeps the parsed JSON, and GefundeneDatenÜbernehmen
''' must run after it. It maps the chosen hit, then loads the product detail record, publisher
''' address and optionally the cover to fill prices, tax types, bundle parts and wholesaler numbers.
''' getSearchResult is the shared GET helper and yields the body only for HTTP 200.
''' getArtikelViaISBN chains these steps.
''' </summary>
Public Class clsVLBAPI
    Inherits clsBaseLiBraSArtikelImport


    ''' <summary>
    ''' Set from the search result's totalPages, not from a count of titles.
    ''' </summary>
    Dim intDocumentsFound As Integer
    ''' <summary>
    ''' Advanced only in the outer Catch of GefundeneDatenÜbernehmen; EndeSucheErreicht compares it
    ''' against intANzahlgefunden.
    ''' </summary>
    Dim intCurDocument As Integer
    ''' <summary>
    ''' Index into the search result's "content" array that GefundeneDatenÜbernehmen reads;
    ''' EndeErgebnisseErreicht resets it to 0.
    ''' </summary>
    Dim intCounterDatenuebernahme As Integer
    ''' <summary>
    ''' Bearer token from the login call; an empty string means no session, so OpenDatabase logs in
    ''' again on its next call.
    ''' </summary>
    Dim curSession As String

    ''' <summary>
    ''' Raw JSON text of the last product search; GefundeneTitelObject holds its parsed form, whose
    ''' "content" array supplies the hits.
    ''' </summary>
    Dim GefundeneTitel As String = ""
    Dim GefundeneTitelObject As Object = Nothing
    Dim suchErgebnis As String
    ''' <summary>
    ''' Number of matches of the last search, forced to 0 unless exactly one product matched.
    ''' </summary>
    Dim intANzahlgefunden As Integer
    Private Enum VlbFunction
        Login
        Logout
        Suche
        ProductDetail
        Media
        Verlag
        Register
        Series
        Reihentitel
    End Enum
    Public Enum RegisterSearchArea
        Autor = 1
        Verlag = 2
        Schlagwort = 3
        Identifier = 4
        Reihe = 5
        Titel = 6
        Hierarchie = 7
    End Enum

    ''' <summary>
    ''' Host part of every request URL; each call appends "/api/v1/" and the function path from
    ''' getFunction.
    ''' </summary>
    Dim strBaseURL As String = "https://api.vlb.de"
    ''' <summary>
    ''' Every request method calls this first, and it is cheap after the first success because
    ''' VLB_WebService_Login returns at once while curSession holds a token.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Return VLB_WebService_Login()
    End Function
    ''' <summary>
    ''' The token is stored even when empty, so a failed login leaves curSession empty and the next
    ''' call tries again; any exception is reported as False instead of being raised.
    ''' </summary>
    Public Function VLB_WebService_Login() As Boolean

        Try
            If curSession <> "" Then
                Return True
            End If
            Dim strsesiion As String = getSessionToken()
            curSession = strsesiion
            If strsesiion <> "" Then
                Return True
            End If

            If strsesiion = "" Then
                Return False
            End If

            Return False
        Catch ex As Exception
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Builds the JSON login body from CDLogin and CDPwd and returns it UTF-8 encoded, because the
    ''' caller writes raw bytes and sets ContentLength from this array's length.
    ''' </summary>
    Private Function getLoginPost() As Byte()
        Dim strpost As String = "{""username"":""" & CDLogin & """,""password"":""" & CDPwd & """}"
        Dim byte1 As Byte() = System.Text.Encoding.UTF8.GetBytes(strpost)
        Return byte1
    End Function
    ''' <summary>
    ''' Posts the credentials to the login path and returns the whole response body as the token
    ''' text; every failure is logged through writeLog and yields "", which the login method treats
    ''' as "not logged in".
    ''' </summary>
    Private Function getSessionToken() As String

        Dim Url As String = ""
        Dim str1 As String = ""
        Dim resultstr As String = ""

        Dim byte1 As Byte() = getLoginPost()

        Try
            Url = strBaseURL & "/api/v1/" & getFunction(VlbFunction.Login)
            Try

                Dim wbRequestOnlySchlagworte As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)
                Dim wbResponseOnlySchlagworte As System.Net.HttpWebResponse = Nothing
                wbRequestOnlySchlagworte.Method = "POST"
                ' ContentLength must be the byte count of the UTF-8 body, which can exceed the
                ' character count when the credentials hold non-ASCII letters.
                wbRequestOnlySchlagworte.ContentLength = byte1.Length
                ' The login waits at most 5 seconds, whereas data requests in getSearchResult
                ' allow 30 seconds.
                wbRequestOnlySchlagworte.Timeout = 5000
                Dim dataStream As System.IO.Stream = wbRequestOnlySchlagworte.GetRequestStream()
                dataStream.Write(byte1, 0, byte1.Length)
                dataStream.Close()
                wbResponseOnlySchlagworte = DirectCast(wbRequestOnlySchlagworte.GetResponse(), System.Net.HttpWebResponse)
                ' GetResponse already throws a WebException for error statuses, so this Else
                ' branch is reached only by success codes other than 200.
                If wbResponseOnlySchlagworte.StatusCode = Net.HttpStatusCode.OK Then
                    Dim ResponseStreamOnlySchlagworte As System.IO.Stream = wbResponseOnlySchlagworte.GetResponseStream
                    Dim StreamReaderOnlySchlagworte = New IO.StreamReader(ResponseStreamOnlySchlagworte, System.Text.Encoding.UTF8)
                    resultstr = StreamReaderOnlySchlagworte.ReadToEnd()

                    StreamReaderOnlySchlagworte.Close()
                    ResponseStreamOnlySchlagworte.Close()
                Else
                    writeLog("VLB Login", "Keine", "getSessionToken", "VLB: HTTP Result Empty")
                    resultstr = ""
                End If
            Catch ex As System.Net.WebException
                writeLog("VLB Login", "WebException", "getSessionToken", "VLB: " & ex.Message)
                resultstr = ""
            Catch ex As Exception
                writeLog("VLB Login", "Exception", "getSessionToken", "VLB: " & ex.Message)
                resultstr = ""
            End Try
            Return resultstr
        Catch ex As Exception

        End Try
        Return resultstr
    End Function
    ''' <summary>
    ''' Maps each function to the path segment after "/api/v1/". Suche, Series and Reihentitel all
    ''' use the same "products" search path, while Verlag and Register return "", so getSearchResult
    ''' adds their whole path itself.
    ''' </summary>
    Private Function getFunction(funktion As VlbFunction) As String
        Select Case funktion
            Case VlbFunction.Login
                Return "login"
            Case VlbFunction.Logout
                Return "logout"
            Case VlbFunction.Media
                Return "asset/mmo"
            Case VlbFunction.ProductDetail
                Return "product"
            Case VlbFunction.Suche
                Return "products"
            Case VlbFunction.Series
                Return "products"
            Case VlbFunction.Reihentitel
                Return "products"
            Case VlbFunction.Verlag
                Return ""
            Case VlbFunction.Register
                Return ""
            Case Else
                Return "NIX"
        End Select

    End Function
    Public Overrides Sub CloseDatabase()

        VLB_WebService_logout()


    End Sub
    ''' <summary>
    ''' The session is cleared whichever status the server returns, so the next OpenDatabase always
    ''' starts a fresh login; the result only reports whether the server answered 200.
    ''' </summary>
    Public Function VLB_WebService_logout(Optional forceLogout As Boolean = False) As Boolean
        If curSession = "" Then Return True
        Try
            Dim status As Net.HttpStatusCode = doSessionLogOut()
            If status = Net.HttpStatusCode.OK Then
                curSession = ""
                Return True
            Else
                curSession = ""
                Return False
            End If
        Catch ex As Exception
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sends the logout request with the current bearer token and returns the HTTP status. A
    ''' WebException yields the status of its error response, and any other exception yields
    ''' HttpStatusCode.Unused, which the caller counts as a failed logout.
    ''' </summary>
    Private Function doSessionLogOut() As System.Net.HttpStatusCode
        Dim Url As String = ""
        Url = strBaseURL & "/api/v1/" & getFunction(VlbFunction.Logout)
        Dim resultstr As System.Net.HttpStatusCode
        Try
            Dim wbRequestOnlySchlagworte As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)
            Dim wbResponseOnlySchlagworte As System.Net.HttpWebResponse = Nothing
            wbRequestOnlySchlagworte.Headers.Add(Net.HttpRequestHeader.Authorization, "Bearer " & curSession)
            wbRequestOnlySchlagworte.ContentType = "application/json"
            wbResponseOnlySchlagworte = DirectCast(wbRequestOnlySchlagworte.GetResponse(), System.Net.HttpWebResponse)
            Dim ResponseStreamOnlySchlagworte As System.IO.Stream = wbResponseOnlySchlagworte.GetResponseStream
            Dim StreamReaderOnlySchlagworte = New IO.StreamReader(ResponseStreamOnlySchlagworte, System.Text.Encoding.UTF8)
            resultstr = wbResponseOnlySchlagworte.StatusCode
            StreamReaderOnlySchlagworte.Close()
            ResponseStreamOnlySchlagworte.Close()

        Catch ex As System.Net.WebException
            resultstr = DirectCast(ex.Response, System.Net.HttpWebResponse).StatusCode
        Catch ex As Exception
            resultstr = Net.HttpStatusCode.Unused
        End Try

        Return resultstr
    End Function
    ''' <summary>
    ''' Returns True only when exactly one active or archived product matches. The search asks for a
    ''' page of two hits, which is enough to tell one match from several.
    ''' </summary>
    Public Overrides Function StartISBNSearch(ISBN As String) As Boolean
        If OpenDatabase() = True Then

            Dim searchISBN As String = ""
            If Not ISBN Is Nothing Then
                If ISBN <> "" Then
                    ' Hyphens are removed so formatted and plain numbers search alike:
                    ' "3-16-148410-0" becomes "3161484100", ten digits, and is sent unchanged.
                    searchISBN = Replace(ISBN, "-", "")
                    If Len(searchISBN) = 10 Or Len(searchISBN) = 13 Then
                    Else
                        ' Any length other than 10 or 13 gets a trailing "*", so "978316" is sent
                        ' as "978316*".
                        searchISBN = searchISBN & "*"
                    End If

                End If
            End If
            Dim strSearch As String = "page=1&size=2&sort=identifier&direction=asc&source=vlb&status=active&status=archived&search=(IS=" & searchISBN & ")"
            Try
                GefundeneTitel = getSearchResult(VlbFunction.Suche, strSearch)
                Try
                    With New System.Web.Script.Serialization.JavaScriptSerializer
                        ' JavaScriptSerializer turns JSON objects into string-keyed dictionaries
                        ' and arrays into Object arrays, which the late-bound indexing below and
                        ' in the other methods relies on.
                        GefundeneTitelObject = .Deserialize(Of Object)(GefundeneTitel)
                    End With

                    intANzahlgefunden = GefundeneTitelObject("totalElements")
                    ' Several matches are treated like none, so the caller never takes an
                    ' arbitrary one of them: totalElements 2 becomes 0 and the method returns
                    ' False.
                    If intANzahlgefunden > 1 Then intANzahlgefunden = 0
                    ' A parse failure or a missing key leaves both counts at 0, so the method
                    ' returns False.
                    intDocumentsFound = GefundeneTitelObject("totalPages")
                Catch ex As Exception
                    intANzahlgefunden = 0
                    intDocumentsFound = 0
                End Try
            Catch ex As Exception

            End Try
        End If
        If GefundeneTitelObject Is Nothing = False And intANzahlgefunden = 1 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' True when the consumed hits plus the current document reach the match count; it also resets
    ''' the content index to 0 as a side effect.
    ''' </summary>
    Protected Function EndeErgebnisseErreicht() As Boolean
        If intCounterDatenuebernahme + intCurDocument = intANzahlgefunden Then
            intCounterDatenuebernahme = 0
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' True once intCurDocument has reached intANzahlgefunden, so with 0 matches the search counts
    ''' as finished right away.
    ''' </summary>
    Protected Function EndeSucheErreicht() As Boolean
        If intCurDocument < intANzahlgefunden Then
            Return False
        Else
            Return True
        End If
    End Function


    ''' <summary>
    ''' Fills objCurArtikel in two passes. The first reads the search hit at
    ''' intCounterDatenuebernahme, and the second replaces CurTitel with the product detail record,
    ''' so the fields after the swap come only from that record. MitBild adds a cover download.
    ''' </summary>
    Friend Overrides Sub GefundeneDatenÜbernehmen(Optional MitBild As Boolean = False)
        Dim CurTitel As Object = Nothing

        Dim VKstr As String
        Dim VKAstr As String
        Dim VKCstr As String

        Dim mwstdart As TypMWSTArt
        Dim mwstdartÖS As TypMWSTArt
        Dim mwstdartch As TypMWSTArt
        Dim strVerlag As String = ""
        Try
            Try
                ' An index outside the content array or a missing search result leaves CurTitel
                ' Nothing, and the method ends without changing the article.
                CurTitel = GefundeneTitelObject("content")(intCounterDatenuebernahme)
            Catch ex As Exception
            End Try
            If CurTitel Is Nothing Then Exit Sub

            'zuerst Daten übernehmen

            If CurTitel("isbn") Is Nothing = False Then
                objCurArtikel.EAN.Value = Replace(CurTitel("isbn"), "-", "")
            End If
            ' The identifier is the fallback whenever the hit has no ISBN.
            If objCurArtikel.EAN.Value = "" Then
                If CurTitel("identifier") Is Nothing = False Then
                    objCurArtikel.EAN.Value = CurTitel("identifier")
                End If
            End If

            If CurTitel("mainDescription") Is Nothing = False Then
                objCurArtikel.Zusatztext = CurTitel("mainDescription").ToString
            End If

            If CurTitel("productFormId") Is Nothing = False Then
                objCurArtikel.Einband = CurTitel("productFormId").ToString
            End If

            If CurTitel("title") Is Nothing = False Then
                objCurArtikel.Titel = CurTitel("title").ToString
            End If
            ' When several contributors have type "A01", the last one wins, because each match
            ' overwrites Autor. With none of that type, the first contributor is used: [B01 Meyer,
            ' A01 Roth] gives "Roth, …", while [B01 Meyer] alone gives "Meyer, …".
            If CurTitel("contributors") Is Nothing = False Then
                Dim arrC() As Object = CurTitel("contributors")
                For cZ1 As Integer = 0 To arrC.Length - 1
                    If arrC(cZ1) Is Nothing = False Then
                        If arrC(cZ1)("type") = "A01" Then objCurArtikel.Autor = arrC(cZ1)("lastName") & ", " & arrC(cZ1)("firstName")
                    End If
                Next
                If objCurArtikel.Autor.Equals(String.Empty) Then
                    If arrC.Length > 0 Then
                        objCurArtikel.Autor = arrC(0)("lastName") & ", " & arrC(0)("firstName")
                    End If
                End If
            End If

            If CurTitel("subTitle") Is Nothing = False Then
                objCurArtikel.Untertitel = CurTitel("subTitle").ToString
            End If

            'Preise  ÄONIX Q80 DE Preis und EUR (ÖS oder CHF 

            If CurTitel("priceEurD") Is Nothing = False Then
                ' Each price text has the literal "fPr" stripped, and a missing price becomes "0"
                ' rather than empty.
                VKstr = Replace(CurTitel("priceEurD").ToString, "fPr", "")
            Else
                VKstr = "0"
            End If
            If CurTitel("priceEurA") Is Nothing = False Then
                VKAstr = Replace(CurTitel("priceEurA").ToString, "fPr", "")
            Else
                VKAstr = "0"
            End If
            If CurTitel("priceCHF") Is Nothing = False Then
                VKCstr = Replace(CurTitel("priceCHF").ToString, "fPr", "")
            Else
                VKCstr = "0"
            End If


            If CurTitel("taxKeyEurA") Is Nothing = False Then

                ' The tax keys map "1" to Halb and "2" to Voll. Any other value, and a missing
                ' key, gives NichtDefiniert, the same for all three countries.
                Select Case CurTitel("taxKeyEurA").ToString
                    Case "1"
                        mwstdartÖS = TypMWSTArt.Halb
                    Case "2"
                        mwstdartÖS = TypMWSTArt.Voll
                    Case Else
                        mwstdartÖS = TypMWSTArt.NichtDefiniert
                End Select
            Else
                mwstdartÖS = TypMWSTArt.NichtDefiniert
            End If
            If CurTitel("taxKeyChf") Is Nothing = False Then
                Select Case CurTitel("taxKeyChf").ToString
                    Case "1"
                        mwstdartch = TypMWSTArt.Halb
                    Case "2"
                        mwstdartch = TypMWSTArt.Voll
                    Case Else
                        mwstdartch = TypMWSTArt.NichtDefiniert
                End Select
            Else
                mwstdartch = TypMWSTArt.NichtDefiniert
            End If
            If CurTitel("taxKeyEurD") Is Nothing = False Then
                Select Case CurTitel("taxKeyEurD").ToString
                    Case "1"
                        mwstdart = TypMWSTArt.Halb
                    Case "2"
                        mwstdart = TypMWSTArt.Voll
                    Case Else
                        mwstdart = TypMWSTArt.NichtDefiniert
                End Select
            Else
                mwstdart = TypMWSTArt.NichtDefiniert
            End If

            If CurTitel("umbreitNummer") Is Nothing = False Then
                objCurArtikel.UmbreitNr = CurTitel("umbreitNummer").ToString
            End If






            If CurTitel("publisher") Is Nothing = False Then
                objCurArtikel.Verlag = CurTitel("publisher").ToString
            End If


            If CurTitel("publicationDate") Is Nothing = False Then
                objCurArtikel.Erscheinung = CurTitel("publicationDate").ToString
            End If
            If CurTitel("bestellnummer") Is Nothing = False Then
                objCurArtikel.BestellNr = CurTitel("bestellnummer").ToString
            End If
            ' The genre code is split after its first character: "1110" gives WarGrIndex "1" and
            ' Warengruppe "110", because Mid takes at most three characters from position 2.
            objCurArtikel.Warengruppe = CurTitel("genreCode")
            If objCurArtikel.Warengruppe <> "" Then
                objCurArtikel.WarGrIndex = Left(objCurArtikel.Warengruppe, 1)
                objCurArtikel.Warengruppe = Mid(objCurArtikel.Warengruppe, 2, 3)
            End If


            'Schlagworte belegen
            Dim objArr() As Object = Nothing
            ' A new collection is set up for every article, so keywords of an earlier title never
            ' carry over; null entries in "keyWords" are skipped.
            objCurArtikel.Schlagworte = New clsBaseCollection
            objArr = Nothing
            objArr = CurTitel("keyWords")
            If Not objArr Is Nothing Then
                For qc As Integer = 0 To objArr.Length - 1
                    If objArr(qc) Is Nothing = False Then
                        objCurArtikel.Schlagworte.Add(objArr(qc))
                    End If
                Next
            End If
            If CurTitel("publisherMvbId") Is Nothing = False Then
                objCurArtikel.VLB_VerlagID = CurTitel("publisherMvbId").ToString
            End If

            If CurTitel("id") Is Nothing = False Then
                objCurArtikel.VLBID = CurTitel("id").ToString
            End If

            'Verlagsdaten holen

            objCurArtikel.VerlagAdresse = GetPublisherData(objCurArtikel.VLB_VerlagID)
            ' An address with an empty Verkehrsnummer leaves VerlagsVKN unchanged.
            If objCurArtikel Is Nothing = False Then
                If objCurArtikel.VerlagAdresse.Verkehrsnummer <> "" Then
                    objCurArtikel.VerlagsVKN = objCurArtikel.VerlagAdresse.Verkehrsnummer
                End If
            End If

            strVerlag = ""
            If MitBild = True Then
                Try
                    ' Image errors are swallowed so that a missing cover never stops the data
                    ' transfer.
                    getMediaURL(objCurArtikel, objCurArtikel.VLBID, objCurArtikel.VLB_VerlagID)
                Catch ex As Exception

                End Try

            End If


            If CurTitel("id") Is Nothing = False Then
                objCurArtikel.VLBID = CurTitel("id").ToString
                ' From here on CurTitel is the detail record, or Nothing when that lookup fails,
                ' in which case each guarded block below fails inside its own Try and is skipped.
                CurTitel = getProductDetails(objCurArtikel)
            End If

            'Ebook Daten übernehmen-------------------------
            Try

                ' Each optional block below has its own Try so that a missing or malformed part of
                ' the detail record only skips that block, not the later ones.
                If CurTitel("extent") Is Nothing = False Then
                    If CurTitel("extent")("fileFormat") Is Nothing = False Then
                        objCurArtikel.EbookFormat = CurTitel("extent")("fileFormat")
                    End If

                    ' An article counts as an e-book as soon as the detail record names any file
                    ' format.
                    If objCurArtikel.EbookFormat <> "" Then
                        objCurArtikel.isEbook = True
                    End If


                End If
            Catch ex As Exception

            End Try
            Try
                If CurTitel("form") Is Nothing = False Then
                    If CurTitel("form")("weight") Is Nothing = False Then
                        objCurArtikel.Gewicht = CurTitel("form")("weight")
                    End If

                End If

            Catch ex As Exception


            End Try

            Dim isFixedRetailPrice As Boolean = False
            Try
                If CurTitel("prices") Is Nothing = False Then
                    ' Only entries for country "DE" are read. Setting x past the end stops the
                    ' loop at the first DE price marked fixed, so once True is seen it is kept;
                    ' otherwise the flag holds the last DE entry's value.
                    For x As Integer = 0 To CurTitel("prices").length - 1

                        If CurTitel("prices")(x)("country") Is Nothing = False Then
                            If CurTitel("prices")(x)("country") = "DE" Then
                                If CurTitel("prices")(x)("fixedRetailPrice") Is Nothing = False Then
                                    isFixedRetailPrice = CurTitel("prices")(x)("fixedRetailPrice")
                                    If isFixedRetailPrice = True Then
                                        ' keine weiteren Preise mehr zulassen
                                        x = CurTitel("prices").length + 1
                                    End If

                                End If


                            End If

                        End If
                    Next
                End If
            Catch ex As Exception

            End Try


            ' Since a missing German price was turned into "0", this branch always runs: the
            ' article gets a 0 EUR(D) price and VK 0, which is what lets the Austrian and Swiss
            ' branches below take over VK and MWST.
            If nz(VKstr, "").Equals(String.Empty) = False Then
                objCurArtikel.Preisbindung = isFixedRetailPrice
                ' The literal "EUR" is stripped before conversion; CDbl uses the current culture,
                ' so the text's decimal separator must match it.
                objCurArtikel.AddPreis(0, 0, CDbl(Replace(VKstr, "EUR", "")), mwstdart, "EUR(D)")

                objCurArtikel.VK = VKstr
                objCurArtikel.MWST = mwstdart


            End If
            If nz(VKAstr, "").Equals(String.Empty) = False Then
                Try

                    objCurArtikel.AddPreis(0, 0, Replace(VKAstr, "EUR(A)", ""), mwstdartÖS, "EUR(AU)")
                    ' VK is taken from the Austrian price only while no German price set it; the
                    ' Swiss branch then fills VK only if both earlier prices were 0.
                    If objCurArtikel.VK = 0 Then
                        objCurArtikel.VK = VKAstr
                        objCurArtikel.MWST = mwstdartÖS
                    End If
                Catch ex As Exception

                End Try

            End If
            If nz(VKCstr, "").Equals(String.Empty) = False Then
                Try
                    objCurArtikel.AddPreis(0, 0, Replace(VKCstr, "SFR", ""), mwstdartch, "SFR")
                    If objCurArtikel.VK = 0 Then
                        objCurArtikel.VK = VKCstr
                        objCurArtikel.MWST = mwstdartch
                    End If
                Catch ex As Exception

                End Try

            End If

            Try
                If CurTitel("bundle") Is Nothing = False Then
                    ' The value is compared with the text "true"; the late-bound comparison also
                    ' matches a deserialized Boolean True, whose string form is "True".
                    If CurTitel("bundle") = "true" Then
                        objCurArtikel.isBundleArtikel = True

                        objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                        For x As Integer = 0 To CurTitel("containedItems").length - 1
                            Dim newaddBundle As New clsBundleArtikel
                            'nur Print
                            'DG - digital
                            If CurTitel("containedItems")(x) Is Nothing = False Then
                                If CurTitel("containedItems")(x)("type") Is Nothing = False Then

                                    newaddBundle.Einband = CurTitel("containedItems")(x)("type")

                                    ' Type "DG" marks the digital share as a service and every
                                    ' other type a delivery of goods; a "title" given in the item
                                    ' overrides these default titles.
                                    Select Case newaddBundle.Einband
                                        Case "DG"
                                            newaddBundle.Leistungsart = BundleLeistungsArt.Dienstleitung
                                            newaddBundle.Titel = "Anteil Digital"
                                        Case Else
                                            newaddBundle.Leistungsart = BundleLeistungsArt.Warenlieferung
                                            newaddBundle.Titel = "Anteil Print"
                                    End Select
                                End If


                                If CurTitel("containedItems")(x)("title") Is Nothing = False Then
                                    newaddBundle.Titel = CurTitel("containedItems")(x)("title")
                                End If

                                If CurTitel("containedItems")(x)("numberOfPieces") Is Nothing = False Then
                                    newaddBundle.Anzahl = CurTitel("containedItems")(x)("numberOfPieces")
                                End If

                                ' A part without price data gets 0 EUR at the reduced rate (Halb);
                                ' taxRate "Z", "R" and "S" map to Ohne, Halb and Voll, and other
                                ' codes keep Halb.
                                Dim PreisDouble As Double = 0
                                Dim taxrateart As TypMWSTArt
                                Dim currency As String
                                taxrateart = TypMWSTArt.Halb
                                currency = "EUR"

                                If CurTitel("containedItems")(x)("value") Is Nothing = False Then
                                    PreisDouble = CurTitel("containedItems")(x)("value")
                                End If
                                If CurTitel("containedItems")(x)("taxRate") Is Nothing = False Then
                                    Select Case CurTitel("containedItems")(x)("taxRate")
                                        Case "Z"
                                            taxrateart = TypMWSTArt.Ohne
                                        Case "R"
                                            taxrateart = TypMWSTArt.Halb
                                        Case "S"
                                            taxrateart = TypMWSTArt.Voll
                                    End Select
                                End If
                                If CurTitel("containedItems")(x)("currency") Is Nothing = False Then
                                    currency = CurTitel("containedItems")(x)("currency")
                                End If
                                newaddBundle.Preise.AddArtikelPreis(New clsArtikelPreis(PreisDouble, currency, taxrateart))
                                If CurTitel("containedItems")(x)("productIdentifierValue") Is Nothing = False Then
                                    newaddBundle.Artikelnummer = CurTitel("containedItems")(x)("productIdentifierValue")
                                End If
                                ' Only parts for country "DE" are kept; parts for other countries
                                ' are built and then dropped.
                                If CurTitel("containedItems")(x)("country") = "DE" Then
                                    objCurArtikel.ContainedBundleArtikel.Add(newaddBundle)
                                End If


                            End If
                        Next
                    End If
                End If


                'Füllen Bundletitel

                If Not objCurArtikel.ContainedBundleArtikel Is Nothing Then
                    ' The collection is replaced by getColSortedByPrice's result, and the
                    ' article's MWST is taken from the first part's first price; an empty
                    ' collection makes that lookup fail, and MWST stays as set above.
                    objCurArtikel.ContainedBundleArtikel = objCurArtikel.ContainedBundleArtikel.getColSortedByPrice

                    Try
                        objCurArtikel.MWST = objCurArtikel.ContainedBundleArtikel(0).Preise(0).MWSTArt
                    Catch ex As Exception

                    End Try

                End If

            Catch ex As Exception

            End Try

            Try
                ' The first text of the detail record replaces the description copied from
                ' mainDescription in the first pass.
                If CurTitel("texts") Is Nothing = False Then
                    If CurTitel("texts")(0)("value") Is Nothing = False Then
                        objCurArtikel.Zusatztext = CurTitel("texts")(0)("value")
                    End If
                End If
            Catch ex As Exception

            End Try

            'Bestell- und Umbreitnummer holen 
            Try
                If CurTitel("wholesalers") Is Nothing = False Then


                    ' A wholesaler entry needs both an order number and a record source: "umb"
                    ' overwrites the UmbreitNr taken from the search hit, "kno" sets KNONr, and
                    ' other sources are ignored.
                    For x As Integer = 0 To CurTitel("wholesalers").length - 1
                        If Not CurTitel("wholesalers")(x)("orderNumber") Is Nothing Then
                            If Not CurTitel("wholesalers")(x)("recordSource") Is Nothing Then

                                Select Case CurTitel("wholesalers")(x)("recordSource")
                                    Case "umb"
                                        objCurArtikel.UmbreitNr = CurTitel("wholesalers")(x)("orderNumber")
                                    Case "kno"
                                        objCurArtikel.KNONr = CurTitel("wholesalers")(x)("orderNumber")
                                End Select

                            End If
                        End If
                    Next

                End If
            Catch ex As Exception

            End Try
        Catch ex As Exception
            ' The counters move on only when the outer Try fails; a successful transfer leaves
            ' both unchanged.
            intCounterDatenuebernahme = intCounterDatenuebernahme + 1
            intCurDocument = intCurDocument + 1
        End Try


    End Sub
    ''' <summary>
    ''' Fetches the full product record by the article's VLBID and returns it parsed, or Nothing
    ''' when login fails or getSearchResult yields "" for any non-200 answer.
    ''' </summary>
    Private Function getProductDetails(artikel As clsBaseLiBraSArtikel) As Object
        Dim qres As String
        If OpenDatabase() = True Then

            qres = getSearchResult(VlbFunction.ProductDetail, artikel.VLBID)
            If qres <> "" Then
                With New System.Web.Script.Serialization.JavaScriptSerializer
                    Return .Deserialize(Of Object)(qres)
                End With
            End If
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Loads the media asset list for artikel.VLBID and downloads every entry of type "FRONTCOVER"
    ''' into the cover directory. The file name is the current article's EAN without hyphens plus
    ''' ".jpg", and the session token is handed to DownloadPicture. Any failure is swallowed.
    ''' </summary>
    Public Sub getMediaURL(ByRef artikel As clsBaseLiBraSArtikel, VLBID As String, publisherid As String)
        If artikel Is Nothing = False Then
            If OpenDatabase() = True Then
                Try
                    Dim qres As String

                    qres = getSearchResult(VlbFunction.Media, artikel.VLBID)
                    With New System.Web.Script.Serialization.JavaScriptSerializer
                        Dim objrest As Object = .Deserialize(Of Object)(qres)
                        If objrest Is Nothing = False Then
                            For x As Integer = 0 To objrest.length - 1
                                If objrest(x)("type") Is Nothing = False Then
                                    If objrest(x)("url") Is Nothing = False Then
                                        Select Case objrest(x)("type")
                                            Case "FRONTCOVER"
                                                DownloadPicture(New Uri(objrest(x)("url")), getCoverPath() & Replace(objCurArtikel.EAN.Value, "-", "") & ".jpg", curSession)


                                        End Select
                                    End If
                                End If
                            Next
                        End If
                    End With
                Catch ex As Exception

                End Try


            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns an empty address for a missing ID or an empty parse result. Otherwise each non-null
    ''' field of the publisher record is copied, and DatenVorhanden is set to True only when the
    ''' whole mapping finishes without an exception.
    ''' </summary>
    Public Function GetPublisherData(VerlagID As String) As clsBaseLiBraSAdresse
        Dim erg As New clsBaseLiBraSAdresse
        If VerlagID Is Nothing = True OrElse VerlagID = "" Then Return erg
        Dim qres As String
        ' Verlag maps to an empty function name, so the request path becomes "/api/v1//publisher/"
        ' followed by the ID.
        qres = getSearchResult(VlbFunction.Verlag, VerlagID)

        Dim objres As Object
        With New System.Web.Script.Serialization.JavaScriptSerializer
            objres = .Deserialize(Of Object)(qres)
        End With

        If objres Is Nothing Then Return New clsBaseLiBraSAdresse
        Try

            If objres("mvbId") Is Nothing = False Then
                erg.MVBNummer = objres("mvbId")
            End If
            If objres("shortName") Is Nothing = False Then
                erg.VerlagsKurzbezeichnung = objres("shortName")
            End If
            If objres("name") Is Nothing = False Then
                erg.Name1 = objres("name")
            End If
            If objres("cityStreet") Is Nothing = False Then
                erg.Ort = objres("cityStreet")
            End If
            If objres("zipStreet") Is Nothing = False Then
                erg.PLZ = objres("zipStreet")
            End If
            If objres("street") Is Nothing = False Then
                erg.Straße = objres("street")
            End If
            If objres("country") Is Nothing = False Then
                erg.LKZ = objres("country")
            End If

            If objres("postbox") Is Nothing = False Then
                erg.Postfach = objres("postbox")
            End If
            If objres("phone") Is Nothing = False Then
                erg.Telefon = objres("phone")
            End If
            If objres("fax") Is Nothing = False Then
                erg.Fax = objres("fax")
            End If
            If objres("email") Is Nothing = False Then
                erg.Email = objres("email")
            End If
            If objres("url") Is Nothing = False Then
                erg.URL = objres("url")
            End If

            If objres("vnrKreditor") Is Nothing = False Then
                erg.Verkehrsnummer = objres("vnrKreditor")
            End If

            If objres("deliveryBS") Is Nothing = False Then
                erg.Auslieferung = objres("deliveryBS")
            End If
            If objres("isbnPrefixes") Is Nothing = False Then
                Dim isbnpre() As Object = objres("isbnPrefixes")

                ' Indexing element 0 before the loop means an empty prefix array throws, which
                ' ends the mapping in the Catch with DatenVorhanden still unset.
                If isbnpre(0) Is Nothing = False Then
                    erg.ISBNPrefix.Add(isbnpre(0).ToString)
                End If
                For cz1 As Integer = 1 To isbnpre.Length - 1
                    If isbnpre(cz1) Is Nothing = False Then
                        erg.ISBNPrefix.Add(isbnpre(cz1).ToString)
                    End If
                Next
            End If

            '{"mvbId":"0000008892","shortName":"ABE-Verlag","name":"ABE Verlag","country":"DE","vnrKreditor":"","deliveryBS":1}
            erg.DatenVorhanden = True
        Catch ex As Exception

        End Try

        Return erg
    End Function
    ''' <summary>
    ''' Builds the URL for the function: publisher and index lookups add their own path, product
    ''' detail and media append "/" and the ID, and the product searches append "?" and the query
    ''' string, e.g. "products?page=1&amp;size=2&amp;…".
    ''' </summary>
    Private Function getSearchResult(wfunction As VlbFunction, wRequest As String) As String
        Dim Url As String = String.Empty
        Dim ResultString As String = String.Empty
        Dim baseUrl As String = strBaseURL & "/api/v1/"
        Select Case wfunction
            Case VlbFunction.Verlag
                Url = baseUrl & getFunction(wfunction) & "/publisher/" & wRequest
            Case VlbFunction.Register
                Url = baseUrl & getFunction(wfunction) & "index/" & wRequest
            Case VlbFunction.ProductDetail, VlbFunction.Media
                Url = baseUrl & getFunction(wfunction) & "/" & wRequest
            Case Else

                Url = baseUrl & getFunction(wfunction) & "?" & wRequest
        End Select
        Dim responseStream As System.IO.Stream
        Dim reader As System.IO.StreamReader = Nothing
        Try

            Dim wbRequestOnlySchlagworte As System.Net.HttpWebRequest = DirectCast(System.Net.WebRequest.Create(Url), System.Net.HttpWebRequest)
            Dim wbResponseOnlySchlagworte As System.Net.HttpWebResponse = Nothing
            ' Every request carries the cached session token, so OpenDatabase must have succeeded
            ' first or the server refuses the call.
            wbRequestOnlySchlagworte.Headers.Add(Net.HttpRequestHeader.Authorization, "Bearer " & curSession)
            wbRequestOnlySchlagworte.ContentType = "application/json"
            wbRequestOnlySchlagworte.Timeout = 30000
            Try
                wbResponseOnlySchlagworte = DirectCast(wbRequestOnlySchlagworte.GetResponse(), System.Net.HttpWebResponse)
                responseStream = wbResponseOnlySchlagworte.GetResponseStream
            Catch ex As System.Net.WebException
                Try
                    ' For an error status, GetResponse throws and the error body is read here, but
                    ' wbResponseOnlySchlagworte stays Nothing, so the result below is still "".
                    responseStream = ex.Response.GetResponseStream()
                Catch ex1 As Exception
                    responseStream = Nothing
                End Try

            Catch ex As Exception
                responseStream = Nothing
            End Try

            If responseStream Is Nothing = False Then
                reader = New System.IO.StreamReader(responseStream, System.Text.Encoding.UTF8)
                Dim datastring As String = reader.ReadToEnd()
                ' Only a status of 200 passes the body on; any other outcome gives an empty
                ' string, which the callers test for or fail to parse.
                If wbResponseOnlySchlagworte Is Nothing = False Then
                    If wbResponseOnlySchlagworte.StatusCode = 200 Then
                        ResultString = datastring
                    End If
                Else
                    ResultString = ""
                End If

            Else
                ResultString = ""
            End If


            If reader Is Nothing = False Then
                reader.Close()
            End If
            If responseStream Is Nothing = False Then
                responseStream.Close()
            End If
        Catch ex As System.Net.WebException
            ResultString = DirectCast(ex.Response, System.Net.HttpWebResponse).StatusCode

        Catch ex As Exception
            ResultString = 306

        End Try

        Return ResultString
    End Function
    Public Overrides Function EndISBNSearch(ISBN As String) As Boolean
        Return True


    End Function
    Friend Overrides Sub GetVerlagsdaten(objAdr As clsBaseLiBraSAdresse)

    End Sub

    Public Overrides Function getVerlagsname(ISBN As String, ByRef Verlagsname As String) As String
        Return ""
    End Function

    ''' <summary>The catalogue's data for the ISBN as an article, or Nothing when it has none.</summary>
    Public Function getArtikelViaISBN(ISBN As String, MitBild As Boolean) As clsBaseLiBraSArtikel
        ' GefundeneDatenÜbernehmen writes into objCurArtikel, so a fresh article carrying this
        ' supplier's number must be in place before the search starts.
        objCurArtikel = New clsBaseLiBraSArtikel With {.LibrasLieferantNr = LieferantNr}
        If Not StartISBNSearch(ISBN) Then Return Nothing
        GefundeneDatenÜbernehmen(MitBild)
        Return objCurArtikel
    End Function

End Class
