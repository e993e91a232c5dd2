' STAND-IN (part 2): the download side of the LiBraS FTP library for the GALRIVIK program: the
' folder address and access data set before, file size, delete, download of one file or of the
' whole folder, over plain FTP (FtpWebRequest). Called members only.
Imports System.IO
Imports System.Net

Partial Public Class LibrasFTPDLL
    Private m_LogDatei As String = ""

    ''' <summary>The host folder as URL, ending with "/".</summary>
    Public Function getURL() As String
        Return ToUri(m_Host).AbsoluteUri.TrimEnd("/"c) & "/"
    End Function

    Public Function getUsername() As String
        Return m_User
    End Function

    Public Function getPass() As String
        Return m_Password
    End Function

    ''' <summary>File into which each transfer is logged.</summary>
    Public Sub setLogDirectory(LogDatei As String)
        m_LogDatei = LogDatei
    End Sub

    Private Sub Log(Text As String)
        If m_LogDatei = "" Then Exit Sub
        Try
            File.AppendAllText(m_LogDatei.Replace("\", Path.DirectorySeparatorChar), Now.ToString("s") & " " & Text & Environment.NewLine)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>Size of the file at the URL in bytes; 0 when it is not there.</summary>
    Public Function getFTPSize(URL As String, User As String, Pass As String) As Long
        Try
            Dim Request = CType(WebRequest.Create(URL), FtpWebRequest)
            Request.Method = WebRequestMethods.Ftp.GetFileSize
            Request.Credentials = New NetworkCredential(User, Pass)
            Using Response = CType(Request.GetResponse(), FtpWebResponse)
                Return Response.ContentLength
            End Using
        Catch ex As WebException
            Return 0
        End Try
    End Function

    ''' <summary>Deletes the file at the URL; True when the server did.</summary>
    Public Function ftpLoeschen(URL As String) As Boolean
        Try
            Using NeuerRequest(URL, WebRequestMethods.Ftp.DeleteFile).GetResponse()
            End Using
            Log("DELE " & URL)
            Return True
        Catch ex As WebException
            Log("DELE " & URL & ": " & ex.Message)
            Return False
        End Try
    End Function

    Private Sub Herunterladen(Datei As String, Zielordner As String, Binaer As Boolean, Passiv As Boolean)
        Dim Request = NeuerRequest(getURL() & Datei, WebRequestMethods.Ftp.DownloadFile)
        Request.UseBinary = Binaer
        Request.UsePassive = Passiv
        Dim Ordner = Zielordner.Replace("\", Path.DirectorySeparatorChar)
        Directory.CreateDirectory(Ordner)
        Using Response = Request.GetResponse(), Quelle = Response.GetResponseStream(), Ziel = File.Create(Path.Combine(Ordner, Datei))
            Quelle.CopyTo(Ziel)
        End Using
        Log("RETR " & getURL() & Datei)
    End Sub

    ''' <summary>Loads the one file of the host folder into the local folder.</summary>
    Public Sub ftpDownloadSpecified(Zielordner As String, Datei As String, Binaer As Boolean)
        Herunterladen(Datei, Zielordner, Binaer, True)
    End Sub

    ''' <summary>Loads the files of the host folder whose names contain Datei (all when empty);
    ''' with NachDownloadLoeschen they are deleted on the server afterwards.</summary>
    Public Sub ftpDownload(Zielordner As String, Datei As String, Ueberschreiben As Boolean, Binaer As Boolean, Passiv As Boolean, NachDownloadLoeschen As Boolean)
        For Each Name In Verzeichnisliste()
            If Datei <> "" AndAlso Not Name.Contains(Datei) Then Continue For
            If Not Ueberschreiben AndAlso File.Exists(Path.Combine(Zielordner.Replace("\", Path.DirectorySeparatorChar), Name)) Then Continue For
            Herunterladen(Name, Zielordner, Binaer, Passiv)
            If NachDownloadLoeschen Then ftpLoeschen(getURL() & Name)
        Next
    End Sub

    ''' <summary>Loads every file of the host folder; -1 when all arrived, 0 on an error.</summary>
    Public Function ReceiveDirectory(Zielordner As String, NachDownloadLoeschen As Boolean) As Short
        Try
            ftpDownload(Zielordner, "", True, True, True, NachDownloadLoeschen)
            Return -1
        Catch ex As Exception
            Log("RECV " & getURL() & ": " & ex.Message)
            Return 0
        End Try
    End Function
End Class
