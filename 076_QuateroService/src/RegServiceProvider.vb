''' <summary>
''' Registers this installation with a remote SOAP registration service and stores what comes back.
''' The constructor reads the customer number and key from stored settings and sets the application
''' key. LoadRegistrierung then makes three calls in a fixed order on one client and one
''' identification: general information, customer information, customer modules. The first reply
''' with an error shows a message box and ends the method with False. On success each reply is
''' persisted before the next call: the registration key and customer stream as settings, the module
''' streams as rows after the module table is emptied. StatusMelden makes one status call and
''' reduces it to True or False without any message.
''' </summary>
Public Class RegServiceProvider

#If DEBUG Then
    Private Const IsTEST As Boolean = False
#Else
    Private Const IsTEST As Boolean = False
#End If

    Private Const LIVE_SYSTEM_URL As String = "https://www.vendor.example:443/WebService/Registrierung.asmx"
    Private Const TEST_SYSTEM_URL As String = "http://localhost:23604/Registrierung.asmx"
    Private Const LIVE_APPLICATION_KEY As String = "YOUR_APPLICATION_KEY"
    Private Const TEST_APPLICATION_KEY As String = "YOUR_TEST_APPLICATION_KEY"


    Public Sub New()
        LoadZugangsdaten()
    End Sub

    Private Sub LoadZugangsdaten()
        VorgabenLesen()
    End Sub

    Private Sub VorgabenLesen()
        ' When the settings are missing, the defaults 0 and "" apply. Both values go into every
        ' identification that LoadRegistrierung and StatusMelden send.
        Me.KdNr = Basis.Vorgaben.VorgabeInt.GetVorgabewert("EvrovanRegService_KdNr", 0)
        Me.KdKey = Basis.Vorgaben.VorgabeStr.GetVorgabewert("EvrovanRegService_KdKey", "")
        ' IsTEST is False in both builds, so the live application key is the one used.
        If IsTEST = True Then

        Else
            Me.ApplicationKey = LIVE_APPLICATION_KEY
        End If
    End Sub

    ''' <summary>
    ''' The address comes from the local registry setting EvrovanRegService_Url. When that setting
    ''' is unset, the live HTTPS address is used. Both branches read the same setting.
    ''' </summary>
    Private Function GetWebServiceURL() As String
        If IsTEST = True Then

            Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "EvrovanRegService_Url", LIVE_SYSTEM_URL)

        Else

            Return Quatero.Basis.Registry.RegistryStr.GetSetting(Quatero.Basis.Registry.RegistrySection.Lokal, "EvrovanRegService_Url", LIVE_SYSTEM_URL)

        End If

    End Function

    Private Function GetBinding() As ServiceModel.BasicHttpBinding

        Dim result As New ServiceModel.BasicHttpBinding

        If IsTEST = True Then

        Else

        End If

        ' Transport mode means HTTPS. The check below downgrades it only for an address that
        ' starts with "http:".
        result.Security.Mode = ServiceModel.BasicHttpSecurityMode.Transport
        ' A plain http address (a service on this machine) carries no transport security.
        If GetWebServiceURL().StartsWith("http:") Then result.Security.Mode = ServiceModel.BasicHttpSecurityMode.None
        ' No client or proxy credentials are sent at transport level. The message-level UserName
        ' setting applies only in message security modes, and this binding never selects one.
        result.Security.Transport.ClientCredentialType = ServiceModel.HttpClientCredentialType.None
        result.Security.Transport.ProxyCredentialType = ServiceModel.HttpProxyCredentialType.None
        result.Security.Transport.Realm = ""
        result.Security.Message.ClientCredentialType = ServiceModel.BasicHttpMessageCredentialType.UserName
        result.Security.Message.AlgorithmSuite = ServiceModel.Security.SecurityAlgorithmSuite.Default

        Return result

    End Function

    Public Function LoadRegistrierung() As Boolean

        Dim binding As ServiceModel.BasicHttpBinding = GetBinding()
        Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress(GetWebServiceURL)

        Dim ws As New EvrovanRegistrierung.RegistrierungSoapClient(binding, endpoint)


        ' One identification object serves all three calls below, so they all carry the same
        ' customer, key, computer name and version.
        Dim extID As New EvrovanRegistrierung.Identification
        extID.ApplicationKey = Me.ApplicationKey
        extID.KdNr = Me.KdNr
        extID.KdKey = Me.KdKey
        extID.KdComputername = Quatero.Basis.IxmeTo.UtilSystem.GetComputerName
        extID.KdProgrammVersion = Application.ProductVersion

        Dim resultInfo As EvrovanRegistrierung.ResultGetInformation = ws.GetInformation(extID)
        ' ErrCode 999 gets a critical message with the server text only. Any other positive code
        ' shows the code and text as a notice. Zero or below counts as success and lets the method
        ' continue.
        If resultInfo.ErrCode = 999 Then
            MsgBox(resultInfo.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
            Return False
        ElseIf resultInfo.ErrCode > 0 Then
            MsgBox(resultInfo.ErrCode & " " & resultInfo.ErrText, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        Else
            ' The key is saved before the next two calls. If a later call fails, this stored key
            ' is kept even though the method returns False.
            Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("EvrovanRegService_RegKey", resultInfo.RegistrationKey)
        End If

        Dim resultKdInfo As EvrovanRegistrierung.ResultGetKundenInformation = ws.GetKundenInformation(extID)
        If resultKdInfo.ErrCode = 999 Then
            MsgBox(resultKdInfo.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
            Return False
        ElseIf resultKdInfo.ErrCode > 0 Then
            MsgBox(resultKdInfo.ErrCode & " " & resultKdInfo.ErrText, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        Else
            ' The bytes are turned into text with the system default encoding before they are
            ' stored as a setting.
            Quatero.Basis.Vorgaben.VorgabeStr.SaveVorgabewert("EvrovanRegService_KdStream", System.Text.Encoding.Default.GetString(resultKdInfo.KdStream))
        End If

        Dim resultKdModuleInfo As EvrovanRegistrierung.ResultGetKundenModule = ws.GetKundenModule(extID)
        If resultKdModuleInfo.ErrCode = 999 Then
            MsgBox(resultKdModuleInfo.ErrText, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
            Return False
        ElseIf resultKdModuleInfo.ErrCode > 0 Then
            MsgBox(resultKdModuleInfo.ErrCode & " " & resultKdModuleInfo.ErrText, MsgBoxStyle.Exclamation, "Hinweis")
            Return False
        Else
            ' All existing module rows are removed before the new ones are written. A failed
            ' delete throws out of this method, because nothing here catches it. A reply with no
            ' streams leaves the table empty.
            If ModulInformationenLöschen() = True Then
                ' One instance is reused. Its stream is overwritten before each Anlegen call.
                Dim objRegModul As New Basis.RegistrierungOnline.RegKundenModul

                For Each modulbyte As Byte() In resultKdModuleInfo.KdModuleStreams
                    objRegModul.KdModulStream = System.Text.Encoding.Default.GetString(modulbyte)
                    objRegModul.Anlegen()
                Next
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Any exception, including a failed connection, returns False and shows nothing to the user.
    ''' </summary>
    Public Function StatusMelden() As Boolean

        Try

            Dim binding As ServiceModel.BasicHttpBinding = GetBinding()
            Dim endpoint As ServiceModel.EndpointAddress = New ServiceModel.EndpointAddress(GetWebServiceURL)

            Dim ws As New EvrovanRegistrierung.RegistrierungSoapClient(binding, endpoint)

            Dim extID As New EvrovanRegistrierung.Identification
            extID.ApplicationKey = Me.ApplicationKey
            extID.KdNr = Me.KdNr
            extID.KdKey = Me.KdKey
            extID.KdComputername = Quatero.Basis.IxmeTo.UtilSystem.GetComputerName
            extID.KdProgrammVersion = Application.ProductVersion

            Dim result As EvrovanRegistrierung.ResultGetStatus = ws.GetStatus(extID)
            ' For example, ErrCode 999 gives False, 5 gives False, and 0 or any negative code
            ' gives True.
            Return If(result.ErrCode = 999, False, (If(result.ErrCode > 0, False, True)))

        Catch exp As Exception
            Return False
        End Try

    End Function

    Private Function ModulInformationenLöschen() As Boolean
        Try
            ' TRUNCATE empties System_Module completely. The method returns True only when this
            ' statement raises no exception.
            DbConnect.SqlConnector.RunSql("TRUNCATE TABLE System_Module")
        Catch exp As Exception
            Throw exp
        End Try
        Return True
    End Function


    ''' <summary>
    ''' The constructor fills these three properties. They are public, so a caller can change them
    ''' before LoadRegistrierung or StatusMelden.
    ''' </summary>
    Public Property KdNr As Integer
    Public Property KdKey As String
    Public Property ApplicationKey As String

End Class
