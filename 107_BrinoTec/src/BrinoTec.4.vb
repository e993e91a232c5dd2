' Exposes SQL Server CLR stored procedures that pass notebook synchronisation requests on to a
' NotebookAbgleichService chosen by server number, plus two procedures that register or unregister
' the procedure library. Each relay procedure fills a LoginStruct from its parameters, calls one
' service method and reports the outcome through the ByRef pair rc and FehlerTxt: 10001 when the
' call throws, 11 for local file errors, otherwise the code and message of the service response.
' Download procedures write the returned bytes into a caller-given directory only after
' IstInVerzeichnis confirms the target stays inside it. Upload procedures read a whole local file
' into memory and send only its bare name. List procedures stream the returned items to the caller
' as a result set through SqlContext.Pipe.
#Region "Imports"

Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server
Imports System.IO

#End Region

Partial Public Class BrinoTec

    ''' <summary>
    ''' Decides whether datei resolves to a location inside basis. Both paths are made absolute
    ''' first, so relative segments such as ".." are resolved before the prefix comparison.
    ''' </summary>
    Private Shared Function IstInVerzeichnis(ByVal basis As String, ByVal datei As String) As Boolean
        Dim basisVoll As String = Path.GetFullPath(basis)
        ' The trailing separator keeps a sibling folder from passing as a match. Without it, basis
        ' "C:\tmp" would be a prefix of "C:\tmpx\a.dat".
        If Not basisVoll.EndsWith(Path.DirectorySeparatorChar.ToString()) Then basisVoll &= Path.DirectorySeparatorChar
        ' The comparison ignores case, as Windows paths do. Example: basis "C:\tmp\" and datei
        ' "C:\tmp\..\x.dat" resolve to "C:\tmp\" and "C:\x.dat", so the result is False.
        Return Path.GetFullPath(datei).StartsWith(basisVoll, StringComparison.OrdinalIgnoreCase)
    End Function


#Region "Notebook-Abgleich"

