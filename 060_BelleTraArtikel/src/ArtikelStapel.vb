' Hosts a navigation tree of batch functions for articles and shows the forms for the chosen node
' in two sub-form holders. SelectNode is the only path from a node to its forms. It first creates
' or refreshes the filter preview in the first holder. It then either puts a form created from a
' type into the second holder, or replaces the preview with an import, batch-edit or publisher
' form. One ArtikelStapelOption object is handed to every sub-form and carries the selected
' function, an optional article and a reference back to this form.
Imports BelleTra.Artikel.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Controls
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports BelleTra.Basis.Utils
Imports BelleTra.Basis.DB.Liste
Public Class ArtikelStapel
    Inherits EvrovanForm
    Public Sub New()
        ' Without an option the form opens on the list function.
        Me.New(New ArtikelStapelOption(ArtikelStapelListeFunkAuswahl.Listen))
    End Sub

    Public Sub New(ByVal nArtikelStapelOption As ArtikelStapelOption)

        Me.InitializeComponent()

        'Bilder zuweisen und Größe setzen, die in designer nicht korrekt zugewiesen werden kann
        Me.trvNavigation.ImageList = Quatero.Basis.App.Bilder.ImageListMenueImage
        ' Font name, size and style are read from the registry, and each falls back to the tree's
        ' current designer value when no setting exists.
        Me.trvNavigation.Font = New Font(
            RegistryStr.GetSetting(RegistrySection.FontDefault, "ArtikelBaumSchriftName", Me.trvNavigation.Font.Name),
            CSng(RegistryDouble.GetSetting(RegistrySection.FontDefault, "ArtikelBaumSchriftSize", Me.trvNavigation.Font.Size)),
            CType(RegistryInt.GetSetting(RegistrySection.FontDefault, "ArtikelBaumSchriftStyle", CInt(Me.trvNavigation.Font.Style)), FontStyle),
            GraphicsUnit.Point)
        Me.trvNavigation.Nodes("NodeExport").ImageKey = "Exportieren"
        Me.trvNavigation.Nodes("NodeExport").SelectedImageKey = "Exportieren"
        Me.trvNavigation.Nodes("NodeStapelBearbeiten").ImageKey = "BearbeitenStapel"
        Me.trvNavigation.Nodes("NodeStapelBearbeiten").SelectedImageKey = "BearbeitenStapel"
        Me.trvNavigation.Nodes("NodeStapelImport").ImageKey = "Importieren"
        Me.trvNavigation.Nodes("NodeStapelImport").SelectedImageKey = "Importieren"
        Me.trvNavigation.Nodes("NodeWichtigeVerlage").ImageKey = "VerlagEintragen"
        Me.trvNavigation.Nodes("NodeWichtigeVerlage").SelectedImageKey = "VerlagEintragen"

        Me.trvNavigation.ShowPlusMinus = False
        Me.m_ArtikelStapelOption = nArtikelStapelOption
        ' The option keeps a reference back to this form, so anything that receives the option can
        ' reach the host.
        Me.m_ArtikelStapelOption.FormStapelParent = Me
        ' Expanding everything while plus/minus signs are hidden keeps all groups permanently
        ' open.
        Me.trvNavigation.ExpandAll()

    End Sub

    Private Sub ArtikelStapel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Selecting the starting node, and with it creating the sub-forms, waits until the form is
    ''' first shown; Load does nothing.
    ''' </summary>
    Private Sub ArtikelStapel_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Call Me.LoadNode()

    End Sub

    Private Sub ArtikelStapel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder2.SubForm = Nothing

    End Sub

    ''' <summary>
    ''' Maps the option's function value to its tree node. Markieren selects NodeMarkieren, which
    ''' has no case in SelectNode, so only the preview is shown for it. Values not listed here
    ''' select nothing. If a key is missing, the indexer yields Nothing and SelectNode falls back to
    ''' the first root node.
    ''' </summary>
    Private Sub LoadNode()
        Select Case Me.m_ArtikelStapelOption.ArtikelStapelListeFunkAuswahl
            Case ArtikelStapelListeFunkAuswahl.Listen
                Me.SelectNode(trvNavigation.Nodes("NodeListen"))
            Case ArtikelStapelListeFunkAuswahl.Export
                Me.SelectNode(trvNavigation.Nodes("NodeExport"))
            Case ArtikelStapelListeFunkAuswahl.Löschen
                Me.SelectNode(trvNavigation.Nodes("NodeLoeschen"))
            Case ArtikelStapelListeFunkAuswahl.Markieren
                Me.SelectNode(trvNavigation.Nodes("NodeMarkieren"))
            Case ArtikelStapelListeFunkAuswahl.Zuweisen
                Me.SelectNode(trvNavigation.Nodes("NodeZuweisen"))
        End Select

    End Sub

    Private Sub trvNavigation_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvNavigation.AfterSelect
        ' Header nodes are not functions: selecting one moves the selection to its first child,
        ' which raises AfterSelect again for that child. A header without children would throw
        ' here.
        If e.Node.Name = "NodeDruckenHeader" OrElse e.Node.Name = "NodeFunktionenHeader" Then
            trvNavigation.SelectedNode = e.Node.Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' Forms are shown only through mouse clicks and LoadNode; changing the selection by keyboard
    ''' fires AfterSelect but never calls SelectNode. Clicking the already selected node rebuilds
    ''' its forms.
    ''' </summary>
    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        Me.SelectNode(e.Node)

    End Sub

    ''' <summary>
    ''' Example: clicking NodeFunktionenHeader sets SelectedNode to the header, AfterSelect
    ''' redirects it to the first child, and the Select Case below then reads the child's name; that
    ''' is why it tests SelectedNode rather than n.
    ''' </summary>
    Private Sub SelectNode(ByVal n As TreeNode)
        If n Is Nothing Then
            Me.trvNavigation.SelectedNode = Me.trvNavigation.Nodes(0)
            n = Me.trvNavigation.Nodes(0)
        End If
        'Auswahl setzen
        Me.trvNavigation.SelectedNode = n
        'Formular anzeigen
        Call Me.ShowForm(Me.m_ArtikelStapelOption)
        ' The preview was created or refreshed just above with the option before its function
        ' value is changed here. For the last three cases, the second ShowForm call replaces that
        ' preview in the first holder and empties the second holder.
        Select Case trvNavigation.SelectedNode.Name
            Case "NodeListen"
                m_ArtikelStapelOption.ArtikelStapelListeFunkAuswahl = ArtikelStapelListeFunkAuswahl.Listen
                Call ShowFormSpeziell(m_ArtikelStapelOption, GetType(ArtikelStapelListen))

            Case "NodeExport"
                m_ArtikelStapelOption.ArtikelStapelListeFunkAuswahl = ArtikelStapelListeFunkAuswahl.Export
                Call ShowFormSpeziell(m_ArtikelStapelOption, GetType(ArtikelStapelExport))

            Case "NodeLoeschen"
                m_ArtikelStapelOption.ArtikelStapelListeFunkAuswahl = ArtikelStapelListeFunkAuswahl.Löschen
                Call ShowFormSpeziell(m_ArtikelStapelOption, GetType(ArtikelStapelLoeschen))

            Case "NodeZuweisen"
                m_ArtikelStapelOption.ArtikelStapelListeFunkAuswahl = ArtikelStapelListeFunkAuswahl.Zuweisen
                Call ShowFormSpeziell(m_ArtikelStapelOption, GetType(ArtikelStapelZuweisen))
            Case "NodeStapelBearbeiten"
                Call ShowForm(m_ArtikelStapelOption, True)
            ' Example: clicking NodeStapelImport while the preview is shown first refreshes the
            ' preview, then swaps it for Artikel_Import. Returning to NodeListen later builds a
            ' new preview, because the holder's form name no longer matches.
            Case "NodeStapelImport"
                Call ShowForm(m_ArtikelStapelOption, False, True)
            Case "NodeWichtigeVerlage"
                Call ShowForm(m_ArtikelStapelOption, False, False, True)
        End Select

    End Sub

    ''' <summary>
    ''' Flags are checked in the order import, batch edit, important publishers, so if several are
    ''' True only the first applies. With none set, the preview is kept or created and the second
    ''' holder is left untouched.
    ''' </summary>
    Private Sub ShowForm(ByVal nArtikelStapelOption As ArtikelStapelOption, Optional ByVal StapelBearbeiten As Boolean = False, Optional ByVal DatenImport As Boolean = False, Optional ByVal WichtigeVerlage As Boolean = False)
        If DatenImport Then
            Me.SubFormHolder1.SubForm = New Artikel_Import
            Me.SubFormHolder2.SubForm = Nothing
        ElseIf StapelBearbeiten Then
            Me.SubFormHolder1.SubForm = New ArtikelStapelBearbeiten
            Me.SubFormHolder2.SubForm = Nothing
        ElseIf WichtigeVerlage Then
            Me.SubFormHolder1.SubForm = New ArtikelWichtigeVerlageEintragen
            Me.SubFormHolder2.SubForm = Nothing
        Else
            ' An existing preview is recognised by its form Name, not by its type; it is reused
            ' and only SetAnsicht receives the new option.
            If (Me.SubFormHolder1.SubForm Is Nothing) OrElse (Me.SubFormHolder1.SubForm.Name <> "ArtikelStapelEingrVorschau") Then
                'den Vorschaubereich erzeugen, falls es das Formular noch nicht gibt
                Me.SubFormHolder1.SubForm = New ArtikelStapelEingrVorschau(nArtikelStapelOption)

            Else
                'das Formular gibt es, also nur neu anzeigen
                Dim frmEingrVorschau As ArtikelStapelEingrVorschau = TryCast(Me.SubFormHolder1.SubForm, ArtikelStapelEingrVorschau)
                If frmEingrVorschau IsNot Nothing Then
                    frmEingrVorschau.SetAnsicht(nArtikelStapelOption)
                End If
            End If
        End If
    End Sub

    Private Sub ShowFormSpeziell(ByVal nArtikelStapelOption As ArtikelStapelOption, ByVal nFormToCreate As Type)

        ' The type needs a public parameterless constructor and must both implement
        ' IArtikelStapelFOrm and derive from Form, otherwise the casts throw at runtime.
        Dim nFOrm As IArtikelStapelFOrm = CType(Activator.CreateInstance(nFormToCreate), IArtikelStapelFOrm)
        ' The form is placed in the holder before SetAnsicht receives the option.
        Me.SubFormHolder2.SubForm = CType(CObj(nFOrm), Form)
        nFOrm.SetAnsicht(nArtikelStapelOption)

    End Sub

    ''' <summary>
    ''' Only repaints the form in the second holder; it does not pass the option again.
    ''' </summary>
    Public Sub RefreshFormSpeziell()
        If Me.SubFormHolder2.SubForm IsNot Nothing Then
            Me.SubFormHolder2.SubForm.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Saves the filter selection only while the first holder shows the preview; with an import,
    ''' batch-edit or publisher form there it does nothing.
    ''' </summary>
    Public Sub EingrenzAuswahlSpeichern()
        Dim nArtikelAuswahlEingrVorschau As ArtikelStapelEingrVorschau = TryCast(Me.SubFormHolder1.SubForm, ArtikelStapelEingrVorschau)
        If nArtikelAuswahlEingrVorschau IsNot Nothing Then
            nArtikelAuswahlEingrVorschau.AuswahlSpeichern()
        End If

    End Sub

    Private m_ArtikelStapelOption As ArtikelStapelOption
    ''' <summary>
    ''' Replacing the option does not set its FormStapelParent or update the forms already shown;
    ''' the new value is used from the next node selection on.
    ''' </summary>
    Public Property ArtikelStapelOption() As ArtikelStapelOption
        Get
            Return m_ArtikelStapelOption
        End Get
        Set(value As ArtikelStapelOption)
            m_ArtikelStapelOption = value
        End Set
    End Property

