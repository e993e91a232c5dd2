' Wraps an article from ArtikelBase with the request and response values of an OLA query or order,
' held in the Phone_ properties. Constructors fill the request either from caller arguments or
' from a saved supplier order header and position row. The header decides the supplier address,
' and its BarsortimentProfilEnum decides Phone_OlaProfil. StartOla and StartBestellung both go
' through RunApi, which picks runBratavan or runZeitfracht by that profile and otherwise records
' an error. Every path returns this same instance; the Zeitfracht path copies messages and
' quantities from the first response item back into the properties.
Imports System.Xml.Serialization
Imports Belletra.Adressen.Allgemein

''' <summary>
''' Results are written into this instance, and the start methods return Me, so callers read the
''' outcome from the object they started.
''' </summary>
Public Class BaseOlaArtikel
    Inherits ArtikelBase

    ''' <summary>
    ''' Assigned only in SetKopfRowDaten when a header row exists, so the profile-based constructors
    ''' leave it Nothing; runBratavan and runZeitfracht read it only when BestKopfRow_ref is set.
    ''' </summary>
    Public AdrZielLieferant As Adresse

    ''' <summary>
    ''' Starts as an empty string, so the getter does not return Nothing before the first
    ''' assignment.
    ''' </summary>
    Private _Phone_Bestellzeichen As String = ""

    ''' <summary>
    ''' Bestellkopfsatz falls Bestellung geladen wird
    ''' </summary>
    Public Property BestKopfRow_ref As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow

    ''' <summary>
    ''' Bestellposset falls Bestellung geladen wird
    ''' </summary>
    Public Property BestPosRow_ref As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow

    ''' <summary>
    ''' Sets only the profile; no header or position row is loaded, so both run methods take their
    ''' branch that sends the caller's Phone_ values.
    ''' </summary>
    Public Sub New(ByVal profil As eOlaProfil)
        MyBase.New
        Me.Nachlesen(False)
        Phone_OlaProfil = profil
    End Sub

    ''' <summary>
    ''' The profile is taken as given here, while the row-based constructors derive it from the
    ''' supplier address. BestKopfRow_ref stays Nothing, and Beszellzeichen passes through the
    ''' Phone_Bestellzeichen setter, which strips line breaks.
    ''' </summary>
    Public Sub New(ByVal profil As eOlaProfil, ByVal ArtikelIdent As Long, ByVal Bestellmenge As Double, ByVal Beszellzeichen As String, ByVal BestellReferenz As String, ByVal Vormerken As Boolean, ByVal Abteilung As Short, ByVal VerlagsBestellung As Boolean, ByVal Adressat As Short, ByVal Versandart As Short)
        MyBase.New(ArtikelIdent, EingrenzungSuche.Keine, "")
        'Set defaults
        Nachlesen(False)
        Phone_Request_Bestellmenge = Bestellmenge
        Phone_Bestellzeichen = Beszellzeichen
        Phone_OlaProfil = profil
        Phone_Bestellreferenz = BestellReferenz
        Phone_Vormerken = Vormerken
        Phone_Abteilung = Abteilung
        Phone_Verlagsauslieferung = VerlagsBestellung
        Phone_Adressat = Adressat
        Phone_Versandart = Versandart


    End Sub

    ''' <summary>
    ''' FirstOrDefault yields Nothing when no row matches; SetKopfRowDaten then sets the profile to
    ''' Undefiniert, and SetDetailRowDaten skips copying.
    ''' </summary>
    Public Sub New(ByVal ArtikelIdent As Long, ByVal BestellVorgangNr As Long, ByVal BestellLfdNr As Integer)
        MyBase.New(ArtikelIdent, EingrenzungSuche.Keine, "")
        'Set defaults
        Nachlesen(False)
        'Lese Kopfdaten
        Using ta As New LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
            BestKopfRow_ref = ta.GetDataByVorgangNr(BestellVorgangNr).FirstOrDefault
        End Using

        Using ta As New LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
            BestPosRow_ref = ta.GetDataBy_VorgangNr_LfdNr(BestellVorgangNr, BestellLfdNr).FirstOrDefault
        End Using

        ' The header goes first because SetDetailRowDaten may fall back to
        ' AdrZielLieferant.DefaultAbteilung, which only SetKopfRowDaten assigns.
        SetKopfRowDaten(BestKopfRow_ref)
        SetDetailRowDaten(BestPosRow_ref)
    End Sub

    ''' <summary>
    ''' Uses rows the caller already holds, with no database read here; a Nothing rowKopf leaves the
    ''' profile Undefiniert.
    ''' </summary>
    Public Sub New(RowPos As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow, rowKopf As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
        MyBase.New(RowPos.Artikelident, EingrenzungSuche.Keine, "")
        'Set defaults
        Nachlesen(False)
        SetKopfRowDaten(rowKopf)
        SetDetailRowDaten(RowPos)

    End Sub

    ''' <summary>
    ''' The header is looked up by RowPos.VorgangNr, so only the position row must be supplied.
    ''' </summary>
    Public Sub New(RowPos As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)
        MyBase.New(RowPos.Artikelident, EingrenzungSuche.Keine, "")
        'Set defaults
        Nachlesen(False)
        'Lese Kopfdaten
        Using ta As New LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
            BestKopfRow_ref = ta.GetDataByVorgangNr(RowPos.VorgangNr).FirstOrDefault
        End Using

        SetKopfRowDaten(BestKopfRow_ref)
        SetDetailRowDaten(RowPos)
    End Sub

    ''' <summary>
    ''' Stores the header even when it is Nothing, so BestKopfRow_ref reflects the last call; that
    ''' reference later decides whether the run methods check the supplier profile.
    ''' </summary>
    Private Sub SetKopfRowDaten(rowKopf As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
        BestKopfRow_ref = rowKopf
        If rowKopf IsNot Nothing Then
            Phone_LieferantNr = rowKopf.LieferantNr
            ' The address is built from the header's supplier number in group Lieferant, and
            ' Nachlesen runs on it before BarsortimentProfilEnum is read.
            AdrZielLieferant = New Adresse(rowKopf.LieferantNr, AdrGruppe.Lieferant)
            AdrZielLieferant.Nachlesen()
            ' The profile comes from the supplier address, not from a caller. BratavanPhone and
            ' BratavanPhoneENVE call Zeitfracht. BratavanFax, Bratavan, BratavanFaxEnve and BratavanDVD call
            ' Bratavan. Any other value leaves no OLA target.
            Select Case AdrZielLieferant.BarsortimentProfilEnum
                Case Basis.AdressEnums.eBarsortimentProfil.BratavanPhoneENVE, Basis.AdressEnums.eBarsortimentProfil.BratavanPhone
                    Phone_OlaProfil = eOlaProfil.Zeitfracht
                Case Basis.AdressEnums.eBarsortimentProfil.BratavanFax, Basis.AdressEnums.eBarsortimentProfil.Bratavan, Basis.AdressEnums.eBarsortimentProfil.BratavanFaxEnve, Basis.AdressEnums.eBarsortimentProfil.BratavanDVD
                    Phone_OlaProfil = eOlaProfil.Bratavan
                Case Else
                    Phone_OlaProfil = eOlaProfil.Undefiniert
            End Select
        Else
            ' Without a header there is no supplier to inspect, so a later RunApi reports the
            ' unknown-profile error.
            Phone_OlaProfil = eOlaProfil.Undefiniert
        End If
    End Sub

    ''' <summary>
    ''' Copies the saved position into the request properties; the reference string is built from
    ''' VorgangNr and LfdNr by FormatVorgang_LfdNr.
    ''' </summary>
    Private Sub SetDetailRowDaten(rowPos As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow)

        BestPosRow_ref = rowPos
        If rowPos IsNot Nothing Then
            ' Abholername becomes the order mark and passes through the setter that removes line
            ' breaks.
            Phone_Bestellzeichen = rowPos.Abholername
            Phone_Bestellreferenz = LiBraS.Artikel.Datenzugriff.ArtikelBestellungen.FormatVorgang_LfdNr(rowPos.VorgangNr, rowPos.LfdNr)
            Phone_Request_Bestellmenge = rowPos.Menge
            Phone_Vormerken = rowPos.Vormerken
            Phone_Versandart = rowPos.Versandart
            Phone_Adressat = rowPos.Adressat
            Phone_Abteilung = rowPos.Abteilung
            ' When UtilShort.NumLeer reports the department as empty, the supplier's default is
            ' used, which relies on AdrZielLieferant from the header step.
            If Basis.Datentypen.UtilShort.NumLeer(Phone_Abteilung) Then
                Phone_Abteilung = AdrZielLieferant.DefaultAbteilung
            End If


            ' Only the text "J" after NZ sets Verlagsauslieferung; any other value gives False.
            If Quatero.Basis.Datentypen.UtilString.NZ(rowPos.Verlagsauslieferung) = "J" Then
                Phone_Verlagsauslieferung = True
            Else
                Phone_Verlagsauslieferung = False
            End If
        End If
    End Sub


    '***********************************************
    'ReadOnlyWerte
    '***********************************************
    Public Enum eOlaProfil
        ''' <summary>
        ''' The default value; RunApi answers it with the "Unbekanntes OLA Profil" error.
        ''' </summary>
        Undefiniert = 0
        Bratavan = 1
        Zeitfracht = 2
    End Enum

    ''' <summary>
    ''' Gesamtmenge bestellt geliefert aber noch nicht lieferbar. Auch Weitergeleitet 
    ''' Wenn Vorgemerkt dann enspricht die Anzahl der Zahl der Vormerkungen.
    ''' Wird nicht explizit gespeichter
    ''' </summary>
    Public ReadOnly Property Phone_Response_MengeBestellt As Double
        Get
            ' Example: not reserved, reported 5, MengeOffen 2 gives 3; with MengeVorgemerkt above
            ' zero the reported 5 is returned unchanged.
            If Phone_Response_Vorgemerkt Then
                'Bei einer vorgemerkten Position ist die vorgemerkte Zahl gleich der Menger aus Bestellung
                Return Phone_Response_RückmeldungMengeBestellt
            Else
                Return Phone_Response_RückmeldungMengeBestellt - Phone_MengeOffen
            End If
        End Get
    End Property

    ''' <summary>
    ''' Bestellung ist Vorgemerkt
    ''' </summary>
    Public ReadOnly Property Phone_Response_Vorgemerkt As Boolean
        Get
            ' Derived from the response quantity rather than from Phone_Vormerken, so it is true
            ' whenever MengeVorgemerkt is above zero.
            Return Phone_MengeVorgemerkt > 0
        End Get
    End Property

    Public Property Phone_VormerkenAufArtikelEbeneErlaubt As Boolean
    Public Property Phone_Request_Bestellmenge As Double = 0

    ''' <summary>
    ''' Private; in this class it is written by runZeitfracht, the reset in RunApi and
    ''' SetResponse_MengeBestellt, and read only through Phone_Response_MengeBestellt.
    ''' </summary>
    Private Property Phone_Response_RückmeldungMengeBestellt As Double = 0

    ''' <summary>
    ''' Setzt die bestellmenge über die OLA Ebene, falls nicht aus dem OLA gesetzt
    ''' </summary>
    Public Sub SetResponse_MengeBestellt(Menge As Double)
        ' Public way to set the otherwise private reported quantity; runZeitfracht writes the same
        ' field directly.
        Phone_Response_RückmeldungMengeBestellt = Menge
    End Sub

    ''' <summary>
    ''' Sichern Vormerkflag als Bestellung. Bei Sofortbestellung immer false
    ''' </summary>
    Public Property Phone_Vormerken As Boolean
    ''' <summary>
    ''' Positions Satz in der Datenbank. In Manchen Zeilen kann das sich ändern. Darum die Information sichern auch wenn nicht wirklich notwendig
    ''' </summary>
    Public Property Phone_PositionsRefNr As String
    ''' <summary>
    ''' Interne Referenz
    ''' </summary>
    Public Property Phone_Bestellreferenz As String
    ''' <summary>
    ''' SynonymeReferenz im Backend. Am Band aufzuücken
    ''' </summary>
    Public Property Phone_Bestellzeichen As String
        Get
            Return _Phone_Bestellzeichen
        End Get
        Set(value As String)
            ' Line breaks are removed only from text with visible content; Nothing, empty or
            ' whitespace-only values are stored as given.
            If Not String.IsNullOrWhiteSpace(value) Then
                value = Quatero.Basis.Datentypen.UtilString.ReplaceZeilenumbrüche(value, "")
            End If

            _Phone_Bestellzeichen = value
        End Set
    End Property
    Public Property Phone_LieferantNr As Long = 0
    Public Property Phone_Abteilung As Short
    Public Property Phone_Verlagsauslieferung As Boolean
    Public Property Phone_Adressat As Short
    Public Property Phone_Versandart As Short
    Public Property Phone_MengeWeitergeleitet As Double
    Public Property Phone_MengeGeliefert As Double
    Public Property Phone_MengeOffen As Double
    Public Property Phone_MengeVorgemerkt As Double

    Public Property Phone_Meldenummer As String
    Public Property Phone_MeldeText As String
    Public Property Phone_Bestand As Double
    ''' <summary>
    ''' Starts Undefiniert; the row-based constructors overwrite it from the supplier address, the
    ''' others from the caller's argument.
    ''' </summary>
    Public Property Phone_OlaProfil As eOlaProfil = eOlaProfil.Undefiniert

    Public Property Phone_Error As String = ""
    ''' <summary>
    ''' Set True only by a successful runZeitfracht; runBratavan changes it only on a profile
    ''' mismatch, and Phone_Error is written only on failure paths.
    ''' </summary>
    Public Property Phone_OK As Boolean = False


    '***********************************************
    'Procedure/Function
    '***********************************************

    Public Function StartOla() As BaseOlaArtikel
        ' Status query; it shares the dispatch with StartBestellung and differs only in the query
        ' type passed.
        Return Me.RunApi(OlaAbfrageTyp.Abfrage)

    End Function

    ''' <summary>
    ''' Startet Bestellung. Wird in der Artikel Suche manuell aufgerufen
    ''' </summary>
    Public Function StartBestellung() As BaseOlaArtikel
        Return RunApi(OlaAbfrageTyp.SofortBestellung)

    End Function

    ''' <summary>
    ''' Abfrage leads to getBratavanBestand or BestellstatusAbfragen, and SofortBestellung to
    ''' BestellungAbsetzen or Bestellung, depending on the profile.
    ''' </summary>
    Public Enum OlaAbfrageTyp
        Abfrage
        ''' <summary>Wird in der Artikel Suche manuell aufgerufen</summary>
        SofortBestellung
    End Enum

    ''' <summary>
    ''' Both known profiles return directly, so the reset below runs only for Undefiniert or any
    ''' other value.
    ''' </summary>
    Private Function RunApi(ByVal AbfrageTyp As OlaAbfrageTyp) As BaseOlaArtikel
        Select Case Phone_OlaProfil
            Case Is = eOlaProfil.Bratavan
                Return runBratavan(AbfrageTyp)
            Case Is = eOlaProfil.Zeitfracht
                Return runZeitfracht(AbfrageTyp)
        End Select

        ' Clears response values so quantities and messages from an earlier run do not appear next
        ' to the unknown-profile error.
        Phone_Vormerken = False
        Phone_MengeVorgemerkt = 0
        Phone_MengeWeitergeleitet = 0
        Phone_Response_RückmeldungMengeBestellt = 0
        Phone_Meldenummer = ""
        Phone_MeldeText = ""
        Phone_Response_RückmeldungMengeBestellt = 0
        Phone_MengeVorgemerkt = 0

        Phone_OK = False
        Phone_Error = "Unbekanntes OLA Profil"
        Return Me

    End Function


    ''' <summary>
    ''' Covered über das Namesegment LiBras
    ''' </summary>
    Private Function runBratavan(ByVal AbfrageTyp As OlaAbfrageTyp) As BaseOlaArtikel
        ' Both connector calls receive this instance itself rather than separate values.
        Dim ola As New Belletra.ApiConnector.BratavanPhoneApi.BratavanPhoneCall
        Dim res As Belletra.ApiConnector.BratavanPhoneApi.BratavanOlaResult
        ' With a saved header the supplier's profile is checked first; without one the caller's
        ' values are sent with no profile check.
        If BestKopfRow_ref IsNot Nothing Then
            Select Case AdrZielLieferant.BarsortimentProfilEnum
                ' With a saved header only Bratavan, BratavanFax and BratavanFaxEnve pass. BratavanDVD,
                ' although mapped to the Bratavan profile above, ends here with the mismatch
                ' error.
                Case Is = Basis.AdressEnums.eBarsortimentProfil.Bratavan, Basis.AdressEnums.eBarsortimentProfil.BratavanFax, Basis.AdressEnums.eBarsortimentProfil.BratavanFaxEnve
                    'es kann nur Bratavan gehen
                Case Else
                    Phone_OK = False
                    Phone_Error = String.Format("Ziel Profil Bratavan stimmt nicht mit Lieferanten Profil {0} überein.", AdrZielLieferant.BarsortimentProfilEnum.ToString)
                    Return Me
            End Select
            Select Case AbfrageTyp
                Case Is = OlaAbfrageTyp.Abfrage
                    res = ola.getBratavanBestand(Me)
                Case Is = OlaAbfrageTyp.SofortBestellung
                    res = ola.BestellungAbsetzen(Me)
            End Select
        Else
            Select Case AbfrageTyp
                Case Is = OlaAbfrageTyp.Abfrage
                    res = ola.getBratavanBestand(Me)
                Case Is = OlaAbfrageTyp.SofortBestellung
                    res = ola.BestellungAbsetzen(Me)
            End Select
        End If
        Return Me
    End Function

    ''' <summary>
    ''' Returns a VerkehrsNr for the position. If RandomLieferantZuordnung reports assignments for
    ''' its UrLieferantNr, it uses that supplier's address number. Otherwise it uses the
    ''' sender-specific number from clsArtikelBestellPos. Returns empty when pos is Nothing or the
    ''' chosen source yields nothing; an empty address number is not followed by the sender-specific
    ''' lookup.
    ''' </summary>
    Private Function getZeitfrachtUnterVKN(Optional ByVal pos As LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsRow = Nothing) As String
        If pos IsNot Nothing Then
            Dim ag As Integer = pos.UrLieferantNr
            Dim AnzAg As Integer
            Dim agRow As LiBraS.Artikel.Datenzugriff.tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenRow = Nothing
            AnzAg = LiBraS.Artikel.Datenzugriff.ArtikelBestellungen.RandomLieferantZuordnung(ag, agRow)
            If AnzAg > 0 Then
                'Lieferant Row mit ablageverkehrsnummer nehmen
                Dim verkehrsNr As String = Quatero.Basis.Datentypen.UtilString.NZ(Quatero.Basis.Datenbank.SQLConnect.DLookUp("VerkehrsNr", "Adressen", "Gruppe=3 AND Nummer=" & pos.UrLieferantNr), "")
                If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(verkehrsNr) Then
                    'Umleitung via AblageLieferant gefunden
                    Return verkehrsNr
                End If
            Else
                'Keine Umleitung via Lieferantenzuordunge, ggf Absenderspezifisch erzeung der eindeutigen Verkehrsnummer für den einzelen Vorgang
                Dim bvc As New LiBraS.Artikel.Datenzugriff.clsArtikelBestellVorgangCollection
                ' AddVorgangNr on a fresh collection loads the header along with the position, so
                ' the sender-specific number can be read from bpos.
                Dim bpos As New LiBraS.Artikel.Datenzugriff.clsArtikelBestellPos(bvc.AddVorgangNr(pos.VorgangNr), pos) 'holt gleich die kopfdaten
                If bpos.VerkehrsnummerAbsenderAbweichend <> "" Then
                    Return bpos.VerkehrsnummerAbsenderAbweichend
                End If
            End If
        End If
        Return ""
    End Function

    Private Function runZeitfracht(ByVal AbfrageTyp As OlaAbfrageTyp) As BaseOlaArtikel
        Dim zfret As LiBraSBiblio.clsZeitfrachtOlaResponse = Nothing

        ' If no API object is available, the run ends with an error before any request is built.
        Dim api As LiBraSBiblio.clsZeitfrachtAPI = GlobalVar.OnlineSuche.getKNVObject
        If api Is Nothing Then
            Phone_OK = False
            Phone_Error = "Zeitfracht OnlineBib Objekt konnte nicht geladen werden"
            Return Me
        Else
            ' Derived from BestPosRow_ref, so without a saved position the number is empty.
            Dim verkehrsnummer As String = getZeitfrachtUnterVKN(Me.BestPosRow_ref)
            If Me.BestKopfRow_ref IsNot Nothing Then
                ' With a saved header only BratavanPhone is sent. BratavanPhoneENVE maps to
                ' Zeitfracht but sends nothing, so zfret stays Nothing and the "Rückmeldung
                ' nicht vorhanden" error follows.
                Select Case AdrZielLieferant.BarsortimentProfilEnum
                    Case Is = Basis.AdressEnums.eBarsortimentProfil.BratavanPhone
                        Select Case AbfrageTyp
                            Case OlaAbfrageTyp.Abfrage
                                ' With a header, the mark, department and reservation flag come
                                ' from the saved position row, not from the Phone_ properties;
                                ' Abholername fills both name arguments, and the order reference
                                ' is sent only for Bestellung.
                                zfret = api.StartQuickOla(ISBN, Phone_Request_Bestellmenge, LiBraSBiblio.clsZeitfrachtAPI.ZeitfrachtFunction.BestellstatusAbfragen, "ISBN", BestPosRow_ref.Abholername, verkehrsnummer, BestPosRow_ref.Abholername, BestPosRow_ref.Abteilung, BestPosRow_ref.Vormerken, "")
                            Case OlaAbfrageTyp.SofortBestellung
                                zfret = api.StartQuickOla(ISBN, Phone_Request_Bestellmenge, LiBraSBiblio.clsZeitfrachtAPI.ZeitfrachtFunction.Bestellung, "ISBN", BestPosRow_ref.Abholername, verkehrsnummer, BestPosRow_ref.Abholername, BestPosRow_ref.Abteilung, BestPosRow_ref.Vormerken, Phone_Bestellreferenz)
                        End Select
                    Case Else
                        'nicht ausführen
                End Select
            Else
                Select Case AbfrageTyp
                    Case OlaAbfrageTyp.Abfrage
                        ' Without a header the current Phone_ values are sent, and
                        ' Phone_Bestellzeichen fills both the mark and the name argument.
                        zfret = api.StartQuickOla(ISBN, Phone_Request_Bestellmenge, LiBraSBiblio.clsZeitfrachtAPI.ZeitfrachtFunction.BestellstatusAbfragen, "ISBN", Phone_Bestellzeichen, verkehrsnummer, Phone_Bestellzeichen, Phone_Abteilung, Phone_Vormerken, "")
                    Case OlaAbfrageTyp.SofortBestellung
                        zfret = api.StartQuickOla(ISBN, Phone_Request_Bestellmenge, LiBraSBiblio.clsZeitfrachtAPI.ZeitfrachtFunction.Bestellung, "ISBN", Phone_Bestellzeichen, verkehrsnummer, Phone_Bestellzeichen, Phone_Abteilung, Phone_Vormerken, Phone_Bestellreferenz)
                End Select
            End If

            ' Covers both a skipped call, where zfret stays Nothing, and a response that carries
            ' no status.
            If zfret Is Nothing OrElse zfret.status Is Nothing Then
                Phone_OK = False
                Phone_Error = "Zeitfracht OLA Rückmeldung nicht vorhanden"
                Return Me
            Else
                ' Only error number 0 counts as success, and only the first response item is read.
                If zfret.status.fehlerNummer = 0 Then
                    Phone_Meldenummer = zfret.responseItems(0).meldeNummer.ToString
                    Phone_MeldeText = zfret.responseItems(0).meldeText
                    Phone_Response_RückmeldungMengeBestellt = zfret.responseItems(0).lieferbareMenge
                    Phone_MengeVorgemerkt = zfret.responseItems(0).vorgemerkteMenge

                    If zfret.responseItems(0).kennzeichenVormerkung IsNot Nothing Then
                        'Entsprechend sind 3 fälle zu untescheiden Vormerkung inklusive Menge/Vorgemerkte Menge/ keine Vormerkung
                        Select Case zfret.responseItems(0).kennzeichenVormerkung
                            ' Reservation including quantity: request 5 with 3 reserved gives
                            ' MengeOffen 2 and nothing forwarded.
                            Case Is = "J"
                                Phone_Vormerken = True
                                Phone_MengeOffen = Phone_Request_Bestellmenge - Phone_MengeVorgemerkt
                                Phone_MengeWeitergeleitet = 0
                            ' Reservation with forwarding: request 5 with 3 reserved gives 2
                            ' forwarded, and MengeOffen mirrors that 2.
                            Case Is = "O"
                                Phone_Vormerken = True
                                Phone_MengeWeitergeleitet = Phone_Request_Bestellmenge - Phone_MengeVorgemerkt
                                Phone_MengeOffen = Phone_MengeWeitergeleitet
                            ' Phone_Response_MengeBestellt uses the MengeVorgemerkt just received
                            ' and the MengeOffen still held. Example: deliverable 4, reserved 0,
                            ' open 0, request 5 gives 4 ≤ 5, so reservation, forwarding and the
                            ' reported quantity are cleared. Above the request, they stay as
                            ' received.
                            Case Else
                                'Zustnätig für Sofortbestellung und Status
                                If Phone_Response_MengeBestellt <= Phone_Request_Bestellmenge Then
                                    Phone_Vormerken = False
                                    Phone_MengeVorgemerkt = 0
                                    Phone_MengeWeitergeleitet = 0
                                    Phone_Response_RückmeldungMengeBestellt = 0

                                End If
                        End Select
                    Else
                        ' Without a reservation mark, reservation and forwarding are cleared, but
                        ' the reported deliverable quantity is kept.
                        Phone_Vormerken = False
                        Phone_MengeVorgemerkt = 0
                        Phone_MengeWeitergeleitet = 0
                    End If
                    Phone_OK = True
                    Return Me
                Else
                    Phone_OK = False
                    ' The error text combines the error number, the error text and its detail from
                    ' the response status.
                    Phone_Error = String.Format("ZF Fehler; Nr {0} -> {1} {2}", zfret.status.fehlerNummer, zfret.status.fehlerText, zfret.status.fehlertextdetail)
                    Return Me
                End If
            End If
        End If


    End Function




End Class
