''' <summary>
''' Decides when to send a snapshot of this installation to a remote SOAP support-info service, and
''' sends it. CheckSendInformationNow is the gate. It skips placeholder customer numbers and asks
''' the user for consent through a dialog at most about once a month, and it stops asking after
''' repeated refusals. Once consent exists, it allows a send when the last one is more than a month
''' old. SendSupportInformation collects company data, form senders, module versions, selected
''' settings, program and SQL Server versions and the APP_ rows, posts them with an identification,
''' and logs failures instead of showing them. All timing and consent state lives in stored
''' settings, not in the instance.
''' </summary>
Public Class SupportInfoProvider
    Implements Quatero.Basis.SupportInfoService.ISupportInfoProvider

#If DEBUG Then
    ''' <summary>
    ''' IsTEST is False in both builds, so the constructor always sets the live application key.
    ''' </summary>
    Private Const IsTEST As Boolean = False
#Else
    Private Const IsTEST As Boolean = False
#End If

    Private Const LIVE_SYSTEM_URL As String = "https://www.vendor.example:443/WebService/SupportInfo.asmx"
    Private Const TEST_SYSTEM_URL As String = "http://localhost:23604/SupportInfo.asmx"
    Private Const LIVE_APPLICATION_KEY As String = "YOUR_APPLICATION_KEY"
    Private Const TEST_APPLICATION_KEY As String = "YOUR_TEST_APPLICATION_KEY"

    Public Sub New()
        VorgabenLesen()
    End Sub

    Private Sub VorgabenLesen()
        If IsTEST = True Then

        Else
            ApplicationKey = LIVE_APPLICATION_KEY
        End If
    End Sub

    ''' <summary>
    ''' The address comes from the local registry setting EvrovanSupportInfo_Url, with the live
    ''' HTTPS address as fallback. Both branches read the same setting.
    ''' </summary>
    Private Function GetWebServiceURL() As String
        If IsTEST = True Then

            Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "EvrovanSupportInfo_Url", LIVE_SYSTEM_URL)

        Else

            Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "EvrovanSupportInfo_Url", LIVE_SYSTEM_URL)

        End If

    End Function

    Private Function GetBinding() As ServiceModel.BasicHttpBinding

        Dim result As New ServiceModel.BasicHttpBinding

        If IsTEST = True Then

        Else

        End If

        ' This builds the same binding as RegServiceProvider: HTTPS transport unless the address
        ' is plain http, and no transport credentials.
        result.Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
        ' A plain http address (a service on this machine) carries no transport security.
        If GetWebServiceURL().StartsWith("http:") Then result.Security.Mode = ServiceModel.BasicHttpSecurityMode.None
        result.Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.None
        result.Security.Transport.ProxyCredentialType = ServiceModel.HttpProxyCredentialType.None
        result.Security.Transport.Realm = ""
        result.Security.Message.ClientCredentialType = ServiceModel.BasicHttpMessageCredentialType.UserName
        result.Security.Message.AlgorithmSuite = ServiceModel.Security.SecurityAlgorithmSuite.Default

        Return result

    End Function


    ''' <summary>
    ''' Returns True only when a send is due. On that path it also records the send date and time,
    ''' so the caller is expected to send right away.
    ''' </summary>
    Public Function CheckSendInformationNow() As Boolean Implements Basis.SupportInfoService.ISupportInfoProvider.CheckSendInformationNow

        'Info nur mit echter Sykakundennummer senden
        Dim intKdNr As Integer = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("EvrovanKundenNr", 0)
        ' The default 0 and the values 99999 and 999999 always stop here with False, before any
        ' dialog or date check.
        Select Case intKdNr
            Case 0, 99999, 999999
                Return False
            Case Else
        End Select

        ' This stays False on every early return and is set to True only in the send-date check at
        ' the end.
        Dim ergebnis As Boolean
        Dim sendenErlaubt As Boolean = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("SpInfo_SendenErlaubt", False)

        If sendenErlaubt = False Then

            Dim intAnzahlNachgefragt As Integer
            Dim btnTextNachfragen As String

            intAnzahlNachgefragt = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("SpInfo_AnzahlGefragt", 0)
            ' The refusal counter decides the button text. At counts 0, 1 and 2 it reads "Jetzt
            ' nicht", and at 3 it reads "Nein nie". Each refusal adds 1, so after the fourth
            ' refusal the count is 4 and the user is never asked again.
            If intAnzahlNachgefragt > 3 Then
                Return ergebnis
            ElseIf intAnzahlNachgefragt = 3 Then
                btnTextNachfragen = "Nein nie"
            Else
                btnTextNachfragen = "Jetzt nicht"
            End If

            ' The default 1899-12-31 makes a missing value count as long past, so the first dialog
            ' can appear at once.
            Dim lastGefragtDatum As Date = Quatero.Basis.Datentypen.UtilDate.NZ _
            (Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("SpInfo_LastGefragtDatum", New DateTime(1899, 12, 31).ToShortDateString), New Date(1899, 12, 31))

            ' The dialog is held back until one month has passed. For example, if the user was
            ' asked on day 10 of one month, the dialog can reappear from day 10 of the next month.
            If lastGefragtDatum.AddMonths(1) > Date.Today Then
                Return ergebnis
            End If

            'Einmal nachfragen, ob Sendedaten   jetzt
            Dim erg As SupportInfoFrage.AntwortResultOption = SupportInfoFrage.Show(btnTextNachfragen)
            ' A refusal raises the counter and stores today as the date of the last question.
            ' Together these drive both the monthly wait and the limit of four questions.
            If erg = SupportInfoFrage.AntwortResultOption.Nein Then
                Quatero.Basis.Vorgaben.VorgabeInt.SaveVorgabewert("SpInfo_AnzahlGefragt", intAnzahlNachgefragt + 1)
                Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_LastGefragtDatum", Date.Today.ToShortDateString)
                Return ergebnis
            ElseIf erg = SupportInfoFrage.AntwortResultOption.MorgenFragen Then
                ' Storing today minus one month plus one day makes the check above fail today and
                ' pass tomorrow. For example, on day 15 it stores day 16 of the previous month,
                ' one month on is day 16, and the dialog returns then.
                Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_LastGefragtDatum", (Date.Today.AddMonths(-1)).AddDays(1).ToShortDateString)
                Return ergebnis
            Else
                ' Any other answer counts as consent. The code records who agreed and when, then
                ' sets SendenErlaubt, so the dialog never appears again. It then goes straight on
                ' to the send-date check below.
                Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_SachbearbeiterJaGedrückt", Basis.Datentypen.UtilString.NZ(Basis.ZugriffRecht.GetCurrentUserName))
                Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_DatumJaGedrückt", Date.Today.ToShortDateString & " " & Date.Now.ToShortTimeString)
                Quatero.Basis.Vorgaben.VorgabeBool.SaveVorgabewert("SpInfo_SendenErlaubt", True)
            End If

        End If

        ' The same 1899-12-31 fallback applies, so a missing value means the first send is due
        ' immediately.
        Dim lastSendungDatum As Date = Quatero.Basis.Datentypen.UtilDate.NZ _
        (Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("SpInfo_LastSendDatum", New DateTime(1899, 12, 31).ToShortDateString), New Date(1899, 12, 31))

        ' The check uses strictly less than. A last send on day 10 makes the next send due from
        ' day 11 of the following month, one day later than the question rule above.
        If lastSendungDatum.AddMonths(1) < Date.Today Then
            'letztes senden länger als 1 Monat her -> jetzt senden
            Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_LastSendDatum", Date.Today.ToShortDateString)
            Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("SpInfo_LastSendUhrzeit", Date.Now.ToShortTimeString)
            ergebnis = True
        End If

        Return ergebnis

    End Function

    ''' <summary>
    ''' Returns True only when the call completes and the reply's ErrCode is 0 or lower. Every
    ''' exception is logged and returns False.
    ''' </summary>
    Public Function SendSupportInformation() As Boolean Implements Basis.SupportInfoService.ISupportInfoProvider.SendSupportInformation

        Try

            Dim binding As ServiceModel.BasicHttpBinding = GetBinding()
            Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress(GetWebServiceURL)

            Dim ws As New EvrovanSupportInfo.SupportInfoSoapClient(binding, endpoint)

            ' This identification carries only the application key and computer name. The customer
            ' numbers travel inside sendInfo.
            Dim extID As New EvrovanWebserviceManager.Identification
            extID.ApplicationKey = Me.ApplicationKey
            extID.Computername = Quatero.Basis.IxmeTo.UtilSystem.GetComputerName
            Dim sendInfo As New EvrovanSupportInfo.SupportInformation
            sendInfo.Datum = Date.Today
            sendInfo.Computername = extID.Computername
            sendInfo.IPAdresse = ""
            ' Two customer numbers are sent. The first comes from the same setting the gate
            ' checks. The second comes from the setting that RegServiceProvider reads as its
            ' customer number.
            sendInfo.KdNr_Evrovan = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("EvrovanKundenNr", 0)
            sendInfo.KdNr_OnlineRegistrierung = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("EvrovanRegService_KdNr", 0)

            sendInfo.KdInfo = New EvrovanSupportInfo.SupportInformationKunde
            sendInfo.KdInfo.FirmendatenInfo = New EvrovanSupportInfo.SupportInformationKundeFirmendaten
            With sendInfo.KdInfo.FirmendatenInfo
                .Bezeichnung1 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Bez1", "")
                .Bezeichnung2 = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Bez2", "")
                .Name = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Name", "")
                .Strasse = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Straße", "")
                .PLZ = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_PLZ", "")
                .Ort = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Ort", "")
                .Telefon = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Telefon", "")
                .Fax = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_Fax", "")
                .eMail = Quatero.Basis.Vorgaben.VorgabeStr.GetVorgabewert("FIRMA_eMail", "")
            End With

            sendInfo.KdInfo.DruckFirmendatenInfo = New EvrovanSupportInfo.SupportInformationKundeFormularFirmendaten
            With sendInfo.KdInfo.DruckFirmendatenInfo
                ' This reads the Absender of form number 1 for FormStatus 100 and for FormStatus
                ' 70. The two results fill the project and Regie fields.
                .ProjektFormularAbsender = Basis.Datentypen.UtilString.NZ(DbConnect.SqlConnector.DLookUp("Absender", "Auftrag_Formular_Neu", "FormNummer=1 AND FormStatus=100"))
                .RegieFormularAbsender = Basis.Datentypen.UtilString.NZ(DbConnect.SqlConnector.DLookUp("Absender", "Auftrag_Formular_Neu", "FormNummer=1 AND FormStatus=70"))
            End With

            sendInfo.ModuleInfo = New EvrovanSupportInfo.SupportInformationModule
            With sendInfo.ModuleInfo
                ' Most module versions default to 10 when unset. Projektauftrag defaults to 0.
                .AdressenModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Adressen", 10)
                ' The article version is not stored. It is derived: when ArtikelAltStarten is
                ' True, which is also the default, the version is 10, otherwise it is 12.
                .ArtikelModulVersion = IIf(Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("ArtikelAltStarten", True) = True, 10, 12)
                .DebitorenModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Debitoren", 10)
                .KreditorenModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Kreditoren", 10)
                .KontoueberwachungModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Kontoüberwachung", 10)
                .ProjektauftragModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Projektauftrag", 0)
                .PIZModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_PIZ", 10)
                .ZeiterfassungModulVersion = Quatero.Basis.Vorgaben.VorgabeDouble.GetVorgabewert("EvrovanModul_Zeiterfassung", 10)
            End With

            sendInfo.VorgabenInfo = New EvrovanSupportInfo.SupportInformationVorgabewerte
            With sendInfo.VorgabenInfo
                ' This is the only value here taken from the registry app-settings section instead
                ' of the stored settings.
                .ArtikelSucheDotNetAktiv = Quatero.Basis.Registry.RegistryBool.GetSetting(Basis.Registry.RegistrySection.EvrovanAppSettings, "Artikel_NeueArtikelSuche", False)
                .ProjektSucheDotNetAktiv = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AUFTR_StoredProcSucheAktiv", False)
                .ProjektSQLServerDruckaufbereitungAktiv = Quatero.Basis.Vorgaben.VorgabeBool.GetVorgabewert("AUFTR_ServerDruckAufbereitung", False)
                .WarenkorbServerNr = Quatero.Basis.Vorgaben.VorgabeInt.GetVorgabewert("WarenkorbServerNr", 2)
            End With

            sendInfo.ProgrammInfo = New EvrovanSupportInfo.SupportInformationProgramm
            ' In Access-only mode the global program version is sent with the suffix " Access". In
            ' every other mode the running assembly's product version is sent with " .Net".
            If Basis.App.ProgrammModus.ProgrammNetModus = Basis.ProgrammNetModusTyp.OnlyAccess Then
                sendInfo.ProgrammInfo.ProgrammVersion = Quatero.Basis.App.Globals.ProgrammVersion & " Access"
            Else
                sendInfo.ProgrammInfo.ProgrammVersion = Application.ProductVersion & " .Net"
            End If

            sendInfo.ProgrammInfo.ProgrammVersionDatum = Quatero.Basis.App.Globals.VersionDatum
            sendInfo.ProgrammInfo.SQLServerVersion = Basis.Datentypen.UtilString.NZ(DbConnect.SqlConnector.GetSqlCon.ServerVersion)
            sendInfo.ProgrammInfo.NetModus = Quatero.Basis.App.ProgrammModus.ProgrammModulModus

            ' This array stays Nothing when the query returns no table or no rows, and Nothing is
            ' then passed to the service.
            Dim sendInfoApp As EvrovanSupportInfo.SupportInformationApp()
            Dim dtApp As DataTable = DbConnect.SqlConnector.GetData( _
                        "SELECT Feldname, Wert FROM MSysObjects2 WHERE Feldname LIKE 'APP_%'")
            If dtApp IsNot Nothing AndAlso dtApp.Rows.Count > 0 Then
                ' The array is sized to the row count. lngZ fills the slots in row order.
                ReDim sendInfoApp(0 To dtApp.Rows.Count - 1)
                Dim lngZ As Integer = 0
                For Each datrowApp As DataRow In dtApp.Rows
                    If datrowApp IsNot Nothing Then
                        Dim appInfo As New EvrovanSupportInfo.SupportInformationApp
                        appInfo.Name = Basis.Datentypen.UtilString.NZ(datrowApp("Feldname"))
                        appInfo.KeyWert = Basis.Datentypen.UtilString.NZ(datrowApp("Wert"))
                        sendInfoApp(lngZ) = appInfo
                        lngZ += 1
                    End If
                Next
            End If

            Dim ergebnis As EvrovanSupportInfo.ResultSendInfo = ws.SendSupportInformation(extID, sendInfo, sendInfoApp)
            ' ErrCode 999 is logged as kritisch, and any other positive code as unkritisch. Both
            ' return False, and neither is shown to the user.
            If ergebnis.ErrCode = 999 Then
                Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Allgemein, "SendSpInfo_" & ergebnis.ErrCode & ":" & ergebnis.ErrText, Basis.ProgLog.Wichtigkeit.kritisch)
                Return False
            ElseIf ergebnis.ErrCode > 0 Then
                Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Allgemein, "SendSpInfo_" & ergebnis.ErrCode & ":" & ergebnis.ErrText, Basis.ProgLog.Wichtigkeit.unkritisch)
                Return False
            Else
                'OK
            End If

        Catch exp As Exception
            ' Only the exception message is logged, after the prefix "SendSpInfo_", at the highest
            ' severity.
            Basis.ProgLog.Anlegen(Basis.ProgLog.EvrovanModul.Allgemein, "SendSpInfo_" & exp.Message, Basis.ProgLog.Wichtigkeit.sehr_kritisch)
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' The constructor sets this to the live key, and it is sent with every call.
    ''' </summary>
    Public Property ApplicationKey As String Implements Basis.SupportInfoService.ISupportInfoProvider.ApplicationKey


End Class
