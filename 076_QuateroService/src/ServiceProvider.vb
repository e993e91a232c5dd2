' Pulls newly created orders from a SOAP order service and stores each one locally as an
' AuftragPark record, then reports them back to the server as received. The constructor loads
' client, user name and password from stored settings and opens the settings dialog if any of them
' is empty. Every service call passes these three values as arguments. Each call builds a fresh
' binding and endpoint from GetWebServiceURL. Server errors come back in ErrCode/ErrText and are
' shown with MsgBox. A call that fails returns 0 or False instead of throwing.
Imports Quatero.Service.EvrovanAuftragService
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.FormsCore
Imports Quatero.WebserviceClient
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Vorgaben
Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.ServiceModel.Description
Imports System.ServiceModel.Security

Public Class ServiceProvider

    ''' <summary>
    ''' Constructing this class can open a modal settings dialog, because credentials are loaded
    ''' here.
    ''' </summary>
    Public Sub New()
        LoadZugangsdaten()
    End Sub
    ''' <summary>
    ''' Only read in DEBUG builds; release builds always take the production path in
    ''' GetWebServiceURL.
    ''' </summary>
    Private Const IsTEST As Boolean = False
    Private Const LIVE_SYSTEM_URL As String = "https://auftragsdienst.example/WebService/Auftraege.asmx"
    Private Const TEST_SYSTEM_URL As String = "http://localhost:1205/EvrovanAuftraege.asmx"
    ''' <summary>
    ''' These three values are sent with every service call; they are filled by VorgabenLesen.
    ''' </summary>
    Property EvrovanMandant As String
    Property BenutzerName As String
    Property Passwort As String

    ''' <summary>
    ''' Lädt die Vorgaben/Zugangsdaten in die geeigneten Felder
    ''' </summary>
    Private Sub VorgabenLesen()
        ' The empty default makes a setting that was never stored read as "", which
        ' LoadZugangsdaten treats as missing.
        EvrovanMandant = VorgabeStr.GetVorgabewert("EvrovanService_EvrovanMandant", "")
        BenutzerName = VorgabeStr.GetVorgabewert("EvrovanService_BenutzerName", "")
        Passwort = VorgabeStr.GetVorgabewert("EvrovanService_Passwort", "")
    End Sub

	''' <summary>
	''' Lade die Zugangsdaten in die Felder - Ist etwas nicht hinterlegt, wird eine Eingabemöglichkeit geöffnet
	''' </summary>
	Private Sub LoadZugangsdaten()
        VorgabenLesen()
        ' If any one of the three values is empty, the dialog opens once and the values are read
        ' again. Values that are still empty afterwards are used as they are.
        If (IsStringLeer(EvrovanMandant) OrElse IsStringLeer(BenutzerName)) OrElse IsStringLeer(Passwort) Then
            ' These three strings select which settings page the dialog shows.
            Dim AppID As String = "Adds"
            Dim AppUntergruppe As String = "Auftragsannahme"
            Dim AppGruppe As String = "Zugangsdaten"
            OpenVorgabewerte(AppID, AppUntergruppe, AppGruppe, True, Nothing, Nothing)
            VorgabenLesen()
        End If
    End Sub

    ''' <summary>
    ''' In release builds, and in debug builds while IsTEST is False, this returns the URL from the
    ''' local registry, with LIVE_SYSTEM_URL as default. Only a debug build with IsTEST True gets
    ''' TEST_SYSTEM_URL.
    ''' </summary>
    Private Function GetWebServiceURL() As String
        Dim ProductionMode As Boolean = False
#If DEBUG Then
        'Diese Bedingung kann angepasst werden. 
        ProductionMode = Not IsTEST
#Else
        ProductionMode = True
