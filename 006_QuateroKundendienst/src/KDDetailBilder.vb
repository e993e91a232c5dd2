' Shows the files in the picture folder of a customer-service tree object and lets the user
' browse, add and open them. ShowBilder takes the object, LoadDateien resolves its folder through
' KDBilderProvider and loads it into lvFiles, and directory changes in the list keep the path box
' and the level-up button in step. Files added through the list are also booked into document
' management. The list's view mode is read from the registry on Load and written back on
' FormClosing, and a right-click builds a popup menu through the KDBaum provider.
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Controls
Imports System.IO

Public Class KDDetailBilder
    Inherits Quatero.Basis.Forms.EvrovanForm
    Implements IKDDetailForm

#Region "Eigenschaften"

    ''' <summary>
    ''' Object whose picture folder is shown; stays Nothing until ShowBilder receives a non-null
    ''' object.
    ''' </summary>
    Public Property KDBaumObject As KDBaum
    Public Property MainForm As IBaumMainForm Implements IKDDetailForm.MainForm
    Public Property KDBaum As KDBaumProvider Implements IKDDetailForm.KDBaum

#End Region


#Region "New Laden Schließen"

    Sub New()
        Me.New(Nothing, Nothing)
    End Sub

    Sub New(ByVal nMainForm As IBaumMainForm, ByVal nKDBaum As KDBaumProvider)
        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()
        Me.MainForm = nMainForm
        MainForm.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.Kundendienst
        Me.KDBaum = nKDBaum
        Me.EvrovanFormMouseDownEnabled = True
        ' Routes mouse-down events of the base form to Form_MouseDown, which opens the context
        ' menu on a right-click.
        Me.EvrovanFormMouseDownOption.MouseDownEvent = AddressOf Form_MouseDown
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

    Private Sub KDDetailBilder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Lets the list view's own refresh call LoadDateien, so a refresh re-resolves the object's
        ' folder instead of only reloading the current directory.
        lvFiles.EvrovanCallbackAnsichtAktualisieren = AddressOf LoadDateien
        'Ansicht wiederherstellen
        SetView(Quatero.Basis.Registry.RegistryInt.GetSetting(Basis.Registry.RegistrySection.Dokumente_Ganze, "KDDetailsBilder_Ansicht", CInt(View.LargeIcon)))
    End Sub

    ''' <summary>
    ''' Saves the current object first, then stores the view mode so the next Load can restore it.
    ''' </summary>
    Private Sub KDDetailBilder_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Speichern()
        'Ansicht speichern
        Quatero.Basis.Registry.RegistryInt.SaveSetting(Basis.Registry.RegistrySection.Dokumente_Ganze, "KDDetailsBilder_Ansicht", CInt(Me.lvFiles.View))
    End Sub

#End Region

    Public Sub ShowBilder(ByVal nKDBaumObject As KDBaum)
        If nKDBaumObject Is Nothing Then Exit Sub

        If Not KDBaumObject Is Nothing Then
            ' Showing the same object twice, e.g. ObjektID 42 and then 42 again, does not reload
            ' the list or reset a subfolder the user has opened.
            If KDBaumObject.ObjektID = nKDBaumObject.ObjektID Then Exit Sub 'Wird schon angezeigt
            Speichern() 'alte Objekt Speichern
        End If

        KDBaumObject = nKDBaumObject

        ' An object with ObjektID 0 or below is still kept as current, but nothing is loaded, so
        ' the path box and list keep their previous contents.
        If KDBaumObject.ObjektID > 0 Then
            'Daten der KD_Baum Objektes laden
            LoadDateien()
        End If

    End Sub

    Private Sub LoadDateien()
        Me.txtPfad.Text = KDBilderProvider.GetBilderPfad(Me.KDBaumObject.ObjektID)
        Me.lvFiles.LoadDirectory(Me.txtPfad.Text, "*.*")
        ' Runs after LoadDirectory so the button state is compared against the directory that was
        ' just loaded.
        Me.LoadEbenenButtonAnsicht()
    End Sub

#Region "View"

    Private Sub ListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListToolStripMenuItem.Click
        Me.SetView(View.List)

    End Sub

    Private Sub DetailsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DetailsToolStripMenuItem.Click
        Me.SetView(View.Details)

    End Sub

    Private Sub LargeIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LargeIconsToolStripMenuItem.Click
        Me.SetView(View.LargeIcon)

    End Sub

    Private Sub SmallIconsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SmallIconsToolStripMenuItem.Click
        Me.SetView(View.SmallIcon)

    End Sub

    Private Sub TileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TileToolStripMenuItem.Click
        Me.SetView(View.Tile)

    End Sub

    ''' <summary>
    ''' A value outside the five handled views, such as a corrupt number read from the registry,
    ''' falls back to Details both for the list and for the checked menu item.
    ''' </summary>
    Private Sub SetView(ByVal View As View)
        Dim MenuItem As ToolStripMenuItem = Nothing

        'Determine which menu item to check
        Select Case View
            Case View.Details
                MenuItem = Me.DetailsToolStripMenuItem
            Case View.LargeIcon
                MenuItem = Me.LargeIconsToolStripMenuItem
            Case View.List
                MenuItem = Me.ListToolStripMenuItem
            Case View.SmallIcon
                MenuItem = Me.SmallIconsToolStripMenuItem
            Case View.Tile
                MenuItem = Me.TileToolStripMenuItem
            Case Else
                Debug.Fail("Unexpected View")
                View = View.Details
                MenuItem = Me.DetailsToolStripMenuItem
        End Select

        'Check the selected item & uncheck the others
        For Each ChildMenuItem As ToolStripMenuItem In btnAnsicht.DropDownItems
            If ChildMenuItem Is MenuItem Then
                ChildMenuItem.Checked = True
            Else
                ChildMenuItem.Checked = False
            End If
        Next

        'Set the ListView's View
        lvFiles.View = View
        ' Column widths are recalculated for the new view.
        lvFiles.RefreshColumnsWidth()

    End Sub

    Private Sub lvFiles_CurrentDirectoryChanged(ByVal nCurrentDirectory As String) Handles lvFiles.CurrentDirectoryChanged
        LoadEbenenButtonAnsicht()
        txtPfad.Text = nCurrentDirectory
    End Sub

#End Region

    ''' <summary>
    ''' Each file added through the list view is registered as a single document, using the file
    ''' path with an empty description and rating 0.
    ''' </summary>
    Private Sub lvFiles_DateiHinzugefügt(nDatei As EvrovanDirectoryListView.EvrovanDirectoryFile) Handles lvFiles.DateiHinzugefügt
        'In Dokumente Archivieren
        If nDatei Is Nothing Then Exit Sub

        Try
            Dim colDokumente As New List(Of Quatero.Dokumente.Daten.Sätze.Dokumente_Verarbeiten)
            Dim DokumenteObject As New Quatero.Dokumente.Daten.Sätze.Dokumente_Verarbeiten
            DokumenteObject.PfadMitDatei = nDatei.PathAndFile
            DokumenteObject.Programmteil = 5
            DokumenteObject.Beschreibung = ""
            DokumenteObject.Bewertung = 0
            colDokumente.Add(DokumenteObject)
            Dim Buchung As New Quatero.Dokumente.Daten.Sätze.Buchen
            Buchung.colDokumente = colDokumente
            Buchung.EinzelneDokumenteBuchen("")
        Catch ex As Exception
            MsgBox("Fehler beim eintragen in die Dokumentenverwaltung" & vbNewLine & ex.Message & vbNewLine & ex.StackTrace, MsgBoxStyle.Exclamation, "Adressen Dokument hinzufügen")
        End Try

    End Sub

    Private Sub btnEbeneNachOben_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEbeneNachOben.Click
        Me.lvFiles.FolderHigher()

    End Sub

    Private Sub btnDateiEntfernen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Datei aus dem Verzeichnis entfernen
        Me.lvFiles.DateiEntfernen()

    End Sub

    Private Sub btnDateiHinzufügen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDateiHinzufügen.Click
        Me.lvFiles.DateiHinzufügen(False)

    End Sub

    Private Sub btnOrdner_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOrdner.Click
        Try
            ' The folder is created only when it is missing and an object is selected, so
            ' Process.Start below can open it in the shell.
            If Not Directory.Exists(Me.txtPfad.Text) AndAlso Not Me.KDBaumObject Is Nothing Then
                KDBilderProvider.CreateBilderPfad(Me.KDBaumObject.ObjektID)
            End If
            Process.Start(Me.txtPfad.Text)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Exclamation, "Achtung")
        End Try
    End Sub

    Private Sub btnAktualisieren_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAktualisieren.Click
        ' Reloads only the directory currently shown, which may be a subfolder of the object's
        ' picture folder.
        Me.lvFiles.ReLoadCurrentDirectory()
    End Sub

    Private Sub LoadEbenenButtonAnsicht()
        If Not Me.KDBaumObject Is Nothing Then
            ' The level-up button is disabled while the list shows the object's own picture
            ' folder, so the user cannot browse above it; with no object selected the button keeps
            ' its current state.
            If KDBilderProvider.GetBilderPfad(Me.KDBaumObject.ObjektID) = Me.lvFiles.CurrentDirectory Then
                Me.btnEbeneNachOben.Enabled = False
            Else
                Me.btnEbeneNachOben.Enabled = True
            End If
        End If
    End Sub

#Region "Datenzugriff"

    Private Sub Form_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Only a right-click builds the menu, and only when a tree provider was passed to the
        ' constructor.
        If e.Button = MouseButtons.Right AndAlso Not Me.KDBaum Is Nothing Then
            CreatePopUpMenue()
        End If
    End Sub

    Private Sub CreatePopUpMenue()
        ' The popup is created for this form and filled by the tree provider.
        Dim MeinePopUp As New Basis.Forms.PopUp(Me)
        KDBaum.CreatePopUpMenue(MeinePopUp)
    End Sub

    ''' <summary>
    ''' Called before another object is shown and when the form closes.
    ''' </summary>
    Public Sub Speichern() Implements IKDDetailForm.Speichern

    End Sub

#End Region

End Class
