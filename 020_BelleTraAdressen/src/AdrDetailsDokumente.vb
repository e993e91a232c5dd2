' Shows the document folder of one address as a detail page inside the address main form. On load
' it picks the list's registry key by address group and restores the saved list view. ShowAdresse
' then points the directory list at the address's document path and updates the level-up button.
' Navigation inside the list raises CurrentDirectoryChanged, which keeps the path box and that
' button in step, and closing writes the current view back to the registry. File actions mostly go
' to the list control, while the main form's address tree supplies the form's context menu and the
' next and previous page steps.
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.IO
Imports System.Data.SqlClient
Imports BelleTra.Adressen.AdrBaum
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis

Public Class AdrDetailsDokumente
    Inherits EvrovanForm
    Implements IAdrDetailForm

    ''' <summary>
    ''' Address whose document folder is shown. ShowAdresse replaces it when it is given a
    ''' non-Nothing address.
    ''' </summary>
    Private m_Adresse As Adresse
    ''' <summary>
    ''' Main form hosting this page. Its status and address tree are read for saving decisions,
    ''' menus and page navigation.
    ''' </summary>
    Private m_MainForm As AdrMain

    ''' <summary>
    ''' The four controls added to ControlsDoNotEnabledSetzen are kept out of the base form's
    ''' enabled switching turned on just above, so the path box, the folder button and the page
    ''' buttons keep their own state.
    ''' </summary>
    Public Sub New(ByVal nAdresse As Adresse, ByVal nMainForm As AdrMain)
        InitializeComponent()

        EvrovanFormAutoBackColorEnabled = False

        EvrovanFormControlsEnabledSetzen = True
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(txtPfad)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnOrdner)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnPrev)
        EvrovanFormContorlsEnabledOption.ControlsDoNotEnabledSetzen.Add(btnNext)

        EvrovanFormMouseDownEnabled = True
        EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown

        Me.BackColor = Color.Transparent

        m_Adresse = nAdresse
        m_MainForm = nMainForm
        lvFiles.EvrovanRightClickMenueVisible = False
    End Sub

    ''' <summary>
    ''' LoadFormular must run first, because it sets the list's registry key and reload callback
    ''' before ShowAdresse loads a directory.
    ''' </summary>
    Private Sub AdrDetailsDokumente_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadFormular()
        ShowAdresse()
    End Sub

    Private Sub AdrDetailsDokumente_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The view is stored as an integer and read back in LoadFormular.
        RegistryInt.SaveSetting(RegistrySection.Adressen, "AdrDetailsDokumente_Ansicht", CInt(lvFiles.View))
        SetDataChangesToMain()
    End Sub

    Private Sub LoadFormular()

        ' Customer addresses use the "AdrDokumente" key. Every other group, and a missing address,
        ' uses "PersonalDokumente".
        If m_Adresse IsNot Nothing AndAlso m_Adresse.Gruppe = AdrGruppe.Kunde Then
            lvFiles.EvrovanRegistryKey = "AdrDokumente"
        Else
            lvFiles.EvrovanRegistryKey = "PersonalDokumente"
        End If
        ' When the list asks for a refreshed view, it calls the parameterless ShowAdresse, which
        ' reloads the current address's root folder.
        lvFiles.EvrovanCallbackAnsichtAktualisieren = New Quatero.Controls.EvrovanDirectoryListView.DelAnsichtAktualisieren(AddressOf ShowAdresse)

        ' The default 3 is View.List in the WinForms enum, so List is used until a view has been
        ' saved.
        Dim myView As View = RegistryInt.GetSetting(RegistrySection.Adressen, "AdrDetailsDokumente_Ansicht", 3)
        SetView(myView)
    End Sub

    ''' <summary>
    ''' Reloads the current address without switching to another one.
    ''' </summary>
    Private Sub ShowAdresse()
        ShowAdresse(Nothing)
    End Sub

    Public Sub ShowAdresse(ByVal nAdresse As Adresse) Implements IAdrDetailForm.ShowAdresse
        ' Changes are pushed to the main form first, but only when the same address number is
        ' shown again while the main form is in edit or create mode.
        If m_Adresse IsNot Nothing AndAlso nAdresse IsNot Nothing AndAlso (m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Bearbeiten OrElse m_MainForm.AnsichtStatus = AdressenuebersichtStatus.Anlegen) AndAlso nAdresse.Nummer = m_Adresse.Nummer Then SetDataChangesToMain()

        ' Nothing keeps the current address. m_Adresse must be set by this point, because the next
        ' line reads its path.
        If nAdresse IsNot Nothing Then m_Adresse = nAdresse

        txtPfad.Text = m_Adresse.GetDokumentenPfad
        lvFiles.LoadDirectory(txtPfad.Text, "*.*")
        LoadEbenenButtonAnsicht()
    End Sub

    ''' <summary>
    ''' A right-click on the form background shows the address tree's context menu, if the tree
    ''' exists.
    ''' </summary>
    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Right Then
            If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then
                m_MainForm.AdrBaum.CreatePopUpMenue(Me, False)
            End If
        End If
    End Sub

    Public Sub SetDataChangesToMain() Implements IAdrDetailForm.SetDataChangesToMain
        ' Wird hier nicht durchgeführt
    End Sub
    
    ''' <summary>
    ''' Reloads the folder of the kept address, which discards any subfolder the user had browsed
    ''' to.
    ''' </summary>
    Public Sub RefreshAfterCancel() Implements IAdrDetailForm.RefreshAfterCancel
        ShowAdresse()
    End Sub

    Private Sub btnEnabledStatus_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEnabledStatus.EnabledChanged
        ' Wird gebraucht wird das zuschalten und abschalten des UserGrids und dessen Daten richtig
        ' funktionieren
    End Sub

