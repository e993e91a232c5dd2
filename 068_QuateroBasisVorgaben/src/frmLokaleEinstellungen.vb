' Runs a local settings form with three parts: a reminder checkbox that can only be used while the
' ticker is on, e-mail sending options kept as a bit mask in the registry section Druckengine, and
' a remote maintenance client that can be downloaded and whose version details are shown. On load,
' the reminder state, the client info and the e-mail options are set up in that order. When the
' form closes, the e-mail options are written back only if VorgabeFormSaveValues is set. The
' download refreshes the info box, which reads only the TeamViewer file.
Option Explicit On
Option Strict On

Imports Quatero.Basis.Registry 
Imports Quatero.Basis.Datentypen 
Imports System.Net 
Imports System.Diagnostics 
Imports Quatero.Basis.IxmeTo.UtilDienst

Public Class frmLokaleEinstellungen

#Region " Const "

    ''' <summary>
    ''' The file names are appended to the program folder to form the local target paths; the URLs
    ''' are the download sources used in LoadNeueFernwartung.
    ''' </summary>
    Public Const FERNWARTUNG_FILENAME As String = "NetViewerK.exe"
    Public Const FERNWARTUNG_DOWNLOAD_URL As String = "http://www.quatero.example/Fernwartung/NetViewerK.exe"

    Public Const TEAMVIEWER_FILENAME As String = "TeamViewer.exe"
    Public Const TEAMVIEWER_DOWNLOAD_URL As String = "http://www.quatero.example/Fernwartung/TeamViewer.exe"

#End Region

