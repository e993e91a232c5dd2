Imports System.Text
Imports System.IO
Imports System.Net
Imports System.Web.Script.Serialization


''' <summary>
''' Overrides the base class hooks OpenDatabase, CloseDatabase, SucheAbsetzen,
''' EndeErgebnisseErreicht, EndeSucheErreicht and GefundeneDatenÜbernehmen so that the shared search
''' loop runs against the VLB endpoints. getRegister, getSerienTitel and getArtikelViaISBN use the
''' same request and takeover path for index lookups, series listings and single titles.
''' </summary>
Public Class clsVLBAPI
    Inherits clsBaseBibliographieAPI
    ''' <summary>
    ''' Index areas for getRegister. getRegisterTyp turns each one into the path segment of the
    ''' index endpoint, e.g. Autor becomes "author" and Hierarchie becomes "collection".
    ''' </summary>
    Enum RegisterSearchArea
        Autor = 1
        Verlag = 2
        Schlagwort = 3
        Identifier = 4
        Reihe = 5
        Titel = 6
        Hierarchie = 7
    End Enum

    ''' <summary>
    ''' Picks the endpoint name in getFunction and the URL shape in getSearchResult. Series and
    ''' Reihentitel share the "products" endpoint with Suche, so they differ only in the query
    ''' string the caller builds.
    ''' </summary>
    Private Enum VlbFunction
        Login = 0
        Logout = 1
        Suche = 2
        ProductDetail = 3
        Media = 4
        Verlag = 5
        Register = 6
        Series = 7
        Reihentitel = 8
    End Enum

    'Verwaltungsvariabels

    Public Zugang As clsVLBZugang = ObjectHandler.Grunddaten.VLBZugang
    Dim strLine As String
    Dim lngSession As Integer
    Dim lngSearch As Integer
    Dim strDiscVersion As StringBuilder
    Dim strBuff As StringBuilder = New StringBuilder(5000)
    Dim intOpenCount As Integer
    ''' <summary>
    ''' Receives the "totalPages" value of the last page response and is set to 0 when the response
    ''' cannot be read.
    ''' </summary>
    Dim intDocumentsFound As Integer
    ''' <summary>
    ''' Zero-based page index. Requests send intCurDocument + 1 as the "page" parameter, and the
    ''' index only moves on after a full page of records has been taken over.
    ''' </summary>
    Dim intCurDocument As Integer
    Dim intCellsFound As Integer
    ''' <summary>
    ''' Position of the next record inside the "content" array of the current page.
    ''' GefundeneDatenÜbernehmen advances it; SucheAbsetzen and a successful EndeErgebnisseErreicht
    ''' set it back to 0.
    ''' </summary>
    Dim intCounterDatenuebernahme As Integer
    Dim strCurSuchURL As Uri
    Dim strErgebnis As String
    ''' <summary>
    ''' Raw JSON text of the last product-list response. GefundeneTitelObject below is its
    ''' deserialized form and is the object GefundeneDatenÜbernehmen reads records from.
    ''' </summary>
    Dim GefundeneTitel As String = ""
    Dim GefundeneTitelObject As Object = Nothing
    Dim suchErgebnis As String
    Dim blnloginWait As Boolean = False
    ''' <summary>
    ''' When True, GefundeneDatenÜbernehmen requests the publisher address for every record, even if
    ''' Zugang.VerlagsdatenOnDetail would otherwise defer it.
    ''' </summary>
    Dim blnForceDownloadPublisherData As Boolean = False
    Dim objConvert As New clsConvert()
    ''' <summary>
    ''' Builds the search expression, and the sort column and direction, for SucheAbsetzen from the
    ''' criteria of this instance.
    ''' </summary>
    Dim objKrit As New clsVLBKrit

    ''' <summary>
    ''' Returns the path segment that is appended directly after Zugang.propURL with no separator,
    ''' so propURL has to end where the endpoint name begins. Verlag and Register return an empty
    ''' segment because getSearchResult supplies their whole path itself.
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
            Case VlbFunction.Suche, VlbFunction.Series, VlbFunction.Reihentitel
                Return "products"
            Case VlbFunction.Verlag
                Return ""
            Case VlbFunction.Register
                Return ""
            Case Else
                ' Only reached for numeric values outside the enum, since each of the nine members
                ' is matched above.
                Return "NIX"
        End Select

    End Function

    Public Property loginWait As Boolean
        Get
            Return blnloginWait
        End Get
        Set(value As Boolean)
            blnloginWait = value
        End Set
    End Property

    ''' <summary>
    ''' Read by GefundeneDatenÜbernehmen to force a publisher request per record. See the backing
    ''' field above.
    ''' </summary>
    Public Property ForceDownloadPublisherData As Boolean
        Get
            Return blnForceDownloadPublisherData
        End Get
        Set(value As Boolean)
            blnForceDownloadPublisherData = value
        End Set
    End Property

    Private Property blnArtikelHatKeinenInhalt As Boolean


    ''' <summary>
    ''' Runs the login check with the age test enabled, so any caller that opens the database may
    ''' first renew a session older than 300 seconds. The request methods below call it before
    ''' contacting the service.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean

        Return VLB_WebService_LoginCheck(True)

    End Function

    ''' <summary>
    ''' The first call with a given flag variable runs the age-checked login and sets the flag.
    ''' Later calls with the same variable skip the 300-second age test and only ensure that a
    ''' session token exists, which saves the renewal check in loops.
    ''' </summary>
    Public Function OpenDatabaseWithCheck(ByRef alreadyChecked As Boolean) As Boolean

        If alreadyChecked Then
            Return VLB_WebService_LoginCheck(False)
        Else
            Dim blnRet As Boolean = VLB_WebService_LoginCheck(True)
            alreadyChecked = True
            Return blnRet
        End If

    End Function

    ''' <summary>
    ''' Returns whether a non-empty session token exists after the check.
    ''' ObjectHandler.VLBLoginAktiv acts as a re-entry guard: while it is set and checkLastLogin is
    ''' False, the method returns True at once without contacting the service. Nothing in the
    ''' session means the first login; an empty string means a failed or ended session, which is
    ''' rebuilt; with checkLastLogin, a token older than 300 seconds is logged out and replaced.
    ''' </summary>
    Public Function VLB_WebService_LoginCheck(Optional checkLastLogin As Boolean = False) As Boolean

        ' Or evaluates both sides. Either no check is running, or the caller explicitly asked for
        ' the age test, which proceeds even while the guard flag is set.
        If ObjectHandler.VLBLoginAktiv = False Or checkLastLogin = True Then

            ' Set before any network call and cleared on the normal and exception exits below, so
            ' concurrent callers without checkLastLogin skip the check meanwhile.
            ObjectHandler.VLBLoginAktiv = True

            Try

                If ObjectHandler.VLBSession Is Nothing Then
                    VLB_WebService_LoginCheck = VLB_WebService_Login(True)
                ElseIf ObjectHandler.VLBSession = "" Then
                    ' With an empty session, VLB_WebService_logout returns at once without a
                    ' request, so this branch in effect performs only the new login.
                    Call VLB_WebService_logout(True)
                    VLB_WebService_LoginCheck = VLB_WebService_Login(True)
                ElseIf checkLastLogin = True Then
                    ' Age test in whole seconds. A login made 301 seconds ago gives 301 > 300 and
                    ' triggers renewal, while 300 seconds or less falls through to the early
                    ' Return True below.
                    If DateDiff(DateInterval.Second, ObjectHandler.VLBLastLogin, System.DateTime.Now()) > 300 Then

                        If ObjectHandler.VLBSession IsNot Nothing AndAlso ObjectHandler.VLBSession <> "" Then
                            Call VLB_WebService_logout(True)
                        End If

                        ' Tells the user in the info bar that the session expired before the retry
                        ' loop, which can block for several seconds.
                        UpdateInfoLeiste("VLB Session ist abgelaufen. Verbindung wird neu aufgebaut.", HinweisTyp.Vorsicht)

                        ' Up to 11 attempts (i = 0 to 10), each after a one-second pause, and each
                        ' login request may wait up to its 5000 ms timeout. Only the last attempt
                        ' passes withMessage = True, so a failure is shown once. The loop stops at
                        ' the first non-empty token.
                        For i As Integer = 0 To 10
                            System.Threading.Thread.Sleep(1000)
                            VLB_WebService_LoginCheck = VLB_WebService_Login(i = 10)
                            If ObjectHandler.VLBSession <> "" Then
                                Exit For
                            End If
                        Next

                    Else
                        Return True
                    End If

                End If

                ' The result is taken from the session token itself, overriding whatever the login
                ' calls returned above.
                If ObjectHandler.VLBSession <> "" Then
                    VLB_WebService_LoginCheck = True
                Else
                    VLB_WebService_LoginCheck = False
                End If

                ObjectHandler.VLBLoginAktiv = False

            Catch ex As System.NullReferenceException
                'Sessiontoken ist nicht vorhanden
                Try
                    VLB_WebService_logout(True)
                    VLB_WebService_LoginCheck = VLB_WebService_Login(True)
                    If ObjectHandler.VLBSession <> "" Then
                        VLB_WebService_LoginCheck = True
                    Else
                        VLB_WebService_LoginCheck = False
                    End If

                Catch ex2 As Exception
                    ' The push message is shown only while a debugger is attached; otherwise the
                    ' failure only shows as the False result.
                    If System.Diagnostics.Debugger.IsAttached Then
                        objUtil.showPushInfo(
                        "Die VLB Datenbank lieferte einen temporären Verbindungsfehler. Bitte versuchen Sie es erneut oder wenden Sie sich an den DORDEREL Support.",
                        5
                    )
                    End If

                    VLB_WebService_LoginCheck = False
                End Try
                ObjectHandler.VLBLoginAktiv = False
            Catch ex As Exception
                If System.Diagnostics.Debugger.IsAttached Then
                    objUtil.showPushInfo(
                        "Die VLB Datenbank lieferte einen temporären Verbindungsfehler. Bitte versuchen Sie es erneut oder wenden Sie sich an den DORDEREL Support.",
                        5
                    )
                End If

                ObjectHandler.VLBLoginAktiv = False
                Return False
            End Try



        Else
            ' Another check is in progress and no age test was requested, so the current session
            ' is assumed usable.
            Return True
        End If

    End Function

    ''' <summary>
    ''' Stores whatever getSessionToken returned in ObjectHandler.VLBSession, including an empty
    ''' string after a failure, so the next LoginCheck takes its empty-session branch and logs in
    ''' again. VLBLastLogin is only updated on success, which is what the 300-second age test
    ''' measures from.
    ''' </summary>
    Public Function VLB_WebService_Login(Optional withMessage As Boolean = True) As Boolean

        Dim strTMP As String
        Try

            strTMP = getSessionToken()

            ObjectHandler.VLBSession = strTMP

            If strTMP <> "" Then
                ObjectHandler.VLBLastLogin = System.DateTime.Now()
                Return True
            ElseIf strTMP = "" Then
                If withMessage = True Then UpdateInfoLeiste("VLB meldet: Login Fehlgeschlagen!", HinweisTyp.Bad)
                Return False

            Else
                If withMessage = True Then UpdateInfoLeiste("VLB meldet: Es konnte keine Verbindung zur Datenbank aufgebaut werden. Suche wird übersprungen.", HinweisTyp.Vorsicht)
                Return False
            End If

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Builds the JSON body {"username":"…","password":"…"} by string concatenation, with Chr(34)
    ''' as the double quote, from the Zugang credentials, and encodes it as UTF-8 bytes for the
    ''' login POST.
    ''' </summary>
    Private Function getLoginPost() As Byte()

        Dim post As String = "{" & Chr(34) & "username" & Chr(34) & ":" & Chr(34) & Zugang.propBenutzer & Chr(34) & "," & Chr(34) & "password" & Chr(34) & ":" & Chr(34) & Zugang.propPassword & Chr(34) & "}"
        Dim postToByte = System.Text.Encoding.UTF8.GetBytes(post)

        Return postToByte

    End Function

    ''' <summary>
    ''' POSTs the credentials to the login endpoint and returns the whole response body as the
    ''' bearer token. Any failure yields "" after a message in the info bar, which
    ''' VLB_WebService_Login treats as a failed login.
    ''' </summary>
    Private Function getSessionToken() As String


        Dim strURL As String = ""
        Dim strToken As String = ""
        Dim strParam As String = ""
        Dim postToByte As Byte()

        postToByte = getLoginPost()

        Try

            strURL = "https://" & Zugang.propURL & getFunction(VlbFunction.Login)

            Try
                Dim request As HttpWebRequest = WebRequest.Create(strURL)
                request.Method = "POST"
                ' ContentLength must be set before GetRequestStream is opened and must match the
                ' bytes written next. The 5000 ms timeout bounds each attempt of the retry loop in
                ' the login check.
                request.ContentLength = postToByte.Length
                request.Timeout = 5000

                Dim dataStream As Stream = request.GetRequestStream()
                dataStream.Write(postToByte, 0, postToByte.Length)
                dataStream.Close()

                ' HttpWebRequest raises a WebException for error statuses, so those land in the
                ' Catch below. The Else branch only sees other non-OK success codes.
                Dim response As HttpWebResponse = request.GetResponse()
                If response.StatusCode = HttpStatusCode.OK Then
                    Dim responseStream As Stream = response.GetResponseStream()
                    Dim responseReader As New StreamReader(responseStream, System.Text.Encoding.UTF8)
                    strToken = responseReader.ReadToEnd()
                    responseReader.Close()
                    responseStream.Close()
                Else
                    strToken = ""
                    UpdateInfoLeiste("VLB meldet: " & response.StatusCode & " - " & response.StatusDescription, HinweisTyp.Bad)
                End If

            Catch ex As WebException
                strToken = ""
                UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
            Catch ex As Exception
                strToken = ""
                UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
            End Try


            Return strToken

        Catch ex As Exception

        End Try

        Return strToken

    End Function

    ''' <summary>
    ''' Calls logout without forcing it, so a session younger than 300 seconds is kept for reuse and
    ''' only an older one is ended at the service.
    ''' </summary>
    Public Overrides Sub CloseDatabase()

        Call VLB_WebService_logout()

    End Sub

    ''' <summary>
    ''' Sends a request with the default GET method and the bearer token to the logout endpoint and
    ''' returns the HTTP status. On a WebException the status is taken from the error response; any
    ''' other exception yields HttpStatusCode.Unused as a marker distinct from OK.
    ''' </summary>
    Private Function doSessionLogOut() As System.Net.HttpStatusCode

        Dim responseStream As Stream
        Dim strFunctionURL As String = ""


        strFunctionURL = "https://" & Zugang.propURL & getFunction(VlbFunction.Logout)

        Try

            Dim request As HttpWebRequest = WebRequest.Create(strFunctionURL)
            request.Headers.Add(HttpRequestHeader.Authorization, "Bearer " & ObjectHandler.VLBSession)
            request.ContentType = "application/json"

            Dim response As HttpWebResponse = request.GetResponse()

            responseStream = response.GetResponseStream()
            Dim responseReadReader As New StreamReader(responseStream, System.Text.Encoding.UTF8)
            doSessionLogOut = response.StatusCode
            responseReadReader.Close()
            responseStream.Close()
        Catch ex As WebException
            doSessionLogOut = CType(ex.Response, HttpWebResponse).StatusCode
            UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
        Catch ex As Exception
            doSessionLogOut = HttpStatusCode.Unused
            UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
        End Try

    End Function

    ''' <summary>
    ''' Returns True without a request when there is no session, or when it is younger than 300
    ''' seconds and forceLogout is False. Otherwise it ends the session and clears
    ''' ObjectHandler.VLBSession whatever the status, so the next login check starts fresh. False
    ''' then means the service did not answer OK.
    ''' </summary>
    Public Function VLB_WebService_logout(Optional forceLogout As Boolean = False) As Boolean


        Dim logoutStatus As System.Net.HttpStatusCode

        If ObjectHandler.VLBSession = "" Then
            Return True
        End If

        If DateDiff(DateInterval.Second, ObjectHandler.VLBLastLogin, System.DateTime.Now()) > 300 Or forceLogout Then

            Try
                logoutStatus = doSessionLogOut()

                If logoutStatus = HttpStatusCode.OK Then
                    ObjectHandler.VLBSession = ""
                    Return True
                Else
                    ObjectHandler.VLBSession = ""
                    Return False
                End If

            Catch ex As Exception
                ' An exception here leaves VLBSession unchanged and only reports the failure in
                ' the main form's info bar.
                VLB_WebService_logout = False
                ObjectHandler.MainForm.SetInfoLeiste(
                "Die verbindung zur VLB Datenbank konnte nicht geschlossen werden. Bitte prüfen Sie Ihre Internetverbindung.",
                HinweisTyp.Bad
            )
            End Try

        Else
            Return True
        End If


    End Function

    Public Sub getRegister(SuchString As String, RegisterArt As RegisterSearchArea, ByRef frmRegister As Register)

        Dim strErgebnis As String = ""
        Dim objREG As Object = Nothing
        If OpenDatabase() Then
            Try

                strErgebnis = getSearchResult(VlbFunction.Register, getRegisterTyp(RegisterArt) & "/" & SuchString)
                Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                objREG = jss.Deserialize(Of Object)(strErgebnis)
                jss = Nothing

            Catch ex As Exception

            End Try
        End If

        Try

            ' Invoke runs the form's AddRegisterVLB handler on the thread that owns frmRegister,
            ' since this method may run on a worker thread.
            frmRegister.Invoke(New Register.Delegate_RegisterResponseVLB(AddressOf frmRegister.AddRegisterVLB.Invoke), objREG)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Maps an index area to its path segment. Values outside the enum fall back to "identifier",
    ''' the same as RegisterSearchArea.Identifier.
    ''' </summary>
    Private Function getRegisterTyp(typ As RegisterSearchArea) As String

        Select Case typ
            Case RegisterSearchArea.Autor
                Return "author"
            Case RegisterSearchArea.Verlag
                Return "publisher"
            Case RegisterSearchArea.Titel
                Return "title"
            Case RegisterSearchArea.Schlagwort
                Return "buzzword"
            Case RegisterSearchArea.Reihe
                Return "set"
            Case RegisterSearchArea.Hierarchie
                Return "collection"
            Case RegisterSearchArea.Identifier
                Return "identifier"
            Case Else
                Return "identifier"
        End Select

    End Function

    ''' <summary>
    ''' Lists the titles of one series with the expression (RH=identifier), sorted by identifier
    ''' ascending, 200 per page, using intCurDocument + 1 as the page number. The hit count is
    ''' capped at Zugang.getMaxHits, and the records of the page are then taken over one by one into
    ''' objCurArtikel and handed to the form.
    ''' </summary>
    Public Sub getSerienTitel(SeriesIdentifier As String)

        Dim strSuche As String

        If OpenDatabase() Then


            strSuche = "page=" & intCurDocument + 1 & "&size=200&sort=identifier&direction=asc&search=(RH=" & SeriesIdentifier & ")"

            Try

                GefundeneTitel = getSearchResult(VlbFunction.Series, strSuche)

                Try
                    Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                    GefundeneTitelObject = jss.Deserialize(Of Object)(GefundeneTitel)
                    jss = Nothing
                    ' "totalElements" is the hit count over all pages and "totalPages" the number
                    ' of pages. If either key is missing or the body is not an object, both
                    ' counters become 0 and no record is taken over.
                    intAnzahlGefunden = GefundeneTitelObject("totalElements")
                    If intAnzahlGefunden > Zugang.getMaxHits Then
                        intAnzahlGefunden = Zugang.getMaxHits
                    End If
                    intDocumentsFound = GefundeneTitelObject("totalPages")
                Catch ex As Exception
                    intAnzahlGefunden = 0
                    intDocumentsFound = 0
                End Try

            Catch ex As Exception

            End Try
        End If


        ' Each pass creates a fresh objCurArtikel because GefundeneDatenÜbernehmen writes into
        ' that shared field rather than returning an article.
        If GefundeneTitelObject IsNot Nothing And intAnzahlGefunden > 0 Then
            Do

                objCurArtikel = New clsBaseArtikel

                If Not GefundeneDatenÜbernehmen() Then
                    Exit Do
                End If

                Call AddNewArtikel(objCurArtikel)



            Loop Until EndeErgebnisseErreicht()

        End If

        'Hier nochmal weiter hochzählen, weil nur erhöht wird, wenn
        'alle kumuliert datensätze übernommen wurden

        If intCounterDatenuebernahme = CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) Then
            intCurDocument += 1
        End If

    End Sub

    ''' <summary>
    ''' Requests product/{VLBID} and returns the deserialized detail object. It returns Nothing for
    ''' an empty response body, and also when the login check fails, because the function then ends
    ''' without setting a value.
    ''' </summary>
    Private Function getProductDetails(artikel As clsBaseArtikel) As Object

        If OpenDatabase() Then

            Dim strResult As String = getSearchResult(VlbFunction.ProductDetail, artikel.VLBID)
            If strResult <> "" Then
                Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                Dim ret As Object = jss.Deserialize(Of Object)(strResult)
                jss = Nothing
                Return ret
            Else
                Return Nothing
            End If
        End If

    End Function
    ''' <summary>
    ''' Runs one page of the main search and returns True once no further page is needed. It resets
    ''' the record counter, ensures a session, builds the query from the alternative full-text
    ''' string or from objKrit, requests the page, caps the hit count, and takes over records until
    ''' the page or the hit total is exhausted.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean
        Dim strErgebnis As String = ""
        Dim strSuche As String
        Dim strSortSpalte As String = ""
        Dim strSortBereich As String = ""
        intCounterDatenuebernahme = 0

        Call OpenDatabase()

        If AlternativeSucheAktiv Then
            ' An alternative search with an empty full-text string reports completion without
            ' sending any request.
            If SucheVolltext = "" Then
                Return True
            End If

            ' In alternative mode SucheVolltext is appended unchanged after the paging parameters,
            ' so it must carry its own "&search=" part.
            strErgebnis = SucheVolltext
        Else
            ' The local strErgebnis starts as "" above, so this branch runs for every
            ' non-alternative search. strSortSpalte and strSortBereich are handed to getSuchKrit,
            ' and the defaults below apply when they are still empty afterwards.
            If strErgebnis = "" Then
                strErgebnis = "&search=" & objKrit.getSuchKrit(Me, strSortSpalte, strSortBereich, False) & ""
            End If
        End If

        ' Example: intCurDocument 0, page size 50, no sort from the criteria and curDB DB_VLB give
        ' "page=1&size=50&sort=identifier&direction=asc&source=vlb&status=active&status=archived",
        ' followed by "&search=…". Both status values are requested, so archived titles are
        ' included.
        strSuche = "page=" & intCurDocument + 1 & "&size=" & CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) &
                    IIf(strSortSpalte <> "", "&sort=" & strSortSpalte, "&sort=identifier") &
                    IIf(strSortBereich <> "", "&direction=" & strSortBereich, "&direction=asc") & "&source=" & getDatabaseType() & "&status=active&status=archived"

        Try
            GefundeneTitel = getSearchResult(VlbFunction.Suche, strSuche & strErgebnis)

            Try
                Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                GefundeneTitelObject = jss.Deserialize(Of Object)(GefundeneTitel)
                jss = Nothing
                intAnzahlGefunden = GefundeneTitelObject("totalElements")
                If intAnzahlGefunden > Zugang.getMaxHits Then
                    intAnzahlGefunden = Zugang.getMaxHits
                End If
                intDocumentsFound = GefundeneTitelObject("totalPages")
            Catch ex As Exception
                intAnzahlGefunden = 0
                intDocumentsFound = 0
            End Try
        Catch ex As Exception
            ' A failed request is reported as the end of the search so the caller stops paging.
            Return True
        End Try


        If GefundeneTitelObject IsNot Nothing And intAnzahlGefunden > 0 Then
            ' Each pass starts a new article, fills it from the record at
            ' intCounterDatenuebernahme, and adds it to the result list and form. A False from the
            ' takeover ends this page.
            Do

                objCurArtikel = New clsBaseArtikel

                If Not GefundeneDatenÜbernehmen() Then
                    Exit Do
                End If

                Call AddNewArtikel(objCurArtikel)

                'Abbruch, wenn alle übernommen
                If intCounterDatenuebernahme + CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) * intCurDocument >= intAnzahlGefunden Then
                    Return True
                End If

            Loop Until EndeErgebnisseErreicht()

        End If

        'Hier nochmal weiter hochzählen, weil nur erhöht wird, wenn
        'alle kumuliert datensätze übernommen wurden

        If intCounterDatenuebernahme = CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) Then
            intCurDocument += 1
        End If


        ' Example: page size 50 and 120 hits. After the first page the counter is 50 and
        ' intCurDocument becomes 1, so 50 + 50 × 0 = 50 < 120 returns False and the caller asks
        ' for the next page. A result with 0 hits counts as complete.
        Return intCounterDatenuebernahme + CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) * (intCurDocument - 1) >= intAnzahlGefunden Or intAnzahlGefunden = 0

    End Function

    ''' <summary>
    ''' Fetches a token into a local variable without storing it in the session and then runs a
    ''' search with whatever session already exists.
    ''' </summary>
    Public Sub Test()
        Dim Token As String = getSessionToken()
        Call SucheAbsetzen()
    End Sub


    ''' <summary>
    ''' Builds the URL for the function, sends it with the bearer token and a 30 s timeout, and
    ''' returns the body only when the status is OK. Example shapes: Verlag gives
    ''' {propURL}/publisher/{id}, Register gives {propURL}index/{req}, ProductDetail gives
    ''' {propURL}product/{id}, Media gives {propURL}asset/mmo/{id}, and the search functions give
    ''' {propURL}products?{query}.
    ''' </summary>
    Private Function getSearchResult(wfunction As VlbFunction, wRequest As String) As String

        Dim url As String = ""
        Dim result As String = ""
        Dim readStream As Stream

        Select Case wfunction
            Case VlbFunction.Verlag
                url = "https://" & Zugang.propURL & getFunction(wfunction) & "/publisher/" & wRequest
            Case VlbFunction.Register
                url = "https://" & Zugang.propURL & getFunction(wfunction) & "index/" & wRequest
            Case VlbFunction.ProductDetail, VlbFunction.Media
                url = "https://" & Zugang.propURL & getFunction(wfunction) & "/" & wRequest
            Case Else
                url = "https://" & Zugang.propURL & getFunction(wfunction) & "?" & wRequest
        End Select

        Dim readStreamReader As StreamReader = Nothing

        Try
            Dim request As HttpWebRequest = WebRequest.Create(url)
            Dim response As HttpWebResponse = Nothing

            request.Headers.Add(HttpRequestHeader.Authorization, "Bearer " & ObjectHandler.VLBSession)
            request.ContentType = "application/json"
            request.Timeout = 30000
            'Bringing up the exceptions
            Try
                'get the response
                response = CType(request.GetResponse(), HttpWebResponse)
                'reading data e.g containing html
                readStream = response.GetResponseStream()
            Catch ex As System.Net.WebException
                ' For an HTTP error the error body is still read so the streams are drained, but
                ' response stays Nothing here, so the result below remains "".
                Try
                    readStream = ex.Response.GetResponseStream()
                Catch ex2 As Exception
                    readStream = Nothing
                End Try

            Catch ex As Exception
                readStream = Nothing
            End Try

            'If Stream is nothing then 0 bytes retruned.
            If readStream IsNot Nothing Then
                'Capture the returned string from hold of raw data.
                readStreamReader = New StreamReader(readStream, System.Text.Encoding.UTF8)
                Dim strTMP As String = readStreamReader.ReadToEnd()

                ' Only an OK response yields its body; any other outcome leaves the result as "",
                ' which callers treat as no data.
                If response IsNot Nothing Then
                    If response.StatusCode = HttpStatusCode.OK Then
                        result = strTMP
                    End If
                Else
                    result = ""
                End If

            Else
                result = ""

            End If

            If readStreamReader IsNot Nothing Then
                readStreamReader.Close()
            End If


            If readStream IsNot Nothing Then
                readStream.Close()
            End If

        Catch ex As WebException
            ' Outer failures return the status number as text instead of a response body and
            ' report the message in the info bar.
            result = CType(ex.Response, HttpWebResponse).StatusCode
            UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
        Catch ex As Exception
            result = 306
            UpdateInfoLeiste("VLB meldet: " & ex.Message, HinweisTyp.Bad)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Maps curDB to the "source" query value, "oesb" for DB_VLB_Schulbuch and "vlb" otherwise. An
    ''' empty curDB is also set to DB_VLB here, so later calls such as AddNewArtikel and the origin
    ''' field in GefundeneDatenÜbernehmen see that value.
    ''' </summary>
    Private Function getDatabaseType() As String

        If curDB.Equals(String.Empty) Then
            curDB = SuchArt.DB_VLB
            Return "vlb"
        End If

        Select Case curDB
            Case SuchArt.DB_VLB
                Return "vlb"
            Case SuchArt.DB_VLB_Schulbuch
                Return "oesb"
            Case Else
                Return "vlb"
        End Select

    End Function


    ''' <summary>
    ''' Appends the article to the result list matching curDB and refreshes the hit-count highlight
    ''' on the matching button. Then it passes the article to the form list. All form calls go
    ''' through MainForm.Invoke so they run on the UI thread. For any other curDB value only the
    ''' form list is updated.
    ''' </summary>
    Public Sub AddNewArtikel(Artikel As clsBaseArtikel)

        Select Case curDB
            Case SuchArt.DB_VLB
                ArtikelHandler.GefundeneArtikel_VLB.Add(Artikel)
                ObjectHandler.MainForm.Invoke(
                    New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke),
                    ObjectHandler.MainForm.cmd_VLB, intAnzahlGefunden)
            Case SuchArt.DB_VLB_Schulbuch
                ArtikelHandler.GefundeneArtikel_VLB_Schulbuch.Add(Artikel)
                ObjectHandler.MainForm.Invoke(
                    New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke),
                    ObjectHandler.MainForm.cmd_VLB_Schulbuch, intAnzahlGefunden)
        End Select

        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)

    End Sub

    ''' <summary>
    ''' True when records taken on this page plus full earlier pages equal the hit count exactly,
    ''' and the counter is then reset. Example: page size 50, intCurDocument 2, 130 hits; after the
    ''' 30th record 30 + 100 = 130 ends the loop.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean

        'Abbruch, wenn alle übernommen
        If intCounterDatenuebernahme + CInt(ObjectHandler.Grunddaten.VLBZugang.propRecordsPerRead) * intCurDocument = intAnzahlGefunden Then
            intCounterDatenuebernahme = 0
            Return True
        End If

        lngSearch = 0

        Return False

    End Function

    ''' <summary>
    ''' Reports the end once the page index is no longer below intAnzahlGefunden.
    ''' </summary>
    Protected Overrides Function EndeSucheErreicht() As Boolean

        If intCurDocument < intAnzahlGefunden Then
            Return False
        End If

        lngSearch = 0

        Return True

    End Function

    ''' <summary>
    ''' Has no body. Publisher addresses are filled by GetPublisherData from
    ''' GefundeneDatenÜbernehmen and getArtikelViaISBN instead.
    ''' </summary>
    Protected Overrides Sub GetVerlagsdaten(objAdr As clsBaseAdresse)

    End Sub

    ''' <summary>
    ''' Fills objCurArtikel, which the caller must create first, from the record at
    ''' intCounterDatenuebernahme of the current page. The list fields are read first; then, if the
    ''' record has an id, objTitel is replaced by the product-detail response for the second block.
    ''' Prices, tax types, bundle parts, stock data and numbering follow. Returns False when no
    ''' record exists at that position or on any exception.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean

        Dim MWSTArt As TypMWSTArt
        Dim MWSTArtWS As TypMWSTArt
        Dim MWSTArtCHF As TypMWSTArt
        Dim objTitel As Object = Nothing
        Dim strIgnoriereArtikelGrund As String = ""
        Dim arrTmp() As Object

        Try

            Try
                ' An index past the end of "content" throws inside this Try and leaves objTitel as
                ' Nothing, which marks the end of the page without moving the counter.
                objTitel = GefundeneTitelObject("content")(intCounterDatenuebernahme)
            Catch ex As Exception
            End Try

            If objTitel Is Nothing Then
                Return False
            End If

            'ReihenID referenz herstellen. Wird z.B. für Bestellabwicklung gebraucht.

            Try
                ' The series identifier is the first identifier value of the first collection.
                ' Records without one keep the field unchanged because the error is swallowed.
                objCurArtikel.SeriesIdentifier = objTitel("collections")(0)("identifiers")(0)("value")
            Catch ex As Exception

            End Try

            If objTitel("state") IsNot Nothing Then
                If objTitel("state") <> "active" Then
                    objCurArtikel.Hinweise.Add("Artikel ist nicht mehr aktiv")
                End If
            End If

            ' Hyphens are stripped from "isbn", e.g. "978-3-16-148410-0" becomes "9783161484100",
            ' and the result is stored as the EAN.
            If objTitel("isbn") IsNot Nothing Then
                objCurArtikel.EAN = Replace(objTitel("isbn"), "-", "")
            End If

            ' VB string comparison treats Nothing like "", so an article without an isbn takes EAN
            ' and ISBN both from "identifier". Otherwise "identifier" goes to ISBN only.
            If objCurArtikel.EAN = "" Then
                If objTitel("identifier") IsNot Nothing Then
                    objCurArtikel.EAN = objTitel("identifier")
                End If
                objCurArtikel.ISBN = objCurArtikel.EAN
            Else
                If objTitel("identifier") IsNot Nothing Then
                    objCurArtikel.ISBN = objTitel("identifier")
                End If
            End If

            objCurArtikel.EANFormatiert = objCurArtikel.EAN
            objCurArtikel.ISBNFormatiert = objCurArtikel.ISBN

            ' Only unformatted numbers are passed to FormatISBN, so values that already contain
            ' hyphens keep their own grouping.
            If objCurArtikel.EANFormatiert.Contains("-") = False Then
                objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)
            End If

            If objCurArtikel.ISBNFormatiert.Contains("-") = False Then
                objCurArtikel.ISBNFormatiert = objEAN.FormatISBN(objCurArtikel.ISBNFormatiert)
            End If

            If objTitel("mainDescription") IsNot Nothing Then
                objCurArtikel.Klappentext = objTitel("mainDescription").ToString()
            End If

            If objTitel("biographicalNote") IsNot Nothing Then
                objCurArtikel.Zusatztext_Autor = objTitel("biographicalNote").ToString()
            End If

            If objTitel("productFormId") IsNot Nothing Then
                objCurArtikel.Einband = objTitel("productFormId").ToString()
            End If

            If objTitel("title") IsNot Nothing Then
                objCurArtikel.Titel = objTitel("title").ToString()
            End If

            Dim colAutorenVerlag As New clsAutorenCollection
            If objTitel("contributors") IsNot Nothing Then

                arrTmp = objTitel("contributors")

                For i As Integer = 0 To arrTmp.Count - 1
                    If arrTmp(i) IsNot Nothing Then

                        ' Contributors of type A01 are added to Autoren at once. All others wait
                        ' in colAutorenVerlag and are appended afterwards, so A01 names come
                        ' first. Each name is "lastName, firstName".
                        If arrTmp(i)("type") = "A01" Then
                            objCurArtikel.Autoren.Add(New cls4BitAutor(arrTmp(i)("lastName") & ", " & arrTmp(i)("firstName")))
                        Else
                            colAutorenVerlag.Add(New cls4BitAutor(arrTmp(i)("lastName") & ", " & arrTmp(i)("firstName")))
                        End If

                    End If
                Next

            End If

            For i As Integer = 0 To colAutorenVerlag.Count - 1
                objCurArtikel.Autoren.Add(colAutorenVerlag.Item(i))
            Next

            arrTmp = Nothing

            If objTitel("subTitle") IsNot Nothing Then
                objCurArtikel.Untertitel = objTitel("subTitle").ToString()
            End If

            If objTitel("lastModifiedDate") IsNot Nothing Then
                objCurArtikel.PreisAenderugsdatum = objTitel("lastModifiedDate").ToString()
            End If

            If objTitel("availabilityStatePublisher") IsNot Nothing Then
                objCurArtikel.Hinweise.Add("Verfügbarkeit beim Verlag: " & objTitel("availabilityStatePublisher").ToString())
            End If

            If objTitel("availabilityStateFeed") IsNot Nothing Then
                ' Only the code "01" sets Lieferbar to True; any other value present sets it to
                ' False. A missing field leaves the flag unchanged.
                Select Case objTitel("availabilityStateFeed")

                    Case "01"
                        'lieferbar
                        objCurArtikel.Lieferbar = True
                    Case Else
                        'nicht lieferbar
                        objCurArtikel.Lieferbar = False

                End Select
            End If

            If objTitel("onSaleDate") IsNot Nothing Then
                objCurArtikel.Erstverkaufstag = objStrings.nz(objTitel("onSaleDate"), "").ToString()
            End If

            Dim strPreisD As String
            Dim strPreisA As String
            Dim strPreisCHF As String

            'Landespreise einlesen
            If objTitel("priceEurD") IsNot Nothing Then
                ' Country prices are read as text with any "fPr" removed. A missing price becomes
                ' "0", so a price entry is still added for that country further down.
                strPreisD = Replace(objTitel("priceEurD").ToString(), "fPr", "")
            Else
                strPreisD = "0"
            End If

            If objTitel("priceEurA") IsNot Nothing Then
                strPreisA = Replace(objTitel("priceEurA").ToString(), "fPr", "")
            Else
                strPreisA = "0"
            End If

            If objTitel("priceCHF") IsNot Nothing Then
                strPreisCHF = Replace(objTitel("priceCHF").ToString(), "fPr", "")
            Else
                strPreisCHF = "0"
            End If

            'Spezialpreise Landesweit checken

            Select Case UCase(strPreisD)
                Case "KOSTENLOS"
                    objCurArtikel.Hinweise.Add("Kostenfreier Artikel (Deutschland)")
                    strPreisD = "0"
                Case "PAA"
                    objCurArtikel.Hinweise.Add("Preis auf Anfrage (Deutschland)")
                    strPreisD = "0"
                Case "IVB"
                    objCurArtikel.Hinweise.Add("Preis noch nicht bekannt. In Vorbereitung (Deutschland)")
                    strPreisD = "0"
            End Select
            Select Case UCase(strPreisA)
                Case "KOSTENLOS"
                    objCurArtikel.Hinweise.Add("Kostenfreier Artikel (Österreich)")
                    strPreisA = "0"
                Case "PAA"
                    objCurArtikel.Hinweise.Add("Preis auf Anfrage (Österreich)")
                    strPreisA = "0"
                Case "IVB"
                    objCurArtikel.Hinweise.Add("Preis noch nicht bekannt. In Vorbereitung (Österreich)")
                    strPreisA = "0"
            End Select

            Select Case UCase(strPreisCHF)
                Case "KOSTENLOS"
                    objCurArtikel.Hinweise.Add("Kostenfreier Artikel (Schweiz)")
                    strPreisCHF = "0"
                Case "PAA"
                    objCurArtikel.Hinweise.Add("Preis auf Anfrage (Schweiz)")
                    strPreisCHF = "0"
                Case "IVB"
                    objCurArtikel.Hinweise.Add("Preis noch nicht bekannt. In Vorbereitung (Schweiz)")
                    strPreisCHF = "0"
            End Select

            ' Tax keys map "1" to Halb, "2" to Voll and anything else or a missing key to
            ' NichtDefiniert. They are kept separately for EUR(A), CHF and EUR(D) and used when
            ' the prices are added.
            If objTitel("taxKeyEurA") IsNot Nothing Then
                Select Case objTitel("taxKeyEurA").ToString()

                    Case "1"
                        MWSTArtWS = TypMWSTArt.Halb
                    Case "2"
                        MWSTArtWS = TypMWSTArt.Voll
                    Case Else
                        MWSTArtWS = TypMWSTArt.NichtDefiniert

                End Select
            Else
                MWSTArtWS = TypMWSTArt.NichtDefiniert
            End If

            If objTitel("taxKeyChf") IsNot Nothing Then
                Select Case objTitel("taxKeyChf").ToString()

                    Case "1"
                        MWSTArtCHF = TypMWSTArt.Halb
                    Case "2"
                        MWSTArtCHF = TypMWSTArt.Voll
                    Case Else
                        MWSTArtCHF = TypMWSTArt.NichtDefiniert

                End Select
            Else
                MWSTArtCHF = TypMWSTArt.NichtDefiniert
            End If

            If objTitel("taxKeyEurD") IsNot Nothing Then
                Select Case objTitel("taxKeyEurD").ToString()

                    Case "1"
                        MWSTArt = TypMWSTArt.Halb
                    Case "2"
                        MWSTArt = TypMWSTArt.Voll
                    Case Else
                        MWSTArt = TypMWSTArt.NichtDefiniert

                End Select
            Else
                MWSTArt = TypMWSTArt.NichtDefiniert
            End If

            If objTitel("umbreitNummer") IsNot Nothing Then
                objCurArtikel.UmbreitNummer = objTitel("umbreitNummer").ToString()
            End If

            ' A blank Warengruppe is replaced by the configured default only when the setting
            ' StandardWarengruppeEintragen is on.
            If Trim(objCurArtikel.Warengruppe) = "" Then
                If ObjectHandler.Grunddaten.Allgemein.StandardWarengruppeEintragen Then
                    objCurArtikel.Warengruppe = ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe
                End If
            End If

            If objTitel("publisher") IsNot Nothing Then
                objCurArtikel.Verlag = objTitel("publisher").ToString()
            End If

            If objTitel("publicationDate") IsNot Nothing Then
                objCurArtikel.Erscheinungsdatum = objTitel("publicationDate").ToString()
            End If

            If objCurArtikel.Erscheinungsdatum <> "" Then
                ' The year is taken as the last four characters of the publication date text, so
                ' it is only meaningful when the text ends with the year.
                objCurArtikel.ErscheinungsJahr = Right(objCurArtikel.Erscheinungsdatum, 4)
            End If

            If objTitel("bestellnummer") IsNot Nothing Then
                objCurArtikel.Bestellnummer = objTitel("bestellnummer").ToString()
            End If

            If objTitel("productType") IsNot Nothing Then
                objCurArtikel.Produkttyp = objTitel("productType").ToString()
            End If

            ' Known product types are replaced by German display labels; an unmatched value stays
            ' as delivered.
            Select Case UCase(objCurArtikel.Produkttyp)

                Case "PBOOK"
                    objCurArtikel.Produkttyp = "Buch"
                Case "EBOOK"
                    objCurArtikel.Produkttyp = "E-Book"
                Case "ABOOK"
                    objCurArtikel.Produkttyp = "Audio/Video"
                Case "CALENDAR"
                    objCurArtikel.Produkttyp = "Kalender"
                Case "MAP"
                    objCurArtikel.Produkttyp = "kartographisches Material"
                Case "DIGITAL"
                    objCurArtikel.Produkttyp = "Digitales Produkt"
                Case "NONBOOK"
                    objCurArtikel.Produkttyp = "Non-Book"
                Case "JOURNAL"
                    objCurArtikel.Produkttyp = "Zeitschrift"
                Case "UNDEFINED"
                    objCurArtikel.Produkttyp = "Undefiniert"
                Case "SERIES"
                    objCurArtikel.Produkttyp = "Reihe"
                Case "SET"
                    objCurArtikel.Produkttyp = "Hierarchie"

            End Select

            If objTitel("language") IsNot Nothing Then
                objCurArtikel.Sprache = objTitel("language").ToString()
            End If

            ' The "sigl" entries are joined with ", ", e.g. ["A","B","C"] gives "A, B, C", and
            ' null entries are skipped.
            If objTitel("sigl") IsNot Nothing Then
                arrTmp = objTitel("sigl")

                If arrTmp(0) IsNot Nothing Then
                    objCurArtikel.BarsortimentSiegel = arrTmp(0).ToString()
                End If


                For i As Integer = 1 To arrTmp.Count - 1
                    If arrTmp(i) IsNot Nothing Then
                        objCurArtikel.BarsortimentSiegel &= ", " & arrTmp(i).ToString()
                    End If
                Next

            End If

            arrTmp = Nothing

            'Schlagworte übernehmen

            objCurArtikel.Schlagwort = New clsBaseCollection
            ' The origin is first set to DB_VLB and then overwritten per curDB, with "VLB: OSB"
            ' for the school-book source.
            objCurArtikel.DatenbankHerkunft = SuchArt.DB_VLB
            Select Case curDB
                Case SuchArt.DB_VLB
                    objCurArtikel.DatenbankHerkunft = SuchArt.DB_VLB
                Case SuchArt.DB_VLB_Schulbuch
                    objCurArtikel.DatenbankHerkunft = "VLB: OSB"
            End Select

            arrTmp = Nothing
            ' Non-null keywords are copied into the fresh Schlagwort collection created just
            ' above.
            arrTmp = objTitel("keyWords")
            If arrTmp IsNot Nothing Then
                For i As Integer = 0 To arrTmp.Count - 1
                    If arrTmp(i) IsNot Nothing Then
                        objCurArtikel.Schlagwort.Add(arrTmp(i))
                    End If
                Next
            End If



            If objTitel("publisherMvbId") IsNot Nothing Then
                objCurArtikel.VLB_VerlagID = objTitel("publisherMvbId").ToString()
            End If

            strIgnoriereArtikelGrund = ""

            If strIgnoriereArtikelGrund <> "" Then
                objCurArtikel.Hinweise.Add(strIgnoriereArtikelGrund)
            End If

            strIgnoriereArtikelGrund = ""

            'Verlagsdaten holen

            If Zugang.VerlagsdatenOnDetail = False Or ForceDownloadPublisherData Then
                objCurArtikel.AdresseVerlag = GetPublisherData(objCurArtikel.VLB_VerlagID)

                If objCurArtikel.AdresseVerlag IsNot Nothing AndAlso objCurArtikel.AdresseVerlag.DatenVorhanden = False Then
                    objCurArtikel.Hinweise.Add("Keine Verlagdsdaten gefunden")
                End If
            End If

            If objTitel("coverUrl") IsNot Nothing Then
                objCurArtikel.ImageURL = objTitel("coverUrl").ToString()
            End If

            ' From this point objTitel holds the product-detail object, or Nothing if that request
            ' returned no body, in which case the whole second block is skipped. Without an id,
            ' objTitel remains the list record and the second block reads that record instead.
            ' Media are fetched here only when MediaOnDetail is off.
            If objTitel("id") IsNot Nothing Then
                objCurArtikel.VLBID = objTitel("id").ToString()
                'Media-Daten zu gefundenem Titel abrufen

                If Zugang.MediaOnDetail = False Then
                    getMediaURL(objCurArtikel)
                End If
                'Produktdetails holen

                objTitel = getProductDetails(objCurArtikel)

            End If

            If objTitel IsNot Nothing Then

                '.explicitPublicationDate - Inhalt von Publikationsdatum

                Try
                    If objTitel("explicitPublicationDate") IsNot Nothing Then
                        ' explicitPublicationDate, when present, replaces the onSaleDate value
                        ' stored earlier in Erstverkaufstag.
                        objCurArtikel.Erstverkaufstag = objTitel("explicitPublicationDate")
                    End If

                    'publicationCity
                    If objTitel("publicationCity") IsNot Nothing Then
                        ' Only the first entry of the publicationCity array is used.
                        objCurArtikel.Publikationsort = objTitel("publicationCity")(0)
                    End If
                Catch ex As Exception

                End Try


                Try

                    'size


                    If objTitel("form") IsNot Nothing Then
                        ' Height, width and weight are copied as delivered. The Try keeps a
                        ' missing or differently shaped "form" object from failing the whole
                        ' record.
                        If objTitel("form")("height") IsNot Nothing Then
                            objCurArtikel.Höhe = objTitel("form")("height")
                        End If

                        If objTitel("form")("width") IsNot Nothing Then
                            objCurArtikel.Breite = objTitel("form")("width")
                        End If

                        If objTitel("form")("weight") IsNot Nothing Then
                            objCurArtikel.Gewicht = objTitel("form")("weight")
                        End If
                    End If

                Catch ex As Exception

                End Try

                Try

                    If objTitel("extent") IsNot Nothing Then
                        If objTitel("extent")("drm") IsNot Nothing Then
                            objCurArtikel.EbookKopierschutz = objTitel("extent")("drm")
                        End If

                        If objTitel("extent")("fileFormat") IsNot Nothing Then
                            objCurArtikel.EbookFormat = objTitel("extent")("fileFormat")
                        End If

                        If objTitel("extent")("pages") IsNot Nothing Then
                            objCurArtikel.Seiten = objTitel("extent")("pages")
                        End If

                        If objTitel("extent")("duration") IsNot Nothing Then
                            objCurArtikel.Laufzeit = objTitel("extent")("duration")
                        End If

                        ' The unit code is appended only when a duration was set, giving "value
                        ' code"; without a duration no unit is added.
                        If objCurArtikel.Laufzeit <> "" Then
                            If objTitel("extent")("durationUnitCode") IsNot Nothing Then
                                objCurArtikel.Laufzeit = objCurArtikel.Laufzeit & " " & objTitel("extent")("durationUnitCode")
                            End If
                        End If
                    End If
                Catch ex As Exception

                End Try

                If objTitel("audiences") IsNot Nothing Then
                    Try
                        ' Example: ageFrom 6 and ageTo 10 give "6 bis 10 Jahre", and ageFrom 6
                        ' alone gives "6 Jahre". Without ageFrom no recommendation is set, and
                        ' only the first audience is read.
                        If objTitel("audiences")(0)("ageFrom") IsNot Nothing Then
                            objCurArtikel.Altersempfehlung = objTitel("audiences")(0)("ageFrom")
                        End If

                        If objCurArtikel.Altersempfehlung <> "" Then
                            If objTitel("audiences")(0)("ageTo") IsNot Nothing Then
                                objCurArtikel.Altersempfehlung = objCurArtikel.Altersempfehlung & " bis " & objTitel("audiences")(0)("ageTo") & " Jahre"
                            Else
                                objCurArtikel.Altersempfehlung = objCurArtikel.Altersempfehlung & " Jahre"
                            End If
                        End If
                    Catch ex As Exception

                    End Try
                End If

                Try

                    'biographicalNote
                    If objTitel("contributors") IsNot Nothing Then
                        ' The portrait is taken from the first contributor only.
                        If objTitel("contributors")(0)("biographicalNote") IsNot Nothing Then
                            objCurArtikel.AutorenPortrait = objTitel("contributors")(0)("biographicalNote")
                        End If
                    End If

                Catch ex As Exception

                End Try

                If objTitel("languages") IsNot Nothing Then
                    objCurArtikel.Sprachen = New clsBaseCollection

                    ' Each language entry contributes its "value". Entries that fail are skipped
                    ' individually by the inner Try, so one bad entry does not drop the rest.
                    For i As Integer = 0 To objTitel("languages").length - 1
                        Try
                            If objTitel("languages")(i)("value") IsNot Nothing Then
                                objCurArtikel.Sprachen.Add(objTitel("languages")(i)("value"))
                            End If
                        Catch ex As Exception

                        End Try
                    Next
                End If

                ' The fixed-price flag comes only from the price entry with country "DE". Once it
                ' is True, the loop index is pushed past the end to stop searching. It is applied
                ' to the EUR(D) price only.
                Dim blnPreisFestgesetzt As Boolean = False

                Try
                    If objTitel("prices") IsNot Nothing Then
                        For i As Integer = 0 To objTitel("prices").length - 1

                            If objTitel("prices")(i)("country") IsNot Nothing Then
                                If objTitel("prices")(i)("country") = "DE" Then

                                    If objTitel("prices")(i)("fixedRetailPrice") IsNot Nothing Then
                                        blnPreisFestgesetzt = objTitel("prices")(i)("fixedRetailPrice")

                                        If blnPreisFestgesetzt = True Then
                                            i = objTitel("prices").length + 1
                                        End If

                                    End If

                                End If
                            End If


                        Next

                    End If

                Catch ex As Exception

                End Try


                ' Each price is added twice as separate objects, because WaehrungUmrechnen below
                ' works on Preise only and PreiseOriginal keeps the delivered values. "EUR" is
                ' stripped from the German price only; a "0" price is still added since it is not
                ' empty.
                If Not (objStrings.nz(strPreisD, "").Equals(String.Empty)) Then
                    objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(Replace(strPreisD, "EUR", ""), "EUR(D)", MWSTArt, blnPreisFestgesetzt))
                    objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(Replace(strPreisD, "EUR", ""), "EUR(D)", MWSTArt, blnPreisFestgesetzt))
                End If

                If Not (objStrings.nz(strPreisA, "").Equals(String.Empty)) Then
                    Try
                        ' A price text that clsArtikelPreis cannot take is skipped without failing
                        ' the record; CHF below is handled the same way.
                        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(strPreisA, "EUR(A)", MWSTArtWS))
                        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(strPreisA, "EUR(A)", MWSTArtWS))
                    Catch ex As Exception

                    End Try


                End If

                If Not (objStrings.nz(strPreisCHF, "").Equals(String.Empty)) Then
                    Try
                        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(strPreisCHF, "SFR", MWSTArtCHF))
                        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(strPreisCHF, "SFR", MWSTArtCHF))
                    Catch ex As Exception

                    End Try


                End If

                Try

                    If objTitel("bundle") IsNot Nothing Then

                        ' For bundles every contained item becomes a clsBundleArtikel. Type "DG"
                        ' is treated as a service labelled "Anteil Digital" and any other type as
                        ' a delivery labelled "Anteil Print", and a delivered title replaces the
                        ' label.
                        If objTitel("bundle") = "true" Then
                            Dim abrst As clsBundleArtikel

                            objCurArtikel.isBundleArtikel = True
                            objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                            'containedItems
                            For i As Integer = 0 To objTitel("containedItems").length - 1
                                abrst = New clsBundleArtikel

                                If objTitel("containedItems")(i) IsNot Nothing Then

                                    If objTitel("containedItems")(i)("type") IsNot Nothing Then
                                        abrst.Einband = objTitel("containedItems")(i)("type")

                                        Select Case abrst.Einband
                                            Case "DG"
                                                abrst.Leistungsart = BundleLeistungsArt.Dienstleitung
                                                abrst.Titel = "Anteil Digital"
                                            Case Else
                                                abrst.Leistungsart = BundleLeistungsArt.Warenlieferung
                                                abrst.Titel = "Anteil Print"
                                        End Select

                                    End If

                                    If objTitel("containedItems")(i)("title") IsNot Nothing Then
                                        abrst.Titel = objTitel("containedItems")(i)("title")
                                    End If

                                    If objTitel("containedItems")(i)("numberOfPieces") IsNot Nothing Then
                                        abrst.Anzahl = objTitel("containedItems")(i)("numberOfPieces")
                                    End If


                                    ' Defaults for each item are price 0.0, currency EUR and tax
                                    ' Halb. A taxRate of Z, R or S selects Ohne, Halb or Voll, and
                                    ' any other rate keeps Halb.
                                    Dim dblPrice As Double = 0.0
                                    Dim artMWSt As TypMWSTArt = TypMWSTArt.Halb
                                    Dim strCurrency As String = "EUR"

                                    If objTitel("containedItems")(i)("value") IsNot Nothing Then
                                        dblPrice = objTitel("containedItems")(i)("value")
                                    End If

                                    If objTitel("containedItems")(i)("taxRate") IsNot Nothing Then

                                        Dim rate As Object = objTitel("containedItems")(i)("taxRate")

                                        Select Case rate
                                            Case "Z"
                                                artMWSt = TypMWSTArt.Ohne
                                            Case "R"
                                                artMWSt = TypMWSTArt.Halb
                                            Case "S"
                                                artMWSt = TypMWSTArt.Voll
                                        End Select

                                    End If


                                    If objTitel("containedItems")(i)("currency") IsNot Nothing Then
                                        strCurrency = objTitel("containedItems")(i)("currency")
                                    End If

                                    abrst.Preise.AddArtikelPreis(New clsArtikelPreis(dblPrice, strCurrency, artMWSt))

                                    If objTitel("containedItems")(i)("productIdentifierValue") IsNot Nothing Then
                                        abrst.Artikelnummer = objTitel("containedItems")(i)("productIdentifierValue")
                                    End If

                                    objCurArtikel.ContainedBundleArtikel.Add(abrst)

                                End If
                            Next
                        End If

                    End If

                    ' After sorting the parts by price, the tax type of the first part's first
                    ' price is copied onto the article's first price in both lists. Any failure,
                    ' such as an article without prices, is ignored.
                    If objCurArtikel.ContainedBundleArtikel IsNot Nothing Then
                        objCurArtikel.ContainedBundleArtikel = objCurArtikel.ContainedBundleArtikel.getColSortedByPrice
                        Try
                            objCurArtikel.Preise.Item(0).MWSTArt = objCurArtikel.ContainedBundleArtikel.Item(0).Preise.Item(0).MWSTArt
                            objCurArtikel.PreiseOriginal.Item(0).MWSTArt = objCurArtikel.ContainedBundleArtikel.Item(0).Preise.Item(0).MWSTArt
                        Catch ex As Exception

                        End Try
                    End If

                Catch ex As Exception

                End Try

                ' Converts the working price list; PreiseOriginal is left as added above.
                objDouble.WaehrungUmrechnen(objCurArtikel.Preise)

                Try
                    ' Only the first sales-rights entry is recorded, in a new collection that
                    ' replaces any earlier legal notes.
                    If objTitel("salesRights") IsNot Nothing Then
                        If objTitel("salesRights")(0)("country") IsNot Nothing Then
                            objCurArtikel.RechtlicheHinweise = New clsBaseCollection
                            objCurArtikel.RechtlicheHinweise.Add("Verkaufsrecht in folgenden Ländern: " & objTitel("salesRights")(0)("country"))
                        End If
                    End If
                Catch ex As Exception

                End Try

                'Zusatztext ergänzen
                Try
                    If objTitel("texts") IsNot Nothing Then
                        If objTitel("texts")(0)("value") IsNot Nothing Then
                            ' Zusatztext is taken from the first text entry only.
                            objCurArtikel.Zusatztext = objTitel("texts")(0)("value")
                        End If
                    End If
                Catch ex As Exception

                End Try

                Try
                    If objTitel("wholesalers") IsNot Nothing Then
                        For i As Integer = 0 To objTitel("wholesalers").length - 1
                            If objTitel("wholesalers")(i)("orderNumber") IsNot Nothing Then
                                If objTitel("wholesalers")(i)("recordSource") IsNot Nothing Then
                                    ' Wholesaler order numbers are filed by recordSource; "umb"
                                    ' overwrites the UmbreitNummer read from the list record
                                    ' earlier, and unknown sources are ignored.
                                    Select Case objTitel("wholesalers")(i)("recordSource")
                                        Case "umb"
                                            objCurArtikel.UmbreitNummer = objTitel("wholesalers")(i)("orderNumber")
                                        Case "sbz"
                                            objCurArtikel.SBZNumer = objTitel("wholesalers")(i)("orderNumber")
                                        Case "edis"
                                            objCurArtikel.EDISNummer = objTitel("wholesalers")(i)("orderNumber")
                                        Case "kno"
                                            objCurArtikel.KNVNummer = objTitel("wholesalers")(i)("orderNumber")
                                    End Select
                                End If
                            End If
                        Next
                    End If
                Catch ex As Exception

                End Try

                'Zusatztext ergänzen Ende

            End If

            ' Stock data come from exactly one source. The com stock server is used when enabled
            ' and a server name is set. Otherwise a direct SQL lookup reads quantity and branch
            ' stock by EAN, falling back to the ISBN. The last option loads branch stock only,
            ' when that setting and a connection string are present.
            If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
                If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            ElseIf ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
                'LiBraS anbinden - holt sich die Infos direkt von der LiBraS Datenbank über einen Direktzugriff auf die SQL Datenbank von LiBraS

                If objCurArtikel.EAN <> "" Then
                    objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                    objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                End If

                If objCurArtikel.ISBN <> "" Then
                    ' The ISBN lookup replaces the quantity only when the EAN lookup returned the
                    ' "-/-/-" placeholder text.
                    If objCurArtikel.MengeAufLager.Contains("-/-/-") Then
                        objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                    End If

                    ' The branch stock is looked up by ISBN when the EAN lookup produced no usable
                    ' first entry.
                    If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then
                        objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                    End If
                End If

            ElseIf ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich And ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
                'Es werden nur die Filialbestände über Libras geladen unabhängig vom Liebaranten
                If objCurArtikel.EAN <> "" Then
                    objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)

                End If

                If objCurArtikel.ISBN <> "" Then
                    If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then
                        objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                    End If
                End If
            End If


            ' Derives the series keyword from title or subtitle after all other fields, so it sees
            ' the final title values.
            checkAndParseTitelreihe(objCurArtikel)

            objStrings.checkEAN(objCurArtikel)


            'Lfd Nr einfügen
            objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern.ToString

            'Lieferantennummer einfügen

            objCurArtikel.LibrasLieferantNr = ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_VLB

            ' The counter moves on after a success and also in the Catch, so a record that throws
            ' is skipped on the next call rather than retried. The end-of-page case above does not
            ' move it.
            intCounterDatenuebernahme += 1

            Return True

        Catch ex As Exception
            intCounterDatenuebernahme += 1
            Return False
        End Try

    End Function

    ''' <summary>
    ''' Sets AllgemeinesStichwort to the text before the first separator found. The title is tried
    ''' with "-", ":" and "." in that order; failing those, the uppercased subtitle is tried with
    ''' "BD.", "BD ", "FOLGE", "BAND" and "-". Example: title "Alpha - Teil 2" gives "Alpha ", then
    ''' removeNumbersFromString and Trim give "Alpha". Subtitle matches yield uppercase text.
    ''' </summary>
    Private Sub checkAndParseTitelreihe(ByRef artikel As clsBaseArtikel)

        Dim arrUT() As String = Nothing
        Dim titelreihe As String = ""

        If artikel.Titel <> "" Then

            If artikel.Titel.Contains("-") = True Then
                arrUT = Split(artikel.Titel, "-", 2)
            ElseIf artikel.Titel.Contains(":") = True Then
                arrUT = Split(artikel.Titel, ":", 2)
            ElseIf artikel.Titel.Contains(".") = True Then
                arrUT = Split(artikel.Titel, ".", 2)

            ElseIf UCase(artikel.Untertitel).Contains("BD.") = True Then
                arrUT = Split(UCase(artikel.Untertitel), "BD.", 2)
            ElseIf UCase(artikel.Untertitel).Contains("BD ") = True Then
                arrUT = Split(UCase(artikel.Untertitel), "BD ", 2)
            ElseIf UCase(artikel.Untertitel).Contains("FOLGE") = True Then
                arrUT = Split(UCase(artikel.Untertitel), "FOLGE", 2)
            ElseIf UCase(artikel.Untertitel).Contains("BAND") = True Then
                arrUT = Split(UCase(artikel.Untertitel), "BAND", 2)
            ElseIf UCase(artikel.Untertitel).Contains("-") = True Then
                arrUT = Split(UCase(artikel.Untertitel), "-", 2)
            End If
        End If

        ' When no separator matched, arrUT is still Nothing, indexing it throws, and the keyword
        ' ends up "".
        Try

            If arrUT(0) <> "" Then
                titelreihe = arrUT(0)
                'Eventuell den Band nummer und Jahr Anteil anhängen

                titelreihe = objStrings.removeNumbersFromString(titelreihe)

            End If

        Catch ex As Exception

        End Try

        If titelreihe Is Nothing Then
            titelreihe = ""
        End If

        artikel.AllgemeinesStichwort = Trim(titelreihe)
    End Sub

    Public Overrides Function Equals(obj As Object) As Boolean
        Return MyBase.Equals(obj)
    End Function

    Public Overrides Function GetHashCode() As Integer
        Return MyBase.GetHashCode()
    End Function

    Public Overrides Function ToString() As String
        Return MyBase.ToString()
    End Function

    ''' <summary>
    ''' Requests asset/mmo/{VLBID} and sorts the returned items by type. FRONTCOVER replaces
    ''' ImageURL, PREVIEW_SAMPLE sets PDFURL, AUDIO_SAMPLE sets AudioURL, and INSIDE_VIEW URLs are
    ''' collected in WeitereBilder. VLBMediaAbgerufen is set before the request, so a failed request
    ''' is not repeated for the same article.
    ''' </summary>
    Public Sub getMediaURL(ByRef artikel As clsBaseArtikel)


        Dim strErgebnis As String = ""
        Dim abrmwo As Object = Nothing


        If artikel IsNot Nothing AndAlso artikel.VLBMediaAbgerufen = False Then
            If OpenDatabase() Then
                Try

                    artikel.VLBMediaAbgerufen = True

                    strErgebnis = getSearchResult(VlbFunction.Media, artikel.VLBID)

                    Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                    abrmwo = jss.Deserialize(Of Object)(strErgebnis)


                    If abrmwo IsNot Nothing Then
                        For i As Integer = 0 To abrmwo.length - 1

                            If abrmwo(i)("type") IsNot Nothing Then
                                If abrmwo(i)("url") IsNot Nothing Then

                                    Select Case abrmwo(i)("type")
                                        Case "FRONTCOVER"
                                            artikel.ImageURL = abrmwo(i)("url")
                                        Case "PREVIEW_SAMPLE"
                                            artikel.PDFURL = abrmwo(i)("url")
                                        Case "AUDIO_SAMPLE"
                                            artikel.AudioURL = abrmwo(i)("url")
                                        Case "INSIDE_VIEW"

                                            If artikel.WeitereBilder Is Nothing Then

                                                artikel.WeitereBilder = New clsBaseCollection

                                            End If

                                            artikel.WeitereBilder.Add(abrmwo(i)("url"))

                                    End Select

                                End If
                            End If
                        Next

                        ' An empty collection of extra images is replaced by Nothing.
                        If artikel.WeitereBilder.Count = 0 Then
                            artikel.WeitereBilder = Nothing
                        End If
                    End If
                Catch ex As Exception

                End Try
            End If

        End If

    End Sub

    Private Function GetValue(VLBField As Integer) As String

        Return ""
    End Function

    ''' <summary>
    ''' Returns an address marked DatenGeholt = True and DatenVorhanden = False. An empty id returns
    ''' it without a request, and a Nothing result from deserialization returns a fresh
    ''' clsBaseAdresse instead. DatenVorhanden becomes True only after every field was mapped; an
    ''' exception leaves the fields mapped so far with DatenVorhanden False.
    ''' </summary>
    Public Function GetPublisherData(VerlagID As String) As clsBaseAdresse

        Dim abradr As Object

        GetPublisherData = New clsBaseAdresse
        GetPublisherData.DatenGeholt = True
        GetPublisherData.DatenVorhanden = False

        If VerlagID Is Nothing OrElse VerlagID = "" Then Return GetPublisherData

        Dim strErgebnis As String = getSearchResult(VlbFunction.Verlag, VerlagID)

        Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
        abradr = jss.Deserialize(Of Object)(strErgebnis)
        jss = Nothing


        If abradr Is Nothing Then
            Return New clsBaseAdresse
        End If

        Try

            If abradr("mvbId") IsNot Nothing Then
                GetPublisherData.MVBNummer = abradr("mvbId")
            End If

            If abradr("shortName") IsNot Nothing Then
                GetPublisherData.VerlagsKurzbezeichnung = abradr("shortName")
            End If

            If abradr("name") IsNot Nothing Then
                GetPublisherData.Name1 = abradr("name")
            End If

            If abradr("cityStreet") IsNot Nothing Then
                GetPublisherData.Ort = abradr("cityStreet")
            End If

            If abradr("zipStreet") IsNot Nothing Then
                GetPublisherData.PLZ = abradr("zipStreet")
            End If

            If abradr("street") IsNot Nothing Then
                GetPublisherData.Strasse = abradr("street")
            End If

            If abradr("country") IsNot Nothing Then
                GetPublisherData.Land = abradr("country")
            End If


            If abradr("postbox") IsNot Nothing Then
                GetPublisherData.Postfach = abradr("postbox")
            End If

            If abradr("phone") IsNot Nothing Then
                GetPublisherData.Telefon = abradr("phone")
            End If

            If abradr("fax") IsNot Nothing Then
                GetPublisherData.Fax = abradr("fax")
            End If

            If abradr("email") IsNot Nothing Then
                GetPublisherData.Email = abradr("email")
            End If

            If abradr("url") IsNot Nothing Then
                GetPublisherData.URL = abradr("url")
            End If

            If abradr("vnrKreditor") IsNot Nothing Then
                GetPublisherData.Verkehrsnummer = abradr("vnrKreditor")
            End If

            If abradr("deliveryBS") IsNot Nothing Then
                GetPublisherData.Auslieferung = abradr("deliveryBS")
            End If

            ' ISBN prefixes are joined with ", " like the "sigl" list, skipping null entries after
            ' the first.
            If abradr("isbnPrefixes") IsNot Nothing Then
                Dim arrTmp() As Object = abradr("isbnPrefixes")
                If arrTmp(0) IsNot Nothing Then
                    GetPublisherData.ISBNPrefix = arrTmp(0).ToString()
                End If


                For i As Integer = 1 To arrTmp.Count - 1
                    If arrTmp(i) IsNot Nothing Then
                        GetPublisherData.ISBNPrefix &= ", " & arrTmp(i).ToString()
                    End If
                Next

            End If

            GetPublisherData.DatenVorhanden = True

        Catch ex As Exception

        End Try


    End Function

    ''' <summary>
    ''' Looks up one title by EAN, else ISBN, else Bestellnummer, and returns it fully taken over,
    ''' or Nothing when there is no single hit. The article passed in is only read for the search
    ''' key; the result is a new article in objCurArtikel.
    ''' </summary>
    Public Function getArtikelViaISBN(aArtikel As clsBaseArtikel) As clsBaseArtikel
        'Sucht über die ISBN in VLB und gibt den Artikel zurück

        Dim strKriteriumISBN As String = ""

        If OpenDatabase() Then


            If (aArtikel.EAN Is Nothing OrElse aArtikel.EAN = "") = False Then
                'Test auf ISBN EAN Prüfung
                strKriteriumISBN = Replace(aArtikel.EAN, "-", "")

                ' A key whose length is neither 10 nor 13 gets a trailing "*", e.g. "978-3-16"
                ' becomes "978316*".
                If Len(strKriteriumISBN) <> 10 And Len(strKriteriumISBN) <> 13 Then
                    strKriteriumISBN = strKriteriumISBN & "*"
                End If
            ElseIf (aArtikel.ISBN Is Nothing OrElse aArtikel.ISBN = "") = False Then
                'Test auf ISBN EAN Prüfung
                strKriteriumISBN = Replace(aArtikel.ISBN, "-", "")

                If Len(strKriteriumISBN) <> 10 And Len(strKriteriumISBN) <> 13 Then
                    strKriteriumISBN = strKriteriumISBN & "*"
                End If
            ElseIf (aArtikel.Bestellnummer Is Nothing OrElse aArtikel.Bestellnummer = "") = False Then
                strKriteriumISBN = aArtikel.Bestellnummer

            End If

            ' Example query:
            ' "page=1&size=2&sort=identifier&direction=asc&search=(IS=9783161484100)". A size of 2
            ' is enough to tell a single hit from several.
            Dim strSQLSuche2 As String = "page=1&size=2&sort=identifier&direction=asc&search=(IS=" & strKriteriumISBN & ")"

            Try
                'Schreiben des Requests an den Controler.

                GefundeneTitel = getSearchResult(VlbFunction.Suche, strSQLSuche2)

                Try
                    Dim jss As JavaScriptSerializer = New JavaScriptSerializer()
                    GefundeneTitelObject = jss.Deserialize(Of Object)(GefundeneTitel)
                    jss = Nothing
                    intAnzahlGefunden = GefundeneTitelObject("totalElements")

                    'Suche nach einer ISBN muss immer zu einem Ergebniss führen, es sei
                    'denn ISBN gibt es nicht in der VLB mehr
                    If intAnzahlGefunden > 1 Then
                        ' More than one hit is treated like no hit, so an ambiguous key returns
                        ' Nothing.
                        intAnzahlGefunden = 0
                    End If

                    intDocumentsFound = GefundeneTitelObject("totalPages")
                Catch ex As Exception
                    intAnzahlGefunden = 0
                    intDocumentsFound = 0
                End Try
            Catch ex As Exception

            End Try

        End If


        If GefundeneTitelObject IsNot Nothing And intAnzahlGefunden = 1 Then

            objCurArtikel = New clsBaseArtikel

            If GefundeneDatenÜbernehmen() Then
                ' When the takeover did not fetch the publisher, e.g. with VerlagsdatenOnDetail
                ' on, the address and the media links are loaded here so the single result is
                ' complete.
                If objCurArtikel.AdresseVerlag Is Nothing OrElse objCurArtikel.AdresseVerlag.DatenGeholt = False Then
                    objCurArtikel.AdresseVerlag = GetPublisherData(objCurArtikel.VLB_VerlagID)
                    getMediaURL(objCurArtikel)
                End If

                Return objCurArtikel

            Else
                Return Nothing
            End If

        Else
            Return Nothing
        End If


    End Function

    ''' <summary>
    ''' Reports SuchArt.DB_VLB as the short name of this source.
    ''' </summary>
    Public Overrides ReadOnly Property KurzBez As String
        Get
            Return SuchArt.DB_VLB
        End Get
    End Property
End Class
