' Shows version details of the TeamViewer.exe file in the application folder and replaces two
' executables there with fresh downloads. On construction, and again after a successful download,
' LoadFernwartungInfo reads that file's version resource into the bindable Fernwartungsinfo text.
' CmdAktualisieren runs LoadNeueFernwartung, which overwrites both files and reports success or
' the exception message in a message box. Both path helpers use the same folder rule, so the
' inspected file is the one that was just downloaded.
Imports System.ComponentModel
Imports System.Windows
Imports System.Net
Imports System.IO
Imports System.Diagnostics
Imports System.Windows.Threading
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Vorgaben

Public Class FernwartungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Target file name in the application folder and the address it is downloaded from; the
    ''' TeamViewer pair below follows the same pattern.
    ''' </summary>
    Public Const FERNWARTUNG_FILENAME As String = "NetViewerK.exe"
    Public Const FERNWARTUNG_DOWNLOAD_URL As String = "http://www.fernwartung.example/Fernwartung/NetViewerK.exe"

    Public Const TEAMVIEWER_FILENAME As String = "TeamViewer.exe"
    Public Const TEAMVIEWER_DOWNLOAD_URL As String = "http://www.fernwartung.example/Fernwartung/TeamViewer.exe"

#Region "Constructor"
    Public Sub New()
        Me.LoadFernwartungInfo()
    End Sub

#End Region

#Region "Business Methods"

    ''' <summary>
    ''' Only the TeamViewer file is inspected. When it is missing, Fernwartungsinfo keeps its
    ''' previous value, which is Nothing right after construction.
    ''' </summary>
    Private Sub LoadFernwartungInfo()
        Dim Pfad = Me.GetTeamviewerPath()
        If File.Exists(Pfad) Then
            Dim fvi As FileVersionInfo = FileVersionInfo.GetVersionInfo(Pfad)
            If fvi IsNot Nothing Then
                Dim Info As String = ""
                ' Each field passes through NZ before concatenation, and the four lines are joined
                ' with CR LF, the last one without a trailing break.
                Info = Info + "Produktname: " + UtilString.NZ(fvi.ProductName) + ChrW(13) + ChrW(10)
                Info = Info + "Version: " + UtilString.NZ(fvi.FileVersion) + ChrW(13) + ChrW(10)
                Info = Info + "Orginaldateiname: " + UtilString.NZ(fvi.OriginalFilename) + ChrW(13) + ChrW(10)
                Info = Info + "Copyright: " + UtilString.NZ(fvi.LegalCopyright)
                Me.Fernwartungsinfo = Info
            End If

        End If
    End Sub

    Private Function GetTeamviewerPath() As String
        Dim Result As String
        Dim Fname As String = "\" + TEAMVIEWER_FILENAME
        ' Falls back to the root of drive C when no program path has been set up.
        If VorgabeApp.ProgPfad Is Nothing = False Then
            Result = VorgabeApp.ProgPfad.AnwendungsPfad + Fname
        Else
            Result = "C:\" + Fname
        End If
        Return Result
    End Function

    Private Function GetFernwartungPath() As String
        Dim Result As String
        Dim Fname As String = "\" + FERNWARTUNG_FILENAME
        If VorgabeApp.ProgPfad Is Nothing = False Then
            Result = VorgabeApp.ProgPfad.AnwendungsPfad + Fname
        Else
            Result = "C:\" + Fname
        End If
        Return Result
    End Function

    Private Sub LoadNeueFernwartung()
        Dim client As WebClient
        Dim Pfad As String
        Try
            ' The busy state is requested before the downloads, because DownloadFile blocks the
            ' calling thread until each transfer ends.
            EvrovanUIWaitService.SetBusyState()
            Pfad = Me.GetFernwartungPath()
            client = New WebClient()
            ' If this download throws, the second download is skipped and the info text is not
            ' reloaded; only the error box is shown.
            client.DownloadFile(FERNWARTUNG_DOWNLOAD_URL, Pfad)
            Pfad = Me.GetTeamviewerPath()
            client.DownloadFile(TEAMVIEWER_DOWNLOAD_URL, Pfad)
            ' Reloaded so the displayed version matches the freshly downloaded TeamViewer file.
            Me.LoadFernwartungInfo()
            MsgBox("Fernwartungsclient wurde erfolgreich aktualisiert.", MsgBoxStyle.Information, "Information")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler")
        Finally
        End Try
    End Sub

#End Region

#Region "UI Commands"

    Private _CmdAktualisieren As UiDelegateCommand
    Public ReadOnly Property CmdAktualisieren As ICommand
        Get
            ' Created on first read and cached, so every binding receives the same command
            ' instance.
            If _CmdAktualisieren Is Nothing Then
                _CmdAktualisieren = New UiDelegateCommand(
                    Sub()
                        Me.LoadNeueFernwartung()
                    End Sub)
            End If
            Return _CmdAktualisieren
        End Get
    End Property

#End Region


#Region "BindingProperties"

    Private _Fernwartungsinfo As String
    Public Property Fernwartungsinfo As String
        Get
            Return Me._Fernwartungsinfo
        End Get

        Set(ByVal Value As String)
            ' Notification is raised only when the text actually changes.
            If Not String.Equals(Me._Fernwartungsinfo, Value) Then
                Me.SetAndNotify(Of String)(Me._Fernwartungsinfo, Value, Function() Fernwartungsinfo)
            End If
        End Set
    End Property

#End Region

End Class
