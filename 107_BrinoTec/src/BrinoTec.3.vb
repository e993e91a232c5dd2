' Implements SQL Server CLR stored procedures that pass requests on to remote SOAP services and
' return the results to T-SQL, either through ByRef output parameters or as result sets streamed
' through SqlContext.Pipe. The download procedures receive a byte buffer and a file name from the
' service. They check with LiegtImVerzeichnis that the resulting path stays inside the given
' directory, then write the buffer to disk; the upload procedure does the reverse with a local
' file. Status comes back as rc plus a message text: service response codes are copied through,
' and local failures use 11 for file errors and 10000 to 10002 for XML, web or other exceptions.
' The Stundenbericht procedures swap the process-wide certificate validation callback around each
' call, and the NotebookAbgleich procedures build the same LoginStruct from their arguments before
' each call.
Option Strict On
Option Explicit On

Imports System.Xml
Imports Microsoft.SqlServer.Server
Imports System.Data.SqlTypes
Imports System.Net
Imports System.Net.Security
Imports System.Security.Cryptography.X509Certificates

Partial Public Class BrinoTec

    ''' <summary>
    ''' Used as Soap.Timeout by the four Stundenbericht procedures; timeouts here are in
    ''' milliseconds (compare SoapTimeout * 1000 below), so 180000 is three minutes.
    ''' </summary>
    Private Const EvrovanService_Timeout As Integer = 180000

    ''' <summary>
    ''' Results come back in rc and FehlerTxt; when the SOAP path succeeds, the received buffer is
    ''' written to Directory plus the file name the service returned, not the name that was passed
    ''' in.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_Download(ByVal Evrovan_ServerNr As Integer, ByVal Directory As String, ByVal Dateiname As String, ByVal URL As String, ByVal Authentifizierung As Integer, ByVal Username As String, ByVal Password As String, ByVal Cookie As String, ByRef rc As Integer, ByRef FehlerTxt As SqlString)
        Dim Meldung As String = ""

        ' Values below 10000 first try the download through EvrovanService_Util with the
        ' configured web proxy. Values of 10000 and above always go straight to the SOAP service.
        If Authentifizierung < 10000 Then
            ' The VorgabenClass instance only supplies the configured WebProxy for the utility
            ' call and is closed as soon as that call returns.
            With New VorgabenClass
                Call EvrovanService_Util.EvrovanService_Download(Directory, Dateiname, URL, Authentifizierung, Username, Password, Cookie, .WebProxy, rc, Meldung)
                .Close()
            End With
            ' The SOAP fallback runs only when the utility's message mentions
            ' "ResponseStatusLine". Any other message, including an empty one, ends the procedure
            ' with that message and whatever rc the utility set.
            If Meldung.Contains("ResponseStatusLine") = False Then
                FehlerTxt = Meldung
                Exit Sub
            End If
        End If

        ' Evrovan_ServerNr selects which server the service object talks to.
        Dim Soap As New EvrovanConnectService(Evrovan_ServerNr)
        Dim Datei As EvrovanConnect.DateiStruct
        Try
            Datei = Soap.EvrovanService_Download(EvrovanZertifikat, 0, 0, Dateiname, URL, Authentifizierung, Username, Password, Cookie)
        Catch ex As Exception
            ' Any failure of the SOAP call, including a timeout, is reported as rc 10001 with the
            ' exception text, and no file is written.
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        ' A positive service code means failure and stops before any file is touched; zero or
        ' negative codes go on to write the file.
        rc = CInt(Datei.Response.Code)
        FehlerTxt = Datei.Response.Meldung
        ' The service decides the stored file name, which is why the resulting path is checked for
        ' containment before the file is created.
        Dateiname = Datei.Dateiname
        If rc > 0 Then
            Exit Sub
        End If

        ' Trimming and appending a backslash make plain concatenation yield a path, e.g. " C:\Temp
        ' " becomes "C:\Temp\" and the file "a.pdf" lands at "C:\Temp\a.pdf".
        Directory = Trim(Directory)
        If Right(Directory, 1) <> "\" Then
            Directory &= "\"
        End If

        Dim DateiMitPfad As String = Directory & Dateiname

        Dim DateiObj As System.IO.FileStream = Nothing
        Try
            ' A returned name such as "..\x.dat" resolves outside Directory and is rejected with
            ' rc 11. An invalid path makes GetFullPath throw, which the Catch also turns into rc
            ' 11.
            If LiegtImVerzeichnis(Directory, DateiMitPfad) = False Then
                rc = 11
                FehlerTxt = "Ungültiger Dateiname: " & Dateiname
                Exit Sub
            End If
            ' FileMode.Create replaces an existing file of the same name, so a repeated download
            ' overwrites the earlier copy.
            DateiObj = New System.IO.FileStream(DateiMitPfad, System.IO.FileMode.Create)
        Catch ex As Exception
            rc = 11
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        ' Groesse, not the length of buf, decides how many bytes are written.
        DateiObj.Write(Datei.buf, 0, Datei.Groesse)
        DateiObj.Close()

    End Sub

    ''' <summary>
    ''' Resolves both paths with GetFullPath, so "..", "." and relative parts are collapsed before
    ''' comparing. It returns True only for a target strictly below the directory, e.g. base
    ''' "C:\Out" with target "C:\Out\..\Win\a.txt" resolves to "C:\Win\a.txt" and fails.
    ''' </summary>
    Private Shared Function LiegtImVerzeichnis(ByVal Verzeichnis As String, ByVal DateiMitPfad As String) As Boolean
        Dim Basis As String = System.IO.Path.GetFullPath(Verzeichnis)
        ' The trailing separator keeps a sibling such as "C:\Out2\a.txt" from matching base
        ' "C:\Out" by prefix alone.
        If Basis.EndsWith(System.IO.Path.DirectorySeparatorChar.ToString()) = False Then
            Basis &= System.IO.Path.DirectorySeparatorChar
        End If
        Dim Ziel As String = System.IO.Path.GetFullPath(DateiMitPfad)
        ' Requiring a longer target rejects the directory itself. For example, an empty file name
        ' gives "C:\Out\" for both paths, equal lengths, so False. The comparison ignores case,
        ' matching Windows paths.
        Return Ziel.Length > Basis.Length AndAlso Ziel.StartsWith(Basis, StringComparison.OrdinalIgnoreCase)
    End Function

#Region "UGL"

    'Prozedur zur Ausgabe aller UGL´s zu einer Firmennummer, zu der der User zugriff hat.
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_UGL_Download(ByVal Evrovan_ServerNr As Integer, ByVal SoapTimeout As Integer, ByVal Evrovan_KdNr As Integer, ByVal Size As Integer, ByVal FirmenNr As Integer, ByVal Version As Double, ByVal URL As String, ByVal Dateiname As String, ByVal Username As String, ByVal Passwort As String, ByVal SHKConnect_KdNr As String, ByRef rc As Integer, ByRef FehlerAnzahl As Integer, ByRef FehlerMeldung As String, ByRef Warenkorb As String)
        ' SoapTimeout arrives in seconds and is converted to milliseconds, e.g. 60 becomes 60000.
        Dim Soap As New EvrovanConnectService(Evrovan_ServerNr)
        Soap.Timeout = (SoapTimeout * 1000)

        Dim xmlDoc As XmlNode = Nothing
        Try
            ' The service call fills rc, FehlerMeldung and xmlDoc itself; the procedure only adds
            ' its own codes when the call throws.
            Soap.EvrovanService_UGL_Download(EvrovanZertifikat, Evrovan_KdNr, Size, FirmenNr, Version, URL, Dateiname, Username, Passwort, SHKConnect_KdNr, rc, FehlerMeldung, xmlDoc)

        Catch ex As WebException
            ' FehlerAnzahl is set only on these exception paths; after a successful call it keeps
            ' whatever value the caller passed in.
            FehlerAnzahl = 1
            rc = 10001
            ' WebException is caught first so that transport problems (10001) can be told apart
            ' from any other exception (10002).
            FehlerMeldung = "WebException: " & ex.Message
            Exit Sub
        Catch ex As Exception
            FehlerAnzahl = 1
            rc = 10002
            FehlerMeldung = "Exception: " & ex.Message
            Exit Sub
        End Try

        ' Warenkorb becomes an empty string when the service returned no XML node, otherwise the
        ' node's full outer XML.
        Dim XmlText As String = ""
        If xmlDoc Is Nothing = False Then
            XmlText = xmlDoc.OuterXml
        End If

        Warenkorb = XmlText

    End Sub

#End Region

#Region "uploade"

    ''' <summary>
    ''' Reads the whole local file into memory and sends it together with only its bare file name;
    ''' rc and FehlerTxt carry either the local open error or the service's response.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanService_Upload(ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer, ByVal FirmenNr As Integer, ByVal DateiTyp As Integer, ByVal Dateiname As String, ByVal SHKConnect_KdNr As String, ByVal SHKConnect_Benutzername As String, ByVal SHKConnect_Passwort As String, ByRef rc As Integer, ByRef FehlerTxt As SqlString)

        Dim Datei As System.IO.FileStream = Nothing
        Try
            ' A missing or locked file ends with rc 11 and the exception text, before any service
            ' call.
            Datei = New System.IO.FileStream(Dateiname, System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Catch ex As Exception
            rc = 11
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        Dim Length As Long = Datei.Length
        ' CInt throws an OverflowException for files longer than Integer.MaxValue bytes.
        Dim DateiGroesse As Integer = CInt(Length)
        ' The upper bound DateiGroesse - 1 gives exactly DateiGroesse elements; an empty file
        ' gives bound -1, i.e. a zero-length array.
        Dim buf(DateiGroesse - 1) As Byte
        Dim Anzahl As Integer = Datei.Read(buf, 0, DateiGroesse)
        Datei.Close()

        ' Only the name part is sent, e.g. "C:\Daten\a.xml" becomes "a.xml", so the server never
        ' sees the local directory.
        Dim NurDateiname As String = IO.Path.GetFileName(Dateiname)
        Dim Soap As New EvrovanConnectService(Evrovan_ServerNr)
        Dim SHr As EvrovanConnect.ResponseStruct
        Try
            ' The integer DateiTyp is cast straight to the service enum, so the caller must pass a
            ' value that enum defines.
            SHr = Soap.EvrovanService_Upload(EvrovanZertifikat, 1, Evrovan_KdNr, FirmenNr, CType(DateiTyp, EvrovanConnect.DateiTyp), SHKConnect_KdNr, SHKConnect_Benutzername, SHKConnect_Passwort, NurDateiname, buf)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        ' The service's code and message are passed through unchanged.
        rc = CInt(SHr.Code)
        FehlerTxt = SHr.Meldung

    End Sub

#End Region

    <SqlProcedure()> _
    Public Shared Sub EvrovanStundenbericht_Liste(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal Status As Integer, ByRef rc As Integer, ByRef FehlerTxt As String)
        ' ServicePointManager is process-wide, so the current callback is saved here and restored
        ' right after the SOAP call, leaving other code in the host process with its previous
        ' validation.
        Dim AlterCallback As RemoteCertificateValidationCallback = ServicePointManager.ServerCertificateValidationCallback
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Dim Soap As New Stundenbericht.Stundenbericht
        Soap.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.Stundenbericht)
        Soap.Timeout = EvrovanService_Timeout
        Dim SHr As Stundenbericht.StundenberichtListeStruct
        ' This call has no Try, so a web exception propagates to the calling T-SQL.
        SHr = Soap.GetStundenberichtsListe(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, Status)
        ServicePointManager.ServerCertificateValidationCallback = AlterCallback

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung

        ' Create record and send to the client.
        Dim eMailID As SqlMetaData = New SqlMetaData("eMailID", SqlDbType.NVarChar, 36)
        Dim Datum As SqlMetaData = New SqlMetaData("Datum", SqlDbType.DateTime)
        Dim von As SqlMetaData = New SqlMetaData("Von", SqlDbType.NVarChar, 80)
        Dim Status2 As SqlMetaData = New SqlMetaData("Status", SqlDbType.Int)
        Dim XML_Dateiname As SqlMetaData = New SqlMetaData("XML_Dateiname", SqlDbType.NVarChar, 80)
        Dim PDF_Dateiname As SqlMetaData = New SqlMetaData("PDF_Dateiname", SqlDbType.NVarChar, 80)
        Dim PDF_Groesse As SqlMetaData = New SqlMetaData("PDF_Groesse", SqlDbType.Int)
        ' One record object is reused for every row; each SendResultsRow sends its current values,
        ' so every column is set again before each send.
        Dim Record As SqlDataRecord = New SqlDataRecord(eMailID, Datum, von, Status2, XML_Dateiname, PDF_Dateiname, PDF_Groesse)

        Dim B As Stundenbericht.StundenberichtItemStruct

        SqlContext.Pipe.SendResultsStart(Record)
        If SHr.Item Is Nothing = False Then
            ' Column indexes follow the order of the metadata in the record constructor; changing
            ' one requires changing the other.
            For Each B In SHr.Item
                Record.SetSqlString(0, B.eMailID)
                Record.SetDateTime(1, B.Datum)
                Record.SetSqlString(2, B.Von)
                Record.SetInt32(3, B.Status)
                Record.SetSqlString(4, B.XML_Dateiname)
                Record.SetSqlString(5, B.PDF_Dateiname)
                Record.SetInt32(6, B.PDF_Groesse)
                SqlContext.Pipe.SendResultsRow(Record)
            Next
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub

    ''' <summary>
    ''' Works like EvrovanService_Download but asks the Stundenbericht service for the PDF of one
    ''' e-mail; the trimmed name from the service is also returned to the caller in Dateiname.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanStundenbericht_GetPDFFile(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal Directory As String, ByRef Dateiname As String, ByRef rc As Integer, ByRef FehlerTxt As String)
        Dim AlterCallback As RemoteCertificateValidationCallback = ServicePointManager.ServerCertificateValidationCallback
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Dim Soap As New Stundenbericht.Stundenbericht
        Soap.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.Stundenbericht)
        Soap.Timeout = EvrovanService_Timeout
        Dim Datei As Stundenbericht.DateiStruct
        Datei = Soap.GetPDFFile(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, eMailID)
        ServicePointManager.ServerCertificateValidationCallback = AlterCallback

        rc = Datei.Response.Code
        FehlerTxt = Datei.Response.Meldung
        Dateiname = Trim(Datei.Dateiname)
        ' A positive code stops here, so Dateiname and the message are returned but no file is
        ' written.
        If rc > 0 Then
            Exit Sub
        End If

        Directory = Trim(Directory)
        If Right(Directory, 1) <> "\" Then
            Directory &= "\"
        End If

        Dim DateiMitPfad As String = Directory & Dateiname

        Dim DateiObj As System.IO.FileStream = Nothing
        Try
            ' Same containment check as in EvrovanService_Download: a name leading outside
            ' Directory gives rc 11.
            If LiegtImVerzeichnis(Directory, DateiMitPfad) = False Then
                rc = 11
                FehlerTxt = "Ungültiger Dateiname: " & Dateiname
                Exit Sub
            End If
            DateiObj = New System.IO.FileStream(DateiMitPfad, System.IO.FileMode.Create)
        Catch ex As Exception
            rc = 11
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        ' Writes Groesse bytes of the buffer; FileMode.Create above has already emptied any
        ' existing file with that name.
        DateiObj.Write(Datei.buf, 0, Datei.Groesse)
        DateiObj.Close()

    End Sub

    ''' <summary>
    ''' Returns the XML of one e-mail as text in Warenkorb, an empty string when the service sends
    ''' no XML, along with the service's code and message.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanStundenbericht_GetXML(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByRef Warenkorb As String, ByRef rc As Integer, ByRef FehlerTxt As String)
        Dim AlterCallback As RemoteCertificateValidationCallback = ServicePointManager.ServerCertificateValidationCallback
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Dim Soap As New Stundenbericht.Stundenbericht
        Soap.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.Stundenbericht)
        Soap.Timeout = EvrovanService_Timeout
        Dim SHr As Stundenbericht.StundenberichtStruct
        SHr = Soap.GetXML(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, eMailID)
        ServicePointManager.ServerCertificateValidationCallback = AlterCallback

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung
        If SHr.xml Is Nothing Then
            Warenkorb = ""
        Else
            Warenkorb = SHr.xml.OuterXml
        End If

    End Sub

    <SqlProcedure()> _
    Public Shared Sub EvrovanStundenbericht_Set_eMailStatus(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal eMailID As String, ByVal NeuerStatus As Integer, ByRef rc As Integer, ByRef FehlerTxt As String)
        Dim AlterCallback As RemoteCertificateValidationCallback = ServicePointManager.ServerCertificateValidationCallback
        ServicePointManager.ServerCertificateValidationCallback = New RemoteCertificateValidationCallback(AddressOf ValidateCertificate)
        Dim Soap As New Stundenbericht.Stundenbericht
        Soap.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.Stundenbericht)
        Soap.Timeout = EvrovanService_Timeout
        ' The service's return value becomes rc directly, and FehlerTxt is filled by the call
        ' itself.
        rc = Soap.Set_eMailStatus(EvrovanZertifikat, MDEVersion, Evrovan_KdNr, eMailID, NeuerStatus, FehlerTxt)
        ServicePointManager.ServerCertificateValidationCallback = AlterCallback
    End Sub

    <SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_AuftragsListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, _
                                                     ByVal MitarbeiterNr As Integer, ByVal Benutzer As String, ByVal Passwort As String, _
                                                     ByVal FuerMitarbeiterNr As Integer, ByVal Status As Integer, ByVal Typ As Integer, _
                                                     ByVal WaitChange As Boolean, _
                                                     ByRef rc As Integer, ByRef FehlerTxt As String)

        ' Identical login data is built in every NotebookAbgleich procedure; the service takes it
        ' as one structure per call.
        Dim Login As New NotebookAbgleich.LoginStruct
        Login.Version = MDEVersion
        Login.Zertifikat = EvrovanZertifikat
        Login.Evrovan_KdNr = Evrovan_KdNr
        Login.MitarbeiterNr = MitarbeiterNr
        Login.Benutzer = Benutzer
        Login.Passwort = Passwort

        If WaitChange = True Then
            Dim WSr As New NotebookAbgleich.WaitResponseStruct
            ' Initial limits: stop after 29 minutes or 3 attempts. WWailNr 1 marks the first Wait
            ' call; later calls use 2.
            Dim WMinute As Integer = 29
            Dim WMaxAnz As Integer = 3
            Dim WWailNr As Integer = 1
            Dim First As Boolean
            Dim Anz As Integer = 0
            Dim Minuten As Integer
            Dim D1 As DateTime = DateTime.Now
            ' Each pass calls Wait on a new service object. The loop ends once a call returns a
            ' code other than 1, after WMaxAnz attempts, or after WMinute minutes. Code 1 replaces
            ' both limits with the server's Wartezeit and MaxAnz, e.g. 10 and 5 mean retrying for
            ' at most 10 minutes or 5 attempts.
            Do
                Dim Soap2 As New NotebookAbgleichService(Evrovan_ServerNr)
                ' 2100000 ms is 35 minutes, longer than the default 29-minute wait window, so a
                ' Wait call can block server-side without the client timing out first.
                Soap2.Timeout = 2100000
                Try
                    ' First is reset to True before every call, so only the outcome of the latest
                    ' call decides whether the loop stops early.
                    First = True
                    FehlerTxt = "Test"
                    WSr = Soap2.Wait(Login, WWailNr)
                    rc = WSr.Response.Code
                    FehlerTxt = WSr.Response.Meldung
                    If rc = 1 Then
                        First = False
                        WMinute = WSr.Wartezeit
                        WMaxAnz = WSr.MaxAnz
                        WWailNr = 2
                    End If

                Catch ex As WebException
                    ' Exceptions count as an attempt and keep the loop going; the failed service
                    ' object is aborted, and the next pass creates a new one.
                    First = False
                    rc = 10001
                    FehlerTxt = "WebException: " & ex.Message
                    Soap2.Abort()
                    Soap2 = Nothing

                Catch ex As Exception
                    First = False
                    rc = 10002
                    FehlerTxt = "Exception: " & ex.Message
                    Soap2.Abort()
                    Soap2 = Nothing
                End Try
                Anz = (Anz + 1)
                Dim DiffTime As TimeSpan = (DateTime.Now - D1)
                ' CInt rounds half to even, so 28.5 elapsed minutes count as 28 and 29.6 as 30;
                ' the stop test against WMinute uses this rounded value.
                Minuten = CInt(DiffTime.TotalMinutes)
                ' Uses the rounded minutes plus the seconds component, e.g. 1 minute 36 seconds
                ' (1.6 minutes) prints as "2 Minuten und 36 Sekunden".
                Dim Delta As String = CStr(Minuten) & " Minuten und " & CStr(DiffTime.Seconds) & " Sekunden"
                Dim Ausgabe As String = CStr(Anz) & ". Versuch in " & Delta & ": " & FehlerTxt
                ' Debug.WriteLine is compiled only into DEBUG builds, so release builds produce no
                ' output here.
                Debug.WriteLine(Ausgabe)
            Loop Until First = True Or Anz >= WMaxAnz Or Minuten >= WMinute
        End If


        ' The order list is requested whether or not the wait loop ran or succeeded; its response
        ' overwrites any rc and FehlerTxt left by the loop.
        Dim Soap As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim SHr As NotebookAbgleich.AuftragsListeStruct
        ' Status and Typ arrive as SQL integers and are mapped to the service enums; the same
        ' helper class maps the returned values back when rows are written.
        SHr = Soap.AuftragsListe(Login, FuerMitarbeiterNr, NotebookAbgleichTypen.ConvertStatusTyp2Soap(Status), _
                                 NotebookAbgleichTypen.ConvertAuftragsTyp2Soap(Typ))

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung

        Dim AuftragsGUID As SqlMetaData = New SqlMetaData("AuftragsGUID", SqlDbType.NVarChar, 36)
        Dim AnlageDatum As SqlMetaData = New SqlMetaData("AnlageDatum", SqlDbType.DateTime)
        Dim FuerMitarbeiterNr2 As SqlMetaData = New SqlMetaData("FuerMitarbeiterNr", SqlDbType.Int)
        Dim VorgangsNr As SqlMetaData = New SqlMetaData("VorgangsNr", SqlDbType.NVarChar, 10)
        Dim Bezeichnung As SqlMetaData = New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 80)
        Dim LetzteAenderung As SqlMetaData = New SqlMetaData("LetzteAenderung", SqlDbType.DateTime)
        Dim geplanterTermin As SqlMetaData = New SqlMetaData("geplanterTermin", SqlDbType.DateTime)
        Dim Status2 As SqlMetaData = New SqlMetaData("Status", SqlDbType.Int)
        Dim Typ2 As SqlMetaData = New SqlMetaData("Typ", SqlDbType.Int)
        Dim xmlGUID As SqlMetaData = New SqlMetaData("xmlGUID", SqlDbType.NVarChar, 36)

        Dim Suchname As SqlMetaData = New SqlMetaData("Suchname", SqlDbType.NVarChar, 30)
        Dim Strasse As SqlMetaData = New SqlMetaData("Strasse", SqlDbType.NVarChar, 40)
        Dim Ort As SqlMetaData = New SqlMetaData("Ort", SqlDbType.NVarChar, 40)
        Dim Telefon As SqlMetaData = New SqlMetaData("Telefon", SqlDbType.NVarChar, 80)
        Dim Mobil As SqlMetaData = New SqlMetaData("Mobil", SqlDbType.NVarChar, 80)

        Dim Record As SqlDataRecord = _
            New SqlDataRecord(AuftragsGUID, AnlageDatum, FuerMitarbeiterNr2, VorgangsNr, Bezeichnung, LetzteAenderung, geplanterTermin, _
                              Status2, Typ2, xmlGUID, Suchname, Strasse, Ort, Telefon, Mobil)

        Dim A As NotebookAbgleich.AuftragsItemStruct

        SqlContext.Pipe.SendResultsStart(Record)
        ' With no items, no rows are sent, but SendResultsEnd below still closes the result set,
        ' so the caller gets an empty set with these columns.
        If SHr Is Nothing = False AndAlso SHr.Item Is Nothing = False Then
            For Each A In SHr.Item
                Record.SetSqlString(0, A.AuftragsGUID)
                Record.SetSqlDateTime(1, A.AnlageDatum)
                Record.SetSqlInt32(2, A.FuerMitarbeiterNr)
                Record.SetSqlString(3, A.VorgangsNr)
                Record.SetSqlString(4, A.Bezeichnung)
                Record.SetSqlDateTime(5, A.LetzteAenderung)
                ' SqlDateTime cannot hold dates before 1753, so a missing date, or year 1 (the
                ' DateTime default), is written as NULL instead.
                If A.geplanterTermin.HasValue = True AndAlso A.geplanterTermin.Value.Year > 1 Then
                    Record.SetSqlDateTime(6, CDate(A.geplanterTermin))
                Else
                    Record.SetDBNull(6)
                End If
                Record.SetSqlInt32(7, NotebookAbgleichTypen.ConvertStatusTypFromSoap(A.Status))
                Record.SetSqlInt32(8, NotebookAbgleichTypen.ConvertAuftragsTypFromSoap(A.Typ))
                Record.SetSqlString(9, A.xmlGUID)
                Record.SetSqlString(10, A.Suchname)
                Record.SetSqlString(11, A.Strasse)
                Record.SetSqlString(12, A.Ort)
                Record.SetSqlString(13, A.Telefon)
                Record.SetSqlString(14, A.Mobil)
                SqlContext.Pipe.SendResultsRow(Record)
            Next
        End If
        ' SendResultsEnd follows SendResultsStart on every path through this procedure that
        ' reaches SendResultsStart.
        SqlContext.Pipe.SendResultsEnd()

    End Sub

    <SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_HistoryListe(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal MitarbeiterNr As Integer, ByVal Benutzer As String, ByVal Passwort As String, ByVal AuftragsGUID As String, ByRef rc As Integer, ByRef FehlerTxt As String)


        Dim Soap As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim Login As New NotebookAbgleich.LoginStruct
        Login.Version = MDEVersion
        Login.Zertifikat = EvrovanZertifikat
        Login.Evrovan_KdNr = Evrovan_KdNr
        Login.MitarbeiterNr = MitarbeiterNr
        Login.Benutzer = Benutzer
        Login.Passwort = Passwort
        Dim SHr As NotebookAbgleich.AuftragsHistoryStruct
        ' The history call has no Try; exceptions reach the calling T-SQL directly.
        SHr = Soap.HistoryListe(Login, AuftragsGUID)

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung

        Dim Datum As SqlMetaData = New SqlMetaData("Datum", SqlDbType.DateTime)
        Dim MitarbeiterNr2 As SqlMetaData = New SqlMetaData("MitarbeiterNr", SqlDbType.Int)
        Dim Typ As SqlMetaData = New SqlMetaData("Typ", SqlDbType.Int)
        Dim Aktion As SqlMetaData = New SqlMetaData("Aktion", SqlDbType.NVarChar, 80)

        Dim Record As SqlDataRecord = New SqlDataRecord(Datum, MitarbeiterNr2, Typ, Aktion)

        Dim A As NotebookAbgleich.AuftragsHistoryItemStruct

        SqlContext.Pipe.SendResultsStart(Record)
        If SHr Is Nothing = False AndAlso SHr.Item Is Nothing = False Then
            For Each A In SHr.Item
                Record.SetSqlDateTime(0, A.Datum)
                Record.SetSqlInt32(1, A.MitarbeiterNr)
                ' The item's Typ is cast to Integer as is, without the mapping used for order
                ' types.
                Record.SetSqlInt32(2, CInt(A.Typ))
                Record.SetSqlString(3, A.Aktion)
                SqlContext.Pipe.SendResultsRow(Record)
            Next
        End If
        SqlContext.Pipe.SendResultsEnd()

    End Sub

    <SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_GetAuftrag(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, ByVal MitarbeiterNr As Integer, ByVal Benutzer As String, ByVal Passwort As String, ByVal xmlGUID As String, ByRef Warenkorb As String, ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim Soap As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim Login As New NotebookAbgleich.LoginStruct
        Login.Version = MDEVersion
        Login.Zertifikat = EvrovanZertifikat
        Login.Evrovan_KdNr = Evrovan_KdNr
        Login.MitarbeiterNr = MitarbeiterNr
        Login.Benutzer = Benutzer
        Login.Passwort = Passwort
        Dim SHr As NotebookAbgleich.AuftragsStruct
        Try
            ' Any exception from the service becomes rc 10001 with its message, and Warenkorb
            ' keeps the caller's value.
            SHr = Soap.GetAuftrag(Login, xmlGUID)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung
        ' Warenkorb is assigned only when the service returned XML; otherwise the output parameter
        ' keeps the value the caller passed in.
        If SHr.EvrovanWarenkorb Is Nothing = False Then
            Dim XmlText As String = SHr.EvrovanWarenkorb.OuterXml
            Warenkorb = XmlText
        End If

    End Sub

    ''' <summary>
    ''' AuftragsGUID is both input and output: the value sent goes to the service, and the GUID from
    ''' the response replaces it.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_SendeAuftrag(ByVal Evrovan_ServerNr As Integer, ByVal MDEVersion As Double, ByVal Evrovan_KdNr As Integer, _
                                                    ByVal MitarbeiterNr As Integer, ByVal Benutzer As String, ByVal Passwort As String, _
                                                    ByRef AuftragsGUID As String, ByVal FuerMitarbeiterNr As Integer, ByVal Status As Integer, _
                                                    ByVal Typ As Integer, ByVal Warenkorb As String, _
                                                    ByRef rc As Integer, ByRef FehlerTxt As String)

        Dim Soap As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim Login As New NotebookAbgleich.LoginStruct
        Login.Version = MDEVersion
        Login.Zertifikat = EvrovanZertifikat
        Login.Evrovan_KdNr = Evrovan_KdNr
        Login.MitarbeiterNr = MitarbeiterNr
        Login.Benutzer = Benutzer
        Login.Passwort = Passwort

        Dim xDoc As New XmlDocument
        ' An empty Warenkorb sends an empty XmlDocument; non-empty text must be well-formed XML,
        ' or the procedure stops with rc 10000 before any service call.
        If Warenkorb <> "" Then
            Try
                xDoc.LoadXml(Warenkorb)
            Catch ex As XmlException
                rc = 10000
                FehlerTxt = "XML Fehler im Warenkorb: " & ex.Message
                Exit Sub
            End Try
        End If

        Dim SHr As NotebookAbgleich.SendeAuftragResponseStruct
        Try
            ' Status and Typ are converted to the service enums as in the order list; the last
            ' argument fixes the send mode for every call from this procedure.
            SHr = Soap.SendeAuftrag(Login, AuftragsGUID, FuerMitarbeiterNr, NotebookAbgleichTypen.ConvertStatusTyp2Soap(Status), NotebookAbgleichTypen.ConvertAuftragsTyp2Soap(Typ), xDoc, NotebookAbgleich.SendeModus.eMailCheck)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try

        rc = SHr.Response.Code
        FehlerTxt = SHr.Response.Meldung
        ' The GUID from the service is returned to the caller, so a new order can be identified by
        ' it afterwards.
        AuftragsGUID = SHr.AuftragsGUID

    End Sub

End Class
