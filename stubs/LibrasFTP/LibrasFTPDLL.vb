' STAND-IN: the LiBraS FTP library (a DLL of the program's maker that can't be had here), with only
' the members the code calls. Host, user and password are set first; ftpUpload puts a file into the
' host's folder and Verzeichnisliste lists it, both over plain FTP (FtpWebRequest). An sftp:// host
' can't be reached without an SSH client: such an upload ends with FTPUploadFehler.
Imports System.IO
Imports System.Net

Public Enum LibrasFTP_ReturnCode
    FTPUploadOK = 0
    FTPUploadFehler = 1
End Enum

Partial Public Class LibrasFTPDLL
    Private m_Host As String = ""
    Private m_User As String = ""
    Private m_Password As String = ""

    Public Sub Hostname(Host As String)
        m_Host = Host
    End Sub

    Public Sub Username(User As String)
        m_User = User
    End Sub

    Public Sub Password(Password As String)
        m_Password = Password
    End Sub

    ''' <summary>The server part of a host entry ("ftp://server/folder" gives "ftp://server").</summary>
    Public Function getHostRoot(Host As String) As String
        Dim Uri = ToUri(Host)
        Return Uri.Scheme & "://" & Uri.Authority
    End Function

    ''' <summary>The names of the files in the host's folder.</summary>
    Public Function Verzeichnisliste() As List(Of String)
        Dim Request = NeuerRequest(ToUri(m_Host).AbsoluteUri.TrimEnd("/"c) & "/", WebRequestMethods.Ftp.ListDirectory)
        Dim Liste As New List(Of String)
        Using Response = Request.GetResponse(), Reader As New StreamReader(Response.GetResponseStream())
            Do While Reader.Peek >= 0
                Dim Zeile = Reader.ReadLine()
                If Zeile <> "" Then Liste.Add(Path.GetFileName(Zeile))
            Loop
        End Using
        Return Liste
    End Function

    ''' <summary>Puts the file under its own name into the host's folder.</summary>
    Public Function ftpUpload(Datei As String, Optional Ueberschreiben As Boolean = True, Optional Binaer As Boolean = True, Optional Passiv As Boolean = True) As LibrasFTP_ReturnCode
        Try
            Dim Uri = ToUri(m_Host)
            If Uri.Scheme <> Uri.UriSchemeFtp Then Return LibrasFTP_ReturnCode.FTPUploadFehler
            Dim Request = NeuerRequest(Uri.AbsoluteUri.TrimEnd("/"c) & "/" & Path.GetFileName(Datei), WebRequestMethods.Ftp.UploadFile)
            Request.UseBinary = Binaer
            Request.UsePassive = Passiv
            Using Ziel = Request.GetRequestStream(), Quelle = File.OpenRead(Datei)
                Quelle.CopyTo(Ziel)
            End Using
            Using Request.GetResponse()
            End Using
            Return LibrasFTP_ReturnCode.FTPUploadOK
        Catch ex As Exception
            Trace.WriteLine("ftpUpload " & Datei & ": " & ex.Message)
            Return LibrasFTP_ReturnCode.FTPUploadFehler
        End Try
    End Function

    Private Function NeuerRequest(Adresse As String, Methode As String) As FtpWebRequest
        Dim Request = CType(WebRequest.Create(Adresse), FtpWebRequest)
        Request.Method = Methode
        Request.Credentials = New NetworkCredential(m_User, m_Password)
        Return Request
    End Function

    Private Shared Function ToUri(Host As String) As Uri
        If Not Host.Contains("://") Then Host = "ftp://" & Host
        Return New Uri(Host)
    End Function
End Class
