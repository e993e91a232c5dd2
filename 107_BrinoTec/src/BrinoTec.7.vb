' Exposes SQL Server CLR stored procedures that pass calls on to the EvrovanMareon SOAP client and
' return its results to T-SQL, plus a nested class that pulls order messages from an external HTTP
' message queue into a log. Each SOAP procedure runs the same steps. It saves the AppDomain-wide
' ServicePointManager certificate callback and installs ValidateCertificate. It builds the client
' with a URL from EvrovanService_MakeSoapUrl and a timeout, calls one service method and puts the
' saved callback back. Finally it copies the service's code and message into the ByRef rc and
' FehlerTxt. List results go out through SqlContext.Pipe as one result set, and the attachment
' procedures move bytes between the service and files on the server's disk. Exceptions from a SOAP
' call become rc 10001 and local file failures become rc 11.
Imports System.IO
Imports System.Data.SqlClient
Imports Microsoft.SqlServer.Server
Imports System.Xml.Serialization
Imports System.Net
Imports System.Math

Imports System.Web.Services.Protocols


Partial Public Class BrinoTec



    'Aufruf 

    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_FestpreisAbschlagsListe(ByVal Evrovan_ServerNr As Integer, _
                                                         ByVal MDEVersion As Double, _
                                                         ByVal Evrovan_KdNr As Integer, _
                                                         ByVal Mareon_Name As String, _
                                                         ByVal Mareon_Passwort As String, _
                                                         ByVal Mareon_Cert As String, _
                                                         ByVal HauptUnternehmensNr As String, _
                                                         ByVal PersonenNr As String, _
                                                         ByVal SubUnternehmensNr As String, _
                                                         ByRef rc As Integer, _
                                                         ByRef FehlerTxt As String)

        'Records können pro Procedure nur ein mal geholt werden 
        Dim cColumn1 As SqlMetaData 'Festpreisabkommen
        Dim cColumn2 As SqlMetaData 'Typ
        Dim cColumn3 As SqlMetaData 'Limit
        Dim cColumn4 As SqlMetaData 'Betrag

        Dim cLine As SqlDataRecord

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim ResultEvrovanMareon As EvrovanMareon.FestpreisAbschlagsListeStruct
        ' Fetches the fixed-price discount list and streams it as a four-column result set. The
        ' saved callback is put back once the call has returned. Until then, every HTTPS server
        ' certificate in the AppDomain is checked by ValidateCertificate, not only those of this
        ' service.
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        ' The service host comes from the server number through EvrovanService_MakeSoapUrl, so one
        ' client type can reach several hosts. The timeout is the shared EvrovanService_Timeout.
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            ' EvrovanZertifikat goes first, ahead of the caller's values. MDEVersion, customer
            ' number, Mareon credentials and company and person numbers are forwarded unchanged.
            ResultEvrovanMareon = objEvrovanMareon.GetFestpreisAbschlagsListe(EvrovanZertifikat, _
                                                            MDEVersion, _
                                                            Evrovan_KdNr, _
                                                            Mareon_Name, _
                                                            Mareon_Passwort, _
                                                            Mareon_Cert, _
                                                            HauptUnternehmensNr, _
                                                            PersonenNr, _
                                                            SubUnternehmensNr)
        Catch ex As Exception
            ' Any failure of the call itself, such as a transport error, a SOAP fault or a
            ' timeout, yields rc 10001 with the exception text. No result set is opened in that
            ' case, so callers must check rc before expecting rows.
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault

        ' After a completed call, rc and FehlerTxt come from the service's Response block. A
        ' non-zero service code does not stop the code below, so the result set is still opened.
        rc = ResultEvrovanMareon.Response.Code
        FehlerTxt = ResultEvrovanMareon.Response.Meldung

        'Records endlos lange übertragbar  
        cColumn1 = New SqlMetaData("Festpreisabkommen", SqlDbType.NVarChar, 14)
        ' Typ holds a single character, and Limit and Betrag travel as SQL float, matching the
        ' Double values set in the loop.
        cColumn2 = New SqlMetaData("Typ", SqlDbType.NVarChar, 1)
        cColumn3 = New SqlMetaData("Limit", SqlDbType.Float)
        cColumn4 = New SqlMetaData("Betrag", SqlDbType.Float)


        ' One SqlDataRecord built from the metadata array serves two roles. It describes the
        ' columns for SendResultsStart and is also the row buffer that is refilled for each item.
        cLine = New SqlDataRecord(New SqlMetaData() {cColumn1, cColumn2, cColumn3, cColumn4})
        SqlContext.Pipe.SendResultsStart(cLine)

        ' Rows are written only when the service returned an item array. Each item becomes one
        ' row, with its fields at ordinals 0 to 3.
        If Not ResultEvrovanMareon.Item Is Nothing Then
            For Each oneItem As EvrovanMareon.FestpreisAbschlagsItemStruct In ResultEvrovanMareon.Item

                cLine.SetSqlString(0, oneItem.Festpreisabkommen)
                cLine.SetSqlString(1, oneItem.Typ)
                cLine.SetSqlDouble(2, oneItem.Limit)
                cLine.SetSqlDouble(3, oneItem.Betrag)

                SqlContext.Pipe.SendResultsRow(cLine)
            Next

            ' Closes the result set that SendResultsStart opened, after the last row has been
            ' sent.
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub

    ''' <summary>
    ''' Fetches the fixed-price catalogue for the agreement named in Festpreisabkommen and streams
    ''' it as nine columns. It uses the same save-callback, call, restore and rc sequence as the
    ''' discount list, with Festpreisabkommen as one extra argument to the service.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_FestpreisListe(ByVal Evrovan_ServerNr As Integer, _
                                                ByVal MDEVersion As Double, _
                                                ByVal Evrovan_KdNr As Integer, _
                                                ByVal Mareon_Name As String, _
                                                ByVal Mareon_Passwort As String, _
                                                ByVal Mareon_Cert As String, _
                                                ByVal HauptUnternehmensNr As String, _
                                                ByVal PersonenNr As String, _
                                                ByVal SubUnternehmensNr As String, _
                                                ByVal Festpreisabkommen As String, _
                                                ByRef rc As Integer, _
                                                ByRef FehlerTxt As String)

        'Records können pro Procedure nur ein mal geholt werden 
        Dim cColumn1 As SqlMetaData 'SubUnternehmensNr 
        Dim cColumn2 As SqlMetaData 'Key
        Dim cColumn3 As SqlMetaData 'KurzText auf jedenfall in Schlüssel aufnehmen 
        Dim cColumn4 As SqlMetaData 'LangText 
        Dim cColumn5 As SqlMetaData 'Preis 
        Dim cColumn6 As SqlMetaData 'Einheit 
        Dim cColumn7 As SqlMetaData 'Typ 
        Dim cColumn8 As SqlMetaData 'gueltigVon 
        Dim cColumn9 As SqlMetaData 'gueltigBis 


        Dim cLine As SqlDataRecord

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim ResultEvrovanMareon As EvrovanMareon.FestpreisListeStruct
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        ' The callback swap has the same scope as in the other procedures: it applies
        ' AppDomain-wide until it is restored after the call.
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            ResultEvrovanMareon = objEvrovanMareon.GetFestpreisListe(EvrovanZertifikat, _
                                                            MDEVersion, _
                                                            Evrovan_KdNr, _
                                                            Mareon_Name, _
                                                            Mareon_Passwort, _
                                                            Mareon_Cert, _
                                                            HauptUnternehmensNr, _
                                                            PersonenNr, _
                                                            SubUnternehmensNr, _
                                                            Festpreisabkommen)
        Catch ex As Exception
            ' Call failures are reported as rc 10001 with the exception message, and no result set
            ' is started.
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault

        ' The service's own code and message overwrite rc and FehlerTxt. Rows follow only if an
        ' item array came back.
        rc = ResultEvrovanMareon.Response.Code
        FehlerTxt = ResultEvrovanMareon.Response.Meldung

        'Records endlos lange übertragbar  
        cColumn1 = New SqlMetaData("SubUnternehmensNr", SqlDbType.NVarChar, 19)
        ' The text columns are limited to fixed lengths: Key to 18 characters, KurzText to 255,
        ' LangText to 2000, Einheit to 40 and Typ to 20. GueltigVon and GueltigBis are DateTime.
        cColumn2 = New SqlMetaData("Key", SqlDbType.NVarChar, 18)
        cColumn3 = New SqlMetaData("KurzText", SqlDbType.NVarChar, 255)
        cColumn4 = New SqlMetaData("LangText", SqlDbType.NVarChar, 2000)
        cColumn5 = New SqlMetaData("Preis", SqlDbType.Float)
        cColumn6 = New SqlMetaData("Einheit", SqlDbType.NVarChar, 40)
        cColumn7 = New SqlMetaData("Typ", SqlDbType.NVarChar, 20)
        cColumn8 = New SqlMetaData("GueltigVon", SqlDbType.DateTime)
        cColumn9 = New SqlMetaData("GueltigBis", SqlDbType.DateTime)


        ' The order of this array fixes the ordinals 0 to 8 used by the setters below, so a column
        ' added or moved here must be matched in the loop.
        cLine = New SqlDataRecord(New SqlMetaData() {cColumn1, cColumn2, cColumn3, cColumn4, cColumn5, cColumn6, cColumn7, cColumn8, cColumn9})
        SqlContext.Pipe.SendResultsStart(cLine)

        If Not ResultEvrovanMareon.Item Is Nothing Then
            For Each oneItem As EvrovanMareon.FestpreisItemStruct In ResultEvrovanMareon.Item

                cLine.SetSqlString(0, oneItem.SubUnternehmensNr)
                cLine.SetSqlString(1, oneItem.Key)
                cLine.SetSqlString(2, oneItem.KurzText)
                cLine.SetSqlString(3, oneItem.LangText)
                cLine.SetSqlDouble(4, oneItem.Preis)
                cLine.SetSqlString(5, oneItem.Einheit)
                cLine.SetSqlString(6, oneItem.Typ)
                ' The validity dates are written as SqlDateTime values from the item's date
                ' fields.
                cLine.SetSqlDateTime(7, oneItem.GueltigVon)
                cLine.SetSqlDateTime(8, oneItem.GueltigBis)

                SqlContext.Pipe.SendResultsRow(cLine)
            Next
            SqlContext.Pipe.SendResultsEnd()
        End If
    End Sub

    ''' <summary>
    ''' Asks the service for the change date of one fixed-price agreement. It sends no result set
    ''' and returns the date in the ByRef Datum.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_FestpreisListeAenderungsDatum(ByVal Evrovan_ServerNr As Integer, _
                                                ByVal MDEVersion As Double, _
                                                ByVal Evrovan_KdNr As Integer, _
                                                ByVal Mareon_Name As String, _
                                                ByVal Mareon_Passwort As String, _
                                                ByVal Mareon_Cert As String, _
                                                ByVal HauptUnternehmensNr As String, _
                                                ByVal PersonenNr As String, _
                                                ByVal SubUnternehmensNr As String, _
                                                ByVal Festpreisabkommen As String, _
                                                ByRef Datum As Date, _
                                                ByRef rc As Integer, _
                                                ByRef FehlerTxt As String)

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)

        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            ' rc is the method's return value. Datum and FehlerTxt are also handed to the service
            ' method, so on success all three outputs come from the service.
            rc = objEvrovanMareon.GetFestpreisListeAenderungsDatum(EvrovanZertifikat, _
                                                                 MDEVersion, _
                                                                 Evrovan_KdNr, _
                                                                 Mareon_Name, _
                                                                 Mareon_Passwort, _
                                                                 Mareon_Cert, _
                                                                 HauptUnternehmensNr, _
                                                                 PersonenNr, _
                                                                 SubUnternehmensNr, _
                                                                 Festpreisabkommen, _
                                                                 Datum, _
                                                                 FehlerTxt)
        Catch ex As Exception
            ' Only exceptions are mapped locally, to rc 10001 with the exception text.
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault
    End Sub

#Region "Attachments"
    ''' <summary>
    ''' Lists the attachments selected by invoiceMareonId and AuftragsNr. They are streamed as seven
    ''' columns: name, id, current version, creation and last-change times, and the geloescht and
    ''' isReadOnly flags.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_AttachmentListe(ByVal Evrovan_ServerNr As Integer, _
                                                         ByVal MDEVersion As Double, _
                                                         ByVal Evrovan_KdNr As Integer, _
                                                         ByVal Mareon_Name As String, _
                                                         ByVal Mareon_Passwort As String, _
                                                         ByVal Mareon_Cert As String, _
                                                         ByVal HauptUnternehmensNr As String, _
                                                         ByVal PersonenNr As String, _
                                                         ByVal SubUnternehmensNr As String, _
                                                         ByVal invoiceMareonId As String, _
                                                         ByVal AuftragsNr As String, _
                                                         ByRef rc As Integer, _
                                                         ByRef FehlerTxt As String)

        'Records können nur ein mal geholt werden 
        Dim cColumn1 As SqlMetaData
        Dim cColumn2 As SqlMetaData
        Dim cColumn3 As SqlMetaData
        Dim cColumn4 As SqlMetaData
        Dim cColumn5 As SqlMetaData
        Dim cColumn6 As SqlMetaData
        Dim cColumn7 As SqlMetaData

        Dim cLine As SqlDataRecord

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim ResultEvrovanMareon As EvrovanMareon.AttachmentListeStruct
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)


        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            ' The two selectors invoiceMareonId and AuftragsNr are passed after the common
            ' credential arguments.
            ResultEvrovanMareon = objEvrovanMareon.GetAttachmentListe(EvrovanZertifikat, _
                                                            MDEVersion, _
                                                            Evrovan_KdNr, _
                                                            Mareon_Name, _
                                                            Mareon_Passwort, _
                                                            Mareon_Cert, _
                                                            HauptUnternehmensNr, _
                                                            PersonenNr, _
                                                            SubUnternehmensNr, _
                                                            invoiceMareonId, _
                                                            AuftragsNr)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault

        ' The service's code and message become the outputs before the result set is opened.
        rc = ResultEvrovanMareon.Response.Code
        FehlerTxt = ResultEvrovanMareon.Response.Meldung

        'Records endlos lange übertragbar  
        cColumn1 = New SqlMetaData("Name", SqlDbType.NVarChar, 255)
        cColumn2 = New SqlMetaData("AttachmentID", SqlDbType.Int)
        cColumn3 = New SqlMetaData("AktuelleVersion", SqlDbType.Int)
        cColumn4 = New SqlMetaData("Erstellt", SqlDbType.DateTime)
        cColumn5 = New SqlMetaData("LetzteAenderung", SqlDbType.DateTime)
        cColumn6 = New SqlMetaData("geloescht", SqlDbType.Bit)
        cColumn7 = New SqlMetaData("isReadOnly", SqlDbType.Bit)


        ' The metadata order defines ordinals 0 to 6, which the setters in the loop rely on.
        cLine = New SqlDataRecord(New SqlMetaData() {cColumn1, cColumn2, cColumn3, _
                                                     cColumn4, cColumn5, cColumn6, cColumn7})
        SqlContext.Pipe.SendResultsStart(cLine)

        If Not ResultEvrovanMareon.Item Is Nothing Then
            For Each oneItem As EvrovanMareon.AttachmentItemStruct In ResultEvrovanMareon.Item


                cLine.SetSqlString(0, oneItem.Name)
                ' The two integer columns are set with plain Int32 setters. The flags are set as
                ' SqlBoolean to match the Bit columns.
                cLine.SetInt32(1, oneItem.AttachmentID)
                cLine.SetInt32(2, oneItem.AktuelleVersion)
                cLine.SetSqlDateTime(3, oneItem.Erstellt)
                cLine.SetSqlDateTime(4, oneItem.LetzteAenderung)
                cLine.SetSqlBoolean(5, oneItem.geloescht)
                cLine.SetSqlBoolean(6, oneItem.isReadOnly)

                SqlContext.Pipe.SendResultsRow(cLine)
            Next

            ' Ends the result set after the last attachment row.
            SqlContext.Pipe.SendResultsEnd()
        End If

    End Sub
    ''' <summary>
    ''' Downloads one attachment by AttachmentID and writes its bytes to a file inside Directory,
    ''' under the name the service supplies. Dateiname is returned to the caller even when the
    ''' service reports an error or the file cannot be written.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_GetAttachment(ByVal Evrovan_ServerNr As Integer, _
                                                         ByVal MDEVersion As Double, _
                                                         ByVal Evrovan_KdNr As Integer, _
                                                         ByVal Mareon_Name As String, _
                                                         ByVal Mareon_Passwort As String, _
                                                         ByVal Mareon_Cert As String, _
                                                         ByVal HauptUnternehmensNr As String, _
                                                         ByVal PersonenNr As String, _
                                                         ByVal SubUnternehmensNr As String, _
                                                         ByVal AttachmentID As Integer, _
                                                         ByVal Directory As String, _
                                                         ByRef Dateiname As String, _
                                                         ByRef rc As Integer, _
                                                         ByRef FehlerTxt As String)


        Dim FilStream As System.IO.FileStream


        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim ResultEvrovanMareon As EvrovanMareon.DateiStruct
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)


        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            ' The service answer holds the bytes in buf, their count in Groesse and the file name
            ' in Dateiname.
            ResultEvrovanMareon = objEvrovanMareon.GetAttachment(EvrovanZertifikat, _
                                                            MDEVersion, _
                                                            Evrovan_KdNr, _
                                                            Mareon_Name, _
                                                            Mareon_Passwort, _
                                                            Mareon_Cert, _
                                                            HauptUnternehmensNr, _
                                                            PersonenNr, _
                                                            SubUnternehmensNr, _
                                                            AttachmentID)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault

        rc = ResultEvrovanMareon.Response.Code
        FehlerTxt = ResultEvrovanMareon.Response.Meldung
        ' Dateiname is set before the rc check, so the caller sees the service's name in every
        ' outcome after a completed call.
        Dateiname = ResultEvrovanMareon.Dateiname

        ' Only a positive service code stops here. Zero and negative codes go on to write the
        ' file.
        If rc > 0 Then Exit Sub

        ' Directory is trimmed and given a trailing backslash so that concatenation lands inside
        ' it. For example, " C:\Temp " becomes "C:\Temp\", and Dateiname "a.pdf" then gives
        ' "C:\Temp\a.pdf".
        Directory = Trim(Directory)
        If Microsoft.VisualBasic.Right(Directory, 1) <> "\"c Then Directory = Directory & "\"c

        Dim fullFilename As String
        fullFilename = Directory & Dateiname

        FilStream = Nothing
        Try
            ' Both paths are normalised by GetFullPath before they are compared, which resolves
            ' ".." segments. For example, Dateiname "..\x.pdf" under "C:\Temp\" resolves to
            ' "C:\x.pdf". That does not start with "C:\Temp\", so rc becomes 11. The length test
            ' also rejects an empty Dateiname, because the full name then equals the directory
            ' itself.
            Dim baseDir As String = Path.GetFullPath(Directory)
            fullFilename = Path.GetFullPath(fullFilename)
            If fullFilename.Length <= baseDir.Length OrElse _
               Not fullFilename.StartsWith(baseDir, StringComparison.OrdinalIgnoreCase) Then
                rc = 11
                FehlerTxt = "Ungültiger Dateiname: " & Dateiname
                Exit Sub
            End If
            ' FileMode.Create replaces an existing file of the same name instead of failing.
            FilStream = New System.IO.FileStream(fullFilename, IO.FileMode.Create)
        Catch ex As Exception
            ' An unparsable path, a missing directory or a refused create gives rc 11 and the
            ' exception message.
            rc = 11
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        ' Exactly Groesse bytes from the start of buf are written. Write throws if Groesse exceeds
        ' the buffer length.
        FilStream.Write(ResultEvrovanMareon.buf, 0, ResultEvrovanMareon.Groesse)
        FilStream.Close()
    End Sub

    ''' <summary>
    ''' Reads a server-side file into memory and uploads it under Name, linked to invoiceMareonID.
    ''' The new AttachmentID, rc and FehlerTxt are handed to the upload call to receive its result.
    ''' The file is read before the certificate callback is swapped, so a file error leaves the
    ''' callback untouched.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_SendeAttachment(ByVal Evrovan_ServerNr As Integer, _
                                                 ByVal MDEVersion As Double, _
                                                 ByVal Evrovan_KdNr As Integer, _
                                                 ByVal Mareon_Name As String, _
                                                 ByVal Mareon_Passwort As String, _
                                                 ByVal Mareon_Cert As String, _
                                                 ByVal HauptUnternehmensNr As String, _
                                                 ByVal PersonenNr As String, _
                                                 ByVal SubUnternehmensNr As String, _
                                                 ByVal invoiceMareonID As String, _
                                                 ByVal Name As String, _
                                                 ByVal Dateiname As String, _
                                                 ByRef AttachmentID As Integer, _
                                                 ByRef rc As Integer, _
                                                 ByRef FehlerTxt As String)


        Dim FilStream As FileStream
        Dim buf() As Byte
        Dim size As Integer
        Dim bytesRead As Integer
        FilStream = Nothing
        Try
            ' Dateiname is a full path on the database server, opened read-only. If it cannot be
            ' opened, the result is rc 11 and the service is never contacted.
            FilStream = New System.IO.FileStream(Dateiname, IO.FileMode.Open, IO.FileAccess.Read)
        Catch ex As Exception
            rc = 11
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        ' The buffer is sized from the stream length. A 1,500-byte file gives ReDim buf(1499),
        ' which is 1,500 elements, and a single Read call is made into it.
        size = CInt(FilStream.Length)
        ReDim buf(size - 1)
        bytesRead = FilStream.Read(buf, 0, size)
        FilStream.Close()

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)


        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)

        ' 3 * 360 * 1000 is 1,080,000 ms, which is 18 minutes. Uploads use this fixed value
        ' instead of the shared EvrovanService_Timeout.
        objEvrovanMareon.Timeout = 3 * 360 * 1000   'Timeout doppelt gemoppelt etwas länger als bei anderer calls

        Try

            ' The whole file travels in one SOAP message as the byte array buf.
            objEvrovanMareon.SendeAttachment(EvrovanZertifikat, _
                                          MDEVersion, _
                                          Evrovan_KdNr, _
                                          Mareon_Name, _
                                          Mareon_Passwort, _
                                          Mareon_Cert, _
                                          HauptUnternehmensNr, _
                                          PersonenNr, _
                                          SubUnternehmensNr, _
                                          invoiceMareonID, _
                                          Name, _
                                          buf, _
                                          AttachmentID, _
                                          rc, _
                                          FehlerTxt)

        Catch ex As Exception
            ' Exceptions from the upload become rc 10001. Service-level errors arrive through rc
            ' and FehlerTxt as passed to the call.
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault
    End Sub
    ''' <summary>
    ''' Deletes one attachment by AttachmentID. rc and FehlerTxt are handed to the service call for
    ''' its result, and only exceptions are mapped locally to 10001.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanMareon_LoescheAttachment(ByVal Evrovan_ServerNr As Integer, _
                                                         ByVal MDEVersion As Double, _
                                                         ByVal Evrovan_KdNr As Integer, _
                                                         ByVal Mareon_Name As String, _
                                                         ByVal Mareon_Passwort As String, _
                                                         ByVal Mareon_Cert As String, _
                                                         ByVal HauptUnternehmensNr As String, _
                                                         ByVal PersonenNr As String, _
                                                         ByVal SubUnternehmensNr As String, _
                                                         ByVal AttachmentID As Integer, _
                                                         ByRef rc As Integer, _
                                                         ByRef FehlerTxt As String)

        Dim objEvrovanMareon As EvrovanMareon.EvrovanMareon
        Dim oriDefault As System.Net.Security.RemoteCertificateValidationCallback
        oriDefault = System.Net.ServicePointManager.ServerCertificateValidationCallback
        System.Net.ServicePointManager.ServerCertificateValidationCallback = New System.Net.Security.RemoteCertificateValidationCallback(AddressOf ValidateCertificate)


        objEvrovanMareon = New EvrovanMareon.EvrovanMareon()
        objEvrovanMareon.Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
        objEvrovanMareon.Timeout = EvrovanService_Timeout
        Try
            objEvrovanMareon.LoescheAttachment(EvrovanZertifikat, _
                                                          MDEVersion, _
                                                          Evrovan_KdNr, _
                                                          Mareon_Name, _
                                                          Mareon_Passwort, _
                                                          Mareon_Cert, _
                                                          HauptUnternehmensNr, _
                                                          PersonenNr, _
                                                          SubUnternehmensNr, _
                                                          AttachmentID, _
                                                          rc, _
                                                          FehlerTxt)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Exit Sub
        End Try
        System.Net.ServicePointManager.ServerCertificateValidationCallback = oriDefault
    End Sub
#End Region

    'Klasse für SoapAufruf Mareon
    Private Class MareonSoapClass
        Inherits EvrovanMareon.EvrovanMareon

        ''' <summary>
        ''' Configures the inherited SOAP client in its constructor. It uses the same URL derivation
        ''' and shared timeout that the procedures above set by hand after creating the client.
        ''' </summary>
        Public Sub New(ByVal Evrovan_ServerNr As Integer)

            Url = EvrovanService_MakeSoapUrl(Evrovan_ServerNr, UrlTyp.EvrovanMareon)
            Me.Timeout = EvrovanService_Timeout
        End Sub

    End Class

    ''' <summary>
    ''' T-SQL entry point for one queue cycle. It creates a WebFleetConnect on the context
    ''' connection, sets the account credentials and calls LoadOrderMessages. Exceptions rethrown
    ''' there reach the SQL caller as an error.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub EvrovanTomTom_LoadOrderMessages(ByVal nAccount As String, _
                                                   ByVal nUsername As String, _
                                                   ByVal nPassword As String)
        ' The parameterless constructor is used here, so the class works inside the calling
        ' session through the context connection.
        Dim wfConn As New WebFleetConnect()
        wfConn.Account = nAccount
        wfConn.Username = nUsername
        wfConn.Password = nPassword

        wfConn.LoadOrderMessages()
    End Sub

    Partial Public Class WebFleetConnect

        ''' <summary>
        ''' makeUrl appends its parameters directly after this base, which already ends in "?".
        ''' </summary>
        Private Const WebflUrl As String = "https://connect.webfleet.tomtomwork.com/extern?"
        Private Const LangUrl As String = "&lang=de"
        Private Const ARRIVALTIME_MSGTYPE_NUMBER As String = "761"
        Private Const ORDERSTATE_MSGTYPE_NUMBER As String = "760"

        ''' <summary>
        ''' Writes progress and error lines through the SqlConnection that the constructor opens.
        ''' </summary>
        Private SysLog As System_ProgLogTomTom

        Public Sub New()
            ' Passes Nothing to the other constructor, which then selects "context
            ' connection=true".
            Me.New(Nothing)
        End Sub

        Public Sub New(ByVal myConnSt As SqlConnectionStringBuilder)
            ' FremdDaten starts False, so popped messages are acknowledged after import unless
            ' something sets it to True first.
            FremdDaten = False
            SqlConnection = New System.Data.SqlClient.SqlConnection()
            If myConnSt Is Nothing Then
                ' "context connection=true" runs commands in the session that invoked the CLR
                ' procedure, not over a new network connection.
                SqlConnection.ConnectionString = "context connection=true"
            Else
                SqlConnection.ConnectionString = myConnSt.ConnectionString
            End If
            ' The connection must be open before System_ProgLogTomTom is created on it, because
            ' DeleteOldTomTomLogs runs on it right away. That cleanup happens on every
            ' construction.
            SqlConnection.Open()
            SysLog = New System_ProgLogTomTom(SqlConnection)
            SysLog.DeleteOldTomTomLogs()
        End Sub

        ''' <summary>
        ''' Runs one cycle against the external queue for message class 4. It creates the queue,
        ''' pops its messages, stores each message not yet logged through NaviAuftragsLog and then
        ''' acknowledges them. It returns True only when the cycle reaches its end. An empty or
        ''' unparsed answer returns False after a log line.
        ''' </summary>
        Public Function LoadOrderMessages() As Boolean
            Dim naviLog As NaviAuftragsLog
            Dim oMonteur As Monteur
            Dim vorgangNr As String
            Dim dtCreator As DataTableStringCreator
            Dim resultDt As DataTable
            Dim resultStr As String
            Dim ackCount As Object

            Try
                SysLog.AnlegenTomTomLog("LoadOrderMessages gestartet.")
                ' The queue is created before it is popped. Only the pop answer is kept and
                ' parsed.
                resultStr = receiveData("&action=createQueueExtern&msgclass=4")
                resultStr = receiveData("&action=popQueueMessagesExtern&msgclass=4")

                dtCreator = New DataTableStringCreator()
                ' The VB literal """;""" is the three-character string quote, semicolon, quote. It
                ' is given to DataTableStringCreator as the field separator.
                dtCreator.Trennzeichen = """;"""
                resultDt = dtCreator.GetDataTable(resultStr)
                ' One NaviAuftragsLog object is reused for all rows. Its fields are overwritten
                ' per message before Exists and Anlegen are called.
                naviLog = New NaviAuftragsLog(SqlConnection)

                ' A Nothing table, or a table with no rows, ends the cycle with False before any
                ' acknowledgement. In the no-rows case the raw answer is logged.
                If resultDt Is Nothing Then
                    SysLog.AnlegenTomTomLog("Hinweis LoadOrderMessages: resultDt is Nothing")
                    Return False
                End If
                If resultDt.Rows.Count <= 0 Then
                    SysLog.AnlegenTomTomLog("Hinweis LoadOrderMessages: " & resultStr)
                    Return False
                End If

                For Each row As DataRow In resultDt.Rows
                    ' msgid is the duplicate key. A message whose id already exists in the log is
                    ' skipped, so a message popped twice is stored once.
                    naviLog.MsgId = UtilString.NZ(row(OrderField.msgid.ToString()))
                    If Not naviLog.Exists() Then
                        naviLog.AuftragsNr = UtilString.NZ(row(OrderField.orderno.ToString()))
                        ' Rows with an empty or missing order number are not stored at all.
                        If Not naviLog.AuftragsNr Is Nothing AndAlso naviLog.AuftragsNr.Length > 0 Then
                            vorgangNr = UtilString.NZ(row(OrderField.orderno.ToString()))
                            ' The fitter is looked up by order number. If none is found, MonteurNr
                            ' becomes 0 and MonteurName becomes empty.
                            oMonteur = GetMonteurZuVorgang(naviLog.AuftragsNr)
                            If Not oMonteur Is Nothing Then
                                naviLog.MonteurNr = UtilInt.NZ(oMonteur.AdressID)
                                naviLog.MonteurName = UtilString.NZ(oMonteur.MonteurName)
                            Else
                                naviLog.MonteurNr = 0
                                naviLog.MonteurName = ""
                            End If
                            naviLog.FahrzeugNr = UtilString.NZ(row(OrderField.objectno.ToString()))
                            ' The msg_text field of the row is stored as Arbeitsstelle.
                            naviLog.Arbeitsstelle = UtilString.NZ(row(OrderField.msg_text.ToString()))
                            ' The numeric order_state is kept as StatusInt and translated to text
                            ' by GetStatusStr.
                            naviLog.StatusInt = UtilInt.NZ(row(OrderField.order_state.ToString()))
                            naviLog.Status = GetStatusStr(naviLog.StatusInt)
                            ' msg_time becomes Datum through UtilDate.NZ.
                            naviLog.Datum = UtilDate.NZ(row(OrderField.msg_time.ToString()))
                            ' Each new log row starts with ZFGebucht False before Anlegen writes
                            ' it.
                            naviLog.ZFGebucht = False
                            naviLog.Anlegen()
                        End If
                    End If
                Next

                ' When FremdDaten is set, the acknowledge request is not sent and only a log line
                ' records that.
                If FremdDaten Then
                    SysLog.AnlegenTomTomLog("DELETE nicht ausführen Fremddaten!")
                Else
                    ' The acknowledgement comes only after every row has been handled. An
                    ' exception while storing jumps to the Catch and skips it. The answer is
                    ' parsed with the same separator.
                    resultStr = receiveData("&action=ackQueueMessagesExtern&msgclass=4")
                    resultDt = dtCreator.GetDataTable(resultStr)
                    If resultDt Is Nothing Then
                        SysLog.AnlegenTomTomLog("Hinweis LoadOrderMessages (Delete): resultDt is Nothing")
                        Return False
                    End If
                    If resultDt.Rows.Count <= 0 Then
                        SysLog.AnlegenTomTomLog("Hinweis LoadOrderMessages (Delete): " & resultStr)
                        Return False
                    End If
                    ' The earlier checks already guarantee a non-empty table here. The first row's
                    ' acknowledgedMessages field carries the count.
                    If Not resultDt Is Nothing AndAlso resultDt.Rows.Count > 0 Then
                        ackCount = resultDt.Rows(0)(DeleteResultField.acknowledgedMessages.ToString())
                        ' The count is logged only when it is numeric and positive. For example,
                        ' "3" produces the line "3 Sätze in Tabelle Navi_Auftragslog
                        ' eingetragen.".
                        If Not ackCount Is Nothing AndAlso IsNumeric(ackCount) AndAlso CInt(ackCount) > 0 Then
                            SysLog.AnlegenTomTomLog(CStr(ackCount) & " Sätze in Tabelle Navi_Auftragslog eingetragen.")
                        End If
                    End If
                End If

                Return True
            Catch ex As Exception
                ' Message and stack trace are written as separate log lines, then the exception is
                ' thrown on to the caller.
                If Not ex.Message Is Nothing Then SysLog.AnlegenTomTomLog("Fehler LoadOrderMessages:" & ex.Message)
                If Not ex.StackTrace Is Nothing Then SysLog.AnlegenTomTomLog("Fehler LoadOrderMessages:" & ex.StackTrace)
                Throw ex
            End Try
        End Function

        ''' <summary>
        ''' Appends the action to the credential URL, passes the result through MyUrlEncode and
        ''' sends a GET request. The response body is read as UTF-8.
        ''' </summary>
        Private Function receiveData(ByVal orderStr As String) As String
            Dim request As WebRequest
            Dim url As String = makeUrl() & orderStr
            Dim response As WebResponse
            Dim result As String

            Try
                url = MyUrlEncode(url)
                request = WebRequest.Create(url)
                request.Method = "GET"
                ' 120,000 ms gives each request two minutes.
                request.Timeout = 120000
                response = request.GetResponse()
                ' The whole response body is read into one string, and the reader and response are
                ' closed before it is returned.
                Dim reader As New StreamReader(response.GetResponseStream(), System.Text.Encoding.UTF8)
                result = reader.ReadToEnd()
                reader.Close()
                response.Close()
                receiveData = result
            Catch ex As Exception
                ' Any exception yields the fixed string "666" instead of a body. Callers pass it
                ' to the parser like any other answer.
                result = "666"
                Debug.Print(ex.Message)
                receiveData = result
            End Try
        End Function

        ''' <summary>
        ''' Builds the base query from Account, Username and Password, followed by LangUrl. For
        ''' example, account A, user U and password P give
        ''' "account=A&amp;username=U&amp;password=P&amp;lang=de" after the "?". receiveData then
        ''' appends "&amp;action=...".
        ''' </summary>
        Private Function makeUrl() As String
            Dim url As String = WebflUrl & "account=" & Account & "&username=" & Username
            url = url & "&password=" & Password & LangUrl
            Return url
        End Function

    End Class

End Class
