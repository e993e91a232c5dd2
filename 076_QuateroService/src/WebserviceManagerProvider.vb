' LoadWebServiceInformation calls the manager service with this installation's identification and,
' on success, replaces every row of System_WebserviceMeldungen with the returned notices. The
' shared count and lookup functions read only that table and make no call of their own. Read state
' lives in System_WebserviceMeldungenGelesen, which the delete does not touch, so a notice that
' comes back with the same ID stays read.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Service.EvrovanWebserviceManager

''' <summary>
''' Loads the notices of the web-service manager (maintenance, warnings, server moves) into
''' System_WebserviceMeldungen and counts the active ones, and those not yet read, for the main menu.
''' </summary>
Public Class WebserviceManagerProvider

    ''' <summary>
    ''' Used only when the local registry section holds no URL setting.
    ''' </summary>
    Private Const LIVE_SYSTEM_URL As String = "https://www.vendor.example:443/WebService/WebserviceManager.asmx"
    Private Const LIVE_APPLICATION_KEY As String = "YOUR_APPLICATION_KEY"

    Private Function GetWebServiceURL() As String
        Return Registry.RegistryStr.GetSetting(Registry.RegistrySection.Lokal, "EvrovanWebserviceManager_Url", LIVE_SYSTEM_URL)
    End Function

    ''' <summary>
    ''' Replaces the stored notices with those the service has for this customer. A service error or
    ''' a failed call is logged and leaves the stored notices as they are.
    ''' </summary>
    Public Sub LoadWebServiceInformation()
        Try
            Dim binding As New ServiceModel.BasicHttpBinding
            ' A URL starting with http: gets no security, any other gets transport security; for
            ' example an https address selects Transport.
            binding.Security.Mode = If(GetWebServiceURL().StartsWith("http:"), ServiceModel.BasicHttpSecurityMode.None, ServiceModel.BasicHttpSecurityMode.Transport)
            Dim ws As New WebserviceManagerSoapClient(binding, New ServiceModel.EndpointAddress(GetWebServiceURL))

            Dim extID As New Identification
            extID.ApplicationKey = LIVE_APPLICATION_KEY
            extID.Computername = Environment.MachineName
            extID.EvrovanKdNr = Vorgaben.VorgabeInt.GetVorgabewert("EvrovanKundenNr", 0)
            extID.ProgrammVersion = Application.ProductVersion
            extID.ProgrammVersionDatum = App.Globals.VersionDatum

            Dim result As ResultWebServiceInformation = ws.GetWebServiceInformation(extID)
            ' Only a positive ErrCode counts as a service error; it is logged as non-critical and
            ' returns before the delete, so the stored notices stay.
            If result.ErrCode > 0 Then
                ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "WebserviceInformation_" & result.ErrCode & ":" & result.ErrText, ProgLog.Wichtigkeit.unkritisch)
                Return
            End If

            DbConnect.SqlConnector.RunSql("DELETE FROM System_WebserviceMeldungen")
            ' A result without Informations is read as an empty list, so the table ends up empty.
            For Each info As WebserviceInformation In If(result.Informations, {})
                Dim sql As New SqlShortInsert("System_WebserviceMeldungen")
                sql.AddFeldWithValue("ID", info.ID)
                sql.AddFeldWithValue("AnlageDatum", info.AnlageDatum)
                sql.AddFeldWithValue("MeldeNummer", info.MeldeNummer)
                sql.AddFeldWithValue("Meldung", UtilString.NZ(info.Meldung))
                sql.AddFeldWithValue("MeldungHtml", UtilString.NZ(info.MeldungHtml))
                sql.AddFeldWithValue("ServerNrVon", info.ServerNrVon)
                sql.AddFeldWithValue("ServerNrNach", info.ServerNrNach)
                sql.AddFeldWithValue("ServerDienst", UtilString.NZ(info.ServerDienst))
                sql.AddFeldWithValue("Aktiv", info.Aktiv)
                sql.Execute()
            Next
        Catch ex As Exception
            ' Any exception, from the call or from a database step, is logged as critical and not
            ' rethrown.
            ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, "WebserviceInformation_" & ex.Message, ProgLog.Wichtigkeit.kritisch)
        End Try
    End Sub

    ''' <summary>
    ''' Appended after a WHERE clause, as it starts with AND. A notice counts as unread unless a row
    ''' with its ID and Gelesen=1 exists, so a missing row and Gelesen=0 both mean unread.
    ''' </summary>
    Private Const UNGELESEN As String = " AND ID NOT IN (SELECT ID FROM System_WebserviceMeldungenGelesen WHERE Gelesen=1)"

    Public Shared Function GetAnzahlMeldungen() As Integer
        Return UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM System_WebserviceMeldungen WHERE Aktiv=1"))
    End Function

    Public Shared Function GetAnzahlUngelesenMeldungen() As Integer
        Return UtilInt.NZ(DbConnect.SqlConnector.GetOneValue("SELECT COUNT(*) FROM System_WebserviceMeldungen WHERE Aktiv=1" & UNGELESEN))
    End Function

    ''' <summary>The text of the newest active warning not yet read, or "".</summary>
    Public Shared Function GetNeusteUngeleseneWarnung() As String
        ' The warning number is cast to Integer and joined into the SQL; TOP 1 with ORDER BY
        ' AnlageDatum DESC picks the newest match.
        Return UtilString.NZ(DbConnect.SqlConnector.GetOneValue("SELECT TOP 1 Meldung FROM System_WebserviceMeldungen WHERE Aktiv=1 AND MeldeNummer=" & CInt(MeldeNummernOption.Warnung) & UNGELESEN & " ORDER BY AnlageDatum DESC"))
    End Function

End Class
