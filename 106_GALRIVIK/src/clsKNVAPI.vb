' Connects the bibliographic search framework to a SOAP web service and turns its replies into
' articles. It logs in and keeps one session id on ObjectHandler, then sends search, series,
' register, order and e-book requests through the generated client. Each returned record becomes a
' clsBaseArtikel. SucheAbsetzen is the main path: it ensures a session through OpenDatabase, posts
' a paged query, calls GefundeneDatenÜbernehmen once per record and hands each article to
' AddNewArtikel, which files it by curDB and pushes it to the main form on the UI thread. The
' record cursor lives in shared fields: GefundeneTitel holds the current response,
' intCounterDatenuebernahme indexes its records and SatzNr counts records consumed overall, so a
' new page or an abandoned response needs the index reset. Record fields are cut out of the
' returned text between start and end markers, not read with an XML parser.
Imports System.ComponentModel
Imports System.Text
Imports System.Data
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports System.Data.OleDb.OleDbConnection
Imports System.Data.Odbc
Imports System.Text.RegularExpressions
Imports LiBraSBiblio.KNVWebserviceV2
Imports Microsoft.Office.Interop.Excel

''' <summary>
''' Search source built on clsBaseBibliographieAPI: the base class drives the search through the
''' overridden open, close, search, record-conversion and end-of-page members. This class adds
''' single-article lookup, series loading, register browsing and ordering calls.
''' </summary>
Public Class clsKNVAPI

    Inherits clsBaseBibliographieAPI

#Region " Deklarationen "

    ''' <summary>
    ''' Generated SOAP client. Every request in this class goes through its single WSCall operation
    ''' and differs only in which request parts are filled (Suchen, Lesen, Register, OLA,
    ''' EBookBestellung, LoginInfo, Logout).
    ''' </summary>
    Public KNVWeb As KNVWebServicePortTypeClient

    ''' <summary>
    ''' Taken from ObjectHandler.Grunddaten.KNVZugang when the instance is created. It supplies
    ''' credentials, the records-per-read page size, the hit limit and the price markup settings
    ''' used below.
    ''' </summary>
    Public Zugang As clsKNVZugang = ObjectHandler.Grunddaten.KNVZugang

    ''' <summary>
    ''' Source of the search terms and the sort order. SucheAbsetzen asks it for the query only
    ''' while SuchTermFeld is still Nothing.
    ''' </summary>
    Public SuchKrit As New clsKNVKrit

    Private strLine As String

    Private lngSearch As Integer

    Private strDiscVersion As StringBuilder

    Private strBuff As New StringBuilder(5000)

    Private intOpenCount As Integer

    Private strVerkehrsnummer As String

    ''' <summary>
    ''' Response whose records are being turned into articles. GefundeneDatenÜbernehmen reads it at
    ''' intCounterDatenuebernahme, and it is set to Nothing when a call fails.
    ''' </summary>
    Private GefundeneTitel As WSCallResponse

    Private OlaErgebnis As WSCallResponse

    ''' <summary>
    ''' Number of records consumed across all pages of the current search. The next read window
    ''' starts at SatzNr + 1, and comparing SatzNr with intAnzahlGefunden decides when a search is
    ''' complete.
    ''' </summary>
    Private SatzNr As Integer

    ''' <summary>
    ''' Index of the next record inside GefundeneTitel.Daten.Datensaetze. It goes back to 0 after
    ''' each page, so the next response is read from its start.
    ''' </summary>
    Private intCounterDatenuebernahme As Integer

    ''' <summary>
    ''' Query sent by SucheAbsetzen. Once set it is reused on later calls, and getArtikelViaISBN
    ''' overwrites it with a single ISBN or EAN term.
    ''' </summary>
    Private SuchTermFeld() As QueryPartType

    ''' <summary>
    ''' Alternative full-text query. SucheAbsetzen switches to it when AlternativeSucheAktiv is set
    ''' and ends the search at once if it is Nothing.
    ''' </summary>
    Public SuchTermFeldVolltext() As QueryPartType

    Private CurrentSearchHandle As String

    ''' <summary>
    ''' Passed unchanged as Suchen.Einschraenkung by SucheAbsetzen.
    ''' </summary>
    Public Property Einschraenkungen() As String()

#End Region

    Public Sub New()

        ' The string names an endpoint configuration, so the address and binding come from the
        ' application configuration. getLoginInfoType later checks that address for "test".
        KNVWeb = New KNVWebServicePortTypeClient("KNVSoap11EndPoint")


    End Sub


#Region " Verbindung "

    ''' <summary>
    ''' Returns True when a session is usable and logs in only when needed. With no session id, or
    ''' an empty one, it logs in straight away. With an id whose last login is more than 10 minutes
    ''' old, it forces a logout and then logs in again; otherwise it reuses the id without any call.
    ''' Example: a login 11 minutes ago gives DateDiff 11 &gt; 10, so a fresh login; one 4 minutes
    ''' ago returns True at once.
    ''' </summary>
    Public Function KNV_WebService_login_Check(ByVal VKNR As String, ByVal Benutzer As String, ByVal Passwort As String) As Boolean

        If ObjectHandler.KNVSession Is Nothing Then
            Return Me.KNV_WebService_login(VKNR, Benutzer, Passwort)

        ElseIf ObjectHandler.KNVSession = "" Then
            Return Me.KNV_WebService_login(VKNR, Benutzer, Passwort)
        Else
            ' KNVLastLogin is set only by KNV_WebService_login, so the 10 minute window counts
            ' from the last login, not from the last request.
            If DateDiff(DateInterval.Minute, ObjectHandler.KNVLastLogin, Date.Now) > 10 Then
                If ObjectHandler.KNVSession <> "" Then
                    ' Passing True skips the logout method's own age check, so the old session is
                    ' sent a logout before the new login.
                    Me.KNV_WebService_logout(True)
                End If
                Return Me.KNV_WebService_login(VKNR, Benutzer, Passwort)
            Else

                Return True
            End If
        End If

    End Function

    ''' <summary>
    ''' Builds the credential block sent with logins and with the one-shot order and e-book calls.
    ''' When the configured endpoint address contains "test", fixed guest values replace the stored
    ''' access data; Zusatzinfo is the same in both cases.
    ''' </summary>
    Public Function getLoginInfoType() As LoginInfoType
        Dim objInfoLogin As New LoginInfoType

        If KNVWeb.Endpoint.Address.ToString.Contains("test") = True Then
            objInfoLogin.Benutzer = "gast"
            objInfoLogin.Passwort = "TEST_PASSWORD"
            objInfoLogin.VKN = "TEST_VKN"
            objInfoLogin.Zusatzinfo = "GALRIVIK"
        Else
            objInfoLogin.Benutzer = Zugang.propBenutzer
            objInfoLogin.Passwort = Zugang.propPassword
            objInfoLogin.VKN = Zugang.propVerkehrsnummer
            objInfoLogin.Zusatzinfo = "GALRIVIK"
        End If


        Return objInfoLogin
    End Function

    ''' <summary>
    ''' Performs a login-only WSCall with an empty SessionID, the login info from getLoginInfoType
    ''' and Logout "No", so the service keeps the session open. A non-empty SessionID in the reply
    ''' means success; it is stored with the login time on ObjectHandler for all later requests. A
    ''' reported service error is shown and logged but does not decide the result on its own; only
    ''' the returned id does.
    ''' </summary>
    Public Function KNV_WebService_login(ByVal VKNR As String, ByVal Benutzer As String, ByVal Passwort As String) As Boolean
        Dim var As WSCallResponse
        Dim varRequest As New WSCallRequest
        Dim blnReturn As Boolean

        varRequest.SessionID = ""
        varRequest.LoginInfo = getLoginInfoType()
        varRequest.Logout = "No"

        Try

            var = KNVWeb.WSCall(varRequest)
            If var.FehlerMeldung IsNot Nothing Then
                If var.FehlerMeldung.Fehlernummer > 0 Then
                    Me.UpdateInfoLeiste("KNV Login meldet: " & var.FehlerMeldung.Fehlernummer & " - " & var.FehlerMeldung.Fehlertext, HinweisTyp.Bad)
                    LogFehlerMeldung(var.FehlerMeldung)
                End If
            End If
            If Not var.SessionID = "" Then
                blnReturn = True
                ObjectHandler.KNVLastLogin = DateTime.Now
                ObjectHandler.KNVSession = var.SessionID
            Else
                blnReturn = False
            End If

        Catch ex As Exception
            ' On a transport failure the session is cleared but KNVLastLogin is still stamped. The
            ' next check then sees an empty id and tries to log in again instead of reusing
            ' anything.
            blnReturn = False
            ObjectHandler.KNVLastLogin = DateTime.Now
            ObjectHandler.KNVSession = ""
            Me.UpdateInfoLeiste("KNV meldet: " & ex.Message & " Suche wird übersprungen.", HinweisTyp.Bad)
        End Try

        Return blnReturn
    End Function

    ''' <summary>
    ''' Writes one log entry that joins the error number and text with the optional detail block.
    ''' FehlernummerIntern is added only when its Specified flag says it was sent, and a Nothing
    ''' argument logs nothing.
    ''' </summary>
    Private Sub LogFehlerMeldung(objFail As FehlerMeldungType)

        If objFail IsNot Nothing Then

            Dim strFail As String = "KNV Fehler - " & objFail.Fehlernummer & " - " & objFail.Fehlertext

            If objFail.Detail IsNot Nothing Then
                If objFail.Detail.FehlernummerInternSpecified Then
                    strFail &= vbNewLine & "FehlerNr Intern" & objFail.Detail.FehlernummerIntern.ToString
                End If
                strFail &= vbNewLine & "Fehlerstelle" & objFail.Detail.FehlerStelle.ToString
                strFail &= vbNewLine & "FehlerText Intern" & objFail.Detail.FehlertextIntern.ToString
                strFail &= vbNewLine & "Zusatzinfo" & objFail.Detail.Zusatzinfo.ToString
            End If

            LogDB.LogEintrag(LOGMODUL.BIBLIO, strFail)
        End If

    End Sub

    ''' <summary>
    ''' Ends the stored session, but only when it is older than 10 minutes or forceLogout is True.
    ''' Otherwise it returns False and leaves the session in place, which is why CloseDatabase
    ''' usually keeps the session for reuse. It returns True only when the reply carries an empty
    ''' SessionID, after the stored id has been cleared.
    ''' </summary>
    Public Function KNV_WebService_logout(Optional forceLogout As Boolean = False) As Boolean


        Dim varRequest As New WSCallRequest
        Dim var As New WSCallResponse
        If DateDiff(DateInterval.Minute, ObjectHandler.KNVLastLogin, Date.Now) > 10 Or forceLogout Then

            Try
                ' Turns a Nothing id into an empty string before it is placed in the request.
                If ObjectHandler.KNVSession Is Nothing Then
                    ObjectHandler.KNVSession = ""
                ElseIf ObjectHandler.KNVSession = "" Then
                    ObjectHandler.KNVSession = ""
                End If

                varRequest.Logout = "Yes"
                varRequest.SessionID = ObjectHandler.KNVSession

                var = KNVWeb.WSCall(varRequest)

                ' A Nothing reply also clears the stored id, but the function then falls through
                ' and returns False.
                If Not var Is Nothing Then

                    If var.SessionID = "" Then
                        ObjectHandler.KNVSession = ""
                        Return True
                    End If
                Else
                    ObjectHandler.KNVSession = ""
                End If

            Catch ex As Exception
                ' A failed logout leaves the stored id as it was and only shows a warning on the
                ' main form.
                KNV_WebService_logout = False
                ObjectHandler.MainForm.SetInfoLeiste("Die verbindung zur KNV Datenbank konnte nicht geschlossen werden. Bitte prüfen Sie Ihre Internetverbindung.", HinweisTyp.Vorsicht)

                Return False
            End Try
        Else
            Return False
        End If

    End Function

    Public Property Verkehrsnummer() As String
        Get
            Return Me.strVerkehrsnummer
        End Get
        Set(ByVal Value As String)
            Me.strVerkehrsnummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Opening means holding a valid session. It runs the login check with the stored access data,
    ''' and every search entry point calls it first and gives up when it returns False.
    ''' </summary>
    Public Overrides Function OpenDatabase() As Boolean

        Dim objKNV As clsKNVZugang = ObjectHandler.Grunddaten.KNVZugang

        Dim blnLogin As Boolean = KNV_WebService_login_Check(objKNV.propVerkehrsnummer, objKNV.propBenutzer, objKNV.propPassword)

        If blnLogin Then

            OpenDatabase = True
        Else

            OpenDatabase = False
        End If

    End Function

    ''' <summary>
    ''' Calls logout without force, so within 10 minutes of the last login the session stays open
    ''' for the next search.
    ''' </summary>
    Public Overrides Sub CloseDatabase()
        KNV_WebService_logout()

    End Sub

    ''' <summary>
    ''' Equals, GetHashCode and ToString only pass through to the base class.
    ''' </summary>
    Public Overrides Overloads Function Equals(ByVal obj As Object) As Boolean

        Return MyBase.Equals(obj)


    End Function

    Public Overrides Function GetHashCode() As Integer


        Return MyBase.GetHashCode
    End Function

    Public Overrides ReadOnly Property KurzBez As String
        Get
            Return "KNV"
        End Get
    End Property

    Public Overrides Overloads Function ToString() As String


        Return MyBase.ToString
    End Function

#End Region

#Region " Funktionalität "

    Protected Overrides Sub GetVerlagsdaten(ByVal objAdr As clsBaseAdresse)


    End Sub


    ''' <summary>
    ''' Turns the record of GefundeneTitel at intCounterDatenuebernahme into objCurArtikel, then
    ''' advances both SatzNr and intCounterDatenuebernahme. It returns False when the response has
    ''' no data or no records. A record without article data is marked isLeer but still counts, so
    ''' the caller moves past it. Single fields are cut with ParseOnix between an ID attribute
    ''' marker and the field's closing tag; repeating fields use ParseOnix_Cut in a loop.
    ''' </summary>
    Protected Overrides Function GefundeneDatenÜbernehmen() As Boolean
        Dim KNVVersion As TypMWSTArt
        Dim tmpdata As Object
        Dim KNVRecordType As String
        Dim VerlagsVKNR As String
        Dim doubPreis, doubPreis2, doubPreis3 As Double
        Dim intWort As Integer

        'Increase the counter for the current article
        objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern.ToString

        'Check for an Error
        On Error Resume Next

        ' From here on On Error Resume Next is active. A runtime error in a statement skips that
        ' statement and execution carries on, so a bad field leaves its target unchanged, and the
        ' Err.Number checks below see errors pending from earlier statements.
        If GefundeneTitel.Daten Is Nothing Then
            Return False
        ElseIf GefundeneTitel.Daten.Datensaetze.Length = 0 Then
            Return False
        End If

        ' ArtikelDaten is held as Object, so the ParseOnix calls and the .Tlband access inside the
        ' With block are resolved at run time.
        tmpdata = GefundeneTitel.Daten.Datensaetze(intCounterDatenuebernahme).ArtikelDaten
        If Not tmpdata Is Nothing Then
            With tmpdata
                'Get Title
                objCurArtikel.Titel = objStrings.ParseOnix(tmpdata, "ID=""08"">", "</Titel>")
                'Get Sachtitel
                objCurArtikel.SachTitel = objStrings.ParseOnix(tmpdata, "ID=""06"">", "</AutorSachtitel>")
                'Get Subtitle
                objCurArtikel.Untertitel = objStrings.ParseOnix(tmpdata, "ID=""10"">", "</Utitel>")
                'Get Kurztitel
                objCurArtikel.Kurztitel = objStrings.ParseOnix(tmpdata, "ID=""42"">", "</Kurztitel>")
                ' getFieldValue returns Tlband.value when that member exists. If the result is
                ' empty, the band text field of the record is used instead.
                objCurArtikel.TitelBand = Me.getFieldValue(.Tlband, "")
                'Bandet bringt der Reiheninhalt
                If objCurArtikel.TitelBand = "" Then objCurArtikel.TitelBand = objStrings.ParseOnix(tmpdata, "ID=""05"">", "</Bdnrtext>")

                'Get EAN
                objCurArtikel.EAN = objStrings.ParseOnix(tmpdata, "ID=""95"">", "</EAN>")
                ' ISBN is taken from the EAN field, so the two start out identical.
                objCurArtikel.ISBN = objCurArtikel.EAN

                objCurArtikel.EANFormatiert = objCurArtikel.EAN
                ' An EAN without hyphens is formatted by objEAN.FormatISBN, and the result serves
                ' as both formatted values. A hyphenated EAN keeps its hyphens in EANFormatiert
                ' while EAN and ISBN are reduced to digits. Example: "978-3-16-148410-0" stays as
                ' EANFormatiert and becomes "9783161484100" for EAN and ISBN.
                If objCurArtikel.EANFormatiert.Contains("-") = False Then
                    objCurArtikel.EANFormatiert = objEAN.FormatISBN(objCurArtikel.EANFormatiert)
                    objCurArtikel.ISBNFormatiert = objCurArtikel.EANFormatiert
                Else
                    objCurArtikel.EAN = objCurArtikel.EAN.Replace("-", "")
                    objCurArtikel.ISBN = objCurArtikel.EAN
                End If

                'Get Verlag
                objCurArtikel.Verlag = objStrings.ParseOnix(tmpdata, "ID=""17"">", "</Verlag>")
                ' ProperCase capitalises the first letter of each word and lowers the rest, so
                ' "BEISPIEL VERLAG" becomes "Beispiel Verlag".
                objCurArtikel.Verlag = StrConv(objCurArtikel.Verlag, VbStrConv.ProperCase)
                'Get Verlagsvknr
                VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""43"">", "</VlgVknr>")

                ' A publisher address is created only when the record carries a publisher number.
                ' VerlagsVKNR is then reused below as a scratch string for unrelated fields.
                If VerlagsVKNR <> "" Then
                    objCurArtikel.AdresseVerlag = New clsBaseAdresse
                    objCurArtikel.AdresseVerlag.AnsetzungFirma = objCurArtikel.Verlag
                    objCurArtikel.AdresseVerlag.Verkehrsnummer = VerlagsVKNR
                End If
                VerlagsVKNR = ""

                'Get Einband
                objCurArtikel.Einband = objStrings.ParseOnix(tmpdata, "ID=""20"">", "</Einband>")

                ' A binding code of "EBO" marks the article as an e-book; the ebookTyp field
                ' further down can also set this.
                If objCurArtikel.Einband = "EBO" Then
                    objCurArtikel.Produkttyp = "EBOOK"
                End If

                'Get Neue Auflage
                objCurArtikel.NeuAuflage = objStrings.ParseOnix(tmpdata, "ID=""AN"">", "</NeueAuflage>")
                'Get Rangziffer
                objCurArtikel.Verkaufsranking = objStrings.ParseOnix(tmpdata, "ID=""SR"">", "</Titelkategorie>")

                VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""A6"">", "</PreisEurD>")
                If VerlagsVKNR <> "" Then

                    ' If an error is pending from an earlier statement, the Ldpreis field is
                    ' converted and the error is cleared. The A6 value assigned on the next line
                    ' is what then remains in doubPreis.
                    If Err.Number <> 0 Then
                        doubPreis = Convert.ToDouble(Replace(objStrings.ParseOnix(tmpdata, "ID=""21"">", "</Ldpreis>"), ".", ","))
                        Err.Clear()
                    End If
                    doubPreis = Convert.ToDouble(Replace(VerlagsVKNR, ".", ","))

                End If

                VerlagsVKNR = ""

                ' doubPreis2 holds a pre-order price. Besides going into both price lists, it
                ' fills VorbestellPreis further down.
                VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""A8"">", "</VorbstpreisEurD>")


                If VerlagsVKNR <> "" Then
                    doubPreis2 = Convert.ToDouble(Replace(VerlagsVKNR, ".", ","))
                End If

                VerlagsVKNR = ""

                ' doubPreis3 is filled from the A7 price field only when no error is pending. With
                ' a pending error, the Ldpreis field goes into doubPreis instead.
                VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""A7"">", "</PreisEurA>")


                If VerlagsVKNR <> "" Then
                    If Err.Number <> 0 Then
                        doubPreis = Convert.ToDouble(Replace(objStrings.ParseOnix(tmpdata, "ID=""21"">", "</Ldpreis>"), ".", ","))
                        Err.Clear()
                    Else
                        doubPreis3 = Convert.ToDouble(Replace(VerlagsVKNR, ".", ","))
                    End If

                End If

                Dim saktMwstIsEmpty As Boolean
                'Get Mwst Typ
                Select Case objStrings.ParseOnix(tmpdata, "ID=""33"">", "</Mwstknz>")
                    Case "2"
                        KNVVersion = TypMWSTArt.Voll
                    Case "1"
                        KNVVersion = TypMWSTArt.Halb
                    Case "0"
                        KNVVersion = TypMWSTArt.Ohne
                    Case Else
                        KNVVersion = TypMWSTArt.NichtDefiniert
                End Select
                'Get Mwst Info


                saktMwstIsEmpty = objStrings.ParseOnix(tmpdata, "ID=""34"">", "</FPrKnz>", True) = "0"
                'Add the Price to the Articles Price Collection
                If doubPreis <> 0 Then

                    ' A markup is applied for the DB_KNVBG database, or when saktMwstIsEmpty is
                    ' False and PreiskalkBeiInaktiverPreisbindung is set. Preise then receives the
                    ' adjusted value and PreiseOriginal the unchanged one; in every other case
                    ' both lists get doubPreis.
                    If curDB = SuchArt.DB_KNVBG Or (saktMwstIsEmpty = False And Zugang.PreiskalkBeiInaktiverPreisbindung) Then
                        Dim tmpPrice As Double = 0


                        tmpPrice = doubPreis

                        ' Percentage markup: prices up to the Sockelbetrag use PreisProzentsatz,
                        ' higher ones use PreisProzentsatzÜberSockelbetrag, and the result is
                        ' rounded to cents. Example: 20.00 with a Sockelbetrag of 30 and
                        ' PreisProzentsatz "10" gives Math.Round(20 * 1.10, 2) = 22.00. A
                        ' conversion error resets tmpPrice to the raw price.
                        If Zugang.PreisanzeigeErhoehen = True And Zugang.PreisProzentsatz <> "" Then
                            If doubPreis <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag Then
                                tmpPrice = Math.Round((tmpPrice * (1 + CInt(Zugang.PreisProzentsatz) / 100)), 2)
                            Else
                                tmpPrice = Math.Round((tmpPrice * (1 + CInt(Zugang.PreisProzentsatzÜberSockelbetrag) / 100)), 2)
                            End If
                            If Err.Number <> 0 Then
                                tmpPrice = doubPreis
                                Err.Clear()
                            End If
                        End If

                        ' The fixed markup is added after the percentage one and is again chosen
                        ' by comparing the raw price with the Sockelbetrag. Continuing the
                        ' example, PreisFix "1" makes 23.00. An error here discards both markups
                        ' and restores doubPreis.
                        If Zugang.PreisanzeigeErhoehenFix = True And Zugang.PreisFix <> "" Then
                            If doubPreis <= ObjectHandler.Grunddaten.Allgemein.getSockelbetrag Then
                                tmpPrice += CDbl(objStrings.nz(Zugang.PreisFix, 0))
                            Else
                                tmpPrice += CDbl(objStrings.nz(Zugang.PreisFixÜberSockelbetrag, 0))
                            End If

                            If Err.Number <> 0 Then
                                tmpPrice = doubPreis
                                Err.Clear()
                            End If
                        End If

                        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(tmpPrice, "€", KNVVersion, saktMwstIsEmpty))
                        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(doubPreis, "€", KNVVersion, saktMwstIsEmpty))
                    Else
                        objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doubPreis, "€", KNVVersion, saktMwstIsEmpty))
                        objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(doubPreis, "€", KNVVersion, saktMwstIsEmpty))
                    End If
                End If

                ' The pre-order and A7 prices go unmodified into both lists after the main price,
                ' so the main price, when present, is the first entry.
                If doubPreis2 <> 0 Then
                    objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doubPreis2, "€", KNVVersion, saktMwstIsEmpty))
                    objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(doubPreis2, "€", KNVVersion, saktMwstIsEmpty))
                    objCurArtikel.VorbestellPreis = Format(doubPreis2, "0.00") & " €"
                End If
                If doubPreis3 <> 0 Then
                    objCurArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doubPreis3, "€", KNVVersion, saktMwstIsEmpty))
                    objCurArtikel.PreiseOriginal.AddArtikelPreis(New clsArtikelPreis(doubPreis3, "€", KNVVersion, saktMwstIsEmpty))
                End If
                ' Only the display list Preise is passed to the currency conversion;
                ' PreiseOriginal keeps the values added above.
                objDouble.WaehrungUmrechnen(objCurArtikel.Preise)

                'Get KnvType
                KNVRecordType = objStrings.ParseOnix(tmpdata, "ID=""C3"">", "</ebookTyp>")

                If KNVRecordType <> "" Then
                    objCurArtikel.Produkttyp = "EBOOK"
                End If
                objCurArtikel.EbookFormat = objStrings.ParseOnix(tmpdata, "ID=""C2"">", "</DateiFormat>")
                objCurArtikel.EbookKopierschutz = objStrings.ParseOnix(tmpdata, "ID=""C4"">", "</DRMFlags>")
                ' The known DRM codes "00" to "03" are replaced by readable text; any other code
                ' stays as delivered.
                Select Case objCurArtikel.EbookKopierschutz
                    Case "00"
                        objCurArtikel.EbookKopierschutz = "kein DRM"
                    Case "01", "03"
                        objCurArtikel.EbookKopierschutz = "Adobe DRM (benötigt Adobe Digital Editions)"
                    Case "02"
                        objCurArtikel.EbookKopierschutz = "Digitales Wasserzeichen"
                End Select
                objCurArtikel.EbookTextInfo = objStrings.ParseOnix(tmpdata, "ID=""C1"">", "</DateiGroesse>")
                If objCurArtikel.EbookTextInfo <> "" Then
                    objCurArtikel.EbookTextInfo = "Ebook Dateigröße: " & objCurArtikel.EbookTextInfo
                End If


                'And get the Sortrabatt
                VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""36"">", "</Sortrabatt>")
                If VerlagsVKNR <> "" Then
                    objCurArtikel.Rabatt.Add(VerlagsVKNR)
                    objCurArtikel.RabattStaffel.Add("1")
                End If
                VerlagsVKNR = ""
                ' ParseOnix_Cut is called again and again on the same tmpdata, and each call is
                ' relied on to return the next occurrence. The loop stops when a result with every
                ' "0" character removed is empty, so the "0" fallback value ends it.
                VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<Stflrabatt ID=""41"">", "</Stflrabatt>", "0")
                VerlagsVKNR = VerlagsVKNR.Replace("0", "")

                While VerlagsVKNR <> ""
                    objCurArtikel.Rabatt.Add(VerlagsVKNR)
                    VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<Stflrabatt ID=""41"">", "</Stflrabatt>", "0")
                    VerlagsVKNR = VerlagsVKNR.Replace("0", "")
                End While
                VerlagsVKNR = ""

                'Get Staffelrabatt
                VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<Stflmenge ID=""40"">", "</Stflmenge>", "0")
                VerlagsVKNR = VerlagsVKNR.Replace("0", "")

                While VerlagsVKNR <> ""
                    objCurArtikel.RabattStaffel.Add(VerlagsVKNR)
                    VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<Stflmenge ID=""40"">", "</Stflmenge>", "0")
                    VerlagsVKNR = VerlagsVKNR.Replace("0", "")
                End While

                VerlagsVKNR = ""

                'Get Meldenummer
                objCurArtikel.Meldenummer = objStrings.ParseOnix(tmpdata, "ID=""26"">", "</Mnr>")
                ' The report number is looked up in ObjectHandler.Meldenummern.KNV; a missing
                ' entry gives an empty MeldeText through nz.
                If objCurArtikel.Meldenummer <> "" Then
                    objCurArtikel.MeldeText = clsBaseFunctions.nz(ObjectHandler.Meldenummern.KNV(objCurArtikel.Meldenummer), "")
                End If

                'Get Gewicht
                objCurArtikel.Gewicht = objStrings.ParseOnix(tmpdata, "ID=""27"">", "</Gewicht>")

                'Get Erscheinungsjahr
                objCurArtikel.ErscheinungsJahr = objStrings.ParseOnix(tmpdata, "ID=""66"">", "</Erschjahr>")

                'Get Erscheinungsdatum
                objCurArtikel.Erscheinungsdatum = objStrings.ParseOnix(tmpdata, "ID=""A3"">", "</Erschtermin>")

                VerlagsVKNR = ""

                ' Walks the Bdnr occurrences and keeps the first one of at most four characters as
                ' Band. Longer values are skipped, and the loop ends on that match or when no
                ' occurrence is left.
                VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "ID=""32"">", "</Bdnr>", "")

                'Get Band and Band Name
                While VerlagsVKNR <> ""

                    If VerlagsVKNR.Length <= 4 Then
                        objCurArtikel.Band = VerlagsVKNR
                        VerlagsVKNR = ""
                    Else

                        VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "ID=""32"">", "</Bdnr>", "")

                    End If

                End While

                'Get KNVNumber
                objCurArtikel.KNVNummer = objStrings.ParseOnix(tmpdata, "ID=""B2"">", "</Titelnr>")

                'Get Warengruppe
                objCurArtikel.WarengruppeIndex = Left(objStrings.ParseOnix(tmpdata, "ID=""98"">", "</WG>"), 1)
                ' The product group field is split by position: the first character goes into
                ' WarengruppeIndex and characters 2 to 4 into Warengruppe. For example "1112"
                ' gives "1" and "112". An empty group falls back to the configured default when
                ' StandardWarengruppeEintragen is set.
                objCurArtikel.Warengruppe = Mid(objStrings.ParseOnix(tmpdata, "ID=""98"">", "</WG>"), 2, 3)

                If Trim(objCurArtikel.Warengruppe) = "" Then
                    If ObjectHandler.Grunddaten.Allgemein.StandardWarengruppeEintragen Then
                        objCurArtikel.Warengruppe = ObjectHandler.Grunddaten.Allgemein.StandardWarengruppe
                    End If
                End If
                'get Altersempfehlung
                objCurArtikel.Altersempfehlung = objStrings.ParseOnix(tmpdata, "ID=""97"">", "</Alter>")
                If objCurArtikel.Altersempfehlung <> "" Then
                    ' A four-digit age field is split into two two-digit bounds: "0612" becomes
                    ' "von 06 bis 12 Jahre".
                    objCurArtikel.Altersempfehlung = "von " & Left(objCurArtikel.Altersempfehlung, 2) & " bis " & Mid(objCurArtikel.Altersempfehlung, 3, 2) & " Jahre"
                End If
                'Get Verlagsreihe
                objCurArtikel.Verlagsreihe = objStrings.ParseOnix(tmpdata, "ID=""31"">", "</Reihennr>")

                'Check for Bestellart IE: BG
                If curDB = "KNV" Then
                    ' DatenbankHerkunft is "KNV" for the plain database and "KNV " plus the
                    ' database name otherwise. OrderEbook compares this value with SuchArt.DB_KNV
                    ' and DB_KNVBG.
                    objCurArtikel.DatenbankHerkunft = curDB
                Else
                    objCurArtikel.DatenbankHerkunft = "KNV " & curDB
                End If
            End With

            'Check for Barsortimentssiegel
            Dim strSigle As String = ""
            ' blnHinweisbezug starts True and only the codes "1" and "2" clear it. When neither
            ' appears, articles outside DB_KNVBG get a hint that they can only be ordered through
            ' the Bestellanstalt.
            Dim blnHinweisbezug As Boolean = True
            Dim tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""18"">", "</Sigel>", "0")
            tmpSigele = tmpSigele.Replace("0", "")
            ' Each recognised code appends a name plus "|", and unknown codes are ignored. The
            ' trailing "|" is cut afterwards, so codes "1" and "5" produce two names joined by a
            ' single "|".
            While tmpSigele <> ""
                Select Case tmpSigele
                    Case "1"
                        strSigle = strSigle & "KNV Stuttgart" & "|"
                        blnHinweisbezug = False
                    Case "2"
                        strSigle = strSigle & "KNV Köln" & "|"
                        blnHinweisbezug = False
                    Case "4"
                        strSigle = strSigle & "Könemann" & "|"
                    Case "5"
                        strSigle = strSigle & "Umbreit" & "|"
                    Case "6"
                        strSigle = strSigle & "Wehling" & "|"
                    Case "7"
                        strSigle = strSigle & "VA" & "|"
                End Select
                tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""18"">", "</Sigel>", "0")
                tmpSigele = tmpSigele.Replace("0", "")
            End While

            If Right(strSigle, 1) = "|" Then strSigle = strSigle.Remove(strSigle.Length - 1, 1)

            objCurArtikel.BarsortimentSiegel = strSigle


            strSigle = ""
            tmpSigele = ""


            If blnHinweisbezug = True Then
                If curDB <> SuchArt.DB_KNVBG Then objCurArtikel.Hinweise.Add("Diese Artikel kann bei KNV nur über die Bestellanstalt bestellt werden.")
            End If

            tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""51"">", "</IndexAutor>", "0")
            tmpSigele = tmpSigele.Replace("0", "")

            While tmpSigele <> ""
                ' Authors, language keys, Schlagwort and Stichwort entries all use the same
                ' repeated ParseOnix_Cut loop, with "0" as the end marker.
                objCurArtikel.Autoren.Add(objStrings.nz(tmpSigele, ""))
                tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""51"">", "</IndexAutor>", "0")
                tmpSigele = tmpSigele.Replace("0", "")
            End While


            tmpSigele = ""

            tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""94"">", "</Sprachschl>", "0")
            tmpSigele = tmpSigele.Replace("0", "")

            While tmpSigele <> ""
                objCurArtikel.Sprachschluessel.Add(tmpSigele)
                ' Sprache is filled from the first language key that maps to a name in
                ' ObjectHandler.Sprachen.KNV; later keys only go into Sprachschluessel.
                If objCurArtikel.Sprache = "" Then objCurArtikel.Sprache = clsBaseFunctions.nz(ObjectHandler.Sprachen.KNV(Trim(tmpSigele)), "")

                tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""94"">", "</Sprachschl>", "0")

                tmpSigele = tmpSigele.Replace("0", "")

            End While

            tmpSigele = ""

            ' Schlagwort gets a fresh collection for each record, while Stichwort is appended to
            ' on the new article object as found.
            objCurArtikel.Schlagwort = New clsBaseCollection
            tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""53"">", "</IndexSchlagw>", "0")
            tmpSigele = tmpSigele.Replace("0", "")

            While tmpSigele <> ""
                objCurArtikel.Schlagwort.Add(objStrings.nz(tmpSigele, ""))
                tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""53"">", "</IndexSchlagw>", "0")
                tmpSigele = tmpSigele.Replace("0", "")
            End While


            tmpSigele = ""

            tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""52"">", "</IndexStichw>", "0")
            tmpSigele = tmpSigele.Replace("0", "")

            While tmpSigele <> ""
                objCurArtikel.Stichwort.Add(objStrings.nz(tmpSigele, ""))
                tmpSigele = objStrings.ParseOnix_Cut(tmpdata, "ID=""52"">", "</IndexStichw>", "0")
                tmpSigele = tmpSigele.Replace("0", "")
            End While

            tmpSigele = ""


            ' The illustration field is stored as Auflage and then scanned for a page count. The
            ' word just before "S." becomes Seiten, so "XII, 320 S." gives "320".
            objCurArtikel.Auflage = objStrings.ParseOnix_Cut(tmpdata, "ID=""13"">", "</Abb>", "0")

            Dim arrTemp() As String
            arrTemp = objCurArtikel.Auflage.ToString.Split(" "c)
            For intWort = 0 To arrTemp.Length - 1
                If arrTemp(intWort) = "S." Then objCurArtikel.Seiten = arrTemp(intWort - 1)
            Next


            'Get Blurb for the article
            objCurArtikel.Klappentext = objStrings.ParseOnix(tmpdata, "ID=""61"">", "</Text1>")
            If objCurArtikel.Klappentext <> "" Then
                ' Umlaut replacement, tag stripping and special-character cleanup run on the blurb
                ' in that order.
                objCurArtikel.Klappentext = objStrings.UmlauteErsetzen(objCurArtikel.Klappentext)
                objCurArtikel.Klappentext = objStrings.ReplaceHTMLTAGS(objCurArtikel.Klappentext)
                objCurArtikel.Klappentext = objStrings.ReplaceStrangeKNVZeichen(objCurArtikel.Klappentext)
            End If

            ' A bundle flag of "M" marks a bundle. For each element rank found, the ID type,
            ' number, count, title, tariff number, service type, three prices and VAT code are cut
            ' in the same sequence, so the n-th value of each field belongs to the n-th element.
            objCurArtikel.isBundleArtikel = (objStrings.ParseOnix(tmpdata, "ID=""FB"">", "</BundleKennzeichen>") = "M")

            If objCurArtikel.isBundleArtikel Then
                objCurArtikel.ContainedBundleArtikel = New clsBundleCollection
                Dim tmpbundleArtikelGefunden = objStrings.ParseOnix_Cut(tmpdata, "BundleElementRang ID=""FC"">", "</BundleElementRang>", "")

                While tmpbundleArtikelGefunden <> ""

                    Dim objBundleArtikel As New clsBundleArtikel

                    'Not in the XML data exists but let it store for also anyway.
                    objBundleArtikel.ID = tmpbundleArtikelGefunden

                    objBundleArtikel.HasEAN = objStrings.ParseOnix_Cut(tmpdata, "ID=""FD"">", "</BundleElementIDTyp>", "") = "1"
                    objBundleArtikel.Artikelnummer = objStrings.ParseOnix_Cut(tmpdata, "ID=""FE"">", "</BundleElementIDValue>", "")
                    objBundleArtikel.Anzahl = objStrings.ParseOnix_Cut(tmpdata, "ID=""FF"">", "</BundleElementAnzahl>", "")
                    objBundleArtikel.Titel = objStrings.ParseOnix_Cut(tmpdata, "ID=""FG"">", "</BundleElementTitel>", "")
                    objBundleArtikel.Zolltarifnummer = objStrings.ParseOnix_Cut(tmpdata, "ID=""FH"">", "</BundleElementWarennummer>", "")
                    ' The service type arrives as text and is converted with CInt before the cast
                    ' to BundleLeistungsArt.
                    objBundleArtikel.Leistungsart = CType(CInt(objStrings.ParseOnix_Cut(tmpdata, "ID=""FI"">", "</BundleElementLeistungsart>", "")), BundleLeistungsArt)

                    Dim doupreisCHF = 0.0
                    Dim doupreisEU = 0.0
                    Dim doupreisDE = 0.0

                    Dim mwstTyp As TypMWSTArt = TypMWSTArt.NichtDefiniert


                    ' The three element prices go through the same dot-to-comma step and an
                    ' implicit conversion to Double. Each element then gets an EUR (D), an EUR (A)
                    ' and a CHF price that share one VAT type.
                    doupreisCHF = Replace(objStrings.ParseOnix_Cut(tmpdata, "ID=""FJ"">", "</BundleElementPreisCHFBrutto>", ""), ".", ",")
                    doupreisEU = Replace(objStrings.ParseOnix_Cut(tmpdata, "ID=""FK"">", "</BundleElementPreisEurABrutto>", ""), ".", ",")
                    doupreisDE = Replace(objStrings.ParseOnix_Cut(tmpdata, "ID=""FL"">", "</BundleElementPreisEurDBrutto>", ""), ".", ",")

                    Select Case objStrings.ParseOnix_Cut(tmpdata, "ID=""FM"">", "</BundleElementMwstknz>", "")
                        Case "2"
                            mwstTyp = TypMWSTArt.Voll
                        Case "1"
                            mwstTyp = TypMWSTArt.Halb
                        Case "0"
                            mwstTyp = TypMWSTArt.Ohne
                        Case Else
                            mwstTyp = TypMWSTArt.NichtDefiniert
                    End Select

                    objBundleArtikel.Preise = New clsArtikelPreisCollection()
                    objBundleArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doupreisDE, "EUR (D)", mwstTyp))
                    objBundleArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doupreisEU, "EUR (A)", mwstTyp))
                    objBundleArtikel.Preise.AddArtikelPreis(New clsArtikelPreis(doupreisCHF, "CHF", mwstTyp))


                    objCurArtikel.ContainedBundleArtikel.Add(objBundleArtikel)

                    tmpbundleArtikelGefunden = objStrings.ParseOnix_Cut(tmpdata, "BundleElementRang ID=""FC"">", "</BundleElementRang>", "")
                End While

                ' The hint reports how many elements were collected for the bundle.
                objCurArtikel.Hinweise.Add("Achtung Bundle-Artikel - dieser Artikel beinhaltet " & objCurArtikel.ContainedBundleArtikel.Count & " weitere Artikel")

            End If


            ' Up to six referenced series are joined with "|": values "A", "" and "B" in the first
            ' three fields give "A|B". The first field is taken as it is, the others only when
            ' non-empty.
            objCurArtikel.SeriesIdentifier = objStrings.ParseOnix(tmpdata, "ID=""DA"">", "</VerwieseneReihe1>")
            VerlagsVKNR = ""
            VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""DB"">", "</VerwieseneReihe2>")
            If VerlagsVKNR <> "" Then objCurArtikel.SeriesIdentifier = objCurArtikel.SeriesIdentifier & "|" & VerlagsVKNR
            VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""DC"">", "</VerwieseneReihe3>")
            If VerlagsVKNR <> "" Then objCurArtikel.SeriesIdentifier = objCurArtikel.SeriesIdentifier & "|" & VerlagsVKNR
            VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""DD"">", "</VerwieseneReihe4>")
            If VerlagsVKNR <> "" Then objCurArtikel.SeriesIdentifier = objCurArtikel.SeriesIdentifier & "|" & VerlagsVKNR
            VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""DE"">", "</VerwieseneReihe5>")
            If VerlagsVKNR <> "" Then objCurArtikel.SeriesIdentifier = objCurArtikel.SeriesIdentifier & "|" & VerlagsVKNR
            VerlagsVKNR = objStrings.ParseOnix(tmpdata, "ID=""DF"">", "</VerwieseneReihe6>")
            If VerlagsVKNR <> "" Then objCurArtikel.SeriesIdentifier = objCurArtikel.SeriesIdentifier & "|" & VerlagsVKNR
            VerlagsVKNR = ""

            ' Only the first multimedia entry is read. When there is more than one entry,
            ' execution stops in an attached debugger.
            If GefundeneTitel.Daten.Datensaetze(intCounterDatenuebernahme).MultimediaDaten IsNot Nothing Then
                If GefundeneTitel.Daten.Datensaetze(intCounterDatenuebernahme).MultimediaDaten.Length > 1 Then
                    If Debugger.IsAttached Then Debugger.Break()
                End If
            End If

            'KNV-Artikelcover übernehmen
            tmpdata = GefundeneTitel.Daten.Datensaetze(intCounterDatenuebernahme).MultimediaDaten(0)

            ' Each mmRecord is read for its type and variant. For HBILD, "mini" fills ImageURL
            ' only while it is still empty, "normal" overwrites it and "zoom" sets ImageURlBIG, so
            ' a normal image wins over a mini one whatever their order. Other types, such as
            ' IBILD, which the searches also request, break into an attached debugger and are
            ' otherwise ignored. A returned "0" marks the end of the records.
            If tmpdata <> "" Then
                With tmpdata
                    VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<mmRecord>", "</mmRecord>", "0")

                    Dim kvn_MultimediaVariante As String
                    Dim knv_MultimediaTyp As String

                    While VerlagsVKNR <> ""

                        kvn_MultimediaVariante = objStrings.ParseOnix(VerlagsVKNR, "<mmVariante>", "</mmVariante>")
                        knv_MultimediaTyp = objStrings.ParseOnix(VerlagsVKNR, "<mmTyp>", "</mmTyp>")

                        Select Case knv_MultimediaTyp

                            Case "HBILD"

                                Select Case kvn_MultimediaVariante
                                    Case "mini"
                                        If objCurArtikel.ImageURL Is Nothing OrElse objCurArtikel.ImageURL = "" Then
                                            If objStrings.ParseOnix(VerlagsVKNR, "<mmUrl>", "</mmUrl>") <> "" Then
                                                objCurArtikel.ImageURL = objStrings.ParseOnix(VerlagsVKNR, "<mmUrl>", "</mmUrl>")
                                            End If
                                        End If
                                    Case "normal"
                                        If objStrings.ParseOnix(VerlagsVKNR, "<mmUrl>", "</mmUrl>") <> "" Then
                                            objCurArtikel.ImageURL = objStrings.ParseOnix(VerlagsVKNR, "<mmUrl>", "</mmUrl>")
                                        End If

                                    Case "zoom"
                                        objCurArtikel.ImageURlBIG = objStrings.ParseOnix(VerlagsVKNR, "<mmUrl>", "</mmUrl>")
                                End Select

                            Case ""

                            Case Else
                                If Debugger.IsAttached Then Debugger.Break()
                        End Select

                        VerlagsVKNR = objStrings.ParseOnix_Cut(tmpdata, "<mmRecord>", "</mmRecord>", "0")
                        If VerlagsVKNR = "0" Then VerlagsVKNR = ""
                    End While

                End With
            End If

            ' Stock comes from one source. When it is enabled and named, the COM stock server is
            ' used. Otherwise, with the SQL stock server enabled, the lookup runs by EAN first and
            ' falls back to ISBN when the result still contains "-/-/-" or no branch stock was
            ' found. Failing both, only branch stocks are read, and only when a branch
            ' reconciliation is forced and a connection string exists.
            If ObjectHandler.Grunddaten.Allgemein.UserComLagerServer Then
                If ObjectHandler.Grunddaten.Allgemein.NameComLagerServer <> "" Then
                    ObjectHandler.ComLagerServer.getLagerdatenFromComServer(objCurArtikel, False)
                End If
            Else
                If ObjectHandler.Grunddaten.Allgemein.propUseLibrasLagerserver Then
                    'Libras Lagerbestand abfragen

                    If (objCurArtikel.EAN <> "") Then
                        objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.EAN, objCurArtikel, False)
                        objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                    End If
                    If (objCurArtikel.ISBN <> "") Then
                        If objCurArtikel.MengeAufLager.Contains("-/-/-") Then objCurArtikel.MengeAufLager = ObjectHandler.LiBraSSQL.getLagerDaten(objCurArtikel.ISBN, objCurArtikel, False)
                        If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                    End If
                Else
                    If ObjectHandler.Grunddaten.Allgemein.ForceLiBraSFilialabgleich And ObjectHandler.Grunddaten.Allgemein.propConnectionStringLiBraS <> "" Then
                        'Libras Lagerbestand abfragen

                        If (objCurArtikel.EAN <> "") Then
                            objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.EAN)
                        End If
                        If (objCurArtikel.ISBN <> "") Then
                            If objCurArtikel.Filialbestände.Count = 0 Or objCurArtikel.Filialbestände(0) Is Nothing Then objCurArtikel.Filialbestände = ObjectHandler.LiBraSSQL.getFilialbestand(objCurArtikel.ISBN)
                        End If
                    End If
                End If
            End If

            ' Every converted record is marked for ordering through this supplier, with its
            ' configured supplier number.
            objCurArtikel.LibrasLieferantNr = ObjectHandler.Grunddaten.LibrasZugang.LieferatNr_KNV
            objCurArtikel.BestellenBei = BestellenBeiBarsortiment.KNV

        Else
            ' An empty record is only flagged; the counters still advance below, so the caller
            ' continues with the next record.
            objCurArtikel.isLeer = True
        End If

        ' checkEAN runs for empty and filled records alike, before the counters move on.
        objStrings.checkEAN(objCurArtikel)

        'Increase the Recordpointer
        SatzNr = SatzNr + 1
        intCounterDatenuebernahme = intCounterDatenuebernahme + 1
        'returnstatus
        checkAndParseTitelreihe(objCurArtikel)

        ' A present record gives True, including one flagged isLeer.
        Return True

    End Function

    ''' <summary>
    ''' Reads the value member of Field by late binding and returns NullValue when Field is Nothing.
    ''' </summary>
    Private Function getFieldValue(Field As Object, Optional NullValue As Object = "") As Object
        If Not Field Is Nothing Then
            Return Field.value
        Else
            Return NullValue
        End If
    End Function

    ''' <summary>
    ''' Derives AllgemeinesStichwort from keywords that overlap the start of the title. Commas are
    ''' removed from Titel and the rest is split on spaces. Each keyword longer than three
    ''' characters is compared case-insensitively with the first two title words; it matches when
    ''' either contains the other, and it is appended unless it or that word is already collected.
    ''' Example: title "Drachen Abenteuer" with keyword "Drache" gives "Drache". Errors are
    ''' swallowed and keep what was already collected.
    ''' </summary>
    Private Sub checkAndParseTitelreihe(ByRef artikel As clsBaseArtikel)

        Dim tmpStichwort As String = ""
        Dim altTitelreihe As String = ""
        Dim i As Integer = 0
        Dim strPruefTitBand As String = ""
        Dim arrTitBand = Split(artikel.Titel.Replace(",", ""), " ")

        Try
            If artikel.Stichwort IsNot Nothing AndAlso artikel.Stichwort.Count > 0 Then
                For i = 0 To artikel.Stichwort.Count - 1
                    If artikel.Stichwort(i) IsNot Nothing Then
                        tmpStichwort = Trim(artikel.Stichwort(i))
                        If tmpStichwort IsNot Nothing AndAlso tmpStichwort.Length > 3 Then

                            For x As Integer = 0 To arrTitBand.Count - 1

                                If UCase(tmpStichwort).Contains(UCase(arrTitBand(x))) Or
                                UCase(arrTitBand(x)).Contains(UCase(tmpStichwort)) Then

                                    If Not strPruefTitBand.Contains(tmpStichwort) And Not strPruefTitBand.Contains(arrTitBand(x)) Then
                                        strPruefTitBand &= tmpStichwort & " "
                                        Exit For
                                    End If
                                End If

                                ' Only title words 0 and 1 are ever compared.
                                If x = 1 Then Exit For
                            Next


                            ' Scanning stops after the first keyword longer than three characters
                            ' at index 2 or later.
                            If i > 1 Then Exit For
                        End If

                    End If
                Next
            End If
        Catch ex As Exception

        End Try

        altTitelreihe = strPruefTitBand
        artikel.AllgemeinesStichwort = Trim(altTitelreihe.ToString)

    End Sub

    ''' <summary>
    ''' Runs one page of the current search. It returns True when the search is finished and False
    ''' when more records remain or no session could be opened. The query is built once, from
    ''' SuchKrit or the full-text terms, and records SatzNr + 1 to SatzNr + propRecordsPerRead are
    ''' requested. Articles are then converted and added until the page is used up or the hit count
    ''' is reached. SatzNr is not reset here, so a further call reads the next window.
    ''' </summary>
    Protected Overrides Function SucheAbsetzen() As Boolean

        Dim var As WSCallResponse
        Dim varRequest As New WSCallRequest
        Dim blnReturn As Boolean
        Dim sorter(1) As SortierungType
        sorter(0) = New SortierungType
        sorter(1) = New SortierungType
        Dim DatenBank(0) As String
        blnReturn = False

        If OpenDatabase() Then
            Dim xmlDoc As clsXML
            Try

                If Me.AlternativeSucheAktiv Then
                    If SuchTermFeldVolltext Is Nothing Then
                        Return True
                    End If
                    SuchTermFeld = SuchTermFeldVolltext
                Else
                    If SuchTermFeld Is Nothing Then
                        SuchTermFeld = SuchKrit.getSuchKrit(Me)
                    End If
                End If


                ' The secondary sort depends on the primary one: sorting by Starrating adds
                ' Meldenummer ascending, and any other field adds Starrating descending.
                sorter(0).Feld = SuchKrit.getSortierung()
                sorter(0).Richtung = SuchKrit.getSortierrichtung()
                If sorter(0).Feld = "Starrating" Then
                    sorter(1).Feld = "Meldenummer"
                    sorter(1).Richtung = "Aufsteigend"
                Else
                    sorter(1).Feld = "Starrating"
                    sorter(1).Richtung = "Absteigend"
                End If

                ' An empty curDB defaults to "KNV". The value picks the database searched and
                ' later decides which result list AddNewArtikel fills.
                If curDB = "" Then curDB = "KNV"
                DatenBank(0) = curDB

                varRequest.Suchen = New QueryParamType
                varRequest.Suchen.ClusterDatenLiefern = "Nein"

                varRequest.SessionID = ObjectHandler.KNVSession

                varRequest.Suchen.Datenbank = DatenBank
                varRequest.Suchen.Suche = SuchTermFeld
                varRequest.Suchen.Sortierung = sorter
                varRequest.Suchen.Einschraenkung = Einschraenkungen
                varRequest.Lesen = New ReadParamType
                If Zugang.AlteWarengruppensystematikAbrufen Then
                    varRequest.Lesen.NeueWarengruppen = "NO"
                Else
                    varRequest.Lesen.NeueWarengruppen = "YES"
                End If
                ' Example: with SatzNr 40 and 20 records per read, the window is 41 to 60.
                varRequest.Lesen.SatzVon = SatzNr + 1
                varRequest.Lesen.SatzBis = SatzNr + CInt(Zugang.propRecordsPerRead)
                varRequest.Lesen.Handle = "KNVANFRAGE"
                varRequest.Lesen.Format = "KNVXMLLangText"
                varRequest.Lesen.OhneDuplikate = "1"

                ' Multimedia data is requested for HBILD and IBILD, so GefundeneDatenÜbernehmen
                ' can pick cover URLs from each record.
                varRequest.Lesen.AuswahlMultimediaDaten = New MultimediaParamType
                varRequest.Lesen.AuswahlMultimediaDaten.mmDatenLiefern = "Ja"
                varRequest.Lesen.AuswahlMultimediaDaten.mmTypFilter = {"HBILD", "IBILD"}

                'xml-datei
                If Debugger.IsAttached Then
                    xmlDoc = New clsXML
                    xmlDoc.XMLSerialize(varRequest, "C:\Temp\knv_req.xml")
                End If

                var = KNVWeb.WSCall(varRequest)

                If Debugger.IsAttached Then
                    If Not var Is Nothing Then
                        xmlDoc = New clsXML
                        xmlDoc.XMLSerialize(var, "C:\Temp\knv_res.xml")
                    End If
                End If

                ' intAnzahlGefunden starts from the service's total hit count.
                If Not var Is Nothing AndAlso Not var.Suchergebnis Is Nothing Then
                    intAnzahlGefunden = var.Suchergebnis.TrefferGesamt
                Else
                    intAnzahlGefunden = 0
                End If

                If var.Suchergebnis.TrefferGesamt > 0 Then
                    intAnzahlGefunden = var.Suchergebnis.TrefferGesamt

                    If Not var.Daten Is Nothing Then
                        ' When the service reports no further records, the total becomes SatzNr
                        ' plus TrefferGesamt. In all cases it is capped at Zugang.getMaxHits,
                        ' which also limits how many records are read overall.
                        If var.Daten.WeitereVorhanden = False Then
                            intAnzahlGefunden = SatzNr + var.Suchergebnis.TrefferGesamt
                        End If
                    End If

                    If intAnzahlGefunden >= Zugang.getMaxHits Then
                        intAnzahlGefunden = Zugang.getMaxHits
                    End If

                    GefundeneTitel = var

                    CurrentSearchHandle = GefundeneTitel.Suchergebnis.Handle

                    ' Converts records one by one. A False from GefundeneDatenÜbernehmen ends the
                    ' page, empty records are skipped, and the search returns True as soon as
                    ' SatzNr reaches the capped hit count. Otherwise the loop runs until
                    ' EndeErgebnisseErreicht sees that a full page was consumed.
                    Do

                        objCurArtikel = New clsBaseArtikel
                        If Not GefundeneDatenÜbernehmen() Then Exit Do
                        If Not objCurArtikel.isLeer Then
                            ' An article without LfdNrIntern draws a new number. When that is
                            ' Nothing as well, the last finished article's number plus one is
                            ' used, and an error leaves it unset.
                            If objCurArtikel.LfdNrIntern Is Nothing Then
                                'Increase the counter for the current article
                                Try
                                    objCurArtikel.LfdNrIntern = ArtikelHandler.getLfdNrIntern()

                                    If objCurArtikel.LfdNrIntern Is Nothing Then
                                        objCurArtikel.LfdNrIntern = ArtikelHandler.fertigeArtikel(ArtikelHandler.fertigeArtikel.Count - 1).LfdNrIntern + 1
                                    End If

                                Catch ex As Exception

                                End Try
                            End If

                            AddNewArtikel(objCurArtikel)

                        End If

                        If SatzNr >= intAnzahlGefunden Then
                            Return True
                        End If

                    Loop Until Me.EndeErgebnisseErreicht = True

                    ' The index goes back to 0 for the next page's response. blnReturn stays False
                    ' unless every hit has been read.
                    intCounterDatenuebernahme = 0


                    If SatzNr >= intAnzahlGefunden Then
                        blnReturn = True
                    End If

                ElseIf ObjectHandler.Grunddaten.Allgemein.VolltextsucheWennKeineTreffer Then
                    If Not AlternativeSucheAktiv Then
                        AlternativeSucheAktiv = True
                        UpdateInfoLeiste("Über die Standardsuche wurden keine Treffer gefunden. Volltextsuche ist nun aktiviert", HinweisTyp.Ok)
                        Return Me.SucheAbsetzen
                    End If
                    Return True
                Else
                    'Keine Treffer.
                    Return True
                End If

            Catch ex As Exception
                ' Any failure, including a missing Suchergebnis, drops the current response and
                ' resets the record index, and the search is reported as finished.
                Console.WriteLine(ex.Message)
                intCounterDatenuebernahme = 0
                GefundeneTitel = Nothing
                Return True
            End Try

        Else
            Return False
        End If

        Return blnReturn

    End Function

    ''' <summary>
    ''' Looks up a single article by ISBN or EAN and returns it converted; it returns Nothing when
    ''' there are several hits or no session. ISBN is preferred over EAN. After hyphens are removed,
    ''' a 10-character value is searched as ISBN and anything else as EAN, so "3-16-148410-X" is
    ''' searched as ISBN "316148410X". Only one record is requested, and SuchTermFeld is overwritten
    ''' with this term.
    ''' </summary>
    Public Function getArtikelViaISBN(aArtikel As clsBaseArtikel) As clsBaseArtikel

        Dim varRequest As New WSCallRequest
        Dim sorter(2) As SortierungType
        sorter(0) = New SortierungType
        sorter(1) = New SortierungType
        Dim DatenBank(0) As String


        If OpenDatabase() Then

            Try
                SuchTermFeld = New QueryPartType() {New QueryPartType}
                SuchTermFeld(0).SimpleTerm = New SimpleTermType
                SuchTermFeld(0).SimpleTerm.Suchart = "RechtsUngenau"
                If aArtikel.ISBN <> "" Then
                    If Len(Replace(aArtikel.ISBN, "-", "")) = 10 Then
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "ISBN"
                    Else
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "EAN" '13
                    End If
                    SuchTermFeld(0).SimpleTerm.Suchwert = Replace(aArtikel.ISBN, "-", "")
                ElseIf aArtikel.EAN <> "" Then
                    If Len(Replace(aArtikel.EAN, "-", "")) = 10 Then
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "ISBN"
                    Else
                        SuchTermFeld(0).SimpleTerm.Suchfeld = "EAN" '13
                    End If
                    SuchTermFeld(0).SimpleTerm.Suchwert = Replace(aArtikel.EAN, "-", "")
                End If

                SuchTermFeld(0).SimpleTerm.Suchwert2 = ""

                sorter(0).Feld = SuchKrit.getSortierung()
                sorter(0).Richtung = SuchKrit.getSortierrichtung()

                If sorter(0).Feld = "Starrating" Then
                    sorter(1).Feld = "Meldenummer"
                    sorter(1).Richtung = "Aufsteigend"
                Else
                    sorter(1).Feld = "Starrating"
                    sorter(1).Richtung = "Absteigend"
                End If


                If curDB = "" Then curDB = "KNV"
                DatenBank(0) = curDB
                varRequest.SessionID = ObjectHandler.KNVSession
                varRequest.Suchen = New QueryParamType

                varRequest.Suchen.Datenbank = DatenBank
                varRequest.Suchen.Suche = SuchTermFeld
                varRequest.Suchen.Sortierung = sorter
                varRequest.Lesen = New ReadParamType
                If Zugang.AlteWarengruppensystematikAbrufen Then
                    varRequest.Lesen.NeueWarengruppen = "NO"
                Else
                    varRequest.Lesen.NeueWarengruppen = "YES"
                End If
                varRequest.Lesen.Format = "KNVXMLLangText"
                varRequest.Lesen.OhneDuplikate = "1"
                varRequest.Lesen.Handle = "KNVANFRAGE"
                varRequest.Lesen.SatzVon = 1
                varRequest.Lesen.SatzBis = 1

                varRequest.Lesen.AuswahlMultimediaDaten = New MultimediaParamType
                varRequest.Lesen.AuswahlMultimediaDaten.mmDatenLiefern = "Ja"
                varRequest.Lesen.AuswahlMultimediaDaten.mmTypFilter = {"HBILD", "IBILD"}

                varRequest.SessionID = ObjectHandler.KNVSession


                If Debugger.IsAttached Then
                    Dim xmlDoc = New clsXML
                    xmlDoc.XMLSerialize(varRequest, "C:\Temp\knv_req_ISBN.xml")
                End If

                Dim qq = KNVWeb.WSCall(varRequest)




                If qq.Suchergebnis.TrefferGesamt > 0 Then

                    intAnzahlGefunden = qq.Suchergebnis.TrefferGesamt

                    GefundeneTitel = qq

                    ' Only a unique match is converted; with several hits objCurArtikel is set to
                    ' Nothing.
                    If intAnzahlGefunden = 1 Then
                        objCurArtikel = New clsBaseArtikel
                        If GefundeneDatenÜbernehmen() Then objCurArtikel = objCurArtikel
                    Else
                        objCurArtikel = Nothing
                    End If

                    ' The record index is reset so that a later search starts reading its response
                    ' from the first record.
                    intCounterDatenuebernahme = 0

                End If

            Catch ex As Exception
                intCounterDatenuebernahme = 0
                GefundeneTitel = Nothing

            End Try

        Else
            objCurArtikel = Nothing


        End If

        Return objCurArtikel

    End Function


    ''' <summary>
    ''' Loads all titles of a publisher series into the result lists. Leading zeros are removed from
    ''' the series number before an exact search on Reihe. A first call obtains the total and a
    ''' result handle. Each loop pass then reads the next window by handle only, with Suchen
    ''' cleared, and converts its records until SatzNr reaches the total. It returns True when
    ''' finished or on failure, and False without a session.
    ''' </summary>
    Public Function getVerlagsreihe(Reihennummer As String) As Boolean

        Dim var As WSCallResponse
        Dim varRequest As New WSCallRequest
        Dim blnReturn As Boolean
        Dim sorter(2) As SortierungType
        sorter(0) = New SortierungType
        sorter(1) = New SortierungType
        Dim DatenBank(0) As String
        Dim conv As New clsConvert

        blnReturn = False

        If OpenDatabase() Then
            Try

                Dim qpta() As QueryPartType = {New QueryPartType}

                qpta(0).SimpleTerm = New SimpleTermType
                qpta(0).SimpleTerm.Suchart = "Genau"
                qpta(0).SimpleTerm.Suchfeld = "Reihe"
                qpta(0).SimpleTerm.Suchwert = conv.removeLeadingNullFromString(Reihennummer, "0")


                sorter(0).Feld = SuchKrit.getSortierung()
                sorter(0).Richtung = SuchKrit.getSortierrichtung()


                If curDB = "" Then curDB = "KNV"
                DatenBank(0) = curDB
                DatenBank(0) = curDB

                varRequest.SessionID = ObjectHandler.KNVSession
                varRequest.Suchen = New QueryParamType
                varRequest.Suchen.Datenbank = DatenBank
                varRequest.Suchen.Suche = qpta
                varRequest.Suchen.Sortierung = sorter
                varRequest.Lesen = New ReadParamType
                If Zugang.AlteWarengruppensystematikAbrufen Then
                    varRequest.Lesen.NeueWarengruppen = "NO"
                Else
                    varRequest.Lesen.NeueWarengruppen = "YES"
                End If
                varRequest.Lesen.Format = "KNVXML"
                varRequest.Lesen.OhneDuplikate = True
                varRequest.Lesen.SatzVon = SatzNr + 1
                varRequest.Lesen.SatzBis = 1

                varRequest.SessionID = ObjectHandler.KNVSession

                var = KNVWeb.WSCall(varRequest)

                intAnzahlGefunden = var.Suchergebnis.TrefferGesamt


                ' The loop relies on SatzNr advancing through GefundeneDatenÜbernehmen. The inner
                ' Do returns as soon as every hit has been converted.
                While SatzNr <= intAnzahlGefunden

                    varRequest.Lesen.SatzVon = SatzNr + 1
                    varRequest.Lesen.SatzBis = SatzNr + CInt(Zugang.propRecordsPerRead)
                    varRequest.Suchen = Nothing
                    varRequest.Lesen.Handle = var.Suchergebnis.Handle


                    var = KNVWeb.WSCall(varRequest)

                    GefundeneTitel = var


                    If var.Suchergebnis.TrefferGesamt > 0 Then


                        Do

                            objCurArtikel = New clsBaseArtikel
                            If Not GefundeneDatenÜbernehmen() Then Exit Do

                            AddNewArtikel(objCurArtikel)

                            If SatzNr >= intAnzahlGefunden Then
                                blnReturn = True
                                Return blnReturn
                            End If

                        Loop Until Me.EndeErgebnisseErreicht = True

                        intCounterDatenuebernahme = 0
                    Else
                        blnReturn = True
                    End If

                End While

            Catch ex As Exception
                intCounterDatenuebernahme = 0
                GefundeneTitel = Nothing
                blnReturn = True

            End Try

        Else
            Return False
        End If

        Return blnReturn

    End Function

#End Region

#Region "Register"

    ''' <summary>
    ''' Fetches index entries that start at SuchString in the given register field and move forward
    ''' ("Vor") for anzahlTreffer entries across the given databases. The response is handed to the
    ''' register form through Invoke, so the form's handler runs on its UI thread. When there is no
    ''' session or the call fails, an empty WSCallResponse is handed over instead; errors in that
    ''' hand-over are swallowed.
    ''' </summary>
    Public Sub getRegister(ByVal SuchString As String, ByVal RegisterArt As String, DatenbankArray() As String, ByRef frmRegister As Register, anzahlTreffer As Integer)

        Dim var As WSCallResponse
        Dim varRequest As New WSCallRequest
        Dim sorter(2) As SortierungType
        sorter(0) = New SortierungType
        sorter(1) = New SortierungType
        Dim DatenBank(0) As String

        varRequest.Register = New RegisterParamType
        If OpenDatabase() Then

            varRequest.SessionID = ObjectHandler.KNVSession


            varRequest.Register.RegisterFeld = RegisterArt
            varRequest.Register.StartWert = SuchString

            varRequest.Register.Datenbank = DatenbankArray

            varRequest.Register.Anzahl = anzahlTreffer
            varRequest.Register.Richtung = "Vor"

            Try
                var = KNVWeb.WSCall(varRequest)

            Catch ex As Exception
                var = New WSCallResponse
            End Try
        Else
            var = New WSCallResponse
        End If

        Try
            frmRegister.Invoke(New Register.Delegate_RegisterResponseKNV(AddressOf frmRegister.AddRegisterKNV.Invoke), var)
        Catch ex As Exception

        End Try

    End Sub

#End Region

#Region " Hilfsmehtoden "

    ''' <summary>
    ''' Files an article in the result list that matches curDB and updates that list's hit counter
    ''' button, then adds the article to the main form's list. Both form updates go through Invoke,
    ''' so a worker thread can call this. Databases other than DB_KNV and DB_KNVBG go into the
    ''' DB_KNV list without a counter update. All exceptions are swallowed.
    ''' </summary>
    Public Sub AddNewArtikel(ByVal Artikel As clsBaseArtikel)

        Try
            Select Case curDB
                Case SuchArt.DB_KNV
                    ArtikelHandler.GefundeneArtikel_KNV.Add(Artikel)
                    ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_KNV, intAnzahlGefunden)
                Case SuchArt.DB_KNVBG
                    ArtikelHandler.GefundeneArtikel_KNVBG.Add(Artikel)
                    ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_HighlightAnzahlGefunden(AddressOf ObjectHandler.MainForm.setHighlight.Invoke), ObjectHandler.MainForm.cmd_KNVBG, intAnzahlGefunden)
                Case Else
                    ArtikelHandler.GefundeneArtikel_KNV.Add(Artikel)

            End Select

            ObjectHandler.MainForm.Invoke(New Artikel_Suchen.Delegate_ArtikeltoForm(AddressOf ObjectHandler.MainForm.AddArtikelToForm.Invoke), Artikel)

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Cleans a long text. It removes markers made of Chr(186), a two-digit number from 01 to 20
    ''' and Chr(186), turns the double-escaped "&amp;amp;gt;" and "&amp;amp;lt;" into angle
    ''' brackets, replaces &lt;br&gt; with line breaks and then strips tags. Line breaks survive
    ''' because &lt;br&gt; is replaced before RemoveHTML runs; the decoded brackets are stripped
    ''' along with the real tags.
    ''' </summary>
    Private Function getKNVLangtext(ByVal str As String) As String

        Dim Counter As Integer
        Dim tmpString As String

        tmpString = str

        For Counter = 1 To 20
            tmpString = Replace(tmpString, Chr(186) & Format(Counter, "00") & Chr(186), "")
        Next
        tmpString = Replace(tmpString, "&amp;gt;", ">")
        tmpString = Replace(tmpString, "&amp;lt;", "<")

        tmpString = Replace(tmpString, "<br>", vbNewLine)

        getKNVLangtext = RemoveHTML(tmpString)

    End Function

    Public Function RemoveHTML(ByVal Text As String) As String

        If Text Is Nothing Then
            Return ""
        Else
            ' The non-greedy pattern removes each tag on its own, so "<b>Neu</b> im Handel"
            ' becomes "Neu im Handel".
            Return Regex.Replace(Text, "<.*?>", "")
        End If

    End Function

    ''' <summary>
    ''' True once a full page of propRecordsPerRead records has been converted from the current
    ''' response. SucheAbsetzen and getVerlagsreihe use it to end their inner loops.
    ''' </summary>
    Protected Overrides Function EndeErgebnisseErreicht() As Boolean

        If intCounterDatenuebernahme < Zugang.propRecordsPerRead Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reports the end of the search on every call.
    ''' </summary>
    Protected Overrides Function EndeSucheErreicht() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Sends a single stock or order request in one self-contained call. Login info and Logout
    ''' "Yes" go in the same request, so no stored session is used or changed. Art picks the
    ''' operation: "Bestellung" orders, "Storno" cancels, and "Anfrage" or any other text queries.
    ''' It returns the service's OLA part, or an empty OLAResponseType when the call throws.
    ''' </summary>
    Public Function StartQuickOla(artikel As clsBaseArtikel, Menge As Integer, Art As String, Optional Nummerntyp As String = "ISBN", Optional AbholerName As String = "", Optional UnterVerkehrsNr As String = "", Optional Bestellzeichen As String = "", Optional Abteilung As String = "", Optional Vormerken As Boolean = False) As OLAResponseType


        Dim varRequest As New WSCallRequest
        Dim objOlaAntwort As WSCallResponse

        varRequest.OLA = New OLAParamType

        If Art = "Bestellung" Then
            varRequest.OLA.Art = "Bestellung"
        ElseIf Art = "Anfrage" Then
            varRequest.OLA.Art = "Abfrage"
        ElseIf Art = "Storno" Then
            varRequest.OLA.Art = "Bestellstorno"
        Else
            varRequest.OLA.Art = "Abfrage"
        End If

        StartQuickOla = Nothing
        varRequest.LoginInfo = Me.getLoginInfoType()
        varRequest.Logout = "Yes"

        With varRequest.OLA
            .OLAItem = {New OLACallRecordType}
            With .OLAItem(0)
                'Menge MUSS zwingend gesetzt werden
                .Menge = Menge

                If varRequest.OLA.Art = "Abfrage" Then
                    .MengeSpecified = False
                Else
                    .MengeSpecified = True
                End If

                .Bestellnummer = New OLABestellnummerType
                .Bestelldaten = New OLABestelldatenType
                .Bestelldaten.Bestellzeichen = Bestellzeichen
                .Bestelldaten.Abholname = AbholerName

                .Bestelldaten.Abteilung = Abteilung

                ' Vormerken sets the reservation flag and tells the service to ignore the stored
                ' reservation setting; otherwise that setting applies.
                If Vormerken Then
                    .Bestelldaten.Vormerkkennzeichen = "J"
                    .Bestelldaten.VormerkeinstellungBeachten = "Nein"
                Else
                    .Bestelldaten.VormerkeinstellungBeachten = "Ja"
                End If


                ' EAN takes precedence over ISBN. Hyphens are removed on the caller's article
                ' object itself; a 13-character number goes to the EAN slot and anything else to
                ' the ISBN slot.
                If artikel.EAN <> "" Then

                    artikel.EAN = artikel.EAN.Replace("-", "")

                    If artikel.EAN.Length = 13 Then
                        .Bestellnummer.EAN = artikel.EAN
                    Else
                        .Bestellnummer.ISBN = artikel.EAN
                    End If

                ElseIf artikel.ISBN <> "" Then
                    artikel.ISBN = artikel.ISBN.Replace("-", "")
                    If artikel.ISBN.Length = 13 Then
                        .Bestellnummer.EAN = artikel.ISBN
                    Else
                        .Bestellnummer.ISBN = artikel.ISBN
                    End If
                End If
                ' Every request leaves with Menge 99 and MengeSpecified True, in place of the
                ' values set above.
                .Menge = 99
                .MengeSpecified = True

            End With

        End With


        Try
            objOlaAntwort = KNVWeb.WSCall(varRequest)
            StartQuickOla = objOlaAntwort.OLAResponse
        Catch ex As Exception
            GefundeneTitel = Nothing
            StartQuickOla = New OLAResponseType
        End Try


    End Function


    ''' <summary>
    ''' Orders an e-book for an article found through DB_KNV or DB_KNVBG. It requires a non-empty
    ''' EAN, format and country code; each missing precondition shows a push message instead of
    ''' calling the service. The order goes out with login info and Logout "Yes" in one call. It
    ''' returns the e-book part of the reply, or Nothing when no call was made or the call failed.
    ''' </summary>
    Public Function OrderEbook(artikel As clsBaseArtikel, Auftragsreferenz As String, Format As String, Optional Kundenname As String = "", Optional LänderCode As String = "DE") As EBOResponseType


        Dim objRequest As New WSCallRequest
        Dim objResponse As WSCallResponse = Nothing

        If artikel IsNot Nothing Then

            If artikel.DatenbankHerkunft = SuchArt.DB_KNV Or artikel.DatenbankHerkunft = SuchArt.DB_KNVBG Then

                If Format <> "" And LänderCode <> "" Then

                    If artikel.EAN <> String.Empty Then
                        objRequest.EBookBestellung = New EBOParamType
                        objRequest.EBookBestellung.Datenformat = ""
                        With objRequest.EBookBestellung
                            .EBOItem = {New EBOCallRecordType}

                            .EBOItem(0).Bestellnummer = New EBOBestellnummerType
                            .EBOItem(0).Bestellnummer.EAN = artikel.EAN
                            .EBOItem(0).Format = Format
                            .EBOItem(0).ReferenzEndKunde = Kundenname
                            .EBOItem(0).AuftragsReferenz = Auftragsreferenz
                            .EBOItem(0).LaenderCode = LänderCode

                        End With

                        objRequest.LoginInfo = getLoginInfoType()
                        objRequest.Logout = "Yes"

                        Try
                            objResponse = KNVWeb.WSCall(objRequest)
                        Catch ex As Exception
                        End Try
                    Else
                        'Keine Bestellnummer vorhanden
                        objUtil.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da keine Bestellnummer gefunden wurde", 10)
                    End If
                Else
                    'Format oder Ländercode fehlt
                    objUtil.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da kein Format oder kein Ländercode angegeben wurde", 10)
                End If


            Else
                'Dieser Artikel stammt nicht von KNV
                objUtil.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da der Artikel nicht bei KNV bibliografiert wurde", 10)
            End If
        Else
            'Kein Artikel gefunden
            objUtil.showPushInfo("Ebook-Bestellung kann nicht durchgeführt werden, da der dazugehörige Artikel nicht gefunden wurde.", 10)
        End If


        ' objResponse stays Nothing when a check failed or WSCall threw, since that exception is
        ' swallowed.
        If objResponse Is Nothing Then Return Nothing

        Return objResponse.EBOResponse
    End Function


#End Region

End Class
