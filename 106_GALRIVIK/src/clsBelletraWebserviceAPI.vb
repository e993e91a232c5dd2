' Connects the article search to a web service for offers (Angebote) and requests (Gesuche).
' SucheAbsetzen builds criteria through objKrit, calls the service and stores the response in a
' field. It then loops: each pass creates a fresh objCurArtikel, fills it from the response item
' at intCurDocument and hands it to AddNewArtikel, until EndeErgebnisseErreicht reports that the
' cursor has passed the last item. The search type, database and AutoSearch flag set in the
' constructor choose which response, copy routine, result list and form button are used. The
' remaining public methods each open their own WebService for one call (post, buy, sell, delete)
' and report the result code to the user.
Imports BelleTra.WebService
Imports BelleTra.WebService.WebService
Imports BelleTra.WebService.SOAP

''' <summary>
''' Fills the base class's current article (objCurArtikel) and hit count (intAnzahlGefunden) from
''' web service results rather than from a database connection.
''' </summary>
Public Class clsBelletraWebserviceAPI
    Inherits clsBaseBibliographieAPI

    ''' <summary>
    ''' Server number passed to every WebService constructor in this class, so all calls go to the
    ''' same server.
    ''' </summary>
    Private Const aktServer As WebService.ServerNrEnum = CType(6, WebService.ServerNrEnum)
    ''' <summary>
    ''' Builds the criteria lists for offer, request and top-article searches from this instance's
    ''' state.
    ''' </summary>
    Dim objKrit As New clsBelletraWebserviceKrit
    Dim curSuchtyp As BelletraWebserviceSuchtyp
    ''' <summary>
    ''' Holds the latest offer search response; GefundeneDatenÜbernehmen reads it item by item.
    ''' </summary>
    Dim GefundeneTitelAngebote As New AngebotsSuchResponseStruct
    ''' <summary>
    ''' Holds the latest request search response; GefundeneDatenÜbernehmenGesuche reads it item by
    ''' item.
    ''' </summary>
    Dim GefundeneTitelGesuche As New GesuchsSuchResponseStruct
    ''' <summary>
    ''' Cursor into whichever response is active. Each successful copy advances it by one, and
    ''' EndeErgebnisseErreicht compares it with that response's item count.
    ''' </summary>
    Dim intCurDocument As Integer = 0
    Dim blnAutoSearch As Boolean = False
    ''' <summary>
    ''' Passed as the second argument of AngebotsSuche and GesuchsSuche. SucheAbsetzen can switch it
    ''' to True, and it then stays True for later searches on this instance.
    ''' </summary>
    Dim blnLoadEigeneDaten As Boolean = False

    ''' <summary>
    ''' Only stores its arguments; no web service call happens until a search method runs. DB goes
    ''' into the inherited curDB, which later picks the result list and the origin tag.
    ''' </summary>
    Public Sub New(ByVal SuchTyp As BelletraWebserviceSuchtyp, ByVal DB As String, Optional AutoSearch As Boolean = False, Optional ByVal loadEigeneDaten As Boolean = False)
        curSuchtyp = SuchTyp
        curDB = DB
        blnAutoSearch = AutoSearch
        blnLoadEigeneDaten = loadEigeneDaten
    End Sub

    ''' <summary>
    ''' When True, request results skip the form and the retry with alternative criteria, and are
    ''' collected in ArtikelHandler.fertigeArtikel instead.
    ''' </summary>
    Public ReadOnly Property AutoSearch As Boolean
        Get
            Return blnAutoSearch
        End Get
    End Property

    ''' <summary>
    ''' Nothing to close, because each web service call creates its own WebService object.
    ''' </summary>
    Public Overrides Sub CloseDatabase()

    End Sub

    ''' <summary>
    ''' Bestimmt, wann die Reader-Schleife bei den Ergebnissen verlassen wird (return true)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean
        ' Picks the response that matches the search type. Example: with 3 offer items the loop
        ' stops after intCurDocument reaches 3, meaning items 0, 1 and 2 were copied. Any other
        ' search type ends at once.
        Select Case curSuchtyp
            Case BelletraWebserviceSuchtyp.Angebote
                Return intCurDocument >= GefundeneTitelAngebote.Item.Count
            Case BelletraWebserviceSuchtyp.Gesuche
                Return intCurDocument >= GefundeneTitelGesuche.Item.Count
            Case Else
                Return True
        End Select
    End Function

    ''' <summary>
    ''' Bestimmt, wann die Suchschleifen verlassen werden
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Protected Overrides Function EndeSucheErreicht() As Boolean
        ' Always reports the search as finished, so a single SucheAbsetzen call delivers all
        ' results.
        Return True
    End Function

    ''' <summary>
    ''' Copies one offer hit into objCurArtikel and returns True, or returns False when the response
    ''' has no items so that the caller's loop ends.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean

        '######################################################
        'API-Spezifische Rückgabefelder zuweisen:

        If GefundeneTitelAngebote.Item.Length = 0 Then

            Return False

        End If

        With GefundeneTitelAngebote.Item(intCurDocument) 'Suchergebnisse aus Webserviceabfrage

            ' nz substitutes "" for missing strings throughout, so article fields are never left
            ' Nothing by this copy.
            objCurArtikel.ISBN = nz(.Artikel.ISBN, "")

            ' An author entry is added only for a non-empty name, so a missing author leaves
            ' Autoren empty rather than holding a blank author.
            If Not (.Artikel.Autor Is Nothing) AndAlso Not .Artikel.Autor = "" Then
                objCurArtikel.Autoren.Add(New cls4BitAutor(.Artikel.Autor))
            End If

            objCurArtikel.BELLETRA_ArtikelGUID = .Artikel.ArtikelGUID
            objCurArtikel.BELLETRA_ArtikelNummer = .Artikel.ArtikelNummer
            objCurArtikel.BELLETRA_KundenGruppe = .Angebot.KdGruppe
            objCurArtikel.BELLETRA_KundenNr = .Angebot.KdNummer
            objCurArtikel.Titel = .Artikel.Titel

            ' ImageURL keeps whatever value the new article had when the service sends no picture
            ' URL.
            If Not .Artikel.Bild.URL Is Nothing AndAlso Not .Artikel.Bild.URL = "" Then
                objCurArtikel.ImageURL = .Artikel.Bild.URL
            End If

            objCurArtikel.Einband = nz(.Artikel.Einband, "")
            objCurArtikel.Verlag = nz(.Artikel.Verlag, "")
            objCurArtikel.ErscheinungsJahr = nz(.Artikel.Erscheinungsjahr, "")
            ' Line feeds from the service become CR+LF, e.g. "a" & Chr(10) & "b" becomes "a" &
            ' vbCrLf & "b", so multi-line text shows as separate lines in Windows controls.
            objCurArtikel.Zusatztext = nz(.Artikel.Zusatztext, "").Replace(Chr(10), vbCrLf)
            objCurArtikel.Lieferbarkeitsdatum = nz(.Angebot.Lieferzeit, "")
            objCurArtikel.MengeLieferbar = .Angebot.Menge
            objCurArtikel.BELLETRA_AngebotsGUID = .Angebot.AngebotsGUID

            ' Service remarks are appended to Hinweise only when they are present and non-empty.
            If Not IsNothing(.Angebot.Besonderheiten) And Not .Angebot.Besonderheiten = "" Then objCurArtikel.Hinweise.Add(.Angebot.Besonderheiten)

            ' The service price is converted to Double and stored in euros together with the
            ' article's VAT type from the service.
            Dim Preis As Double = CDbl(.Angebot.Preis)
            Dim PreisMwStArt As TypMWSTArt = .Artikel.MwStArt
            objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(Preis, "€", PreisMwStArt))

            objCurArtikel.Versandkosten = .Angebot.Versandkosten
            objCurArtikel.VersandkostenAusland = .Angebot.VersandkostenAusland

            ' Stock data comes from the COM stock server when it is enabled and named. Otherwise
            ' it comes from the LiBraS SQL lookups, and only when propUseLibrasLagerserver is set.
            If Grunddaten.Allgemein.UserComLagerServer Then
                If Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            Else
                '20.06.11: nur ausführen, wenn Lagerserver-Zugriff gemeinsame ActiveX steuern soll
                If Grunddaten.Allgemein.propUseLibrasLagerserver Then
                    ' The EAN is looked up first for both stock quantity and branch stock.
                    If Not objCurArtikel.EAN = "" Then
                        objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                        objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    End If
                    If Not objCurArtikel.ISBN = "" Then
                        ' The ISBN lookup runs only if the EAN lookup left the stock quantity at
                        ' "-/-/-", so an EAN result is never overwritten.
                        If objCurArtikel.MengeAufLager = "-/-/-" Then objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)

                        ' Branch stock is fetched again by ISBN when the EAN lookup gave an empty
                        ' list or a list whose first entry is Nothing.
                        If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände.Item(0) Is Nothing Then objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                    End If
                End If
            End If

            'Anbieterdetails:
            objCurArtikel.AdresseAnbieter = New clsAnbieterAdresse
            ' The supplier details arrive with the hit, so the address is marked as already
            ' fetched and present.
            objCurArtikel.AdresseAnbieter.DatenGeholt = True
            objCurArtikel.AdresseAnbieter.DatenVorhanden = True
            objCurArtikel.AdresseAnbieter.Email = nz(.Anbieter.eMail, "")
            objCurArtikel.AdresseAnbieter.Telefon = nz(.Anbieter.Telefon, "")
            objCurArtikel.AdresseAnbieter.Strasse = nz(.Anbieter.Strasse, "")
            objCurArtikel.AdresseAnbieter.PLZ = nz(.Anbieter.PLZ, "")
            objCurArtikel.AdresseAnbieter.Ort = nz(.Anbieter.Ort, "")
            objCurArtikel.AdresseAnbieter.Name1 = nz(.Anbieter.Name1, "")
            objCurArtikel.AdresseAnbieter.Name2 = nz(.Anbieter.Name2, "")
            objCurArtikel.AdresseAnbieter.Name3 = nz(.Anbieter.Name3, "")
            objCurArtikel.AdresseAnbieter.AnbieterGUID = nz(.Anbieter.AnbieterGUID, "")
            ' Customer group and number come back as numbers; they pass through CStr and nz before
            ' CInt.
            objCurArtikel.AdresseAnbieter.KdGruppe = CInt(nz(CStr(.Anbieter.KdGruppe), ""))
            objCurArtikel.AdresseAnbieter.KdNummer = CInt(nz(CStr(.Anbieter.KdNummer), ""))

        End With

        ' Only the two offer databases set an origin; any other curDB leaves DatenbankHerkunft as
        ' the new article had it.
        Select Case curDB
            Case SuchArt.DB_BELLETRA_LIBRASANGEBOTE
                objCurArtikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_LIBRASANGEBOTE
            Case SuchArt.DB_BELLETRA_ANGEBOTE
                objCurArtikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_ANGEBOTE
        End Select

        objCurArtikel.LfdNrIntern = getLfdNrIntern.ToString
        ' The cursor advances only after a full copy, which keeps EndeErgebnisseErreicht in step
        ' with the records handed to AddNewArtikel.
        intCurDocument += 1

        Return True

    End Function


    ''' <summary>
    ''' Request counterpart of GefundeneDatenÜbernehmen. It has no empty-response check of its own,
    ''' so it relies on SucheAbsetzen returning before the loop when no request was found.
    ''' </summary>
    Protected Function GefundeneDatenÜbernehmenGesuche() As Boolean

        'API-Spezifische Rückgabefelder zuweisen:

        With GefundeneTitelGesuche.Item(intCurDocument) 'Suchergebnisse aus Webserviceabfrage

            objCurArtikel.ISBN = nz(.Gesuch.ISBN, "")

            If Not (.Gesuch.Autor Is Nothing) AndAlso Not .Gesuch.Autor = "" Then
                objCurArtikel.Autoren.Add(New cls4BitAutor(.Gesuch.Autor))
            End If

            objCurArtikel.BELLETRA_GesuchsGUID = .Gesuch.GesuchssGUID
            objCurArtikel.BELLETRA_KundenGruppe = .Gesuch.KdGruppe
            objCurArtikel.BELLETRA_KundenNr = .Gesuch.KdNummer
            objCurArtikel.Titel = .Gesuch.Titel
            objCurArtikel.Verlag = nz(.Gesuch.Verlag, "")
            objCurArtikel.Zusatztext = nz(.Gesuch.Beschreibung, "").Replace(Chr(10), vbCrLf)
            objCurArtikel.BELLETRA_MengeGesucht = .Gesuch.Menge
            ' The request's display duration is stored as its validity limit.
            objCurArtikel.BELLETRA_GueltigBis = .Gesuch.AnzeigeDauer


            ' A request carries only a maximum price, which becomes the article price with an
            ' undefined VAT type.
            Dim Preis As Double = CDbl(.Gesuch.MaxPreis)
            Dim PreisMwStArt As TypMWSTArt = TypMWSTArt.NichtDefiniert
            objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(Preis, "€", PreisMwStArt))

            ' Same stock lookup order as for offers: COM server, otherwise EAN first, then ISBN as
            ' fallback.
            If Grunddaten.Allgemein.UserComLagerServer Then
                If Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            Else
                '20.06.11: nur ausführen, wenn Lagerserver-Zugriff gemeinsame ActiveX steuern soll
                If Grunddaten.Allgemein.propUseLibrasLagerserver Then
                    If Not objCurArtikel.EAN = "" Then
                        objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                        objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    End If
                    If Not objCurArtikel.ISBN = "" Then
                        If objCurArtikel.MengeAufLager = "-/-/-" Then objCurArtikel.MengeAufLager = LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)

                        If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände.Item(0) Is Nothing Then objCurArtikel.Filialbestände = LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                    End If
                End If
            End If

            'Anbieterdetails:
            objCurArtikel.AdresseAnbieter = New clsAnbieterAdresse
            ' As with offers, the supplier address is filled straight from the hit and flagged as
            ' fetched.
            objCurArtikel.AdresseAnbieter.DatenGeholt = True
            objCurArtikel.AdresseAnbieter.DatenVorhanden = True
            objCurArtikel.AdresseAnbieter.Email = nz(.Anbieter.eMail, "")
            objCurArtikel.AdresseAnbieter.Telefon = nz(.Anbieter.Telefon, "")
            objCurArtikel.AdresseAnbieter.Strasse = nz(.Anbieter.Strasse, "")
            objCurArtikel.AdresseAnbieter.PLZ = nz(.Anbieter.PLZ, "")
            objCurArtikel.AdresseAnbieter.Ort = nz(.Anbieter.Ort, "")
            objCurArtikel.AdresseAnbieter.Name1 = nz(.Anbieter.Name1, "")
            objCurArtikel.AdresseAnbieter.Name2 = nz(.Anbieter.Name2, "")
            objCurArtikel.AdresseAnbieter.Name3 = nz(.Anbieter.Name3, "")
            objCurArtikel.AdresseAnbieter.AnbieterGUID = nz(.Anbieter.AnbieterGUID, "")
            objCurArtikel.AdresseAnbieter.KdGruppe = CInt(nz(CStr(.Anbieter.KdGruppe), ""))
            objCurArtikel.AdresseAnbieter.KdNummer = CInt(nz(CStr(.Anbieter.KdNummer), ""))

        End With

        ' Every request hit is tagged with the request database, regardless of curDB.
        objCurArtikel.DatenbankHerkunft = SuchArt.DB_BELLETRA_GESUCHE
        objCurArtikel.LfdNrIntern = getLfdNrIntern.ToString
        intCurDocument += 1

        Return True

    End Function

    ''' <summary>
    ''' Publisher data is not loaded for web service results.
    ''' </summary>
    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)

    End Sub

    ''' <summary>
    ''' Returns an empty short name.
    ''' </summary>
    Public Overrides ReadOnly Property KurzBez() As String
        Get
            Return ""
        End Get
    End Property

    ''' <summary>
    ''' No connection to open; reporting success lets callers proceed straight to the search.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Runs an offer search with the top-article criteria and returns at most maxArtikelCount
    ''' articles in shuffled order. Each article still goes through AddNewArtikel, so it also
    ''' reaches the form and the result lists. Example: 50 hits and the default 20 means the loop
    ''' leaves after the 20th article. On an exception the articles collected so far are still
    ''' shuffled and returned.
    ''' </summary>
    Public Function getTopArtikel(Optional maxArtikelCount As Integer = 20) As List(Of clsBaseArtikel)

        Dim lstTop As New List(Of clsBaseArtikel)

        ' The WebService is built with the fixed customer group and the logged-in online customer
        ' ID.
        Dim ws As New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)

        Dim lstFindCriterias = objKrit.getSuchKritTopArtikel(Me)
        Dim response As AngebotsSuchResponseStruct
        Try

            response = ws.AngebotsSuche(lstFindCriterias, Me.blnLoadEigeneDaten)

            GefundeneTitelAngebote = response
            ' The count is the full response size, not the number of articles kept, and it is the
            ' figure AddNewArtikel shows on the button.
            intAnzahlGefunden = response.Item.Count

            Do 'Loop bis End De Of File
                objCurArtikel = New clsBaseArtikel
                If GefundeneDatenÜbernehmen() = False Then Exit Do
                Call AddNewArtikel(objCurArtikel)

                lstTop.Add(objCurArtikel)
                ' Checked after the add, so exactly maxArtikelCount articles are kept when enough
                ' hits exist.
                If lstTop.Count >= maxArtikelCount Then Exit Do
            Loop Until EndeErgebnisseErreicht()

        Catch ex As Exception
            UpdateInfoLeiste("Fehler: " & ex.Message, HinweisTyp.Bad)
        End Try

        ' Shuffling happens after the cut, so the articles kept are always the first ones from the
        ' response, only reordered.
        Return Me.objUtil.RandomizeArtikelList(lstTop)
    End Function


    ''' <summary>
    ''' Runs the search chosen by curSuchtyp and always returns True. Errors are reported in the
    ''' info bar, and an empty first result triggers one retry with alternative criteria.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean

        If curSuchtyp = BelletraWebserviceSuchtyp.Angebote Then

            Dim ws As New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)

            ' The criteria depend on AlternativeSucheAktiv, which is why the retry below builds a
            ' new criteria list through a new call.
            Dim lstFindCriterias = objKrit.getSuchKritAngebote(Me, AlternativeSucheAktiv)
            Dim response As AngebotsSuchResponseStruct
            Try

                ' For one specific online customer ID, own data is requested as well; the flag is
                ' set on the field, so it also affects later searches.
                If ObjectHandler.GlobaleVariablen.Online_KundenID = "434" Then
                    blnLoadEigeneDaten = True
                End If

                response = ws.AngebotsSuche(lstFindCriterias, Me.blnLoadEigeneDaten)

                GefundeneTitelAngebote = response
                intAnzahlGefunden = response.Item.Count

                ' A non-zero response code is shown as a message, but any items returned are still
                ' processed.
                If response.Response.Code <> 0 Then
                    UpdateInfoLeiste("Meldung: " & response.Response.Meldung, HinweisTyp.Bad)
                End If

                ' With no hits, the first pass switches to alternative criteria and calls itself
                ' once. The second pass has the flag set, so it returns True and the recursion is
                ' at most two levels deep.
                If intAnzahlGefunden = 0 Then

                    If Not AlternativeSucheAktiv Then
                        AlternativeSucheAktiv = True
                        Return SucheAbsetzen()
                    Else
                        Return True
                    End If

                End If

                ' The loop runs at least once, but intAnzahlGefunden is above zero here, so there
                ' is an item to copy.
                Do 'Loop bis End De Of File
                    objCurArtikel = New clsBaseArtikel
                    If GefundeneDatenÜbernehmen() = False Then Exit Do
                    Call AddNewArtikel(objCurArtikel)
                Loop Until EndeErgebnisseErreicht()

            Catch ex As Exception
                ' Any exception from the call or the copy ends processing; articles already added
                ' remain in the lists and on the form.
                UpdateInfoLeiste("Fehler: " & ex.Message, HinweisTyp.Bad)
            End Try


            Return True

        ElseIf curSuchtyp = BelletraWebserviceSuchtyp.Gesuche Then

            Dim ws As New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)

            Dim lstFindCriterias = objKrit.getSuchKritGesuche(Me, AlternativeSucheAktiv)
            Dim response As GesuchsSuchResponseStruct
            Try

                ' Request search, using the same own-data flag as the offer search.
                response = ws.GesuchsSuche(lstFindCriterias, Me.blnLoadEigeneDaten)

                GefundeneTitelGesuche = response
                intAnzahlGefunden = response.Item.Count

                If response.Response.Code <> 0 Then
                    ' Under AutoSearch the service message is suppressed so that no info bar
                    ' message appears.
                    If Not Me.AutoSearch Then
                        UpdateInfoLeiste("Meldung: " & response.Response.Meldung, HinweisTyp.Bad)
                    End If
                End If

                If intAnzahlGefunden = 0 Then

                    ' The retry with alternative criteria happens only in interactive searches; an
                    ' AutoSearch with no hits simply returns True.
                    If Not Me.AutoSearch Then
                        If Not AlternativeSucheAktiv Then
                            AlternativeSucheAktiv = True
                            Return SucheAbsetzen()
                        Else
                            Return True
                        End If
                    Else
                        Return True
                    End If

                End If

                ' Uses the request copy routine; EndeErgebnisseErreicht counts against
                ' GefundeneTitelGesuche because curSuchtyp is Gesuche.
                Do 'Loop bis End De Of File
                    objCurArtikel = New clsBaseArtikel
                    If GefundeneDatenÜbernehmenGesuche() = False Then Exit Do
                    Call AddNewArtikel(objCurArtikel)
                Loop Until EndeErgebnisseErreicht()

            Catch ex As Exception
                UpdateInfoLeiste("Fehler: " & ex.Message, HinweisTyp.Bad)
            End Try


            Return True

        Else

            Return True

        End If

    End Function

#Region "Benutzerfunktionen für Galrivik"

    ''' <summary>
    ''' Wraps a single offer in a list so that both overloads share the same web service call.
    ''' </summary>
    Public Function AddArtikelAngebot(ByVal Angebot As AddAngebotsStruct) As Boolean

        Dim lstAngebot As New List(Of AddAngebotsStruct)

        lstAngebot.Add(Angebot)

        Return Me.AddArtikelAngebot(lstAngebot)

    End Function

    ''' <summary>
    ''' Posts all offers in one call and returns True only when the response code is 0. There is no
    ''' Try here, so exceptions from the service reach the caller.
    ''' </summary>
    Public Function AddArtikelAngebot(ByVal lstAngebote As List(Of AddAngebotsStruct)) As Boolean
        Dim rs As ResponseStruct
        Dim ws As New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)
        rs = ws.AddAngebot(lstAngebote)
        If rs.Code <> 0 Then Return False
        Return True
    End Function


    ''' <summary>
    ''' Puts one article into the ArtikelHandler list for its search type and database, then shows
    ''' it on the main form or queues it for automatic processing. After that it updates the
    ''' matching button's highlight with the total hit count. Invoke runs both form updates on the
    ''' thread that owns the main form.
    ''' </summary>
    Private Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)

        Select Case curSuchtyp

            Case BelletraWebserviceSuchtyp.Angebote

                Select Case curDB
                    Case SuchArt.DB_BELLETRA_ANGEBOTE
                        ' Offer results are split by database into two lists; other curDB values
                        ' store nothing but still reach the form.
                        ArtikelHandler.GefundeneArtikel_BelletraAngebote.Add(Artikel)
                    Case SuchArt.DB_BELLETRA_LIBRASANGEBOTE
                        ArtikelHandler.GefundeneArtikel_BelletraLibras.Add(Artikel)
                End Select

                ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)

            Case BelletraWebserviceSuchtyp.Gesuche

                ArtikelHandler.GefundeneArtikel_BelletraGesuche.Add(Artikel)

                ' Interactive request searches show the article at once; automatic ones collect it
                ' in fertigeArtikel instead.
                If Not Me.AutoSearch Then
                    ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)
                Else
                    ArtikelHandler.fertigeArtikel.Add(Artikel)
                End If

        End Select

        ' The highlight is refreshed for every added article, always with the full response count,
        ' so it shows the total from the first article on.
        Select Case curSuchtyp
            Case BelletraWebserviceSuchtyp.Angebote
                Select Case curDB
                    Case SuchArt.DB_BELLETRA_ANGEBOTE
                        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_BelletraWebserviceAngebote, intAnzahlGefunden)
                    Case SuchArt.DB_BELLETRA_LIBRASANGEBOTE
                        ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_BelletraWebserviceBelletra, intAnzahlGefunden)
                End Select
            Case BelletraWebserviceSuchtyp.Gesuche
                ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_BelletraWebserviceGesuche, intAnzahlGefunden)

        End Select


    End Sub

    ''' <summary>
    ''' Uses the request's own customer number and group as the web service credentials.
    ''' </summary>
    Public Function addGesuch(ByVal gesuch As GesuchsStruct) As Boolean
        Dim liste As New List(Of GesuchsStruct)
        liste.Add(gesuch)
        Return addGesuch(liste, gesuch.KdNummer, gesuch.KdGruppe)
    End Function

    ''' <summary>
    ''' Posts the requests and returns True only for response code 0. An exception shows its
    ''' message, leaves Resp as Nothing and ends in the "no reply" notice with False.
    ''' </summary>
    Public Function addGesuch(ByVal lst As List(Of GesuchsStruct), ByVal KdNummer As Integer, ByVal KdGruppe As WebService.KundenGruppe) As Boolean
        Dim Resp As ResponseStruct
        Dim ws As New WebService(aktServer, KdGruppe, KdNummer)

        Try
            Resp = ws.AddGesuch(lst)
        Catch ex As Exception
            Resp = Nothing
            MsgBox(ex.Message)
        End Try

        If Not Resp Is Nothing Then
            If Resp.Code <> 0 Then
                objUtil.showPushInfo("Fehler beim Einstellen der Gesuche", 5)
                Return False
            Else
                Return True
            End If
        Else
            objUtil.showPushInfo("Keine Rückmeldung vom Webserver, Gesuch konnte nicht eingestellt werden.", 5)
        End If
        Return False
    End Function


    ''' <summary>
    ''' Registers a supplier under the given customer credentials. A failure shows the service
    ''' message for 10 seconds and returns False; a success returns True without a message.
    ''' </summary>
    Public Function addAnbieter(ByVal Anbieter As AnbieterStruct, ByVal KdNummer As String, ByVal KdGruppe As WebService.KundenGruppe) As Boolean

        Dim ws As New WebService(aktServer, KdGruppe, KdNummer)
        Dim Resp As ResponseStruct

        Resp = ws.AddAnbieter(Anbieter)
        If Resp.Code = 0 Then
            Return True
        Else
            objUtil.showPushInfo(Resp.Meldung, 10)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Buys an offer through a quantity dialog. It returns False without a web call when the
    ''' article is missing, has no offer GUID, the buyer system setting is off, or the offer belongs
    ''' to the logged-in customer.
    ''' </summary>
    Public Function buyAngebot(ByVal artikel As clsBaseArtikel, ByVal KdNummer As String, ByVal KdGruppe As WebService.KundenGruppe) As Boolean
        Dim ws As WebService
        Dim Resp As ResponseStruct, win As frmBuyAngebot

        If artikel Is Nothing Then
            Return False
        End If
        If artikel.BELLETRA_AngebotsGUID = "" Then
            Return False
        End If

        If GlobaleVariablen.online_AddAndBuyAngebot Then
            'Status der Registrierung prüfen
            If artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = CType(2, KundenGruppe) Then
                objUtil.showPushInfo("Sie können Ihre eigenen Angebote nicht kaufen. Aktion wird abgebrochen.", 10)
                Return False
            End If

            ws = New WebService(aktServer, KdGruppe, KdNummer)

            win = New frmBuyAngebot(artikel, ObjectHandler.MainForm)
            win.ShowDialog()
            ' Exit Function returns the Boolean default, so a cancelled dialog yields False.
            If win.Canceled Then Exit Function

            ' Buys the quantity chosen in the dialog for the offer's GUID.
            Resp = ws.Kaufe(artikel.BELLETRA_AngebotsGUID, win.Menge)
            If Resp.Code = 0 Then
                objUtil.showPushInfo("Vielen Dank für Ihren Einkauf. Sie erhalten in kürze eine Bestätigung-Email. Für weitere Informationen zum Artikel, der Zahlung oder dem Versand, wenden Sie sich bitte direkt an den Anbieter.", 20)
                Return True
            Else
                objUtil.showMessageOK(Resp.Meldung, "Fehler beim Kauf")
                Return False
            End If
        Else
            objUtil.showPushInfo("Kauf kann nicht fortgesetzt werden, da Sie sich nicht im Käufersystem registriert haben. Bitte registrieren Sie sich über die Einstellungen von GALRIVIK im Käufersystem", 15)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Mirror of buyAngebot for requests: the same guards and dialog flow, then Verkaufe with the
    ''' request GUID and the quantity chosen.
    ''' </summary>
    Public Function sellGesuch(ByVal artikel As clsBaseArtikel, ByVal KdNummer As String, ByVal KdGruppe As WebService.KundenGruppe) As Boolean
        Dim ws As WebService
        Dim Resp As ResponseStruct, win As frmSellGesuch

        If artikel Is Nothing Then
            Return False
        End If
        If artikel.BELLETRA_GesuchsGUID = "" Then
            Return False
        End If
        If GlobaleVariablen.online_AddAndBuyAngebot Then
            'Status der Registrierung prüfen
            If artikel.BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID AndAlso artikel.BELLETRA_KundenGruppe = CType(2, KundenGruppe) Then
                objUtil.showPushInfo("Sie können Ihre eigenen Gesuche nicht verkaufen. Aktion wird abgebrochen.", 10)
                Return False
            End If

            ws = New WebService(aktServer, KdGruppe, KdNummer)

            win = New frmSellGesuch(artikel, ObjectHandler.MainForm)
            win.ShowDialog()
            ' As in buyAngebot, cancelling returns False through the default return value.
            If win.Canceled Then Exit Function

            Resp = ws.Verkaufe(artikel.BELLETRA_GesuchsGUID, win.Menge)
            If Resp.Code = 0 Then
                objUtil.showPushInfo("Vielen Dank für Ihr Angebot. Sie erhalten in kürze eine Bestätigung-Email inklusive der Kontaktinformationen. Zur Klärung von Details wenden Sie sich bitte direkt an den Suchenden.", 20)
                Return True
            Else
                objUtil.showMessageOK(Resp.Meldung, "Fehler beim Kauf")
                Return False
            End If
        Else
            objUtil.showPushInfo("Kauf kann nicht fortgesetzt werden, da Sie sich nicht im Käufersystem registriert haben. Bitte registrieren Sie sich über die Einstellungen von GALRIVIK im Käufersystem", 15)
            Return False
        End If

    End Function

    ''' <summary>
    ''' Wraps the article in a list for the batch delete, so the same checks and confirmation apply.
    ''' </summary>
    Public Function AngebotLoeschen(ByVal artikel As clsBaseArtikel) As Boolean
        Return AngeboteLoeschen(artikel.toList)
    End Function

    ''' <summary>
    ''' Deletes offers all or nothing. Every article must carry an offer GUID and belong to the
    ''' logged-in customer, otherwise the whole action stops before any call. Example: three own
    ''' offers lead to one prompt for "3 Angebot(e)" and one LoescheAngebot call with all three
    ''' GUIDs. An empty list reaches the "none found" branch.
    ''' </summary>
    Public Function AngeboteLoeschen(ByVal lstArtikel As List(Of clsBaseArtikel)) As Boolean
        Dim lstAngebotsGUID As New List(Of String)
        Dim Resp As ResponseStruct, ws As WebService
        Dim Ergebnis As MsgBoxResult

        For iCnt As Integer = 0 To lstArtikel.Count - 1
            If lstArtikel.Item(iCnt).BELLETRA_AngebotsGUID <> "" Then
                'Status der Registrierung prüfen
                If lstArtikel.Item(iCnt).BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID And lstArtikel.Item(iCnt).BELLETRA_KundenGruppe = CType(2, KundenGruppe) Then
                    lstAngebotsGUID.Add(lstArtikel.Item(iCnt).BELLETRA_AngebotsGUID)
                Else
                    objUtil.showPushInfo("Sie können fremde Angebote nich löschen. Aktion wird abgebrochen.", 5)
                    Return False
                End If
            Else
                objUtil.showPushInfo("Angebote können nur mit gültiger AngebotsID gelöscht werden. Aktion wird abgebrochen.", 5)
                Return False
            End If

        Next

        If lstAngebotsGUID.Count > 0 Then
            Ergebnis = objUtil.showMessageYesNo("Achtung: Sie beabsichtigen " & lstAngebotsGUID.Count.ToString & " Angebot(e) zu löschen. Diese Vorgang kannn nicht rückgängig gemacht werden. Trotzdem fortsetzen?", _
                                                                    "Angebote löschen", lstAngebotsGUID.Count.ToString.ToString & " Angebot(e) jetzt löschen", "Nicht löschen", MessageBoxStyle.Standard)
            If Ergebnis = MsgBoxResult.Yes Then

                ' The delete always runs under the logged-in customer's credentials, matching the
                ' ownership check above.
                ws = New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)
                Resp = ws.LoescheAngebot(lstAngebotsGUID)
                If Resp.Code = 0 Then
                    objUtil.showPushInfo("Ihre Angebote wurden erfolgreich entfernt.", 10)
                    Return True
                Else
                    objUtil.showMessageOK(Resp.Meldung, "Fehler beim Löschen")
                    Return False
                End If

            Else
                objUtil.showPushInfo("Löschen durch Benutzer abgebrochen.", 5)
                Return False
            End If

        Else
            objUtil.showPushInfo("Keine gültigen Angebote zum Löschen gefunden. Aktion wird abgebrochen.", 5)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Wraps the article in a list for the batch delete of requests.
    ''' </summary>
    Public Function GesuchLoeschen(ByVal artikel As clsBaseArtikel) As Boolean
        Return GesucheLoeschen(artikel.toList)
    End Function

    ''' <summary>
    ''' Request counterpart of AngeboteLoeschen, with the same checks and flow: every item needs a
    ''' request GUID and must be the customer's own, then one confirmation and one LoescheGesuch
    ''' call.
    ''' </summary>
    Public Function GesucheLoeschen(ByVal lstArtikel As List(Of clsBaseArtikel)) As Boolean
        Dim lstGesuchsID As New List(Of String)
        Dim Resp As ResponseStruct, ws As WebService
        Dim Ergebnis As MsgBoxResult

        For iCnt As Integer = 0 To lstArtikel.Count - 1
            If lstArtikel.Item(iCnt).BELLETRA_GesuchsGUID <> "" Then
                'Status der Registrierung prüfen
                If lstArtikel.Item(iCnt).BELLETRA_KundenNr = GlobaleVariablen.Online_KundenID And lstArtikel.Item(iCnt).BELLETRA_KundenGruppe = CType(2, KundenGruppe) Then
                    lstGesuchsID.Add(lstArtikel.Item(iCnt).BELLETRA_GesuchsGUID)
                Else
                    objUtil.showPushInfo("Sie können fremde Gesuche nich löschen. Aktion wird abgebrochen.", 5)
                    Return False
                End If
            Else
                objUtil.showPushInfo("Gesuche können nur mit gültige GesuchsID gelöscht werden. Aktion wird abgebrochen.", 5)
                Return False
            End If

        Next

        If lstGesuchsID.Count > 0 Then
            Ergebnis = objUtil.showMessageYesNo("Achtung: Sie beabsichtigen " & lstGesuchsID.Count.ToString & " Gesuch(e) zu löschen. Diese Vorgang kannn nicht rückgängig gemacht werden. Trotzdem fortsetzen?", _
                                                                    "Gesuche löschen", lstGesuchsID.Count.ToString.ToString & " Gesuch(e) jetzt löschen", "Nicht löschen", MessageBoxStyle.Standard)
            If Ergebnis = MsgBoxResult.Yes Then
                ' As with offers, deletion uses the logged-in customer's credentials.
                ws = New WebService(aktServer, CType(2, KundenGruppe), ObjectHandler.GlobaleVariablen.Online_KundenID)
                Resp = ws.LoescheGesuch(lstGesuchsID)
                If Resp.Code = 0 Then
                    objUtil.showPushInfo("Ihre Gesuche wurden erfolgreich entfernt.", 10)
                    Return True
                Else
                    objUtil.showMessageOK(Resp.Meldung, "Fehler beim Löschen")
                    Return False
                End If

            Else
                objUtil.showPushInfo("Löschen durch Benutzer abgebrochen.", 5)
                Return False
            End If

        Else
            objUtil.showPushInfo("Keine gültigen Gesuche zum Löschen gefunden. Aktion wird abgebrochen.", 5)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Opens frmAddAngebot modally with the article and True.
    ''' </summary>
    Public Sub AngebotAendern(ByVal artikel As clsBaseArtikel)
        Dim win As frmAddAngebot

        win = New frmAddAngebot(artikel, True)
        win.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens frmAddGesuch modally; the article argument is not passed to the form.
    ''' </summary>
    Public Sub gesuchAendern(ByVal artikel As clsBaseArtikel)
        Dim win As frmAddGesuch

        win = New frmAddGesuch
        win.ShowDialog()

    End Sub


#End Region

End Class