End Class
''' <summary>
''' State shared between the host form and its sub-forms: selected function, optional article and
''' host reference.
''' </summary>
Public Class ArtikelStapelOption

    Sub New(ByVal nArtikelStapelListeFunkAuswahl As ArtikelStapelListeFunkAuswahl)
        Me.m_ArtikelStapelListeFunkAuswahl = nArtikelStapelListeFunkAuswahl
    End Sub

    ''' <summary>
    ''' Variant that also carries an article; the other constructor leaves the article Nothing.
    ''' </summary>
    Sub New(ByVal nArtikelStapelListeFunkAuswahl As ArtikelStapelListeFunkAuswahl, ByVal nArtikel As Artikel)
        Me.m_ArtikelStapelListeFunkAuswahl = nArtikelStapelListeFunkAuswahl
        Me.m_Artikel = nArtikel
    End Sub

    Private m_ArtikelStapelListeFunkAuswahl As ArtikelStapelListeFunkAuswahl
    Public Property ArtikelStapelListeFunkAuswahl() As ArtikelStapelListeFunkAuswahl
        Get
            Return m_ArtikelStapelListeFunkAuswahl
        End Get
        Set(ByVal value As ArtikelStapelListeFunkAuswahl)
            m_ArtikelStapelListeFunkAuswahl = value
        End Set
    End Property

    Private m_Artikel As Artikel
    Public Property aArtikel() As Artikel
        Get
            Return m_Artikel
        End Get
        Set(ByVal value As Artikel)
            m_Artikel = value
        End Set
    End Property
    ''' <summary>
    ''' Set by the ArtikelStapel constructor to the form that owns this option.
    ''' </summary>
    Private m_FormStapelParent As ArtikelStapel
    Public Property FormStapelParent As ArtikelStapel
        Get
            Return m_FormStapelParent
        End Get
        Set(value As ArtikelStapel)
            m_FormStapelParent = value
        End Set
    End Property

End Class