#End If
        If ProductionMode Then
            ' A value stored locally under EvrovanService_Url overrides the built-in live address.
            Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "EvrovanService_Url", LIVE_SYSTEM_URL)
        Else
            Return TEST_SYSTEM_URL
        End If
    End Function

    Private Function GetBinding() As BasicHttpBinding
        Dim myBinding As BasicHttpBinding = New BasicHttpBinding()
        Dim ProductionMode As Boolean = False
        ' Transport mode requires an https address; the check below switches to None for http
        ' addresses.
        myBinding.Security.Mode = BasicHttpSecurityMode.Transport
        ' A plain http address (a service on this machine) carries no transport security.
        If GetWebServiceURL().StartsWith("http:") Then myBinding.Security.Mode = BasicHttpSecurityMode.None
        ' No Transport level authentication.
        myBinding.Security.Transport.ClientCredentialType = HttpClientCredentialType.None
        'No Proxy
        myBinding.Security.Transport.ProxyCredentialType = HttpProxyCredentialType.None
        ' With no transport client credential, the realm is left empty.
        myBinding.Security.Transport.Realm = ""
        ' User Name authentication at the Message level.
        myBinding.Security.Message.ClientCredentialType = BasicHttpMessageCredentialType.UserName
        ' Use the strongest recommeded security algorithms.
        myBinding.Security.Message.AlgorithmSuite = SecurityAlgorithmSuite.Default
        ' GetWebServiceURL is read again by the callers for the endpoint, so binding and address
        ' follow the same setting.
        Return myBinding
    End Function

    ''' <summary>
    ''' Returns the number of orders in status Erstellt. The result is 0 both when there are none
    ''' and on any server error, so callers cannot tell the two apart.
    ''' </summary>
    Function GetNeueAufträgeCount() As Integer
        Dim myBinding As BasicHttpBinding = GetBinding()
        Dim EndpointAddress As EndpointAddress = New EndpointAddress(GetWebServiceURL())
        Dim OnlineEvrovanWebServiceClient As EvrovanAuftraegeInfoSoapClient = New EvrovanAuftraegeInfoSoapClient(myBinding, EndpointAddress)
        Dim Result As ResultGetAuftrageCount = OnlineEvrovanWebServiceClient.GetAuftraegeCount(EvrovanMandant, BenutzerName, Passwort, StatusFilter.Erstellt)
        ' Code 999 is tested first so it gets the critical style. Other positive codes are shown
        ' as a hint, and zero or negative codes count as success.
        If Result.ErrCode = 999 Then
            MsgBox(Result.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
            Return 0
        ElseIf Result.ErrCode > 0 Then
            MsgBox(Result.ErrText, MsgBoxStyle.Exclamation, "Hinweis")
            Return 0
        Else
            Return Result.CountNeuAuftrage
        End If
    End Function

    ''' <summary>
    ''' Returns True only when the fetch worked, every order was stored and the receipt call
    ''' succeeded. If Anlegen throws, the receipt is never sent, so the server still holds those
    ''' orders as Erstellt for the next run.
    ''' </summary>
    Public Function NeueAufträgeVerarbeiten() As Boolean
        Dim myBinding As BasicHttpBinding = GetBinding()
        Dim EndpointAddress As EndpointAddress = New EndpointAddress(GetWebServiceURL())
        Dim OnlineEvrovanWebServiceClient As EvrovanAuftraegeInfoSoapClient = New EvrovanAuftraegeInfoSoapClient(myBinding, EndpointAddress)
        Dim ResultGetAuftrage As ResultGetAuftrage = OnlineEvrovanWebServiceClient.GetAuftraege(EvrovanMandant, BenutzerName, Passwort, StatusFilter.Erstellt)
        If ResultGetAuftrage.ErrCode = 999 Then
            MsgBox(ResultGetAuftrage.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
            Return False
        ElseIf ResultGetAuftrage.ErrCode > 0 Then
            MsgBox(ResultGetAuftrage.ErrText, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        Else
            ' Nothing entries in the list are skipped, but they are still covered by the receipt
            ' call below.
            For Each Auftrag As Auftrag In ResultGetAuftrage.Auftraege
                If Not Auftrag Is Nothing Then
                    'Auftragsdatensatz anlegen
                    Dim AuftragPark As New AuftragPark
                    AuftragPark.ArbeitsauftragBemerkung = Auftrag.AuftragsBemerkung
                    AuftragPark.KundenNummer = Auftrag.RechKundeNr
                    ' The equipment number is taken from the customer's installations, not from
                    ' the order.
                    AuftragPark.AusstattungsNummer = KDAnlage.GetMinAnlageIdZuAdr(Auftrag.RechKundeNr)
					AuftragPark.Termin = Auftrag.LieferDatum
                    AuftragPark.Zeit = Auftrag.LieferZeit
                    'Versuche Zeitgruppe zu finden:
                    Dim ZeitString As String = UtilString.NZ(Auftrag.LieferZeit)
                    ' The time string is normalised for Date.Parse: "8.30" becomes "8:30", then
                    ' gets ":00" appended to give "8:30:00". "08:30:15" has 8 characters and stays
                    ' unchanged.
                    ZeitString = ZeitString.Replace(".", ":")
                    ZeitString = ZeitString.Replace(",", ":")
                    If ZeitString.Length <= 5 Then ZeitString += ":00"
                    Dim ZeitDate As Date
                    Try
                        ' The fixed base date matches day zero of OLE dates, although
                        ' GetZeitgruppenBezeichnung only uses the time-of-day part. An empty or
                        ' unparsable time throws FormatException, which leaves Zeitspanne unset.
                        ZeitDate = Date.Parse("1899-12-30T" & ZeitString)
                        AuftragPark.Zeitspanne = UtilString.NZ(GetZeitgruppenBezeichnung(ZeitDate))
                    Catch ex As FormatException
                        'egal
                    End Try
                    AuftragPark.Erteilt_Durch = Auftrag.BestellerUserName
                    AuftragPark.Erteilt_Am = Auftrag.ErstellDatum
                    'Brief-Adresse der Auftrag.RechKundeNr entnehmen:
                    Dim RechKundeNr As Adresse
                    ' When all six installation fields are empty, the letter address comes from
                    ' the billing customer's master record.
                    If IsStringLeer(Auftrag.AnlagenNummer) AndAlso IsStringLeer(Auftrag.AnlagenStraße) AndAlso
                       IsStringLeer(Auftrag.AnlagenPLZ) AndAlso IsStringLeer(Auftrag.AnlagenOrt) AndAlso IsStringLeer(Auftrag.AnlagenTelefon) AndAlso IsStringLeer(Auftrag.AnlagenKontaktperson) Then
                        RechKundeNr = New Adresse(Auftrag.RechKundeNr, AdrGruppe.Kunde)
                        ' The fields are read only after Nachlesen has run on the new Adresse.
                        RechKundeNr.Nachlesen()
                        AuftragPark.B_Suchname = RechKundeNr.SuchName
                        AuftragPark.B_KundenNummer = RechKundeNr.Nummer
                        AuftragPark.B_Anrede = RechKundeNr.Anrede
                        AuftragPark.B_Name1 = RechKundeNr.Name1
                        AuftragPark.B_Name2 = RechKundeNr.Name2
                        AuftragPark.B_Name3 = "" 'Name3 gibt es im Auftrag nicht
                        AuftragPark.B_Strasse = RechKundeNr.Strasse
                        AuftragPark.B_PLZ = RechKundeNr.PLZ
                        AuftragPark.B_Ort = RechKundeNr.Ort
                        AuftragPark.B_Land = RechKundeNr.Land
                        AuftragPark.B_Telefon = RechKundeNr.Telefon
                        AuftragPark.B_Handy = RechKundeNr.Handy
                    Else 'Ausweich-Adresse 
                        ' In this branch RechKundeNr is only used to get the default country.
                        RechKundeNr = New Adresse(Auftrag.RechKundeNr, AdrGruppe.Kunde)
                        ' This branch is taken when AnlagenNummer is empty but at least one other
                        ' installation field is filled, so the address lines come from the order
                        ' itself.
                        If IsStringLeer(Auftrag.AnlagenNummer) Then
                            AuftragPark.B_Suchname = ""
                            AuftragPark.B_KundenNummer = 0
                            AuftragPark.B_Anrede = ""
                            AuftragPark.B_Name1 = Auftrag.AnlagenNummer
                            AuftragPark.B_Name2 = Auftrag.AnlagenKontaktperson
                            AuftragPark.B_Name3 = "" 'Name3 gibt es im Auftrag nicht
                            AuftragPark.B_Strasse = Auftrag.AnlagenStraße
                            AuftragPark.B_PLZ = Auftrag.AnlagenPLZ
                            AuftragPark.B_Ort = Auftrag.AnlagenOrt
                            AuftragPark.B_Land = RechKundeNr.GetDefaultLand()
                            AuftragPark.B_Telefon = Auftrag.AnlagenTelefon
                            AuftragPark.B_Handy = ""
                        Else
                            'AnlagenNummmer nach Name1 in Adresstabelle suchen:
                            Dim adrProvider As New AdressenProvider(AdrGruppe.Kunde)
                            ' AnlagenNummer is looked up as Name1 among customer addresses.
                            ' Without a match only the name is kept and the address lines stay
                            ' empty.
                            Dim CheckAdrStamm As Adresse = adrProvider.GetAdresseByName1Eindeutig(Auftrag.AnlagenNummer)
                            If CheckAdrStamm Is Nothing Then
                                AuftragPark.B_Suchname = ""
                                AuftragPark.B_KundenNummer = 0
                                AuftragPark.B_Anrede = ""
                                AuftragPark.B_Name1 = Auftrag.AnlagenNummer
                                AuftragPark.B_Name2 = ""
                                AuftragPark.B_Name3 = "" 'Name3 gibt es im Auftrag nicht
                                AuftragPark.B_Strasse = ""
                                AuftragPark.B_PLZ = ""
                                AuftragPark.B_Ort = ""
                                AuftragPark.B_Land = RechKundeNr.GetDefaultLand()
                                AuftragPark.B_Telefon = ""
                                AuftragPark.B_Handy = ""
                            Else
                                AuftragPark.B_Suchname = CheckAdrStamm.SuchName
                                AuftragPark.B_KundenNummer = CheckAdrStamm.Nummer
                                AuftragPark.B_Anrede = CheckAdrStamm.Anrede
                                AuftragPark.B_Name1 = CheckAdrStamm.Name1
                                AuftragPark.B_Name2 = CheckAdrStamm.Name2
                                AuftragPark.B_Name3 = "" 'Name3 gibt es im Auftrag nicht
                                AuftragPark.B_Strasse = CheckAdrStamm.Strasse
                                AuftragPark.B_PLZ = CheckAdrStamm.PLZ
                                AuftragPark.B_Ort = CheckAdrStamm.Ort
                                AuftragPark.B_Land = CheckAdrStamm.Land
                                AuftragPark.B_Telefon = CheckAdrStamm.Telefon
                                AuftragPark.B_Handy = CheckAdrStamm.Handy
                            End If
                        End If
                    End If
					' Erteilt_Wie is set last, so the record is complete before Anlegen stores it.
					AuftragPark.Erteilt_Wie = Auftrag.BestellNummer
					AuftragPark.Anlegen()
                End If
            Next
            ' Reports the fetched batch as received by passing MaxAuftragsID from the fetch
            ' result.
            Dim ResultSetAuftraegeEingegangen As ResultBase = OnlineEvrovanWebServiceClient.SetAuftraegeEingegangen(EvrovanMandant, BenutzerName, Passwort, ResultGetAuftrage.MaxAuftragsID)
            ' Here any positive code counts as a server error; 999 is not treated separately.
            If ResultSetAuftraegeEingegangen.ErrCode > 0 Then
                MsgBox(ResultSetAuftraegeEingegangen.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
                Return False
            Else
                Return True
            End If
        End If
    End Function

    ''' <summary>
    ''' Finds the time window that contains the time of day in Zeit and returns its Beschreibung, or
    ''' "" if none matches. Both ends count as inside. The first matching row wins, in the order the
    ''' database returns them, since the query has no ORDER BY. Example: 10:30 gives 0.4375, which
    ''' lies inside 08:00–12:00 (0.3333–0.5). A window such as 22:00–02:00 never matches, because
    ''' Von is greater than Bis.
    ''' </summary>
    Private Function GetZeitgruppenBezeichnung(ByVal Zeit As Date) As String
        Dim res As String = ""
        ' The table is queried again for every order that has a parsable delivery time.
        Dim Daten As DataTable = DbConnect.SqlConnector.GetData("SELECT Von, Bis, Beschreibung FROM KT_ABA_ZEITRAUM ")
        If Not Daten Is Nothing AndAlso Daten.Rows.Count > 0 Then
            For Each Datenzeile As DataRow In Daten.Rows
                ' Subtracting the whole-day part of the OLE date leaves only the fraction of the
                ' day, so the date parts of Von, Bis and Zeit do not affect the comparison.
                Dim ZeitVon As Double = UtilDate.NZ(Datenzeile("Von")).ToOADate - Fix(UtilDate.NZ(Datenzeile("Von")).ToOADate)
                Dim LieferZeit As Double = Zeit.ToOADate - Fix(Zeit.ToOADate)
                Dim ZeitBis As Double = UtilDate.NZ(Datenzeile("Bis")).ToOADate - Fix(UtilDate.NZ(Datenzeile("Bis")).ToOADate)
                If LieferZeit >= ZeitVon And LieferZeit <= ZeitBis Then
                    res = UtilString.NZ(Datenzeile("Beschreibung"))
                    Exit For
                End If
            Next
        End If
        Return res
    End Function

End Class