#Region "Stammdaten"

    ''' <summary>
    ''' Downloads one master-data file from the service and saves it under Directory. The server's
    ''' file name and pack type are returned through the ByRef parameters.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_GetStammdaten( _
    ByVal Evrovan_ServerNr As Integer, _
    ByVal MDEVersion As Double, _
    ByVal Evrovan_KdNr As Integer, _
    ByVal MitarbeiterNr As Integer, _
    ByVal Benutzer As String, _
    ByVal Passwort As String, _
    ByVal StammdatenTyp As Integer, _
    ByVal Directory As String, _
    ByRef Dateiname As String, _
    ByRef PackTyp As Integer, _
    ByRef rc As Integer, _
    ByRef FehlerTxt As String _
    )
        ' The same six-field login is built in every relay procedure below. The certificate always
        ' comes from the shared EvrovanZertifikat, while the other fields come from the caller's
        ' parameters.
        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Stammdaten As NotebookAbgleich.DateiStruct
        Try

            ' The integer StammdatenTyp is mapped to the service's type before the call. Any
            ' exception raised by the mapping or the call is reported as rc 10001 with its
            ' message.
            Stammdaten = svc.GetStammdaten(login, NotebookAbgleichTypen.ConvertStammdatenTyp2Soap(StammdatenTyp))
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try
        ' The outputs are filled from the response before rc is checked, so the caller also
        ' receives Dateiname and PackTyp when the server reports an error.
        rc = Stammdaten.Response.Code
        FehlerTxt = Stammdaten.Response.Meldung
        Dateiname = Stammdaten.Dateiname
        PackTyp = NotebookAbgleichTypen.ConvertPackTypFromSoap(Stammdaten.PackTyp)
        ' A positive code means the server refused the request, so no file is written. Zero or a
        ' negative code lets the download go on.
        If rc > 0 Then Return

        Dim _directory As String = Trim(Directory)
        ' Guarantees a trailing backslash before the file name is appended. Example: " D:\in "
        ' becomes "D:\in\", and "D:\in\" is left unchanged.
        If Right$(_directory, 1) <> "\" Then _directory = _directory & "\"

        ' The file name comes from the server response, so it can hold ".." or a rooted path. That
        ' is why the result is checked against the directory before it is opened.
        Dim dtempfilename As String = _directory & Stammdaten.Dateiname

        Dim FS As FileStream = Nothing
        Try
            ' A target that leaves the directory is rejected with the same code 11 used for a
            ' failure to create the file, but with its own message.
            If Not IstInVerzeichnis(_directory, dtempfilename) Then
                rc = 11 'Kann die Datei nicht anlegen.
                FehlerTxt = "Ungültiger Dateiname: " & Stammdaten.Dateiname
                Return
            End If
            ' FileMode.Create overwrites an existing file with the same name.
            FS = New FileStream(dtempfilename, FileMode.Create)
        Catch ex As Exception
            rc = 11 'Kann die Datei nicht anlegen.
            FehlerTxt = ex.Message
            Return
        End Try
        ' Only the first Groesse bytes of buf are written, so Groesse must not exceed the buffer
        ' length.
        FS.Write(Stammdaten.buf, 0, Stammdaten.Groesse)
        FS.Close()
    End Sub

    ''' <summary>
    ''' Uploads a local master-data file to the service under the given type, pack type and
    ''' description. Only the service's result code and message come back.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_SendeStammdaten( _
    ByVal Evrovan_ServerNr As Integer, _
    ByVal MDEVersion As Double, _
    ByVal Evrovan_KdNr As Integer, _
    ByVal MitarbeiterNr As Integer, _
    ByVal Benutzer As String, _
    ByVal Passwort As String, _
    ByVal StammdatenTyp As Integer, _
    ByVal PackTyp As Integer, _
    ByVal Bezeichnung As String, _
    ByVal Dateiname As String, _
    ByRef rc As Integer, _
    ByRef FehlerTxt As String _
    )
        Dim Str As FileStream = Nothing
        Try
            ' The file is opened read-only. A missing or locked file ends the procedure with rc 11
            ' before any service call is made.
            Str = New FileStream(Dateiname, FileMode.Open, FileAccess.Read)
        Catch ex As Exception
            rc = 11 'Kann die Datei nicht öffnen.
            FehlerTxt = ex.Message
            Return
        End Try

        Dim lMax As Long
        Dim ilMax As Integer
        lMax = Str.Length
        ' Lengths above Integer.MaxValue make CInt throw OverflowException, which propagates to
        ' the caller instead of setting rc.
        ilMax = CInt(lMax)
        ' VB array bounds are inclusive. A 1000-byte file gives blrc(999), which is 1000 elements,
        ' and an empty file gives blrc(-1), an empty array.
        Dim blrc(ilMax - 1) As Byte

        ' The whole file is requested in a single Read call into the buffer sized to its length.
        Dim len As Integer = Str.Read(blrc, 0, ilMax)

        Str.Close()

        ' Only the bare name is sent. "C:\daten\x.zip" becomes "x.zip", so the local folder never
        ' reaches the server.
        Dim pfad As String = Path.GetFileName(Dateiname)

        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Antw As NotebookAbgleich.ResponseStruct
        Try
            ' Both integer codes are mapped to the service's types. The byte array is passed
            ' whole, so memory use grows with the file size.
            Antw = svc.SendeStammdaten(login, NotebookAbgleichTypen.ConvertStammdatenTyp2Soap(StammdatenTyp), NotebookAbgleichTypen.ConvertPackTyp2Soap(PackTyp), Bezeichnung, pfad, blrc)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try
        rc = Antw.Code
        FehlerTxt = Antw.Meldung
    End Sub

    ''' <summary>
    ''' Returns the master-data catalogue for one type as a six-column result set. rc and FehlerTxt
    ''' carry the server's code and message. The service call has no Try here, so an exception
    ''' reaches the caller instead of becoming rc 10001.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_StammdatenListe( _
    ByVal Evrovan_ServerNr As Integer, _
    ByVal MDEVersion As Double, _
    ByVal Evrovan_KdNr As Integer, _
    ByVal MitarbeiterNr As Integer, _
    ByVal Benutzer As String, _
    ByVal Passwort As String, _
    ByVal StammdatenTyp As Integer, _
    ByRef rc As Integer, _
    ByRef FehlerTxt As String _
    )
        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Stammdaten As NotebookAbgleich.StammdatenListeStruct
        Stammdaten = svc.StammdatenListe(login, NotebookAbgleichTypen.ConvertStammdatenTyp2Soap(StammdatenTyp))
        rc = Stammdaten.Response.Code
        FehlerTxt = Stammdaten.Response.Meldung

        ' The column order defines the result set schema. The Set calls below address the columns
        ' by these positions, 0 to 5.
        Dim metaData0 As New SqlMetaData("Datum", SqlDbType.DateTime)
        Dim metaData1 As New SqlMetaData("StammdatenTyp", SqlDbType.Int)
        Dim metaData2 As New SqlMetaData("PackTyp", SqlDbType.Int)
        Dim metaData3 As New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 80)
        Dim metaData4 As New SqlMetaData("Dateiname", SqlDbType.NVarChar, 80)
        Dim metaData5 As New SqlMetaData("Groesse", SqlDbType.Int)
        Dim record As New SqlDataRecord(metaData0, metaData1, metaData2, metaData3, metaData4, metaData5)
        Dim e As NotebookAbgleich.StammdatenItem

        ' SendResultsStart sends the schema once. The same record object is then refilled and sent
        ' for each row.
        SqlContext.Pipe.SendResultsStart(record)

        ' With no response or no items, the caller still gets an empty result set with the same
        ' columns.
        If Not Stammdaten Is Nothing AndAlso Not Stammdaten.Item Is Nothing Then
            For Each e In Stammdaten.Item
                record.SetSqlDateTime(0, e.Datum)
                ' The type value is cast directly, whereas the pack type goes through the
                ' converter to get the caller's integer code.
                record.SetSqlInt32(1, CInt(e.StammdatenTyp))
                record.SetSqlInt32(2, NotebookAbgleichTypen.ConvertPackTypFromSoap(e.PackTyp))
                record.SetSqlString(3, e.Bezeichnung)
                record.SetSqlString(4, e.Dateiname)
                record.SetInt32(5, e.Groesse)
                SqlContext.Pipe.SendResultsRow(record)
            Next
        End If
        ' Closes the result set opened by SendResultsStart. The pipe cannot send another result
        ' until this call is made.
        SqlContext.Pipe.SendResultsEnd()
    End Sub
