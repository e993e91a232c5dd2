' Moves files between a local directory and a remote URL using the .NET WebRequest classes. The
' public download routine chooses HTTP or FTP handling from the runtime type of the request that
' WebRequest.Create builds for the URL, then streams the response into a new local file in
' fixed-size chunks. The two private routines do the same for a single protocol each. The upload
' routine reads a whole local file into memory and sends it to an FTP server with STOR. All
' routines report through the ByRef pair rc and FehlerTxt: 10 for a network WebException, 11 for a
' local IOException and 12 for an invalid request operation; a completed download sets 0 and empty
' text.
Imports System.IO
Imports System.Web.Services
Imports System.Net

Public Module EvrovanService_Util

Sub EvrovanService_Download(Directory As String, Dateiname As String, URL As String,
                         Authentifizierung As Integer, Username As String,
                         Password As String, Cookie As String, Proxy As WebProxy, ByRef rc As Integer, ByRef FehlerTxt As String)

    Dim Restbytes, Readbytes, Lesebytes As Integer
    Dim buf() As Byte
    Dim FileStream As FileStream
    Dim NetStream As Stream
    Dim protocol As String
    ' The path is plain concatenation, so Directory must end with a separator: "C:\data" plus
    ' "a.txt" gives "C:\dataa.txt".
    Dim TargetFile As String = Directory + Dateiname
    Dim WebRequest As System.Net.WebRequest = System.Net.WebRequest.Create(URL)
    If (Proxy IsNot Nothing) Then WebRequest.Proxy = Proxy
    ' Credentials are attached as soon as either value is non-empty, so a user name with an empty
    ' password is still sent.
    If Username <> "" Or Password <> "" Then
        Dim Credentials As New System.Net.NetworkCredential
        Credentials.UserName = Username
        Credentials.Password = Password
        WebRequest.Credentials = Credentials
    End If

    ' jetzt wird man in Abhaengen, ob nach HTTP oder nach FTP zugegriffen werden soll

Dim FtpWebResponse As FtpWebResponse
Dim HttpWebResponse As HttpWebResponse

HttpWebResponse=Nothing
FtpWebResponse=Nothing

' The concrete class name tells the protocol: http and https URLs yield HttpWebRequest, and every
' other type takes the FTP branch below.
protocol = WebRequest.GetType().Name

If protocol = "HttpWebRequest" then
    ' PreAuthenticate is set only on the HTTP path, so the credentials go with the first request
    ' instead of waiting for a 401 challenge.
    WebRequest.PreAuthenticate = True
    Try
        ' GetResponse returns the base WebResponse type, and the assignment narrows it implicitly
        ' to the HTTP response type.
        HttpWebResponse = WebRequest.GetResponse()
    Catch ex As System.Net.WebException
        rc = 10
        FehlerTxt = ex.Message
        ' Leaving here happens before the local file is opened, so an existing target file stays
        ' untouched.
        Exit Sub
    End Try
    NetStream = HttpWebResponse.GetResponseStream()
Else

    Try
        FtpWebResponse = WebRequest.GetResponse()
    Catch ex As System.Net.WebException
        rc = 10
        FehlerTxt = ex.Message
        Exit Sub
    End Try
    NetStream = FtpWebResponse.GetResponseStream()
End If

' vor Ort öffnen und die beiden Streams füllen

    ReDim buf(51200)	' 50Kb
    ' An offset of 0 means every Read fills the buffer from its start, and only the bytes just
    ' read are written out.
    Restbytes = 0		' hier 0
    FileStream = Nothing
    Try
        ' FileMode.Create truncates an existing file with the same name.
        FileStream = New FileStream(TargetFile, FileMode.Create, FileAccess.Write)
    Catch ex As IOException
        rc = 11
        FehlerTxt = ex.Message
        ' The network stream is closed before leaving so the connection is released even though
        ' nothing was written.
        NetStream.Close()
        Exit Sub
    End Try

    ' Read returns 0 at the end of the stream, which ends the loop. Each chunk is written at once,
    ' so memory stays at one buffer: a 120000-byte response becomes three writes of at most 51201
    ' bytes.
    Do
        Readbytes = NetStream.Read(buf, Restbytes, buf.Length)
        If Readbytes <= 0 Then Exit Do
        FileStream.Write(buf, 0, Readbytes)
    Loop

    FileStream.Close()
    NetStream.Close()
    ' Only the response variable of the branch that ran is non-Nothing, so exactly one of these
    ' two Close calls runs.
    If HttpWebResponse IsNot Nothing Then HttpWebResponse.Close()
    If FtpWebResponse IsNot Nothing Then FtpWebResponse.Close()
    rc = 0
    FehlerTxt = ""

End Sub