#Region " ToolStripStrip "
    Private Sub ListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListToolStripMenuItem.Click
        Call SetView(View.List)
    End Sub
    Private Sub DetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem.Click
        Call SetView(View.Details)
    End Sub
    Private Sub LargeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeIconsToolStripMenuItem.Click
        Call SetView(View.LargeIcon)
    End Sub
    Private Sub SmallIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallIconsToolStripMenuItem.Click
        Call SetView(View.SmallIcon)
    End Sub
    Private Sub TileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileToolStripMenuItem.Click
        Call SetView(View.Tile)
    End Sub

#End Region

    ''' <summary>
    ''' The view is also checked in the Ansicht dropdown. An unknown value, such as a stored 7,
    ''' fails the debug assertion and falls back to Details.
    ''' </summary>
    Private Sub SetView(ByVal View As View)
        Dim itmToCheck As ToolStripMenuItem = Nothing
        Select Case View
            Case view.Details : itmToCheck = DetailsToolStripMenuItem
            Case view.LargeIcon : itmToCheck = LargeIconsToolStripMenuItem
            Case view.List : itmToCheck = ListToolStripMenuItem
            Case view.SmallIcon : itmToCheck = SmallIconsToolStripMenuItem
            Case view.Tile : itmToCheck = TileToolStripMenuItem
            Case Else
                Debug.Fail("Unexpected View")
                view = View.Details
                itmToCheck = DetailsToolStripMenuItem
        End Select
        ' Exactly one menu item ends up checked, and all the others are cleared.
        For Each item As ToolStripMenuItem In btnAnsicht.DropDownItems
            If item Is itmToCheck Then
                item.Checked = True
            Else
                item.Checked = False
            End If
        Next
        lvFiles.View = View
        lvFiles.RefreshColumnsWidth()
    End Sub

    ''' <summary>
    ''' The level-up button is updated against the list's new CurrentDirectory, and the path box
    ''' then shows that folder.
    ''' </summary>
    Private Sub lvFiles_CurrentDirectoryChanged(ByVal nCurrentDirectory As String) Handles lvFiles.CurrentDirectoryChanged
        LoadEbenenButtonAnsicht()
        txtPfad.Text = nCurrentDirectory
    End Sub

    Private Sub btnEbeneNachOben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEbeneNachOben.Click
        lvFiles.FolderHigher()
    End Sub

    Private Sub btnDateiEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        lvFiles.DateiEntfernen()
    End Sub

    Private Sub btnDateiHinzufügen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateiHinzufügen.Click
        lvFiles.DateiHinzufügen(False)
    End Sub

    ''' <summary>
    ''' A missing folder is created from the address before the path is opened through the shell.
    ''' Any exception, including a still-missing folder when no address is set, is shown as a
    ''' warning instead of being thrown.
    ''' </summary>
    Private Sub btnOrdner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrdner.Click
        Try
            If Not Directory.Exists(txtPfad.Text) Then
                If m_Adresse IsNot Nothing Then
                    m_Adresse.CreateDokumentenPfad()
                End If
            End If
            System.Diagnostics.Process.Start(txtPfad.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
        End Try
    End Sub

    Private Sub btnAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktualisieren.Click
        lvFiles.ReLoadCurrentDirectory()
    End Sub

    ''' <summary>
    ''' At the address's own document root the level-up button is disabled, so the user cannot
    ''' browse above it. With no address set, the button keeps its state.
    ''' </summary>
    Private Sub LoadEbenenButtonAnsicht()

        If Not m_Adresse Is Nothing Then
            If m_Adresse.GetDokumentenPfad = lvFiles.CurrentDirectory Then
                btnEbeneNachOben.Enabled = False
            Else
                btnEbeneNachOben.Enabled = True
            End If
        End If

    End Sub

#Region "Eigenschaften"
    Public Property Adresse() As Adresse Implements IAdrDetailForm.Adresse
        Get
            Return m_Adresse
        End Get
        Set(ByVal nAdresse As Adresse)
            m_Adresse = nAdresse
        End Set
    End Property

    Public Property SqlRe As SqlConnectResult Implements IAdrDetailForm.SqlRe
#End Region


    ''' <summary>
    ''' Right-clicking the file list builds a fresh popup with add, delete, paste, rename and mail
    ''' entries on each click.
    ''' </summary>
    Private Sub lvFiles_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvFiles.MouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            Dim myPopUp As New PopUp(Me)
            myPopUp.AddItem("Datei hinzufügen", "Plus", AddressOf Me.popUp_Anlegen_Click)
            myPopUp.AddItem("Löschen", "Minus", AddressOf Me.popUp_Löschen_Click)
            myPopUp.AddItem("Einfügen", AddressOf Me.popUp_Einfügen_Click)
            myPopUp.AddItem("Umbenennen", AddressOf Me.popUp_Umbenennen_Click)
            myPopUp.AddItem("Per Email versenden", "Brief", AddressOf Me.popUp_EmailSenden_Click)
            myPopUp.Show()

        End If
    End Sub

    Protected Sub popUp_Anlegen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        lvFiles.DateiHinzufügen(False)
    End Sub
    Protected Sub popUp_Löschen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        lvFiles.DateiEntfernen()
    End Sub
    Protected Sub popUp_Einfügen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        lvFiles.DateiEinfügen()
    End Sub
    Protected Sub popUp_Umbenennen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        lvFiles.DateiUmbenennen()
    End Sub
    Protected Sub popUp_EmailSenden_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        sendMailWithCurrentFile()
    End Sub

    ''' <summary>
    ''' Only the first selected item is sent, and its path comes from the list's "FullName" column.
    ''' An unread email (Nothing) makes the address reload its data, so that the input box can be
    ''' prefilled.
    ''' </summary>
    Private Sub sendMailWithCurrentFile()
        If lvFiles.SelectedItems.Count = 0 Then Exit Sub
        Dim mySelectedFile As String = UtilString.NZ(lvFiles.SelectedItems.Item(0).SubItems("FullName").Text)
        If m_Adresse.eMail Is Nothing Then m_Adresse.Nachlesen()
        Dim myEmail As String = InputBox("Bitte geben Sie die Empfänger-Email-Adresse ein", "Empfänger eingeben", IIf(m_Adresse.eMail <> "", m_Adresse.eMail, ""))
        ' The mail is sent only when a path was found and the file still exists on disk. The text
        ' entered in the input box is passed on as the recipient.
        If mySelectedFile <> "" AndAlso File.Exists(mySelectedFile) Then
            Dim myList As New List(Of String)
            myList.Add(mySelectedFile)
            UtilMail.SendeMail(myEmail, "", ControlChars.NewLine & ControlChars.NewLine & "Diese Email enthält einen Dateianhang. (" & Path.GetFileName(mySelectedFile) & ")", True, myList)
        End If
    End Sub

    ''' <summary>
    ''' Steps forward to the large address field page in the address tree.
    ''' </summary>
    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then
            m_MainForm.AdrBaum.SelectAnlegenNode(AdressDetail.GrossesAdressFeld)
        End If
    End Sub

    ''' <summary>
    ''' Steps back to the hyperlinks page.
    ''' </summary>
    Private Sub btnPrev_Click(sender As Object, e As EventArgs) Handles btnPrev.Click
        If m_MainForm IsNot Nothing AndAlso m_MainForm.AdrBaum IsNot Nothing Then
            m_MainForm.AdrBaum.SelectAnlegenNode(AdressDetail.Hyperlinks)
        End If
    End Sub

    ''' <summary>
    ''' The Delete key removes files just as the menu and button entries do.
    ''' </summary>
    Private Sub lvFiles_KeyUp(sender As Object, e As KeyEventArgs) Handles lvFiles.KeyUp
        If e.KeyCode = Keys.Delete Then
            lvFiles.DateiEntfernen()
        End If
    End Sub

    Private Sub btnDateiLoeschen_Click(sender As Object, e As EventArgs) Handles btnDateiLoeschen.Click
        lvFiles.DateiEntfernen()
    End Sub

End Class
