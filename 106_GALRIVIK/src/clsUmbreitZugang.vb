''' <summary>
''' Holds supplier access settings on top of clsBaseZugang: catalog URL, OLA host and port, FTP
''' login and folders, VerkehrsnummerVonUmbreit, e-book options and database switches. Several
''' getters replace an empty value with a default. propURL, OLAURL, OLAPort and FTPURL only return
''' the default, while FTPSendFolder, FTPReceiveFolder and VerkehrsnummerVonUmbreit also store it.
''' FTPSendenAktiv is true only when the FTP password and user are both non-empty and the user
''' contains no question mark. The e-mail signature is read once from EmailSig.txt, falling back to
''' a built-in text; saveEbookEmailSignatur rewrites that file.
''' </summary>
Public Class clsUmbreitZugang

    Inherits clsBaseZugang


    Private strRecordsPerRead As String = "15"
    Private strMaxHits As String = "100"
    Private strOlaUser As String = ""
    Private strOLAPasswort As String = ""
    Private strOLAURL As String = "217.5.228.130"
    Private strOLAPort As String = "5002"
    Private strFTPURL As String = "217.5.228.130"
    Private strFTPUser As String = ""
    Private strFTPPasswort As String = ""
    Private strFTPSendFolder As String = ""
    Private strFTPReceiveFolder As String = ""
    Private strVerkehrsnummerVonUmbreit As String = ""
    Private blnUmbreitEbookBestellungFreigeschaltet As Boolean = False
    Private blnDisableEbookExport As Boolean = False
    Private strEbookEmailSignature As String = ""

    Private UseDB_Umbreit As UseDBArt = UseDBArt.Aktiv
    Private UseDB_Betrams As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_Nonbooks As UseDBArt = UseDBArt.Deaktiviert
    Private UseDB_Musik As UseDBArt = UseDBArt.Deaktiviert

    Public Property propRecordsPerRead() As String
        Get
            Return strRecordsPerRead
        End Get
        Set(ByVal value As String)
            strRecordsPerRead = value
        End Set
    End Property

    Public Property propUseDB_Umbreit() As UseDBArt
        Get
            Return UseDB_Umbreit
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Umbreit = value
        End Set
    End Property



    Public Overrides Property propURL() As String
        Get
            If strURL = "" Then Return "http://www.umbreitkatalog.de/bibcgi/ubit_http_latest.dll/"
            Return strURL
        End Get
        Set(ByVal value As String)
            strURL = value
        End Set
    End Property

    Public Property OLAURL As String
        Get
            If strOLAURL = "" Then Return "217.5.228.130"
            Return strOLAURL
        End Get
        Set(value As String)
            strOLAURL = value
        End Set
    End Property

    Public Property OLAPort As String
        Get
            If strOLAPort = "" Then Return "5002"
            Return strOLAPort
        End Get
        Set(value As String)
            strOLAPort = value
        End Set
    End Property

    Public Property OLAUser As String
        Get
            Return strOlaUser
        End Get
        Set(ByVal value As String)
            strOlaUser = value
        End Set
    End Property


    Public Property OLAPasswort As String
        Get
            Return strOLAPasswort
        End Get
        Set(ByVal value As String)
            strOLAPasswort = value
        End Set
    End Property

    Public Property FTPUser As String
        Get
            Return strFTPUser
        End Get
        Set(ByVal value As String)
            strFTPUser = value
        End Set
    End Property


    Public Property FTPPasswort As String
        Get
            Return strFTPPasswort
        End Get
        Set(ByVal value As String)
            strFTPPasswort = value
        End Set
    End Property

    Public Property FTPURL As String
        Get
            If strFTPURL = "" Then Return "217.5.228.130"
            Return strFTPURL
        End Get
        Set(value As String)
            strFTPURL = value
        End Set
    End Property

    Public Property FTPSendFolder As String
        Get
            If strFTPSendFolder = "" Then strFTPSendFolder = "/in"
            Return strFTPSendFolder
        End Get
        Set(value As String)
            strFTPSendFolder = value
        End Set
    End Property

    Public Property FTPReceiveFolder As String
        Get
            If strFTPReceiveFolder = "" Then strFTPReceiveFolder = "/out"
            Return strFTPReceiveFolder
        End Get
        Set(value As String)
            strFTPReceiveFolder = value
        End Set
    End Property

    Public Property VerkehrsnummerVonUmbreit As String
        Get
            If strVerkehrsnummerVonUmbreit = "" Then strVerkehrsnummerVonUmbreit = "24000"
            Return strVerkehrsnummerVonUmbreit
        End Get
        Set(value As String)
            strVerkehrsnummerVonUmbreit = value
        End Set
    End Property

    Public ReadOnly Property FTPSendenAktiv() As Boolean
        Get
            If Not FTPPasswort = "" And Not FTPUser = "" And Not FTPUser.Contains("?") Then
                Return True
            End If
            Return False
        End Get
    End Property

    Public Property UmbreitEbookBestellungFreigeschaltet As Boolean
        Get
            Return blnUmbreitEbookBestellungFreigeschaltet
        End Get
        Set(value As Boolean)
            blnUmbreitEbookBestellungFreigeschaltet = value
        End Set
    End Property

    Public Property DisableEbookExport As Boolean
        Get
            Return blnDisableEbookExport
        End Get
        Set(value As Boolean)
            blnDisableEbookExport = value
        End Set
    End Property

    Public Function getEbookEmailSignatur() As String
        Dim objUtils As clsUtils = New clsUtils()
        If strEbookEmailSignature = "" Then
            If IO.File.Exists(Application.StartupPath & "\EmailSig.txt") Then
                strEbookEmailSignature = objUtils.FileToString(Application.StartupPath & "\EmailSig.txt")
            End If
            If strEbookEmailSignature = "" Then
                strEbookEmailSignature = "Wir bedanken uns für Ihre Bestellung" & vbNewLine &
                                         vbNewLine &
                                         vbNewLine &
                                         "Mit freundlichen Grüßen" & vbNewLine &
                                         "Ihr Team vom Buchladen"
            End If
        End If
        Return strEbookEmailSignature
    End Function

    Public Sub saveEbookEmailSignatur()
        If strEbookEmailSignature = "" Then
            strEbookEmailSignature = "Wir bedanken uns für Ihre Bestellung" & vbNewLine &
                                     vbNewLine &
                                     vbNewLine &
                                     "Mit freundlichen Grüßen" & vbNewLine &
                                     "Ihr Team vom Buchladen"
        End If

        If IO.File.Exists(Application.StartupPath & "\EmailSig.txt") Then
            IO.File.Delete(Application.StartupPath & "\EmailSig.txt")
        End If

        IO.File.WriteAllText(Application.StartupPath & "\EmailSig.txt", strEbookEmailSignature)
    End Sub

    Public Sub setEbookEmailSignatur(sig As String)
        strEbookEmailSignature = sig
    End Sub

End Class