Private Sub EvrovanService_Download_HTTP_Alt(Directory As String, Dateiname As String, URL As String,
                         Authentifizierung As Integer, Username As String,
                         Password As String, Cookie As String, Proxy As WebProxy, ByRef rc As Integer, ByRef FehlerTxt As String)

    Dim Restbytes, Readbytes, Lesebytes As Integer
    Dim buf() As Byte
    Dim FileStream As FileStream
    Dim ResponseStream As Stream
    Dim TargetFile As String = Directory + Dateiname
    ' KeepAlive False asks for the connection to be closed after this single response.
    Dim WebRequest As HttpWebRequest = HttpWebRequest.Create(URL)		' hier mit HTTP
    WebRequest.KeepAlive = False    ' als Experiment, um keine Timeouts zu haben
    If (Proxy Is Nothing) Then
    Else
        WebRequest.Proxy = Proxy
    End If
    If Username <> "" Or Password <> "" Then		' hier mit HTTP
        Dim Credentials As New System.Net.NetworkCredential()
        Credentials.UserName = Username
        Credentials.Password = Password
        WebRequest.PreAuthenticate = True
        WebRequest.Credentials = Credentials
    End If

    Dim WebResponse As HttpWebResponse = Nothing	' hier mit HTTP

    Try
        WebResponse = WebRequest.GetResponse()
    Catch ex As System.Net.WebException
        rc = 10
        FehlerTxt = ex.Message
        Exit Sub
    End Try
    ResponseStream = WebResponse.GetResponseStream()


    ' This buffer holds 10241 bytes because the ReDim bound is inclusive.
    ReDim buf(10240)	' 10Kb
    Restbytes = 0		' hier mit HTTP
    FileStream = Nothing
    Try
        FileStream = New FileStream(TargetFile, FileMode.Create, FileAccess.Write)
    Catch ex As IOException
        rc = 11
        FehlerTxt = ex.Message
        Exit Sub
    End Try

    Do
        Readbytes = ResponseStream.Read(buf, Restbytes, buf.Length)
        If Readbytes <= 0 Then Exit Do
        FileStream.Write(buf, 0, Readbytes)
    Loop

    FileStream.Close()
    rc = 0
    FehlerTxt = ""

End Sub

Private Sub EvrovanService_Download_FTP_Alt(Directory As String, Dateiname As String, URL As String,
                         Authentifizierung As Integer, Username As String,
                         Password As String, Cookie As String, Proxy As WebProxy, ByRef rc As Integer, ByRef FehlerTxt As String)

    Dim Restbytes, Readbytes, Lesebytes As Integer
    Dim buf() As Byte
    Dim FileStream As FileStream
    Dim ResponseStream As Stream
    Dim TargetFile As String = Directory + Dateiname
    ' FTP counterpart of the routine above, without PreAuthenticate.
    Dim WebRequest As FtpWebRequest = FtpWebRequest.Create(URL)		' hier mit FTP
    WebRequest.KeepAlive = False    ' als Experiment, um keine Timeouts zu haben
    If (Proxy Is Nothing) Then
    Else
        WebRequest.Proxy = Proxy
    End If
    If Username <> "" Or Password <> "" Then		' hier mit FTP
        Dim Credentials As New System.Net.NetworkCredential()
        Credentials.UserName = Username
        Credentials.Password = Password
        WebRequest.Credentials = Credentials
    End If

    Dim WebResponse As FtpWebResponse = Nothing	' hier mit FTP

    Try		' hier mit FTP
        WebResponse = WebRequest.GetResponse()
    Catch ex As System.Net.WebException
        rc = 10
        FehlerTxt = ex.Message
        Exit Sub
    End Try
    ResponseStream = WebResponse.GetResponseStream()


    ReDim buf(10240)	' 10Kb
    Restbytes = 0
    FileStream = Nothing
    Try
        FileStream = New FileStream(TargetFile, FileMode.Create, FileAccess.Write)
    Catch ex As IOException
        rc = 11
        FehlerTxt = ex.Message
        Exit Sub
    End Try

    Do
        Readbytes = ResponseStream.Read(buf, Restbytes, buf.Length)
        If Readbytes <= 0 Then Exit Do
        FileStream.Write(buf, 0, Readbytes)
    Loop

    FileStream.Close()
    rc = 0
    FehlerTxt = ""

End Sub

Sub EvrovanService_Upload(Directory As String, Dateiname As String, URL As String,
                       Username As String, Password As String, ByRef rc As Integer, ByRef FehlerTxt As String)

    Dim buf() As Byte
    Dim FileStream As FileStream
    Dim fileLen As Long
    Dim LenInt As Integer
    Dim FileReadLen As Integer

    ' Create returns the base type, and the assignment narrows it to FtpWebRequest, so the URL
    ' must use the ftp scheme.
    Dim WebRequest As FtpWebRequest = FtpWebRequest.Create(URL)
    Dim ret As Integer

    If Username <> "" Or Password <> "" Then
        Dim Credentials As New System.Net.NetworkCredential()
        Credentials.UserName = Username
        Credentials.Password = Password
        WebRequest.Credentials = Credentials
    End If
    ' Binary mode sends the bytes unchanged, with no line-ending translation.
    WebRequest.UseBinary = True
    WebRequest.Method = "STOR"

    Dim TargetFile As String = Directory + Dateiname
    FileStream = Nothing
    Try
        FileStream = New FileStream(TargetFile, FileMode.Open, FileAccess.Read)
    Catch ex As IOException
        rc = 11
        FehlerTxt = ex.Message
        Exit Sub
    End Try

    ' The whole file is held in one array, so its length must fit in an Integer. An empty file
    ' gives ReDim buf(-1), an empty array, and a zero-byte upload.
    fileLen = FileStream.Length
    LenInt = fileLen
    ReDim buf(LenInt-1)

    ' jetzt einlesen und dann auf FTP schreiben

    FileReadLen = FileStream.Read(buf, 0, LenInt)
    ' The local file is closed before the network is contacted, so a failed connection leaves no
    ' open file handle.
    FileStream.Close()

    Dim Requeststream As Stream

    Try
        ' Opening the request stream connects and sends STOR. Server and network errors map to 10,
        ' and an invalid request state maps to 12.
        Requeststream = WebRequest.GetRequestStream()
    Catch ex As System.Net.WebException
        rc = 10
        FehlerTxt = ex.Message
        Exit Sub
    Catch ex As System.InvalidOperationException
        rc = 12
        FehlerTxt = ex.Message
        Exit Sub
    End Try

    ' Only the bytes actually read are sent, and closing the stream completes the transfer.
    Requeststream.Write(buf, 0, FileReadLen)
    Requeststream.Close()
End Sub

End Module
