' Wraps a SOAP client for a book wholesaler web service. It looks up titles, sends stock queries
' and orders, places ebook orders, and turns search hits into article objects for the inherited
' import logic. OpenDatabase logs in once and keeps the returned session ID in objSession. The
' search methods send that session ID with a WSCallRequest and store the response in
' GefundeneTitel. GefundeneDatenÜbernehmen then parses the record at intCounterDatenuebernahme
' into objCurArtikel and advances that index. The OLA and ebook calls instead carry full login
' data and ask for logout within the same call, so they do not depend on the stored session.
Option Explicit On
Imports System.ServiceModel
Imports LiBraSBiblio.KNVWebserviceV2
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Public Class clsKNVAPI
    Inherits clsBaseLiBraSArtikelImport

    ''' <summary>
    ''' The shared service client, created once per instance; every request in this class goes
    ''' through its WSCall method.
    ''' </summary>
    Public kNVwEB As KNVWebServicePortTypeClient

    Private strLine As String
    ''' <summary>
    ''' Session ID from the last successful login; empty means no open session, and
    ''' KNV_WebService_login skips the network call while it is set.
    ''' </summary>
    Private objSession As String
    Private lngSearch As Integer
    Private strDiscVersion As Text.StringBuilder
    Private strBuff As New System.Text.StringBuilder(5000)
    Private intOpenCount As Integer
    Private strVerkehrsnummer As String

    Private SuchTermFeld() As QueryPartType
    ''' <summary>
    ''' Last search response; GefundeneDatenÜbernehmen reads its records, so it must be set before
    ''' that method is called.
    ''' </summary>
    Private GefundeneTitel As WSCallResponse
    Private OlaErgebnis As WSCallResponse
    ''' <summary>
    ''' Counts records copied since StartISBNSearch reset it to zero.
    ''' </summary>
    Private SatzNr As Integer

    ''' <summary>
    ''' Total hit count of the last getArtikelViaISBN search; only the value 1 leads to an article
    ''' being built.
    ''' </summary>
    Private intAnzahlGefunden As Integer = 0
    ''' <summary>
    ''' Zero-based index of the next record in GefundeneTitel that GefundeneDatenÜbernehmen will
    ''' copy; it is incremented after each copy.
    ''' </summary>
    Private intCounterDatenuebernahme As Integer = 0

    Public Sub New()
        ' The binding and address are built first; the binding is then tuned through the client's
        ' endpoint before any call opens a channel, so these settings must stay ahead of the first
        ' WSCall.
        kNVwEB = New KNVWebServicePortTypeClient(getBinding, getEndpoint)

        ' Endpoint.Binding is the same BasicHttpBinding object that getBinding returned, so
        ' changes made through this variable reach the client.
        Dim ctl As BasicHttpBinding = Me.kNVwEB.Endpoint.Binding
        ctl.MaxBufferPoolSize = 10485760 '10MB
        ' In buffered transfer mode, WCF requires MaxBufferSize to equal MaxReceivedMessageSize,
        ' so both are 10 MB and should be changed together.
        ctl.MaxBufferSize = 10485760 '10MB
        ctl.MaxReceivedMessageSize = 10485760
        ctl.ReaderQuotas.MaxArrayLength = 16384
        ctl.ReaderQuotas.MaxDepth = 32
        ' Large text contents such as long descriptions or embedded multimedia data can fill a
        ' single string, so the string quota matches the 10 MB message limit.
        ctl.ReaderQuotas.MaxStringContentLength = 10485760
        ctl.ReaderQuotas.MaxBytesPerRead = 4096
        ctl.ReaderQuotas.MaxNameTableCharCount = 16384
        ' Transport mode needs an https address; an http address from the setting goes without.
        ctl.Security.Mode = If(kNVwEB.Endpoint.Address.Uri.Scheme = Uri.UriSchemeHttps, BasicHttpSecurityMode.Transport, BasicHttpSecurityMode.None)
        ctl.CloseTimeout = New TimeSpan(0, 1, 0)
        ctl.OpenTimeout = New TimeSpan(0, 1, 0)
        ' Receiving may take up to ten minutes, while opening, sending and closing are each
        ' limited to one minute.
        ctl.ReceiveTimeout = New TimeSpan(0, 10, 0)
        ctl.SendTimeout = New TimeSpan(0, 1, 0)
        ctl.AllowCookies = False
        ctl.TextEncoding = Text.Encoding.UTF8
        ctl.TransferMode = TransferMode.Buffered
        ctl.UseDefaultWebProxy = False
        ' Only the local reference is cleared; the binding remains attached to the client's
        ' endpoint.
        ctl = Nothing


    End Sub

    Private Function getBinding() As System.ServiceModel.Channels.Binding
        Dim bnd As New BasicHttpBinding
        Return bnd
    End Function
    ''' <summary>
    ''' Reads the service URL from the application settings; a malformed URL makes the
    ''' EndpointAddress constructor throw, and the exception surfaces from New.
    ''' </summary>
    Private Function getEndpoint() As System.ServiceModel.EndpointAddress
        Dim sEndpointUrl As String
        sEndpointUrl = My.MySettings.Default.LiBraSBiblio_KNVWebService

        Dim eaReal As New EndpointAddress(sEndpointUrl)
        Return eaReal
    End Function


    ''' <summary>
    ''' Builds a one-item OLA request from explicit credentials and returns the deliverable quantity
    ''' and message number as text, or an empty string on failure.
    ''' </summary>
    Public Function StartQuickOla(ByVal VKN As String, Benutzer As String, PassWort As String, ISBN As String, Menge As Integer, Art As String, Optional AbholerName As String = " ", Optional UnterVerkehrsNr As String = " ", Optional Bestellzeichen As String = " ", Optional Abteilung As String = " ") As String
        'dieser Webservice ist DEPRECATED, bitte nutze StartQuickOla(ISBN, Menge, Art, ...)

        Dim wscr As New WSCallRequest
        Dim wsr As WSCallResponse
        Dim strResult As String

        wscr.OLA = New OLAParamType()
        ' Maps the caller's wording to the service's operation names: "Anfrage" becomes "Abfrage",
        ' "Storno" becomes "Bestellstorno", and any other value, including Nothing or different
        ' casing, falls back to "Abfrage".
        If Art = "Bestellung" Then
            wscr.OLA.Art = "Bestellung"
        ElseIf Art = "Anfrage" Then
            wscr.OLA.Art = "Abfrage"
        ElseIf Art = "Storno" Then
            wscr.OLA.Art = "Bestellstorno"
        Else
            wscr.OLA.Art = "Abfrage"
        End If
        strResult = Nothing
        Dim LoginInfoTypeVar As LoginInfoType = New LoginInfoType()
        LoginInfoTypeVar.Benutzer = Benutzer
        LoginInfoTypeVar.Passwort = PassWort
        LoginInfoTypeVar.VKN = VKN
        LoginInfoTypeVar.Zusatzinfo = "GALRIVIK"
        wscr.LoginInfo = LoginInfoTypeVar
        ' Sending login data together with Logout "Yes" makes the call self-contained, so
        ' objSession is neither used nor changed.
        wscr.Logout = "Yes"
        wscr.OLA.OLAItem = New OLACallRecordType() {New OLACallRecordType()}
        With wscr.OLA.OLAItem(0)
            .Menge = Menge
            If wscr.OLA.Art = "Abfrage" Then
                .MengeSpecified = False
            Else
                .MengeSpecified = True
            End If
            .Bestellnummer = New OLABestellnummerType()
            .Bestelldaten = New OLABestelldatenType()
            .Bestelldaten.Bestellzeichen = Bestellzeichen
            .Bestelldaten.Abholname = AbholerName
            .Bestelldaten.Abteilung = Abteilung
            .Bestelldaten.VormerkeinstellungBeachten = "Ja"
            ' Hyphens are removed first; a 13-character result goes to the EAN field and any other
            ' length goes to ISBN, so "978-3-16-148410-0" becomes EAN "9783161484100". An empty
            ' ISBN leaves both fields unset.
            If Not ISBN = "" Then
                ISBN = ISBN.Replace("-", "")
                If ISBN.Length = 13 Then
                    .Bestellnummer.EAN = ISBN
                Else
                    .Bestellnummer.ISBN = ISBN
                End If
            End If
            .Menge = Menge
            .MengeSpecified = True
        End With

        Try
            wsr = kNVwEB.WSCall(wscr)

            If wsr Is Nothing Then
                Return ""
            Else
                ' Str puts a leading space before non-negative numbers, so 5 deliverable units
                ' with message number 0 give " 5;-", and with message number 12 they give " 5;12".
                strResult = Str(wsr.OLAResponse.OLAResponseRecord(0).Lieferbaremenge)
                If wsr.OLAResponse.OLAResponseRecord(0).Meldenummer > 0 Then
                    strResult &= ";" & wsr.OLAResponse.OLAResponseRecord(0).Meldenummer.ToString
                Else
                    strResult &= ";-"
                End If
            End If
        Catch ex As Exception
            ' Any failure, including a response without an OLA record, ends up here and yields an
            ' empty string.
            GefundeneTitel = Nothing
            Return ""
        End Try

        Return strResult


    End Function

    ''' <summary>
    ''' Chooses credentials by endpoint: an address containing the lowercase text "test" gets fixed
    ''' guest data, and any other address uses the inherited WebLogin and WebPwd together with the
    ''' Verkehrsnummer property.
    ''' </summary>
    Public Function getLoginInfoType() As LoginInfoType
        Dim lit As New LoginInfoType
        If kNVwEB.Endpoint.Address.ToString.Contains("test") Then
            lit.Benutzer = "gast"
            lit.Passwort = "<PASSWORD>"
            lit.VKN = "<VKN>"
            lit.Zusatzinfo = "GALRIVIK"
        Else
            lit.Benutzer = WebLogin
            lit.Passwort = WebPwd
            lit.VKN = Verkehrsnummer
            lit.Zusatzinfo = "GALRIVIK"
        End If
        Return lit
    End Function

    ''' <summary>
    ''' Builds the same one-item OLA request as the older overload, but with credentials from
    ''' getLoginInfoType, and returns the raw OLAResponseType.
    ''' </summary>
    Public Function StartQuickOla(ByVal ISBN As String, Menge As Integer, Art As String, Optional Nummerntyp As String = "ISBN", Optional AbholerName As String = "", Optional UnterVerkehrsNr As String = "", Optional Bestellzeichen As String = "", Optional Abteilung As String = "", Optional Vormerken As Boolean = False) As OLAResponseType

        Dim wscr As New WSCallRequest
        Dim wsr As WSCallResponse
        Dim strResult As OLAResponseType

        wscr.OLA = New OLAParamType
        If Art = "Bestellung" Then
            wscr.OLA.Art = "Bestellung"
        ElseIf Art = "Anfrage" Then
            wscr.OLA.Art = "Abfrage"
        ElseIf Art = "Storno" Then
            wscr.OLA.Art = "Bestellstorno"
        Else
            wscr.OLA.Art = "Abfrage"
        End If
        strResult = Nothing
        ' Login data with Logout "Yes" keeps this call independent of objSession.
        wscr.LoginInfo = getLoginInfoType()
        wscr.Logout = "Yes"
        wscr.OLA.OLAItem = New OLACallRecordType() {New OLACallRecordType()}
        With wscr.OLA.OLAItem(0)
            .Menge = Menge
            If wscr.OLA.Art = "Abfrage" Then
                .MengeSpecified = False
            Else
                .MengeSpecified = True
            End If
            .Bestellnummer = New OLABestellnummerType()
            .Bestelldaten = New OLABestelldatenType()
            .Bestelldaten.Bestellzeichen = Bestellzeichen
            .Bestelldaten.Abholname = AbholerName
            .Bestelldaten.Abteilung = Abteilung
            ' Vormerken sets the reservation flag "J" and tells the service not to apply its
            ' stored reservation setting; otherwise the stored setting applies.
            If Vormerken Then
                .Bestelldaten.Vormerkkennzeichen = "J"
                .Bestelldaten.VormerkeinstellungBeachten = "Nein"
            Else
                .Bestelldaten.VormerkeinstellungBeachten = "Ja"
            End If

            ' Uses the same number rule as the older overload: hyphens removed, 13 characters
            ' means EAN, and anything else means ISBN.
            If Not ISBN = "" Then
                ISBN = ISBN.Replace("-", "")
                If ISBN.Length = 13 Then
                    .Bestellnummer.EAN = ISBN
                Else
                    .Bestellnummer.ISBN = ISBN
                End If
            End If
            .Menge = 99
            .MengeSpecified = True
        End With

        Try
            wsr = kNVwEB.WSCall(wscr)
            ' On success this is whatever the service put in OLAResponse, which can be Nothing if
            ' the response has no OLA part.
            strResult = wsr.OLAResponse
        Catch ex As Exception
            GefundeneTitel = Nothing
            ' On an exception callers get an empty OLAResponseType instead of Nothing, so they can
            ' inspect it without a null check.
            strResult = New OLAResponseType
            Return strResult
        End Try

        Return strResult


    End Function


    ''' <summary>
    ''' Logs in if needed, searches by ISBN or EAN, and returns a newly filled article only when the
    ''' search reports exactly one hit; more than one hit returns Nothing.
    ''' </summary>
    Public Function getArtikelViaISBN(ISBN As String) As clsBaseLiBraSArtikel

        Dim wscr As New WSCallRequest
        Dim wsr As WSCallResponse
        Dim Sortierliste(2) As SortierungType

        Sortierliste(0) = New SortierungType
        Sortierliste(1) = New SortierungType
        Dim Datenbanken(0) As String

        ' OpenDatabase reuses an existing session, so repeated lookups cost one login at most.
        If OpenDatabase() Then
            Try
                ReDim SuchTermFeld(0)
                SuchTermFeld(0) = New QueryPartType
                SuchTermFeld(0).SimpleTerm = New SimpleTermType
                SuchTermFeld(0).SimpleTerm.Suchart = "RechtsUngenau"
                If Not ISBN = "" Then
                    ' After hyphens are removed, exactly 10 characters searches the ISBN field;
                    ' any other length, including 13-digit numbers, searches the EAN field.
                    If Len(Replace(ISBN, "-", "")) = 10 Then
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "ISBN"
                    Else
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "EAN"
                    End If
                    SuchTermFeld(0).SimpleTerm.Suchwert = Replace(ISBN, "-", "")
                End If
                SuchTermFeld(0).SimpleTerm.Suchwert2 = ""
                ' Results are sorted by Starrating ascending and then by Meldenummer ascending;
                ' only the first record is requested, so this order decides which title is read.
                Sortierliste(0).Feld = "Starrating"
                Sortierliste(0).Richtung = "Aufsteigend"
                If Sortierliste(0).Feld = "Starrating" Then
                    Sortierliste(1).Feld = "Meldenummer"
                    Sortierliste(1).Richtung = "Aufsteigend"
                Else
                    Sortierliste(1).Feld = "Starrating"
                    Sortierliste(1).Richtung = "Absteigend"
                End If
                Datenbanken(0) = "KNV"
                wscr.SessionID = objSession
                wscr.Suchen = New QueryParamType
                wscr.Suchen.Datenbank = Datenbanken
                wscr.Suchen.Suche = SuchTermFeld
                wscr.Suchen.Sortierung = Sortierliste


                wscr.Lesen = New ReadParamType
                wscr.Lesen.NeueWarengruppen = getWarengruppe_NeuAlt()
                ' Requests the KNVXML format with duplicates suppressed and only record 1, so
                ' Datensaetze holds at most one entry for GefundeneDatenÜbernehmen.
                wscr.Lesen.Format = "KNVXML"
                wscr.Lesen.OhneDuplikate = True
                wscr.Lesen.SatzVon = 1
                wscr.Lesen.SatzBis = 1
                wscr.SessionID = objSession
                wsr = kNVwEB.WSCall(wscr)

                If wsr.Suchergebnis.TrefferGesamt > 0 Then
                    intAnzahlGefunden = wsr.Suchergebnis.TrefferGesamt
                    GefundeneTitel = wsr
                    If intAnzahlGefunden = 1 Then
                        ' GefundeneDatenÜbernehmen writes into objCurArtikel, so a fresh article
                        ' has to exist before it is called.
                        objCurArtikel = New clsBaseLiBraSArtikel
                        Me.GefundeneDatenÜbernehmen()
                    Else
                        objCurArtikel = Nothing
                    End If
                    ' Resets the index after the copy so the next copy again starts with the first
                    ' record.
                    intCounterDatenuebernahme = 0
                End If
            Catch ex As Exception
                intCounterDatenuebernahme = 0
                GefundeneTitel = Nothing
            End Try
        Else
            Me.objCurArtikel = Nothing
        End If

        Return Me.objCurArtikel

    End Function

    ''' <summary>
    ''' Stores the lookup result in objCurArtikel and returns that same object.
    ''' </summary>
    Public Function getArtikelViaResult(ISBN As String) As clsBaseLiBraSArtikel
        Me.objCurArtikel = Me.getArtikelViaISBN(ISBN)
        Return Me.objCurArtikel
    End Function


    ''' <summary>
    ''' Returns the trimmed publisher name and also writes it to the ByRef argument; when there is
    ''' no unique article or the publisher is blank, it returns an empty string and leaves the
    ''' argument unchanged.
    ''' </summary>
    Public Overrides Function getVerlagsname(ISBN As String, ByRef Verlagsname As String) As String
        Dim CurArt As clsBaseLiBraSArtikel
        CurArt = Me.getArtikelViaResult(ISBN)
        If Not CurArt Is Nothing Then
            If Not Trim(CurArt.Verlag) = "" Then
                Verlagsname = Trim(CurArt.Verlag)
                Return Verlagsname
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Opens a session with credentials from getLoginInfoType and Logout "No", and keeps the
    ''' returned session ID for later search calls. The three parameters do not affect the request.
    ''' </summary>
    Function KNV_WebService_login(VKNR As String, Benutzer As String, Passwort As String) As Boolean
        Dim wscr As New WSCallRequest
        ' In VB a Nothing string compares equal to "", so both Nothing and empty count as having
        ' no session.
        If Not objSession = "" Then Return True
        wscr.SessionID = ""
        wscr.LoginInfo = getLoginInfoType()
        wscr.Logout = "No"
        Try
            Dim wsr As WSCallResponse
            wsr = kNVwEB.WSCall(wscr)

            ' Success depends only on a non-empty SessionID in the response; an empty one is
            ' logged as a failed login.
            If Not wsr.SessionID = "" Then
                Debug.Print(wsr.SessionID)
                KNV_WebService_login = True
                objSession = wsr.SessionID
            Else
                writeLog("KNV Login", "keine", "KNV_WebService_login", "KNV: Keine SessionID, Login fehlerhaft?")
                Return False

            End If
        Catch ex As Exception

            writeLog("KNV Login", "Exception", "KNV_WebService_login", "KNV: " & ex.Message)
            KNV_WebService_login = False
            ' Clearing the session after an exception makes the next OpenDatabase try a full login
            ' again.
            Me.objSession = ""
        End Try

    End Function

    ''' <summary>
    ''' Ends the current session; it returns True and clears objSession only when the service
    ''' answers with an empty session ID or with no response at all.
    ''' </summary>
    Function KNV_WebService_logout(Optional forceLogout As Boolean = False) As Boolean
        Dim wscr As New WSCallRequest
        Dim wsr As New WSCallResponse
        Try
            ' Normalizes Nothing to "" so that an empty session ID is sent.
            If objSession Is Nothing OrElse objSession = "" Then
                Me.objSession = ""

            End If

            wscr.Logout = "Yes"
            wscr.SessionID = objSession
            wsr = kNVwEB.WSCall(wscr)

            If Not wsr Is Nothing Then
                If wsr.SessionID = "" Then
                    objSession = ""
                    Return True
                End If
            Else
                objSession = ""
                Return True
            End If

        Catch ex As Exception
            ' After an exception objSession keeps its value, so a later login call still treats
            ' the session as open.
            Return False
        End Try
        Return False


    End Function

    ''' <summary>
    ''' Supplies the VKN that getLoginInfoType sends for non-test endpoints.
    ''' </summary>
    Public Property Verkehrsnummer() As String
        Get
            Return strVerkehrsnummer
        End Get
        Set(value As String)
            strVerkehrsnummer = value
        End Set
    End Property

    Friend Overrides Sub GetVerlagsdaten(objAdr As clsBaseLiBraSAdresse)
        objAdr = Nothing
    End Sub

    ''' <summary>
    ''' Copies the record at intCounterDatenuebernahme from GefundeneTitel into objCurArtikel by
    ''' extracting each value from the tagged text between an ID marker and its closing tag. Each
    ''' call advances the record index.
    ''' </summary>
    Friend Overrides Sub GefundeneDatenÜbernehmen(Optional mitBild As Boolean = False)
        Dim dblPreisA As Double  'KNV Preis A (EUR)
        Dim dblVorbestellpreis As Double  'KNV Preis D (EUR) (Vorbestellpreis)
        Dim dblPreis As Double 'KNV Preis D (EUR)
        Dim eMWSTArt As TypMWSTArt
        Dim blnOhne_Fremddaten As Boolean
        Dim strZwI As String
        Dim objDaten As Object

        ' With Resume Next, a field that fails to parse or convert is skipped and the remaining
        ' fields are still read.
        On Error Resume Next
        If GefundeneTitel.Daten Is Nothing Then

        Else
            If GefundeneTitel.Daten.Datensaetze.Length = 0 Then

            Else
                With GefundeneTitel.Daten.Datensaetze(intCounterDatenuebernahme)
                    objDaten = .ArtikelDaten
                    If Not objDaten Is Nothing Then
                        objCurArtikel.Titel = ParseOnix(objDaten, "ID=""08"">", "</Titel>", "")
                        If objCurArtikel.Titel Is Nothing OrElse objCurArtikel.Titel = "" Then
                            objCurArtikel.Titel = ParseOnix(objDaten, "ID=""06"">", "</AutorSachtitel>", "")
                        End If
                        objCurArtikel.Untertitel = ParseOnix(objDaten, "ID=""10"">", "</Utitel>", "")
                        objCurArtikel.EAN.Value = ParseOnix(objDaten, "ID=""95"">", "</EAN>", "")
                        objCurArtikel.Verlag = ParseOnix(objDaten, "ID=""17"">", "</Verlag>", "")
                        ' The publisher name is converted to proper case, so "KLETT VERLAG"
                        ' becomes "Klett Verlag".
                        objCurArtikel.Verlag = StrConv(objCurArtikel.Verlag, VbStrConv.ProperCase)
                        strZwI = ParseOnix(objDaten, "ID=""43"">", "</VlgVknr>", "")
                        objCurArtikel.Einband = ParseOnix(objDaten, "ID=""20"">", "</Einband>", "")
                        strZwI = ParseOnix(objDaten, "ID=""A6"">", "</PreisEurD>", "")
                        If Not strZwI = "" Then
                            ' Err.Number is nonzero only if an earlier statement in this record
                            ' raised an error that Resume Next passed over.
                            If Err.Number Then
                                dblPreis = Convert.ToDouble(Replace(ParseOnix(objDaten, "ID=""21"">", "</Ldpreis>", ""), ".", ","))
                                Err.Clear()
                            End If
                            dblPreis = Convert.ToDouble(Replace(strZwI, ".", ","))
                        End If

                        strZwI = ""
                        strZwI = ParseOnix(objDaten, "ID=""A8"">", "</VorbstpreisEurD>", "")
                        If Not strZwI = "" Then
                            dblVorbestellpreis = Convert.ToDouble(Replace(strZwI, ".", ","))
                        End If

                        strZwI = ""
                        strZwI = ParseOnix(objDaten, "ID=""A7"">", "</PreisEurA>", "")
                        If Not strZwI = "" Then
                            If Err.Number Then
                                dblPreis = Convert.ToDouble(Replace(ParseOnix(objDaten, "ID=""21"">", "</Ldpreis>", ""), ".", ","))
                                Err.Clear()
                            Else
                                dblPreisA = Convert.ToDouble(Replace(strZwI, ".", ","))
                            End If
                        End If

                        ' The tax flag text is compared with numbers: "2" means full rate, "1"
                        ' means half rate, "0" means none, and anything else means undefined.
                        Select Case ParseOnix(objDaten, "ID=""33"">", "</Mwstknz>", "")
                            Case 2
                                eMWSTArt = TypMWSTArt.Voll
                            Case 1
                                eMWSTArt = TypMWSTArt.Halb
                            Case 0
                                eMWSTArt = TypMWSTArt.Ohne
                            Case Else
                                eMWSTArt = TypMWSTArt.NichtDefiniert
                        End Select
                        ' Preisbindung is set to True only when the FPrKnz field reads "0".
                        blnOhne_Fremddaten = (ParseOnix(objDaten, "ID=""34"">", "</FPrKnz>", True) = "0")
                        ' Price, currency, tax type and price binding are set only when a nonzero
                        ' price was found, so an article without a price keeps its defaults.
                        If Not dblPreis = 0 Then
                            objCurArtikel.VK = dblPreis
                            objCurArtikel.WKZ = "€"
                            objCurArtikel.MWST = eMWSTArt
                            objCurArtikel.Preisbindung = blnOhne_Fremddaten
                        End If

                        strZwI = ""
                        objCurArtikel.Meldeschlüssel = ParseOnix(objDaten, "ID=""26"">", "</Mnr>", "")
                        objCurArtikel.Gewicht = ParseOnix(objDaten, "ID=""27"">", "</Gewicht>", "")
                        objCurArtikel.Erscheinung = ParseOnix(objDaten, "ID=""A3"">", "</Erschtermin>", "")
                        If objCurArtikel.Erscheinung = "" Then
                            objCurArtikel.Erscheinung = ParseOnix(objDaten, "ID=""66"">", "</Erschjahr>", "")
                        End If

                        strZwI = ParseOnix_Cut(objDaten, "ID=""32"">", "</Bdnr>", "0")
                        strZwI = strZwI.Replace("0", "")
                        Do Until strZwI = ""
                            ' Only single-character band values are stored, and a later match
                            ' overwrites an earlier one: "3" is kept, while "12" is ignored.
                            If strZwI.Length = 1 Then
                                objCurArtikel.BandNr = strZwI
                            End If
                            strZwI = ParseOnix_Cut(objDaten, "ID=""32"">", "</Bdnr>", "0")
                            strZwI = strZwI.Replace("0", "")
                        Loop

                        objCurArtikel.EbookFormat = ParseOnix(objDaten, "ID=""C2"">", "</DateiFormat>", "")
                        objCurArtikel.KNONr = ParseOnix(objDaten, "ID=""B2"">", "</Titelnr>", "")
                        ' The group field is split by position: for "1234", WarGrIndex becomes "1"
                        ' and Warengruppe becomes "234".
                        objCurArtikel.WarGrIndex = Left(ParseOnix(objDaten, "ID=""98"">", "</WG>", ""), 1)
                        objCurArtikel.Warengruppe = Mid(ParseOnix(objDaten, "ID=""98"">", "</WG>", ""), 2, 3)
                        objCurArtikel.Reihe = ParseOnix(objDaten, "ID=""31"">", "</Reihennr>", "")
                        ' Umlaut replacement runs before the HTML tags are removed.
                        objCurArtikel.Zusatztext = ReplaceHTMLTAGS(UmlauteErsetzen(ParseOnix(objDaten, "ID=""61"">", "</Text1>", "")))

                        Dim strStil As String = ""

                        Dim blnKeineTechZeichen As Boolean = True

                        strZwI = ""
                        strZwI = ParseOnix_Cut(objDaten, "ID=""51"">", "</IndexAutor>", "0")
                        strZwI = strZwI.Replace("0", "")
                        ' The first non-empty author match sets Autor and ends the loop, so any
                        ' further authors are not read.
                        Do Until strZwI = ""
                            objCurArtikel.Autor = nz(strZwI, "")
                            If objCurArtikel.Autor = "" Then
                                strZwI = ParseOnix_Cut(objDaten, "ID=""51"">", "</IndexAutor>", "0")
                                strZwI = strZwI.Replace("0", "")
                            Else
                                strZwI = ""
                            End If
                        Loop

                        strZwI = ""
                        ' A new collection is created for every record, so keywords do not
                        ' accumulate across calls.
                        objCurArtikel.Schlagworte = New clsBaseCollection
                        strZwI = ParseOnix_Cut(objDaten, "ID=""53"">", "</IndexSchlagw>", "0")
                        strZwI = strZwI.Replace("0", "")
                        ' Each keyword match is added with its zeros removed.
                        Do Until strZwI = ""
                            objCurArtikel.Schlagworte.Add(nz(strZwI, ""))
                            strZwI = ParseOnix_Cut(objDaten, "ID=""53"">", "</IndexSchlagw>", "0")
                            strZwI = strZwI.Replace("0", "")
                        Loop

                        strZwI = ""
                        objCurArtikel.Auflage = ParseOnix_Cut(objDaten, "ID=""13"">", "</Abb>", "0")
                        objCurArtikel.isBundleArtikel = ParseOnix(objDaten, "ID=""FB"">", "</BundleKennzeichen>", "") = "M"

                        ' Bundle elements are read only when BundleKennzeichen is "M". Each pass
                        ' reads the next rank and then the element fields in tag order, and the
                        ' loop ends when no further rank is found.
                        If objCurArtikel.isBundleArtikel Then
                            objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                            Dim strBundleElementRang As String = ParseOnix_Cut(objDaten, "BundleElementRang ID=""FC"">", "</BundleElementRang>", "")
                            Do Until strBundleElementRang = ""
                                Dim objBundleartikel As New clsBundleArtikel
                                objBundleartikel.ID = strBundleElementRang
                                objBundleartikel.HasEAN = ParseOnix_Cut(objDaten, "ID=""FD"">", "</BundleElementIDTyp>", "") = "1"
                                objBundleartikel.Artikelnummer = ParseOnix_Cut(objDaten, "ID=""FE"">", "</BundleElementIDValue>", "")
                                objBundleartikel.Anzahl = ParseOnix_Cut(objDaten, "ID=""FF"">", "</BundleElementAnzahl>", "")
                                objBundleartikel.Titel = ParseOnix_Cut(objDaten, "ID=""FG"">", "</BundleElementTitel>", "")
                                objBundleartikel.Zolltarifnummer = ParseOnix_Cut(objDaten, "ID=""FH"">", "</BundleElementWarennummer>", "")
                                objBundleartikel.Leistungsart = ParseOnix_Cut(objDaten, "ID=""FI"">", "</BundleElementLeistungsart>", "")


                                Dim bundlePreisCHF As Double = 0
                                Dim bundlePreisEUR As Double = 0
                                Dim bundlePreisEUR_0 As Double = 0
                                Dim bundleMWSTKnz As TypMWSTArt = TypMWSTArt.NichtDefiniert

                                ' The price texts get commas as decimal separators and are then
                                ' converted to Double on assignment; an empty or invalid text
                                ' raises an error that Resume Next passes over.
                                bundlePreisCHF = Replace(ParseOnix_Cut(objDaten, "ID=""FJ"">", "</BundleElementPreisCHFBrutto>", ""), ".", ",")
                                bundlePreisEUR = Replace(ParseOnix_Cut(objDaten, "ID=""FK"">", "</BundleElementPreisEurABrutto>", ""), ".", ",")
                                bundlePreisEUR_0 = Replace(ParseOnix_Cut(objDaten, "ID=""FL"">", "</BundleElementPreisEurDBrutto>", ""), ".", ",")

                                Select Case ParseOnix_Cut(objDaten, "ID=""FM"">", "</BundleElementMwstknz>", "")
                                    Case 2
                                        bundleMWSTKnz = TypMWSTArt.Voll
                                    Case 1
                                        bundleMWSTKnz = TypMWSTArt.Halb
                                    Case 0
                                        bundleMWSTKnz = TypMWSTArt.Ohne
                                    Case Else
                                        bundleMWSTKnz = TypMWSTArt.NichtDefiniert
                                End Select
                                objBundleartikel.Preise = New clsArtikelPreisCollection
                                ' Each bundle element gets three prices in a fixed order (EUR (D),
                                ' EUR (A), CHF), all with the element's single tax flag.
                                objBundleartikel.Preise.AddArtikelPreis(New clsArtikelPreis(bundlePreisEUR_0, "EUR (D)", bundleMWSTKnz))
                                objBundleartikel.Preise.AddArtikelPreis(New clsArtikelPreis(bundlePreisEUR, "EUR (A)", bundleMWSTKnz))
                                objBundleartikel.Preise.AddArtikelPreis(New clsArtikelPreis(bundlePreisCHF, "CHF", bundleMWSTKnz))

                                objCurArtikel.ContainedBundleArtikel.Add(objBundleartikel)

                                strBundleElementRang = ParseOnix_Cut(objDaten, "BundleElementRang ID=""FC"">", "</BundleElementRang>", "")


                            Loop
                        End If


                        strZwI = ""

                        If Not .MultimediaDaten Is Nothing AndAlso .MultimediaDaten.Length > 1 Then
                            ' Only the first multimedia entry is read below; more than one entry
                            ' stops in the debugger when one is attached.
                            If Debugger.IsAttached Then Debugger.Break()
                        End If
                        ' Cover images are downloaded only when mitBild is True, and only from the
                        ' first multimedia entry.
                        If mitBild Then
                            objDaten = .MultimediaDaten(0)
                            If objDaten <> "" Then

                                strZwI = ParseOnix_Cut(objDaten, "<mmRecord>", "</mmRecord>", "0")

                                Dim strImageMini As String = ""
                                Dim strImageDefault As String = ""
                                Dim strImageZoom As String = ""

                                Do Until strZwI = ""
                                    Dim strVariante As String = ParseOnix(strZwI, "<mmVariante>", "</mmVariante>", "")
                                    Dim strTyp As String = ParseOnix(strZwI, "<mmTyp>", "</mmTyp>", "")
                                    ' Only HBILD records are used, and a later record with the
                                    ' same variant replaces an earlier URL.
                                    If strTyp = "HBILD" Then
                                        Select Case strVariante
                                            Case "mini"
                                                strImageMini = ParseOnix(strZwI, "<mmUrl>", "</mmUrl>", "")
                                            Case "normal"
                                                strImageDefault = ParseOnix(strZwI, "<mmUrl>", "</mmUrl>", "")
                                            Case "zoom"
                                                strImageZoom = ParseOnix(strZwI, "<mmUrl>", "</mmUrl>", "")
                                        End Select
                                    End If

                                    strZwI = ParseOnix_Cut(objDaten, "<mmRecord>", "</mmRecord>", "0")
                                    If strZwI = "0" Then
                                        strZwI = ""
                                    End If

                                Loop
                                ' The largest available variant is chosen (zoom, then normal, then
                                ' mini) and saved as the EAN plus ".jpg" in the cover folder,
                                ' replacing any earlier file with that name.
                                If strImageZoom <> "" Then
                                    DownloadPicture(New Uri(strImageZoom), getCoverPath() & objCurArtikel.EAN.Value & ".jpg", "")
                                ElseIf strImageDefault <> "" Then
                                    DownloadPicture(New Uri(strImageDefault), getCoverPath() & objCurArtikel.EAN.Value & ".jpg", "")
                                ElseIf strImageMini <> "" Then
                                    DownloadPicture(New Uri(strImageMini), getCoverPath() & objCurArtikel.EAN.Value & ".jpg", "")
                                End If
                            End If
                        End If
                    End If

                    ' Advancing both counters lets the next call read the next record in
                    ' GefundeneTitel.
                    Me.SatzNr += 1
                    intCounterDatenuebernahme += 1
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Logging in stands in for opening a database; the three arguments are passed through to
    ''' KNV_WebService_login.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean

        Return Me.KNV_WebService_login(Me.Verkehrsnummer, WebLogin, WebPwd)
    End Function

    Public Overrides Sub CloseDatabase()
        Me.KNV_WebService_logout()
    End Sub

    ''' <summary>
    ''' Resets both counters, searches, and keeps the response for later GefundeneDatenÜbernehmen
    ''' calls; it returns True only when there is at least one hit.
    ''' </summary>
    Public Overrides Function StartISBNSearch(ISBN As String) As Boolean
        intCounterDatenuebernahme = 0
        StartISBNSearch = False
        Try
            Me.SatzNr = 0
            ' KNV_Titel_Suchen returns Nothing when login or the call fails; the null access on
            ' the next line then lands in the Catch block and the method returns False.
            Dim wsr As WSCallResponse = KNV_Titel_Suchen(ISBN)
            If wsr.Suchergebnis.TrefferGesamt > 0 Then
                StartISBNSearch = True
                GefundeneTitel = wsr
            End If
        Catch ex As Exception
            GefundeneTitel = Nothing
            StartISBNSearch = False
        End Try
    End Function

    ''' <summary>
    ''' Same search as getArtikelViaISBN, but against the given database. It requests the long-text
    ''' format with HBILD and IBILD multimedia data and returns the raw response, or Nothing when
    ''' login or the call fails.
    ''' </summary>
    Public Function KNV_Titel_Suchen(ISBN As String, Optional DB As String = "KNV") As WSCallResponse

        Dim wscr As New WSCallRequest
        Dim wsr As WSCallResponse
        Dim Sortierliste(2) As SortierungType

        Sortierliste(0) = New SortierungType
        Sortierliste(1) = New SortierungType
        Dim Datenbanken(0) As String

        If OpenDatabase() Then
            Try
                ReDim SuchTermFeld(0)
                SuchTermFeld(0) = New QueryPartType
                SuchTermFeld(0).SimpleTerm = New SimpleTermType
                SuchTermFeld(0).SimpleTerm.Suchart = "RechtsUngenau"
                If Not ISBN = "" Then
                    If Len(Replace(ISBN, "-", "")) = 10 Then
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "ISBN"
                    Else
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "EAN"
                    End If
                    SuchTermFeld(0).SimpleTerm.Suchwert = Replace(ISBN, "-", "")
                End If
                SuchTermFeld(0).SimpleTerm.Suchwert2 = ""
                Sortierliste(0).Feld = "Starrating"
                Sortierliste(0).Richtung = "Aufsteigend"
                If Sortierliste(0).Feld = "Starrating" Then
                    Sortierliste(1).Feld = "Meldenummer"
                    Sortierliste(1).Richtung = "Aufsteigend"
                Else
                    Sortierliste(1).Feld = "Starrating"
                    Sortierliste(1).Richtung = "Absteigend"
                End If
                Datenbanken(0) = DB
                wscr.SessionID = objSession
                wscr.Suchen = New QueryParamType
                wscr.Suchen.Datenbank = Datenbanken
                wscr.Suchen.Suche = SuchTermFeld
                wscr.Suchen.Sortierung = Sortierliste


                wscr.Lesen = New ReadParamType
                wscr.Lesen.NeueWarengruppen = getWarengruppe_NeuAlt()
                wscr.Lesen.Format = "KNVXMLLangText"
                ' Option Strict is off, so the integer 1 is converted to True here.
                wscr.Lesen.OhneDuplikate = 1
                wscr.Lesen.Handle = "KNVANFRAGE"
                wscr.Lesen.SatzVon = 1
                wscr.Lesen.SatzBis = 1
                wscr.Lesen.AuswahlMultimediaDaten = New MultimediaParamType
                wscr.Lesen.AuswahlMultimediaDaten.mmDatenLiefern = "Ja"
                ' Multimedia data is requested so that GefundeneDatenÜbernehmen can download a
                ' cover when it is called with mitBild set.
                wscr.Lesen.AuswahlMultimediaDaten.mmTypFilter = {"HBILD", "IBILD"}

                wscr.SessionID = objSession
                wsr = kNVwEB.WSCall(wscr)
                Return wsr

            Catch ex As Exception
                intCounterDatenuebernahme = 0
                GefundeneTitel = Nothing
            End Try
        End If
        Return Nothing

    End Function

    ''' <summary>
    ''' Converts a long-text field into plain text. It removes the markers built from Chr(186), a
    ''' two-digit number from 01 to 20 and Chr(186) again (for example, i = 3 gives "03"), unescapes
    ''' doubly encoded angle brackets, turns &lt;br&gt; into line breaks, and finally strips the
    ''' remaining HTML.
    ''' </summary>
    Private Function getKNVLangtext(ByVal str As String) As String
        Dim i As Integer
        getKNVLangtext = str
        For i = 1 To 20
            getKNVLangtext = Replace(getKNVLangtext, Chr(186) & Format(i, "00") & Chr(186), "")
        Next i
        getKNVLangtext = Replace(getKNVLangtext, "&amp;gt;", ">")
        getKNVLangtext = Replace(getKNVLangtext, "&amp;lt;", "<")
        getKNVLangtext = Replace(getKNVLangtext, "<br>", vbCrLf)
        ' RemoveHTML runs last, so it sees the angle brackets restored by the previous steps, and
        ' line breaks from <br> are already plain text by then.
        getKNVLangtext = RemoveHTML(getKNVLangtext)
    End Function


    ''' <summary>
    ''' No cleanup is needed after a search, so this always reports success.
    ''' </summary>
    Public Overrides Function EndISBNSearch(ISBN As String) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Sends a single ebook order and returns the service's EBOResponse. It returns Nothing when
    ''' login fails, the format, country code or EAN is empty (the user is notified in those cases),
    ''' or the call throws.
    ''' </summary>
    Private Function OrderEbook(ByVal EAN As String, ByVal Auftragsreferenz As String, ByVal Format As String, Optional ByVal Kundenname As String = "", Optional ByVal LänderCode As String = "DE") As EBOResponseType

        Dim wscr As New WSCallRequest
        Dim wsr As WSCallResponse = Nothing


        ' OpenDatabase serves only as a credentials check here; the request itself carries login
        ' data and Logout "Yes" instead of a session ID.
        If OpenDatabase() Then
            ' Plain And evaluates both comparisons; either an empty format or an empty country
            ' code blocks the order.
            If Not Format = "" And Not LänderCode = "" Then
                If Not EAN = String.Empty Then


                    wscr.EBookBestellung = New EBOParamType
                    wscr.EBookBestellung.Datenformat = ""
                    wscr.EBookBestellung.EBOItem = {New EBOCallRecordType} 'Wenn nicht angelegt geht es nicht
                    wscr.EBookBestellung.EBOItem(0).Bestellnummer = New EBOBestellnummerType
                    wscr.EBookBestellung.EBOItem(0).Bestellnummer.EAN = EAN
                    wscr.EBookBestellung.EBOItem(0).Format = Format
                    wscr.EBookBestellung.EBOItem(0).ReferenzEndKunde() = Kundenname
                    wscr.EBookBestellung.EBOItem(0).AuftragsReferenz = Auftragsreferenz
                    wscr.EBookBestellung.EBOItem(0).LaenderCode = LänderCode

                    wscr.LoginInfo = getLoginInfoType()

                    wscr.Logout = "Yes"
                    Logging.Anlegen("KNV Ebook Bestellung gestartet für EAN=" & EAN & " - ReferenzEndKunde=" & Kundenname & " - Auftragsreferenz=" & Auftragsreferenz & "", Logging.LibrasModul.Schnittstellen, Logging.Wichtigkeit.Mittel, Logging.LogEintragDebugLevel.Normal)

                    ' Exceptions are swallowed, so wsr stays Nothing and the method returns
                    ' Nothing.
                    Try
                        wsr = kNVwEB.WSCall(wscr)
                    Catch ex As Exception

                    End Try

                Else
                    clsPushNotification.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da keine Bestellnummer gefunden wurde", 10)
                End If
            Else
                clsPushNotification.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da kein Format oder kein Ländercode angegeben wurde", 10)
            End If
        Else
            clsPushNotification.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da die Zugangsdaten nicht korrekt sind.", 10)
        End If
        If wsr Is Nothing Then
            Return Nothing
        Else
            Return wsr.EBOResponse
        End If


    End Function

    ''' <summary>
    ''' Places an ebook order and returns the download link, or "ERROR" when there is no response or
    ''' the service reports an error number.
    ''' </summary>
    Public Function startOrderEbook(ByVal EAN As String, ByVal Format As String, ByVal KundenName As String, ByVal LänderCode As String) As String
        Dim response As EBOResponseType
        Dim responseRecord As EBOResponseRecordType
        ' The order reference is built from the current date and time in file-name form, so each
        ' order gets its own reference.
        Dim Auftragsreferenz As String = UtilString.getDateStringForFilename(False, False, True)
        startOrderEbook = "ERROR"
        ' Umlauts in the customer name are replaced for XML, and commas are removed.
        KundenName = UmlauteErsetzenXML(KundenName).Replace(",", "")
        ' Any open search session is closed before ordering; OrderEbook then logs in again through
        ' OpenDatabase.
        Me.CloseDatabase()
        response = OrderEbook(EAN, Auftragsreferenz, Format, KundenName, LänderCode)

        If Not response Is Nothing Then
            responseRecord = response.EBOResponseRecord(0)
            ' A non-empty Fehlernummer marks failure; a download link of "missing" means the
            ' requested format is not available, and any other error shows the service's error
            ' text.
            If Not responseRecord.Fehlernummer = "" Then
                If responseRecord.DownloadLink = "missing" Then
                    Logging.Anlegen("KNV Ebook Bestellung: Das von Ihnen gewünschte Format (" & Format & ") steht nicht zum Download bereit.", Logging.LibrasModul.Schnittstellen, Logging.Wichtigkeit.Mittel, Logging.LogEintragDebugLevel.Normal)
                    clsPushNotification.showPushInfo("KNV Ebook Bestellung: Das von Ihnen gewünschte Format (" & Format & ") steht nicht zum Download bereit. Bitte wählen Sie ein anderes Format.", 10)
                Else
                    Logging.Anlegen("KNV Ebook Bestellung: " & responseRecord.Fehlertext, Logging.LibrasModul.Schnittstellen, Logging.Wichtigkeit.Mittel, Logging.LogEintragDebugLevel.Normal)
                    clsPushNotification.showPushInfo("Fehler bei der Ebook Bestellung - KNV Meldet" & vbCrLf & vbCrLf & responseRecord.Fehlertext, 10)
                End If
            Else
                startOrderEbook = responseRecord.DownloadLink
                Logging.Anlegen("Das Ebook (EAN: " & EAN & ") wurde erfolgreich bestellt.", Logging.LibrasModul.Schnittstellen, Logging.Wichtigkeit.Mittel, Logging.LogEintragDebugLevel.Normal)
                clsPushNotification.showPushInfo("Das Ebook wurde erfolgreich bestellt. KNV bedankt sich für Ihre Bestellung.", 10)


            End If
        End If

    End Function


End Class