#Region " Form Functions "

    Private Sub frmLokaleEinstellungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.SetErinnerungenEnabledStatus()
        Me.LoadFernwartungInfo()
        eMailOptionenLaden()
    End Sub

    Private Sub frmLokaleEinstellungen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' If the flag is not set, changes to the e-mail options are discarded on close.
        If Me.VorgabeFormSaveValues Then
            eMailOptionenSpeichern()
        End If
    End Sub


    Private Sub eMailOptionenSpeichern()

        Dim iMailÜber As Integer

        ' MAPI: 1, Outlook: 4 (=4^1), Thunderbird: 16 (=4^2), Combit: 32
        iMailÜber = CInt(Math.Abs(Val(blnMailÜberMAPI.Checked)) +
                         Math.Abs(Val(blnOutlook.Checked)) * 4 +
                         Math.Abs(Val(blnThunderbird.Checked)) * 16 +
                         Math.Abs(Val(blnCombit.Checked)) * 32)

        ' Each checked box adds its weight, so MAPI plus Thunderbird gives 1 + 16 = 17, which
        ' eMailOptionenLaden decodes bit by bit.
        Call RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailÜber", iMailÜber)
        Call RegistryStr.SaveSetting(RegistrySection.Druckengine, "ThunderbirdEXE", ThunderbirdEXE.Text)

    End Sub

    Private Sub eMailOptionenLaden()

        Dim iMailÜber As Integer

        ' -1 marks a missing value; the older VB settings store under "quatero" is then read
        ' (default "1", MAPI only) and copied over, so this fallback runs only until a value
        ' exists.
        iMailÜber = RegistryInt.GetSetting(RegistrySection.Druckengine, "MailÜber", -1)

        If iMailÜber < 0 Then
            iMailÜber = CInt(GetSetting("quatero", "Druckengine", "MailÜber", "1"))
            Call RegistryInt.SaveSetting(RegistrySection.Druckengine, "MailÜber", iMailÜber)
        End If

        ' Each box tests its own bit, e.g. 17 = &H1 + &H10 checks MAPI and Thunderbird and leaves
        ' Outlook and Combit unchecked.
        blnMailÜberMAPI.Checked = (iMailÜber And &H1) = &H1
        blnOutlook.Checked = (iMailÜber And &H4) = &H4
        blnCombit.Checked = (iMailÜber And &H20) = &H20
        blnThunderbird.Checked = (iMailÜber And &H10) = &H10

        ' The Thunderbird path can be edited only while Thunderbird is selected; the
        ' CheckedChanged handler below keeps this in sync.
        ThunderbirdEXE.Enabled = blnThunderbird.Checked
        ThunderbirdEXE.Text = RegistryStr.GetSetting(RegistrySection.Druckengine, "ThunderbirdEXE")

    End Sub

    Private Sub blnThunderbird_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles blnThunderbird.CheckedChanged
        ThunderbirdEXE.Enabled = blnThunderbird.Checked
    End Sub

    Private Sub chkTicker_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkTicker.CheckedChanged
        Me.SetErinnerungenEnabledStatus()
    End Sub

    Private Sub SetErinnerungenEnabledStatus()
        ' Called both on load and whenever the ticker box changes, so the reminder option is never
        ' editable without the ticker.
        Me.chkErinnerung.Enabled = Me.chkTicker.Checked
    End Sub

    Private Sub btnFernwartungAkt_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFernwartungAkt.Click
        Me.LoadNeueFernwartung()
    End Sub

    Private Sub LoadNeueFernwartung()

        Dim sPath As String

        Try

            ' The Finally block restores the cursor even when a download fails.
            Me.Cursor = Cursors.WaitCursor

            sPath = Me.GetFernwartungPath()
            ' One WebClient serves both downloads; if the first throws, the second download and
            ' the info refresh are skipped and only the error text is shown.
            Dim wc As New WebClient()
            wc.DownloadFile(FERNWARTUNG_DOWNLOAD_URL, sPath)

            sPath = Me.GetTeamviewerPath()
            wc.DownloadFile(TEAMVIEWER_DOWNLOAD_URL, sPath)

            ' Reloads the displayed version details from the newly written TeamViewer file.
            Call LoadFernwartungInfo()

            MsgBox("Fernwartungsclient wurde erfolgreich aktualisiert.", MsgBoxStyle.Information, "Information")
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler")
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub

    Private Sub LoadFernwartungInfo()

        Dim sPath As String
        Dim sFileVersion As String
        Dim sProductName As String
        Dim sRet As String
        Dim oFileVersionInfo As FileVersionInfo
        Dim oFileInfo As System.IO.FileInfo

        ' If the file is missing, the info box keeps its previous text.
        sPath = Me.GetTeamviewerPath()

        If Not System.IO.File.Exists(sPath) Then
            Return
        End If
        
        oFileVersionInfo = FileVersionInfo.GetVersionInfo(sPath)

        If oFileVersionInfo Is Nothing Then
            Return
        End If

        sFileVersion = NZ(oFileVersionInfo.FileVersion)

        If IsStringLeer(sFileVersion) Then
            sFileVersion = String.Format("{0}.{1}.{2}.{3}", oFileVersionInfo.ProductMajorPart, oFileVersionInfo.ProductMinorPart, oFileVersionInfo.ProductBuildPart, oFileVersionInfo.ProductPrivatePart)
        End If

        sProductName = NZ(oFileVersionInfo.ProductName)

        ' Without a product name, the bare file name such as TeamViewer.exe is shown instead.
        If IsStringLeer(sProductName) Then
            oFileInfo = Microsoft.VisualBasic.FileIO.FileSystem.GetFileInfo(sPath)
            sProductName = oFileInfo.Name
        End If

        sRet = ""
        sRet = sRet & "Produktname: " & sProductName & vbNewLine
        sRet = sRet & "Version: " & sFileVersion & vbNewLine
        sRet = sRet & "Orginaldateiname: " & NZ(oFileVersionInfo.OriginalFilename) & vbNewLine
        sRet = sRet & "Copyright: " & NZ(oFileVersionInfo.LegalCopyright)

        txtFernwartungInfo.Text = sRet

    End Sub

    Private Function GetFernwartungPath() As String

        Dim sFN As String

        ' The target goes under the application path when ProgPfad is set, otherwise under C:.
        sFN = "\" & FERNWARTUNG_FILENAME
        
        If (Not VorgabeApp.ProgPfad Is Nothing) Then
            Return VorgabeApp.ProgPfad.AnwendungsPfad & sFN
        End If

        Return "C:\" & sFN

    End Function

    Private Function GetTeamviewerPath() As String

        Dim sFN As String

        sFN = "\" & TEAMVIEWER_FILENAME
        
        If (Not VorgabeApp.ProgPfad Is Nothing) Then
            Return VorgabeApp.ProgPfad.AnwendungsPfad & sFN
        End If

        Return "C:\" & sFN

    End Function

    Private Sub cmdSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdSelectFile.Click

        Dim OpenFileDialog As New OpenFileDialog 
		Dim sPath As String = "" 
		Dim i As Int16
		Dim Low As Int16
		Dim Up As Int16 

		With OpenFileDialog 

			.Multiselect = False
			
			' Opens in the folder of the current entry, or in Program Files (x86) when the box is
			' empty.
			If ThunderbirdEXE.Text <> "" Then 
					.InitialDirectory = GetPathName(ThunderbirdEXE.Text) 
			Else 
				.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) 
			End If

			.ShowHelp = False 
			.Filter = "Mozilla Thunderbird|thunderbird.exe" 
			.Title = "Mozilla Thunderbird" 
			.RestoreDirectory = True 

			If .ShowDialog() = Windows.Forms.DialogResult.OK Then 
					' Multiselect is off, so the loop leaves sPath holding the single chosen file.
					Low = CType(.FileNames.GetLowerBound(0), Short) 
					Up = CType(.FileNames.GetUpperBound(0), Short) 

					For i = Low To Up 
						sPath = .FileNames(CInt(i)) 
					Next 
 
					ThunderbirdEXE.Text = Trim(sPath) 
			End If
		End With

    End Sub

#End Region

End Class