#End Region

#Region "Attachment"

    ''' <summary>
    ''' Lists the attachments of one order (AuftragsGUID), filtered by attachment type, as a
    ''' seven-column result set. Like StammdatenListe, it does not catch a failing service call.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_AttachmentListe( _
    ByVal Evrovan_ServerNr As Integer, _
    ByVal MDEVersion As Double, _
    ByVal Evrovan_KdNr As Integer, _
    ByVal MitarbeiterNr As Integer, _
    ByVal Benutzer As String, _
    ByVal Passwort As String, _
    ByVal AuftragsGUID As String, _
    ByVal AttachmentTyp As Integer, _
    ByRef rc As Integer, _
    ByRef FehlerTxt As String _
    )
        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Liste As NotebookAbgleich.AttachmentListeStruct
        Liste = svc.AttachmentListe(login, AuftragsGUID, NotebookAbgleichTypen.ConvertAttachmentTyp2Soap(AttachmentTyp))
        rc = Liste.Response.Code
        FehlerTxt = Liste.Response.Meldung

        ' A length of 36 fits a GUID in its hyphenated text form, for example 8-4-4-4-12 hex
        ' digits.
        Dim metaData0 As New SqlMetaData("AttachmentGUID", SqlDbType.NVarChar, 36)
        Dim metaData1 As New SqlMetaData("Datum", SqlDbType.DateTime)
        Dim metaData2 As New SqlMetaData("AuftragsGUID", SqlDbType.NVarChar, 36)
        Dim metaData3 As New SqlMetaData("AttachmentTyp", SqlDbType.Int)
        Dim metaData4 As New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 80)
        Dim metaData5 As New SqlMetaData("Dateiname", SqlDbType.NVarChar, 80)
        Dim metaData6 As New SqlMetaData("Groesse", SqlDbType.Int)
        Dim record As New SqlDataRecord(metaData0, metaData1, metaData2, metaData3, metaData4, metaData5, metaData6)

        Dim e As NotebookAbgleich.AttachmentItem

        SqlContext.Pipe.SendResultsStart(record)
        If Not Liste Is Nothing AndAlso Not Liste.Item Is Nothing Then
            For Each e In Liste.Item
                record.SetSqlString(0, e.AttachmentGUID)
                record.SetSqlDateTime(1, e.Datum)
                record.SetSqlString(2, e.AuftragsGUID)
                record.SetSqlInt32(3, NotebookAbgleichTypen.ConvertAttachmentTypFromSoap(e.AttachmentTyp))
                record.SetSqlString(4, e.Bezeichnung)
                record.SetSqlString(5, e.Dateiname)
                record.SetInt32(6, e.Groesse)
                SqlContext.Pipe.SendResultsRow(record)
            Next
        End If

        SqlContext.Pipe.SendResultsEnd()
    End Sub

    ''' <summary>
    ''' Lists every attachment with a given status as the same seven-column result set used by
    ''' AttachmentListe. A failed service call is reported as rc 10001 and sends no result set.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_GetAttachmentsByStatus( _
        ByVal Evrovan_ServerNr As Integer, _
        ByVal MDEVersion As Double, _
        ByVal Evrovan_KdNr As Integer, _
        ByVal MitarbeiterNr As Integer, _
        ByVal Benutzer As String, _
        ByVal Passwort As String, _
        ByVal AttachmentStatus As Integer, _
        ByRef rc As Integer, _
        ByRef FehlerTxt As String _
                )

        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Atta As NotebookAbgleich.AttachmentStatusTyp = NotebookAbgleichTypen.ConvertAttachmentStatus2Soap(AttachmentStatus)

        Dim Liste As NotebookAbgleich.AttachmentListeStruct
        Try
            Liste = svc.GetAttachmentsByStatus(login, Atta)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try

        If rc > 0 Then Return
        rc = Liste.Response.Code
        FehlerTxt = Liste.Response.Meldung

        Dim metaData0 As New SqlMetaData("AttachmentGUID", SqlDbType.NVarChar, 36)
        Dim metaData1 As New SqlMetaData("Datum", SqlDbType.DateTime)
        Dim metaData2 As New SqlMetaData("AuftragsGUID", SqlDbType.NVarChar, 36)
        Dim metaData3 As New SqlMetaData("AttachmentTyp", SqlDbType.Int)
        Dim metaData4 As New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 80)
        Dim metaData5 As New SqlMetaData("Dateiname", SqlDbType.NVarChar, 80)
        Dim metaData6 As New SqlMetaData("Groesse", SqlDbType.Int)
        Dim record0 As SqlDataRecord
        Dim record As SqlDataRecord
        Dim e As NotebookAbgleich.AttachmentItem

        ' Each of the three branches sends a result set with identical columns. A missing response
        ' or an empty item list produces an empty set rather than none.
        If Liste Is Nothing Then
            record0 = New SqlDataRecord(metaData0, metaData1, metaData2, metaData3, metaData4, metaData5, metaData6)
            SqlContext.Pipe.SendResultsStart(record0)
            SqlContext.Pipe.SendResultsEnd()
        ElseIf Liste.Item Is Nothing Then
            Dim record1 As New SqlDataRecord(metaData0, metaData1, metaData2, metaData3, metaData4, metaData5, metaData6)

            SqlContext.Pipe.SendResultsStart(record1)
            SqlContext.Pipe.SendResultsEnd()
        Else
            record = New SqlDataRecord(metaData0, metaData1, metaData2, metaData3, metaData4, metaData5, metaData6)

            SqlContext.Pipe.SendResultsStart(record)
            For Each e In Liste.Item
                ' Failures are reported per row. 10003 marks a failure while filling or sending a
                ' record, 10002 one in the surrounding block, and either ends the loop before the
                ' remaining rows.
                Try
                    metaData0 = New SqlMetaData("AttachmentGUID", SqlDbType.NVarChar, 36)
                    metaData1 = New SqlMetaData("Datum", SqlDbType.DateTime)
                    metaData2 = New SqlMetaData("AuftragsGUID", SqlDbType.NVarChar, 36)
                    metaData3 = New SqlMetaData("AttachmentTyp", SqlDbType.Int)
                    metaData4 = New SqlMetaData("Bezeichnung", SqlDbType.NVarChar, 80)
                    metaData5 = New SqlMetaData("Dateiname", SqlDbType.NVarChar, 80)
                    metaData6 = New SqlMetaData("Groesse", SqlDbType.Int)
                    Try
                        record.SetSqlString(0, e.AttachmentGUID)
                        record.SetSqlDateTime(1, e.Datum)
                        record.SetSqlString(2, e.AuftragsGUID)
                        record.SetSqlInt32(3, NotebookAbgleichTypen.ConvertAttachmentTypFromSoap(e.AttachmentTyp))
                        record.SetSqlString(4, e.Bezeichnung)
                        record.SetSqlString(5, e.Dateiname)
                        record.SetInt32(6, e.Groesse)
                        SqlContext.Pipe.SendResultsRow(record)
                    Catch ex As Exception
                        rc = 10003
                        FehlerTxt = ex.Message
                        Return
                    End Try
                Catch ex As Exception
                    rc = 10002
                    FehlerTxt = ex.Message
                    Return
                End Try
            Next
            SqlContext.Pipe.SendResultsEnd()
        End If
    End Sub

    ''' <summary>
    ''' Sets the status of one attachment, identified by its GUID, on the server. The integer status
    ''' is mapped to the service's status type before the call.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_SetAttachmentStatus( _
        ByVal Evrovan_ServerNr As Integer, _
        ByVal MDEVersion As Double, _
        ByVal Evrovan_KdNr As Integer, _
        ByVal MitarbeiterNr As Integer, _
        ByVal Benutzer As String, _
        ByVal Passwort As String, _
        ByVal AttachmentGUID As String, _
        ByVal AttachmentStatus As Integer, _
        ByRef rc As Integer, _
        ByRef FehlerTxt As String _
                )

        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort

        Dim Atta As NotebookAbgleich.AttachmentStatusTyp = NotebookAbgleichTypen.ConvertAttachmentStatus2Soap(AttachmentStatus)
        Dim Antw As NotebookAbgleich.ResponseStruct
        Try
            Antw = svc.SetAttachmentStatus(login, AttachmentGUID, Atta)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try

        rc = Antw.Code
        FehlerTxt = Antw.Meldung
        If rc > 0 Then Return

    End Sub

#End Region

    ''' <summary>
    ''' Downloads one attachment by GUID into Directory. It follows the same steps and codes as
    ''' NotebookAbgleich_GetStammdaten, but returns the attachment type instead of a pack type.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_GetAttachment( _
    ByVal Evrovan_ServerNr As Integer, _
    ByVal MDEVersion As Double, _
    ByVal Evrovan_KdNr As Integer, _
    ByVal MitarbeiterNr As Integer, _
    ByVal Benutzer As String, _
    ByVal Passwort As String, _
    ByVal AttachmentGUID As String, _
    ByVal Directory As String, _
    ByRef Dateiname As String, _
    ByRef AttachmentTyp As Integer, _
    ByRef rc As Integer, _
    ByRef FehlerTxt As String _
    )
        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort

        Dim Attachment As NotebookAbgleich.AttachmentStruct
        Try
            Attachment = svc.GetAttachment(login, AttachmentGUID)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try

        rc = Attachment.Response.Code
        FehlerTxt = Attachment.Response.Meldung
        Dateiname = Attachment.Dateiname
        ' Dateiname and AttachmentTyp are set before rc is checked, so they are returned even when
        ' the server reports an error.
        AttachmentTyp = NotebookAbgleichTypen.ConvertAttachmentTypFromSoap(Attachment.AttachmentTyp)
        If rc > 0 Then Return

        Dim _directory As String = Trim(Directory)
        If Right$(_directory, 1) <> "\" Then _directory = _directory & "\"

        Dim dtempfilename As String = _directory & Attachment.Dateiname

        Dim FS As FileStream = Nothing
        Try
            ' The server-supplied attachment name is confined to the target directory, as in the
            ' master-data download.
            If Not IstInVerzeichnis(_directory, dtempfilename) Then
                rc = 11 'Kann die Datei nicht anlegen.
                FehlerTxt = "Ungültiger Dateiname: " & Attachment.Dateiname
                Return
            End If
            FS = New FileStream(dtempfilename, FileMode.Create)
        Catch ex As Exception
            rc = 11 'Kann die Datei nicht anlegen.
            FehlerTxt = ex.Message
            Return
        End Try
        ' Writes Groesse bytes from buf. An existing file of the same name has already been
        ' truncated by FileMode.Create.
        FS.Write(Attachment.buf, 0, Attachment.Groesse)
        FS.Close()

    End Sub

    ''' <summary>
    ''' Uploads a local file as an attachment of the order AuftragsGUID. The file is read whole, and
    ''' only its bare name is sent, as in NotebookAbgleich_SendeStammdaten.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_SendeAttachment( _
        ByVal Evrovan_ServerNr As Integer, _
        ByVal MDEVersion As Double, _
        ByVal Evrovan_KdNr As Integer, _
        ByVal MitarbeiterNr As Integer, _
        ByVal Benutzer As String, _
        ByVal Passwort As String, _
        ByVal AuftragsGUID As String, _
        ByVal AttachmentTyp As Integer, _
        ByVal SendMail As Boolean, _
        ByVal Bezeichnung As String, _
        ByVal Dateiname As String, _
        ByRef AttachmentGUID As String, _
        ByRef rc As Integer, _
        ByRef FehlerTxt As String _
    )

        Dim Str As FileStream = Nothing
        Try
            Str = New FileStream(Dateiname, FileMode.Open, FileAccess.Read)
        Catch ex As Exception
            rc = 11 'Kann die Datei nicht öffnen.
            FehlerTxt = ex.Message
            Return
        End Try

        Dim lMax As Long
        Dim ilMax As Integer
        lMax = Str.Length
        ilMax = CInt(lMax)
        Dim blrc(ilMax - 1) As Byte

        Dim len As Integer = Str.Read(blrc, 0, ilMax)

        Str.Close()

        Dim pfad As String = Path.GetFileName(Dateiname)

        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Antw As NotebookAbgleich.SendeAttachmentResponseStruct
        Try
            ' SendMail and Bezeichnung are passed to the service unchanged.
            Antw = svc.SendeAttachment(login, AuftragsGUID, NotebookAbgleichTypen.ConvertAttachmentTyp2Soap(AttachmentTyp), SendMail, Bezeichnung, pfad, blrc)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try
        rc = Antw.Response.Code
        FehlerTxt = Antw.Response.Meldung
        ' The GUID the server assigned to the new attachment is returned to the caller for later
        ' status, download or delete calls.
        AttachmentGUID = Antw.AttachmentGUID
    End Sub

    ''' <summary>
    ''' Deletes one attachment on the server by GUID. Only the response code and message are
    ''' returned.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub NotebookAbgleich_LoescheAttachment( _
        ByVal Evrovan_ServerNr As Integer, _
        ByVal MDEVersion As Double, _
        ByVal Evrovan_KdNr As Integer, _
        ByVal MitarbeiterNr As Integer, _
        ByVal Benutzer As String, _
        ByVal Passwort As String, _
        ByVal AttachmentGUID As String, _
        ByRef rc As Integer, _
        ByRef FehlerTxt As String _
    )
        Dim svc As New NotebookAbgleichService(Evrovan_ServerNr)
        Dim login As New NotebookAbgleich.LoginStruct
        login.Version = MDEVersion
        login.Zertifikat = EvrovanZertifikat
        login.Evrovan_KdNr = Evrovan_KdNr
        login.MitarbeiterNr = MitarbeiterNr
        login.Benutzer = Benutzer
        login.Passwort = Passwort
        Dim Antw As NotebookAbgleich.ResponseStruct
        Try
            Antw = svc.LoescheAttachment(login, AttachmentGUID)
        Catch ex As Exception
            rc = 10001
            FehlerTxt = ex.Message
            Return
        End Try
        rc = Antw.Code
        FehlerTxt = Antw.Meldung
    End Sub

#End Region

#Region "Install"

    ''' <summary>
    ''' Registers the stored procedures of the library, using the loader returned by
    ''' GetStoredProcLibStoreds.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub RegisterStoredProcDLL()
        Dim loadConn As New SqlConnection()
        Dim loadAssemblies As evrovanRegisterAssembly = GetStoredProcLibStoreds()

        ' "context connection=true" reuses the session of the calling SQL statement instead of
        ' opening a new network connection, so registration runs with the caller's rights and
        ' transaction.
        loadConn.ConnectionString = "context connection=true"
        loadConn.Open()
        loadAssemblies.RegisterAssembly(loadConn)
    End Sub
    ''' <summary>
    ''' Reverses RegisterStoredProcDLL through the same loader and the same context connection.
    ''' </summary>
    <Microsoft.SqlServer.Server.SqlProcedure()> _
    Public Shared Sub UnregisterStoredProcDLL()
        Dim loadConn As New SqlConnection()
        Dim loadAssemblies As evrovanRegisterAssembly = GetStoredProcLibStoreds()

        loadConn.ConnectionString = "context connection=true"
        loadConn.Open()
        loadAssemblies.UnregisterAssembly(loadConn)
    End Sub

#End Region

End Class
