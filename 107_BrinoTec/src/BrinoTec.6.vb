' Exposes calls to an external SOAP service as SQL Server CLR stored procedures: each procedure
' builds a fresh service proxy, calls one service method with the caller's credentials and returns
' the outcome through the ByRef rc and FehlerTxt parameters. All procedures share one pattern:
' swap the process-wide server certificate validation callback for ValidateCertificate, make the
' call, then put the saved callback back on every exit path. List procedures then stream the
' returned items to the calling session as a result set through SqlContext.Pipe, one reused
' SqlDataRecord per row. Single-record procedures hand back XML as text, and write procedures pass
' rc and FehlerTxt straight through to the service method. A thrown exception during the service
' call is turned into rc 10001 with the exception message; SendeRechnung also returns 10000 when
' its XML input cannot be parsed.
Option Strict On
Option Explicit On

Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server
Imports System.Xml

Partial Public Class BrinoTec

    ''' <summary>
    ''' Fetches the company list for the given credentials and returns it as a nine-column result
    ''' set, with the service's response code and message in rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_UnternehmensListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                                   ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                                   ByVal Mareon_Cert As String, ByRef rc As Integer, ByRef FehlerTxt As String)

        ' ServicePointManager.ServerCertificateValidationCallback is a static, application-wide
        ' setting, so the current callback is kept here and written back after the service call;
        ' without the restore, every later HTTPS request in the same application domain would keep
        ' using ValidateCertificate.
        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        ' A new proxy is built per call, pointed at the endpoint that EvrovanService_MakeSoapUrl
        ' derives from the server number and the EvrovanMareon URL type, so no proxy state is
        ' shared between procedure calls.
        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim UnternehmensListeStruct As EvrovanMareon.UnternehmensListeStruct
        ' Only the web call is guarded; any exception it raises, such as a timeout or a transport
        ' failure, ends the procedure with no result set sent at all.
        Try
            UnternehmensListeStruct = EvrovanMareon.GetUnternehmensListe(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert)

        Catch ex As Exception
            ' 10001 marks a failure to get any answer from the service, as opposed to a code the
            ' service itself returned in Response.Code.
            rc = 10001
            FehlerTxt = ex.Message
            ' The callback has to be restored here as well, because Exit Sub skips the restore
            ' that follows the Try block.
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        ' rc and FehlerTxt come from the service's own response, and the list is still streamed
        ' afterwards whatever code the service returned.
        rc = UnternehmensListeStruct.Response.Code
        FehlerTxt = UnternehmensListeStruct.Response.Meldung

        ' The declared lengths fix the column types of the returned result set; the order these
        ' objects are passed to the SqlDataRecord constructor, not their declaration order,
        ' decides the ordinal used by each Set call below.
        Dim HauptUnternehmensNrmd As New SqlMetaData("HauptUnternehmensNr", SqlDbType.NVarChar, 19)
        Dim PersonenNrmd As New SqlMetaData("PersonenNr", SqlDbType.NVarChar, 10)
        Dim SubUnternehmensNrmd As New SqlMetaData("SubUnternehmensNr", SqlDbType.NVarChar, 19)
        Dim Bezeichnungmd As New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 256)
        Dim FesteStornierungsgruendemd As New SqlMetaData("FesteStornierungsgruende", SqlDbType.Bit)
        ' A length of -1 declares nvarchar(max), so this column has no length limit.
        Dim Stornierungsgruendemd As New SqlMetaData("Stornierungsgruende", SqlDbType.NVarChar, -1)
        Dim AlleFPAKatalogeLesenmd As New SqlMetaData("AlleFPAKatalogeLesen", SqlDbType.Bit)
        Dim benutztSubUnternehmensNr As New SqlMetaData("benutztSubUnternehmensNr", SqlDbType.Bit)
        Dim ZahlungsZielDeaktiviertmd As New SqlMetaData("ZahlungsZielDeaktiviert", SqlDbType.Bit)

        ' Ordinals 0 to 8 follow this argument order, from HauptUnternehmensNr at 0 to
        ' ZahlungsZielDeaktiviert at 8.
        Dim sdr As New SqlDataRecord(HauptUnternehmensNrmd, PersonenNrmd, SubUnternehmensNrmd, _
                                        Bezeichnungmd, FesteStornierungsgruendemd, Stornierungsgruendemd, _
                                        AlleFPAKatalogeLesenmd, benutztSubUnternehmensNr, ZahlungsZielDeaktiviertmd)

        ' Sends the column layout to the caller before any row; the same record object is then
        ' refilled and sent once per item.
        SqlContext.Pipe.SendResultsStart(sdr)

        ' Item is Nothing when the response carries no list, and then no row is sent.
        If Not IsNothing(UnternehmensListeStruct.Item) Then
            Dim tempitem As EvrovanMareon.UnternehmensListeItemStruct

            ' Every column is overwritten on each pass, so no value from the previous item can
            ' leak into the next row sent from the shared record.
            For Each tempitem In UnternehmensListeStruct.Item

                sdr.SetSqlString(0, tempitem.HauptUnternehmensNr)
                sdr.SetSqlString(1, tempitem.PersonenNr)
                sdr.SetSqlString(2, tempitem.SubUnternehmensNr)
                sdr.SetSqlString(3, tempitem.Bezeichnung)
                sdr.SetSqlBoolean(4, tempitem.FesteStornierungsgruende)
                sdr.SetSqlString(5, tempitem.Stornierungsgruende)
                sdr.SetSqlBoolean(6, tempitem.AlleFPAKatalogeLesen)
                sdr.SetSqlBoolean(7, tempitem.benutztSubUnternehmensNr)
                sdr.SetSqlBoolean(8, tempitem.ZahlungsZielDeaktiviert)

                SqlContext.Pipe.SendResultsRow(sdr)
            Next
            SqlContext.Pipe.SendResultsEnd()
        End If


    End Sub

    ''' <summary>
    ''' Fetches the order list for the given credentials and streams it as a ten-column result set,
    ''' with the service's response code and message in rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_AuftragsListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                               ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                               ByVal Mareon_Cert As String, ByRef rc As Integer, ByRef FehlerTxt As String)

        ' Same save, swap and restore of the application-wide certificate callback as in the
        ' company list procedure.
        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim AuftragsListeStruct As EvrovanMareon.AuftragsListeStruct
        ' Exceptions from the web call yield rc 10001 and the message, and no result set is sent.
        Try
            AuftragsListeStruct = EvrovanMareon.GetAuftragsListe(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        ' These values come from the service's response, and the rows are streamed regardless of
        ' the code.
        rc = AuftragsListeStruct.Response.Code
        FehlerTxt = AuftragsListeStruct.Response.Meldung

        Dim AuftragsNrmd As New SqlMetaData("AuftragsNr", SqlDbType.NVarChar, 30)
        Dim AnzeigeAuftragsNrmd As New SqlMetaData("AnzeigeAuftragsNr", SqlDbType.NVarChar, 30)
        Dim AuftragsStatusmd As New SqlMetaData("AuftragsStatus", SqlDbType.NVarChar, 40)
        Dim Telefonischmd As New SqlMetaData("Telefonisch", SqlDbType.Bit)
        Dim ErteiltAmmd As New SqlMetaData("ErteiltAm", SqlDbType.DateTime)
        Dim LetzteAenderungmd As New SqlMetaData("LetzteAenderung", SqlDbType.DateTime)
        Dim Schaetzkostenmd As New SqlMetaData("Schaetzkosten", SqlDbType.Float)
        Dim AuftragsTypmd As New SqlMetaData("AuftragsTyp", SqlDbType.NVarChar, 40)
        Dim HauptUnternehmensNrmd As New SqlMetaData("HauptUnternehmensNr", SqlDbType.NVarChar, 256)
        Dim SubUnternehmensNrmd As New SqlMetaData("SubUnternehmensNr", SqlDbType.NVarChar, 19)

        ' The constructor order differs from the declaration order above: HauptUnternehmensNr is
        ' ordinal 0, SubUnternehmensNr 1, AuftragsNr 2, and so on up to AuftragsTyp at 9, which is
        ' what the Set calls in the loop rely on.
        Dim sdr As New SqlDataRecord(HauptUnternehmensNrmd, SubUnternehmensNrmd, AuftragsNrmd, AnzeigeAuftragsNrmd, _
                                      AuftragsStatusmd, Telefonischmd, ErteiltAmmd, LetzteAenderungmd, Schaetzkostenmd, _
                                      AuftragsTypmd)

        SqlContext.Pipe.SendResultsStart(sdr)

        ' A missing item list leaves the result set with no rows.
        If Not IsNothing(AuftragsListeStruct.Item) Then
            Dim tempitem As EvrovanMareon.AuftragsItemStruct

            For Each tempitem In AuftragsListeStruct.Item
                sdr.SetSqlString(0, tempitem.HauptUnternehmensNr)
                sdr.SetSqlString(1, tempitem.SubUnternehmensNr)
                sdr.SetSqlString(2, tempitem.AuftragsNr)
                sdr.SetSqlString(3, tempitem.AnzeigeAuftragsNr)
                sdr.SetSqlString(4, tempitem.AuftragsStatus)
                sdr.SetSqlBoolean(5, tempitem.Telefonisch)
                ' Both date columns are written directly without a default-value check, unlike
                ' LetzteAenderung in the invoice list.
                sdr.SetSqlDateTime(6, tempitem.ErteiltAm)
                sdr.SetSqlDateTime(7, tempitem.LetzteAenderung)
                ' Schaetzkosten goes into a SQL float column, which is an 8-byte double.
                sdr.SetSqlDouble(8, tempitem.Schaetzkosten)
                sdr.SetSqlString(9, tempitem.AuftragsTyp)
                SqlContext.Pipe.SendResultsRow(sdr)
            Next
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub

    ''' <summary>
    ''' Fetches one invoice identified by the company numbers and invoiceMareonId and returns its
    ''' EvrovanWarenkorb content as an XML string in Warenkorb.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_GetRechnung(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                             ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                             ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                             ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, _
                                             ByRef Warenkorb As String, _
                                             ByRef rc As Integer, ByRef FehlerTxt As String)


        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim AuftragsStruct As EvrovanMareon.AuftragsStruct
        Try
            ' The four identifying strings are passed to the service unchanged; any exception
            ' becomes rc 10001 after the callback is restored.
            AuftragsStruct = EvrovanMareon.GetRechnung(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        rc = AuftragsStruct.Response.Code
        FehlerTxt = AuftragsStruct.Response.Meldung

        ' Warenkorb is ByRef and is only assigned when the response holds a Warenkorb node;
        ' otherwise it keeps whatever value the caller passed in. OuterXml includes the node's own
        ' start and end tags, not just its children.
        If Not AuftragsStruct.EvrovanWarenkorb Is Nothing Then
            Warenkorb = AuftragsStruct.EvrovanWarenkorb.OuterXml
        End If


    End Sub

    ''' <summary>
    ''' Fetches one order identified by the company numbers and AuftragsNr and returns its Warenkorb
    ''' as an XML string, following the same flow as EvrovanMareon_GetRechnung.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_GetAuftrag(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                            ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                            ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                            ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String, _
                                            ByRef Warenkorb As String, _
                                            ByRef rc As Integer, ByRef FehlerTxt As String)


        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim AuftragsStruct As EvrovanMareon.AuftragsStruct
        Try
            ' This call returns the same AuftragsStruct type as GetRechnung, so the Warenkorb
            ' extraction below is identical.
            AuftragsStruct = EvrovanMareon.GetAuftrag(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        rc = AuftragsStruct.Response.Code
        FehlerTxt = AuftragsStruct.Response.Meldung

        ' As in GetRechnung, Warenkorb is left untouched when the response has no Warenkorb node.
        If Not AuftragsStruct.EvrovanWarenkorb Is Nothing Then
            Warenkorb = AuftragsStruct.EvrovanWarenkorb.OuterXml
        End If


    End Sub

    ''' <summary>
    ''' Fetches the invoice list for the given credentials and streams it as a ten-column result
    ''' set, with the service's response code and message in rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_RechnungsListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                               ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                               ByVal Mareon_Cert As String, ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim RechnungsListeStruct As EvrovanMareon.RechnungsListeStruct
        Try
            RechnungsListeStruct = EvrovanMareon.GetRechnungsListe(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert)

        Catch ex As Exception
            ' A failed web call yields rc 10001 and no result set.
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        rc = RechnungsListeStruct.Response.Code
        FehlerTxt = RechnungsListeStruct.Response.Meldung


        ' Column lengths here set the declared types of the result set the caller receives;
        ' RechnungsTyp is limited to two characters.
        Dim HauptUnternehmensNrmd As New SqlMetaData("HauptUnternehmensNr", SqlDbType.NVarChar, 19)
        Dim SubUnternehmensNrmd As New SqlMetaData("SubUnternehmensNr", SqlDbType.NVarChar, 19)
        Dim invoiceMareonIdmd As New SqlMetaData("invoiceMareonId", SqlDbType.NVarChar, 19)
        Dim invoiceErpIdmd As New SqlMetaData("invoiceErpId", SqlDbType.NVarChar, 30)
        Dim orderErpIdmd As New SqlMetaData("orderErpId", SqlDbType.NVarChar, 30)
        Dim clientIdmd As New SqlMetaData("clientId", SqlDbType.NVarChar, 25)
        Dim RechnungsStatusmd As New SqlMetaData("RechnungsStatus", SqlDbType.NVarChar, 40)
        Dim LetzteAenderungmd As New SqlMetaData("LetzteAenderung", SqlDbType.DateTime)
        Dim RechnungsTypmd As New SqlMetaData("RechnungsTyp", SqlDbType.NVarChar, 2)
        Dim Bruttobetragmd As New SqlMetaData("Bruttobetrag", SqlDbType.Float)

        ' The argument order matches the ordinals 0 to 9 used in the loop, ending with
        ' Bruttobetrag at 9.
        Dim sdr As New SqlDataRecord(HauptUnternehmensNrmd, SubUnternehmensNrmd, invoiceMareonIdmd, invoiceErpIdmd, orderErpIdmd, clientIdmd, _
                                        RechnungsStatusmd, LetzteAenderungmd, RechnungsTypmd, Bruttobetragmd)

        SqlContext.Pipe.SendResultsStart(sdr)

        ' With no item list, no row is sent.
        If Not IsNothing(RechnungsListeStruct.Item) Then

            Dim tempitem As EvrovanMareon.RechnungsItemStruct

            For Each tempitem In RechnungsListeStruct.Item

                sdr.SetSqlString(0, tempitem.HauptUnternehmensNr)
                sdr.SetSqlString(1, tempitem.SubUnternehmensNr)
                sdr.SetSqlString(2, tempitem.invoiceMareonId)
                ' invoiceErpId is passed through from the service item unchanged.
                sdr.SetSqlString(3, tempitem.invoiceErpId)
                sdr.SetSqlString(4, tempitem.invoiceMareonId)   'keine sinnvolle Werte in Mareon
                sdr.SetSqlString(5, tempitem.clientId)          'keine sinnvolle Werte in Mareon
                sdr.SetSqlString(6, tempitem.RechnungsStatus)

                ' Comparing with Nothing tests for the field's default value. For a DateTime that
                ' default is 0001-01-01, which is before 1753-01-01, the earliest value a SQL
                ' datetime can hold, so it is sent as NULL instead of being converted.
                If tempitem.LetzteAenderung = Nothing Then
                    sdr.SetDBNull(7)
                Else
                    sdr.SetSqlDateTime(7, tempitem.LetzteAenderung)
                End If
                sdr.SetSqlString(8, tempitem.RechnungsTyp)
                ' Bruttobetrag is written as a SQL float, an 8-byte double.
                sdr.SetSqlDouble(9, tempitem.Bruttobetrag)

                SqlContext.Pipe.SendResultsRow(sdr)

            Next
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub


    ''' <summary>
    ''' Sends an invoice built from the Warenkorb XML text to the service. The service call receives
    ''' Bruttobetrag, invoiceMareonId, rc and FehlerTxt by reference, so whatever it writes into
    ''' them is what the caller gets back.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_SendeRechnung(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                               ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                               ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                               ByVal SubUnternehmensNr As String, ByVal Warenkorb As String, _
                                               ByRef Bruttobetrag As Double, ByRef invoiceMareonId As String, _
                                               ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        ' Parses the caller's XML text into a document whose root element is sent to the service.
        Dim NewDoc As XmlDocument = New XmlDocument()
        ' With no XmlResolver, LoadXml does not fetch external resources such as DTDs or entities
        ' that the XML refers to.
        NewDoc.XmlResolver = Nothing
        Dim ElementNode As System.Xml.XmlNode = Nothing

        ' In Visual Basic a Nothing string compares equal to "", so both a null and an empty
        ' Warenkorb skip parsing and leave ElementNode as Nothing, which is then sent to the
        ' service.
        If Warenkorb <> "" Then

            'Neue XML erstellen
            Try
                ' Only XmlException is caught here; malformed XML yields rc 10000 and a prefixed
                ' message, and the service is never called.
                NewDoc.LoadXml(Warenkorb)
            Catch ex As XmlException
                rc = 10000
                FehlerTxt = "XML Fehler im Warenkorb: " & ex.Message
                System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
                Exit Sub
            End Try

            ' Only the root element is passed on; an XML declaration or comments outside it are
            ' not part of what is sent.
            ElementNode = NewDoc.DocumentElement

        End If


        'Auftrag abschicken
        Try
            ' rc and FehlerTxt are handed straight to the service method, so there is no separate
            ' Response structure to read afterwards; if the call throws, they are overwritten with
            ' 10001 and the exception message.
            EvrovanMareon.SendeRechnung(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, ElementNode, Bruttobetrag, invoiceMareonId, rc, FehlerTxt)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try


        ' The normal path restores the saved certificate callback last, after the by-reference
        ' outputs have been filled.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

    End Sub


    ''' <summary>
    ''' Asks the service to forward the invoice identified by the company numbers and
    ''' invoiceMareonId, with the outcome written into rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_RechnungWeiterleiten(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                               ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                               ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                               ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, _
                                               ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Try
            ' rc and FehlerTxt go to the service by reference; an exception replaces them with
            ' 10001 and its message.
            EvrovanMareon.RechnungWeiterleiten(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try


        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

    End Sub


    ''' <summary>
    ''' Asks the service to delete the invoice identified by the company numbers and
    ''' invoiceMareonId, using the same call and restore pattern as RechnungWeiterleiten.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_LoescheRechnung(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                               ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                               ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                               ByVal SubUnternehmensNr As String, ByVal invoiceMareonId As String, _
                                               ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Try
            ' The outcome arrives only through rc and FehlerTxt; there is no returned structure to
            ' inspect.
            EvrovanMareon.LoescheRechnung(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, invoiceMareonId, rc, FehlerTxt)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try


        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

    End Sub


    ''' <summary>
    ''' Sets a new status on the order identified by the company numbers and AuftragsNr, passing
    ''' NeuerAuftragsStatus and StornierungsGrund to the service as given.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_SetAuftragStatus(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                            ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                            ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                            ByVal SubUnternehmensNr As String, ByVal AuftragsNr As String, ByVal NeuerAuftragsStatus As String, _
                                            ByVal StornierungsGrund As String, _
                                            ByRef rc As Integer, ByRef FehlerTxt As String)


        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout


        Try
            ' Both status strings are passed through without checks here, so any validation of
            ' their values is left to the service; its result comes back in rc and FehlerTxt.
            EvrovanMareon.SetAuftragStatus(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr, AuftragsNr, NeuerAuftragsStatus, StornierungsGrund, rc, FehlerTxt)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

    End Sub


    ''' <summary>
    ''' Fetches the fixed-price agreement names for one company and streams them as a single-column
    ''' result set, with the service's response code and message in rc and FehlerTxt.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_FestpreisNamensListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, _
                                             ByVal Evrovan_KdNr As Integer, ByVal Mareon_Name As String, ByVal Mareon_Passwort As String, _
                                             ByVal Mareon_Cert As String, ByVal HauptUnternehmensNr As String, ByVal PersonenNr As String, _
                                             ByVal SubUnternehmensNr As String, _
                                             ByRef rc As Integer, ByRef FehlerTxt As String)


        Dim SaveSystemCertificateValidation As Net.Security.RemoteCertificateValidationCallback
        SaveSystemCertificateValidation = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = AddressOf ValidateCertificate


        Dim EvrovanMareon As EvrovanMareon.EvrovanMareon
        EvrovanMareon = New EvrovanMareon.EvrovanMareon
        EvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        EvrovanMareon.Timeout = EvrovanService_Timeout

        Dim FestpreisNamenListeStruct As EvrovanMareon.FestpreisNamenListeStruct
        Try
            ' The three company identifiers narrow the request; an exception yields rc 10001 and
            ' no result set.
            FestpreisNamenListeStruct = EvrovanMareon.GetFestpreisNamensListe(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Mareon_Name, Mareon_Passwort, Mareon_Cert, HauptUnternehmensNr, PersonenNr, SubUnternehmensNr)

        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation
            Exit Sub
        End Try

        System.Net.ServicePointManager.ServerCertificateValidationCallback = SaveSystemCertificateValidation

        rc = FestpreisNamenListeStruct.Response.Code
        FehlerTxt = FestpreisNamenListeStruct.Response.Meldung

        ' The single column is declared with a length of 14 characters.
        Dim Festpreisabkommenmd As New SqlMetaData("Festpreisabkommen", SqlDbType.NVarChar, 14)

        Dim sdr As New SqlDataRecord(Festpreisabkommenmd)

        SqlContext.Pipe.SendResultsStart(sdr)

        If Not IsNothing(FestpreisNamenListeStruct.Item) Then
            Dim tempitem As EvrovanMareon.FestpreisNamenItemStruct

            ' Each item becomes one row; the same record is refilled and sent for every name.
            For Each tempitem In FestpreisNamenListeStruct.Item

                sdr.SetSqlString(0, tempitem.Festpreisabkommen)
                SqlContext.Pipe.SendResultsRow(sdr)

            Next
            ' Closes the result set opened by SendResultsStart once all rows have been sent.
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub


End Class
