' Searches a SOAP catalogue service as one of the program's search sources, in one of two modes
' chosen at construction. The mode picks the short name, access data, result list and toolbar
' button. OpenDatabase logs in once and keeps the session string that every later call carries,
' and CloseDatabase logs out and clears it. A search builds a statement from the search phrase,
' fetches one page of hits after those already read, converts each hit into an article and passes
' it to the search window through Invoke. The single-title lookup and the index request use the
' same session and the same conversion.
Imports LiBraSBiblio.Bratavan

''' <summary>
''' Search in the Bratavan catalogue (or, in KOE mode, the Könemann catalogue of the same service)
''' through its SOAP service (LiBraSBiblio.Bratavan.Katalog): OpenDatabase logs in with the access
''' data of the settings, a search sends the query that clsBratavanKrit builds from the search
''' phrase and takes over each title into the result list and the search window.
''' </summary>
Public Class clsBratavanApi
    Inherits clsBaseBibliographieAPI

    ''' <summary>
    ''' Created on the first login and reused for every later call.
    ''' </summary>
    Private objKatalog As Katalog
    ''' <summary>
    ''' Empty means no session is held; OpenDatabase and CloseDatabase test it so they never log in
    ''' or out twice.
    ''' </summary>
    Private strSession As String = ""
    ''' <summary>
    ''' The hits of the current page; intSatz is the index of the next one to convert.
    ''' </summary>
    Private objTreffer() As XkatDocumentData
    Private intSatz As Integer
    ''' <summary>
    ''' Hits taken from the service so far, across pages; the next page starts at intGelesen + 1, so
    ''' after 20 hits the next request asks from position 21.
    ''' </summary>
    Private intGelesen As Integer
    ''' <summary>
    ''' The total reported by the service, or an estimate when it reports none (see SucheAbsetzen).
    ''' </summary>
    Private intGesamt As Integer
    Private ReadOnly objKrit As New clsBratavanKrit

    Public ReadOnly Property isKOEMODE As Boolean

    Public Sub New(ByVal KOEMODE As Boolean)
        isKOEMODE = KOEMODE
        ' curDB appears in the info bar messages and is stored as the origin of each article.
        curDB = If(KOEMODE, SuchArt.DB_KOE, SuchArt.DB_Bratavan)
    End Sub

    Public Overrides ReadOnly Property KurzBez As String
        Get
            Return If(isKOEMODE, "KOE", "BBS")
        End Get
    End Property

    ''' <summary>
    ''' Supplies the login and password for OpenDatabase and the hit maximum that EndeSucheErreicht
    ''' checks.
    ''' </summary>
    Private ReadOnly Property Zugang As clsBaseZugang
        Get
            If isKOEMODE Then Return ObjectHandler.Grunddaten.KOEZugang
            Return ObjectHandler.Grunddaten.BratavanZugang
        End Get
    End Property

    ''' <summary>
    ''' The name sent as the catalogue of each query and index request is the short name, "KOE" or
    ''' "BBS".
    ''' </summary>
    Private ReadOnly Property Katalogname As String
        Get
            Return KurzBez
        End Get
    End Property

    ''' <summary>Logs in once and keeps the session; True while a session is held.</summary>
    Public Overrides Function OpenDatabase() As Boolean
        ' A held session is reused, so repeated searches and lookups cost no new login.
        If strSession <> "" Then Return True
        Try
            If objKatalog Is Nothing Then objKatalog = New Katalog With {.Url = My.Settings.GALRIVIK_Bratavan_Katalog}
            Dim res As XkatCallResponse = objKatalog.XkatCall(New XkatCallParam With {.SoapLogin = Zugang.propBenutzer, .SoapPwd = Zugang.propPassword})
            ' Only a response with error code 0 and a non-empty session counts as a login;
            ' otherwise strSession stays empty and the method returns False.
            If res IsNot Nothing AndAlso res.SoapErr = 0 AndAlso Not String.IsNullOrEmpty(res.SoapSession) Then strSession = res.SoapSession
        Catch ex As Exception
            ' The exception is not passed on; the caller only sees False.
            UpdateInfoLeiste("Die Anmeldung bei " & curDB & " ist fehlgeschlagen: " & ex.Message, HinweisTyp.Bad)
        End Try
        Return strSession <> ""
    End Function

    Public Overrides Sub CloseDatabase()
        If strSession = "" Then Return
        ' Errors on logout are ignored, and the session is cleared anyway, so the next
        ' OpenDatabase logs in afresh.
        Try
            objKatalog.XkatCall(New XkatCallParam With {.SoapSession = strSession, .SoapLogout = True, .SoapLogoutSpecified = True})
        Catch ex As Exception
        End Try
        strSession = ""
    End Sub

    Public Sub Bratavan_WebService_Logout(Optional ByVal mitMeldung As Boolean = False)
        CloseDatabase()
        If mitMeldung Then objUtil.showPushInfo("Die Verbindung zu " & curDB & " wurde beendet.", 5)
    End Sub

    ''' <summary>Sends the query (Statement) and reads the titles from position von on; Nothing on an error.</summary>
    Private Function Abfrage(ByVal statement As String, ByVal von As Integer, ByVal anzahl As Integer) As XkatCallResponse
        ' The query and the page request go in one call. FromSpecified and CountSpecified must be
        ' True, because the proxy sends an optional number only when its Specified flag is set.
        Dim res As XkatCallResponse = objKatalog.XkatCall(New XkatCallParam With {.SoapSession = strSession,
            .Qry = New XkatQuery With {.Kat = Katalogname, .Statement = statement},
            .Data = {New XkatGetData With {.Kat = Katalogname, .From = von, .FromSpecified = True, .Count = anzahl, .CountSpecified = True}}})
        ' Any error code becomes Nothing, so callers need only one test.
        If res Is Nothing OrElse res.SoapErr <> 0 Then Return Nothing
        Return res
    End Function

    ''' <summary>One page of the search: True when all hits (up to the maximum of the settings) are read.</summary>
    Protected Overrides Function SucheAbsetzen() As Boolean
        ' Without criteria the full text is sent as the statement; when both are empty there is
        ' nothing to search and the search counts as finished.
        Dim statement As String = objKrit.getSuchKrit(Me, False, True)
        If statement = "" Then statement = SucheVolltext
        If statement = "" Then Return True
        ' Val turns unreadable text into 0, and Math.Max raises that to 1; an empty setting gives
        ' pages of 1, "25" gives pages of 25.
        Dim proSeite As Integer = Math.Max(1, CInt(Val(ObjectHandler.Grunddaten.BratavanZugang.propRecordsPerRead)))
        Try
            Dim res As XkatCallResponse = Abfrage(statement, intGelesen + 1, proSeite)
            If res Is Nothing OrElse res.Data Is Nothing Then Return True
            ' Without a total from the service, this page is taken to be the last; 40 already read
            ' plus 10 returned gives a total of 50.
            If res.Qry IsNot Nothing AndAlso res.Qry.TotalSpecified Then intGesamt = res.Qry.Total Else intGesamt = intGelesen + res.Data.Length
            intAnzahlGefunden = intGesamt
            objTreffer = res.Data
            intSatz = 0
            ' Converts every hit of the page; hits without usable data are skipped but still
            ' counted as read.
            Do Until EndeErgebnisseErreicht()
                objCurArtikel = New clsBaseArtikel
                If GefundeneDatenÜbernehmen() Then AddNewArtikel(objCurArtikel)
            Loop
        Catch ex As Exception
            UpdateInfoLeiste("Bei der Suche in " & curDB & " ist ein Fehler aufgetreten: " & ex.Message, HinweisTyp.Bad)
            ' An error ends the search instead of asking for further pages.
            Return True
        End Try
        Return EndeSucheErreicht()
    End Function

    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        Return objTreffer Is Nothing OrElse intSatz >= objTreffer.Length
    End Function

    Protected Overrides Function EndeSucheErreicht() As Boolean
        ' The search stops on a missing or empty page, once the total is reached, or once the
        ' maximum of the access settings is reached.
        Return objTreffer Is Nothing OrElse objTreffer.Length = 0 OrElse intGelesen >= intGesamt OrElse intGelesen >= Zugang.getMaxHits
    End Function

    ''' <summary>Takes over the current title: title, publisher, EAN/ISBN, binding, band, commodity group, availability.</summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim treffer As XkatDocumentData = objTreffer(intSatz)
        ' Both counters move before the data check, so a hit without title data still counts and
        ' paging cannot stall on it.
        intSatz += 1
        intGelesen += 1
        If treffer.Titel Is Nothing OrElse treffer.Titel.Length = 0 OrElse treffer.Titel(0).Info Is Nothing Then Return False
        Dim info As XkatInfo = treffer.Titel(0).Info
        With objCurArtikel
            .LfdNrIntern = ArtikelHandler.getLfdNrIntern()
            .DatenbankHerkunft = curDB
            .Titel = info.Text
            .Verlag = info.Vlg
            .EAN = info.Ean
            ' objEAN turns the EAN into the ISBN of the next line.
            objEAN.Value = info.Ean
            .ISBN = objEAN.GetISBN()
            .Einband = info.Einb
            .Band = info.Band
            .Warengruppe = info.Wgr
            .Meldenummer = info.Ms
            ' Lieferbar needs a sent, positive stock; MengeLieferbar stays empty when no stock is
            ' sent, so "no figure" is told apart from "0".
            .Lieferbar = info.BestSpecified AndAlso info.Best > 0
            .MengeLieferbar = If(info.BestSpecified, CStr(info.Best), "")
            ' The catalogue's id goes to the number field of the mode.
            If isKOEMODE Then .KOENummer = info.Id Else .BratavanNummer = info.Id
        End With
        Return True
    End Function

    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)
    End Sub

    Private Sub AddNewArtikel(ByVal artikel As clsBaseArtikel)
        If isKOEMODE Then ArtikelHandler.addGefundeneArtikel_KOE(artikel) Else ArtikelHandler.addGefundeneArtikel_Bratavan(artikel)
        ' The search runs outside the window's thread, so both updates go through Invoke: first
        ' the hit count on the mode's button, then the article.
        Dim cmd As ToolStripButton = If(isKOEMODE, ObjectHandler.MainForm.cmd_KOE, ObjectHandler.MainForm.cmd_Bratavan)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), cmd, intAnzahlGefunden)
        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), artikel)
    End Sub

    ''' <summary>The catalogue's title for the EAN (or ISBN); Nothing when the catalogue does not know it.</summary>
    Public Function getArtikelViaISBNEAN(ByVal ISBN As String, ByVal EAN As String) As clsBaseArtikel
        If Not OpenDatabase() Then Return Nothing
        ' The EAN is preferred, hyphens are dropped, and a 10-digit number is looked up as ISBN;
        ' "3-16-148410-0" becomes "(IS: 3161484100)", a 13-digit EAN goes under "EA".
        Dim nr As String = Replace(If(EAN <> "", EAN, ISBN), "-", "")
        ' Only the first hit is requested.
        Dim res As XkatCallResponse = Abfrage("(" & If(Len(nr) = 10, "IS", "EA") & ": " & nr & ")", 1, 1)
        If res Is Nothing OrElse res.Data Is Nothing OrElse res.Data.Length = 0 Then Return Nothing
        ' The hit goes through the same page fields and the same conversion as a search hit.
        objTreffer = res.Data
        intSatz = 0
        objCurArtikel = New clsBaseArtikel
        If Not GefundeneDatenÜbernehmen() Then Return Nothing
        Return objCurArtikel
    End Function

    Public Function getArtikelViaISBN(ByVal artikel As clsBaseArtikel) As clsBaseArtikel
        Return getArtikelViaISBNEAN(artikel.ISBN, artikel.EAN)
    End Function

    ''' <summary>Runs a list query (a bestseller list of the menu; the query is the thread argument) as a search.</summary>
    Public Sub loadBestseller(ByVal suchString As Object)
        ' Both fields get the query, so it is used either as criteria or, when it yields none, as
        ' full text.
        SucheStichwort = CStr(suchString)
        SucheVolltext = CStr(suchString)
        Try
            SucheStarten()
        Finally
            Try
                ' The wait window is closed in Finally on the window thread, even when the search
                ' throws; errors while closing are ignored.
                ObjectHandler.MainForm.Invoke(New MethodInvoker(AddressOf ObjectHandler.WaitHandler.close))
            Catch ex As Exception
            End Try
        End Try
    End Sub

    ''' <summary>The index (register) of the field for the term; the lines go to the register window.</summary>
    Public Sub getRegister(ByVal suchbegriff As String, ByVal feld As String, ByVal frmRegister As Register, ByVal maxTreffer As Integer)
        ' Stays Nothing after a failed login or call, and Nothing is still passed on, so the
        ' register window always gets an answer.
        Dim index As XkatIndex = Nothing
        If OpenDatabase() Then
            Try
                Dim res As XkatCallResponse = objKatalog.XkatCall(New XkatCallParam With {.SoapSession = strSession,
                    .Idx = New XkatGetIndex With {.Kat = Katalogname, .Name = feld, .Search = suchbegriff, .Count = maxTreffer, .CountSpecified = True}})
                If res IsNot Nothing AndAlso res.SoapErr = 0 Then index = res.Idx
            Catch ex As Exception
            End Try
            ' The session ends after each index request, so the next call logs in again.
            CloseDatabase()
        End If
        frmRegister.Invoke(New Register.Delegate_RegisterResponseBratavan(AddressOf frmRegister.AddRegisterBratavan.Invoke), index)
    End Sub

End Class
