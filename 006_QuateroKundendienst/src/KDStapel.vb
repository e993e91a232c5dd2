' Runs the customer-service batch window: a navigation tree with two header groups whose leaf
' nodes each open a task-specific subform, beside a shared restriction and preview subform. Create
' keeps a single live instance and reuses it until it is disposed. One KDStapelOption object is
' shared by everything. The constructor links it back to the form, and each tree selection writes
' its mode before the option goes to both subforms. On first display, LoadNode turns the option's
' mode into a node selection, and SelectNode then fills SubFormHolder2 with a new task form and
' creates or updates the preview in SubFormHolder1.
Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Basis.FormsCore

''' <summary>
''' Die Form bietet die Stapelverarbeitung im Kundendienst an
''' </summary>
Public Class KDStapel
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Cached single instance handed out by Create; a new one is built only when this is Nothing or
    ''' already disposed.
    ''' </summary>
    Private Shared m_KDStapel As KDStapel
    ''' <summary>
    ''' Create sets this to True when it built a new instance and to False when it returned the
    ''' existing one.
    ''' </summary>
    Public Property IsStapelNeuGeladen As Boolean = False
    Private m_KDStapelOption As KDStapelOption

    ''' <summary>
    ''' On reuse the passed option is ignored, so the open window keeps its current mode. For
    ''' example, calling Create(Word) while a Listen window is open returns that window still in
    ''' Listen mode.
    ''' </summary>
    Public Shared Function Create(ByVal nKDStapelOption As KDStapelOption) As KDStapel
        If m_KDStapel Is Nothing OrElse m_KDStapel.IsDisposed Then
            m_KDStapel = New KDStapel(nKDStapelOption)
            m_KDStapel.IsStapelNeuGeladen = True
            Return m_KDStapel
        Else : m_KDStapel.IsStapelNeuGeladen = False
                Return m_KDStapel
        End If
    End Function

    ''' <summary>
    ''' Parameterless construction starts in Listen mode.
    ''' </summary>
    Public Sub New()
        Me.New(New KDStapelOption(KDStapelListeFunkAuswahl.Listen))
    End Sub
    Public Sub New(ByVal nKDStapelOption As KDStapelOption)
        InitializeComponent()

        KDBaumProviderBasis.CheckKundendienstFontSizes()

        trvNavigation.ImageList = App.Bilder.ImageListMenueImage
        ' Starts from the address-tree default font, then overrides name, size and style from the
        ' registry. Any missing registry key falls back to that default's value.
        trvNavigation.Font = Adressen.Allgemein.AdrGlobaleVorgaben.GetVorgabeAdressBaumFontDefaultValue
        trvNavigation.Font = New Font(RegistryStr.GetSetting(RegistrySection.Kundendienst, "KDBaumSchriftName", trvNavigation.Font.Name), _
                                      RegistryDouble.GetSetting(RegistrySection.Kundendienst, "KDBaumSchriftSize", trvNavigation.Font.Size), _
                                      RegistryInt.GetSetting(RegistrySection.Kundendienst, "KDBaumSchriftStyle", trvNavigation.Font.Style), GraphicsUnit.Point)

        ' These image keys refer to the image list assigned above, and the node names must match
        ' the tree built in InitializeComponent.
        trvNavigation.Nodes("NodeDruckenHeader").ImageKey = "ListenDrucken"
        trvNavigation.Nodes("NodeDruckenHeader").SelectedImageKey = "ListenDrucken"

        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeListen").ImageKey = "Dokumente"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeListen").SelectedImageKey = "Dokumente"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief").ImageKey = "Word"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief").SelectedImageKey = "Word"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeWord").ImageKey = "WordApp"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeWord").SelectedImageKey = "WordApp"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeExport").ImageKey = "Automation"
        trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeExport").SelectedImageKey = "Automation"

        trvNavigation.Nodes("NodeFunktionenHeader").ImageKey = "Konfiguration"
        trvNavigation.Nodes("NodeFunktionenHeader").SelectedImageKey = "Konfiguration"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeRegie").ImageKey = "Regie"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeRegie").SelectedImageKey = "Regie"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeFälligkeiten").ImageKey = "Kalender"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeFälligkeiten").SelectedImageKey = "Kalender"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeMarkieren").ImageKey = "Klemmbrett"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeMarkieren").SelectedImageKey = "Klemmbrett"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeEinsätzeZeiten").ImageKey = "MaennleMitWecker"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeEinsätzeZeiten").SelectedImageKey = "MaennleMitWecker"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeUGS").ImageKey = "Automation"
        trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeUGS").SelectedImageKey = "Automation"
        ' With plus/minus hidden and ExpandAll below, the tree stays fully expanded and the user
        ' cannot collapse the groups.
        trvNavigation.ShowPlusMinus = False

        m_KDStapelOption = nKDStapelOption
        ' Back-reference so code holding the option can reach this form.
        m_KDStapelOption.FormStapelParent = Me
        trvNavigation.ExpandAll()
        Me.Icon = My.Resources.EvrovanKundendienst
    End Sub
    Private Sub KDStapel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' The initial node and subforms are loaded only when the form is first shown; the Load handler
    ''' does nothing.
    ''' </summary>
    Private Sub KDStapel_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        Me.LoadNode()
    End Sub

    Private Sub KDStapel_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' Detaches both hosted subforms from their holders when the window closes.
        SubFormHolder1.SubForm = Nothing
        SubFormHolder2.SubForm = Nothing
    End Sub

    ''' <summary>
    ''' Maps the option's mode to its tree node. With no option, or a mode not listed here, nothing
    ''' is selected and no subform is loaded.
    ''' </summary>
    Private Sub LoadNode()
        If (m_KDStapelOption Is Nothing) Then
            Return
        End If

        Select Case m_KDStapelOption.KDStapelListeFunkAuswahl
            Case KDStapelListeFunkAuswahl.Serienbrief
                SelectNode(Me.trvNavigation.Nodes.Item("NodeDruckenHeader").Nodes.Item("NodeSerienbrief"))
            Case KDStapelListeFunkAuswahl.Word
                SelectNode(Me.trvNavigation.Nodes.Item("NodeDruckenHeader").Nodes.Item("NodeWord"))
            Case KDStapelListeFunkAuswahl.Listen
                SelectNode(Me.trvNavigation.Nodes.Item("NodeDruckenHeader").Nodes.Item("NodeListen"))
            Case KDStapelListeFunkAuswahl.Export
                SelectNode(Me.trvNavigation.Nodes.Item("NodeDruckenHeader").Nodes.Item("NodeExport"))
            Case KDStapelListeFunkAuswahl.Regie
                SelectNode(Me.trvNavigation.Nodes.Item("NodeFunktionenHeader").Nodes.Item("NodeRegie"))
            Case KDStapelListeFunkAuswahl.Fälligkeiten
                SelectNode(Me.trvNavigation.Nodes.Item("NodeFunktionenHeader").Nodes.Item("NodeFälligkeiten"))
            Case KDStapelListeFunkAuswahl.Markieren
                SelectNode(Me.trvNavigation.Nodes.Item("NodeFunktionenHeader").Nodes.Item("NodeMarkieren"))
            Case KDStapelListeFunkAuswahl.EinsätzeZeiten
                SelectNode(Me.trvNavigation.Nodes.Item("NodeFunktionenHeader").Nodes.Item("NodeEinsätzeZeiten"))
            Case KDStapelListeFunkAuswahl.UGS
                SelectNode(Me.trvNavigation.Nodes.Item("NodeFunktionenHeader").Nodes.Item("NodeUGS"))
        End Select
    End Sub
    ''' <summary>
    ''' Selecting a header, for example by keyboard, moves the selection to its first child. Setting
    ''' SelectedNode raises AfterSelect again for that child, which then falls through. This handler
    ''' does not call SelectNode, so it moves the highlight without swapping subforms.
    ''' </summary>
    Private Sub trvNavigation_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvNavigation.AfterSelect
        If e.Node.Name = "NodeDruckenHeader" OrElse e.Node.Name = "NodeFunktionenHeader" Then
            trvNavigation.SelectedNode = e.Node.Nodes(0)
            Exit Sub
        End If
    End Sub
    ''' <summary>
    ''' Richtiger Behandlung des 1. Rootknotens
    ''' </summary>
    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        ' Every click reloads the subforms, even a click on the node that is already selected.
        SelectNode(e.Node)
    End Sub
    ''' <summary>
    ''' A header resolves to its first child, so each header needs at least one child node. Example:
    ''' a click on NodeFunktionenHeader selects NodeRegie, sets the mode to Regie and hosts a new
    ''' KDStapelRegie.
    ''' </summary>
    Private Sub SelectNode(ByVal n As TreeNode)

        If n.Name = "NodeDruckenHeader" OrElse n.Name = "NodeFunktionenHeader" Then
            trvNavigation.SelectedNode = n.Nodes(0)
        Else : trvNavigation.SelectedNode = n
        End If

        ' The mode is written before ShowFormSpeziell, so SetAnsicht in the new form already sees
        ' the chosen task.
        Select Case trvNavigation.SelectedNode.Name
            Case "NodeListen"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Listen
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelListen))
            Case "NodeSerienbrief"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Serienbrief
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelSerienbrief))
            Case "NodeWord"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Word
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelWord))
            Case "NodeExport"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Export
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelExport))
            Case "NodeRegie"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Regie
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelRegie))
            Case "NodeFälligkeiten"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Fälligkeiten
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelFälligkeiten))
            Case "NodeMarkieren"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.Markieren
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelMarkieren))
            Case "NodeEinsätzeZeiten"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.EinsätzeZeiten
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelZeiten))
            Case "NodeUGS"
                m_KDStapelOption.KDStapelListeFunkAuswahl = KDStapelListeFunkAuswahl.UGS
                ShowFormSpeziell(m_KDStapelOption, GetType(KDStapelUGS))
        End Select
        ' Runs after every case with the same option object, so the preview follows the mode just
        ' set.
        ShowForm(m_KDStapelOption)
    End Sub
    ''' <summary>
    ''' The first call creates the preview with the option. Later calls keep that instance and only
    ''' pass it the option again through SetAnsicht.
    ''' </summary>
    Public Sub ShowForm(ByVal nKDStapelOption As KDStapelOption)
        If SubFormHolder1.SubForm Is Nothing Then
            SubFormHolder1.SubForm = New KDStapelEingrVorschau(nKDStapelOption)
            Exit Sub
        End If
        Dim nKDStapelEingrenzVorschau As KDStapelEingrVorschau = TryCast(SubFormHolder1.SubForm, KDStapelEingrVorschau)
        If nKDStapelEingrenzVorschau IsNot Nothing Then
            nKDStapelEingrenzVorschau.SetAnsicht(nKDStapelOption)
        End If
    End Sub

    Private Sub ShowFormSpeziell(ByVal nKDStapelOption As KDStapelOption, ByVal nFormToCreate As System.Type)

        ' The type must have a parameterless constructor and implement IKDStapelForm, otherwise
        ' creation or the cast throws.
        Dim frm As IKDStapelForm = CType(Activator.CreateInstance(nFormToCreate), IKDStapelForm)
        ' Each selection replaces the previous task form with a fresh instance, which is hosted
        ' before it receives the option.
        SubFormHolder2.SubForm = frm
        frm.SetAnsicht(nKDStapelOption)

    End Sub
    ''' <summary>
    ''' Repaints only the task form in SubFormHolder2 and does nothing when that holder is empty.
    ''' </summary>
    Public Sub RefreshFormSpeziell()
        Dim SubForm As Form
        SubForm = SubFormHolder2.SubForm
        If SubForm IsNot Nothing Then
            SubForm.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Hands saving of the current restriction to the preview form; does nothing if the holder is
    ''' empty or holds another type.
    ''' </summary>
    Public Sub EingrenzAuswahlSpeichern()
        Dim nKDStapelEingrenzVorschau As KDStapelEingrVorschau = TryCast(SubFormHolder1.SubForm, KDStapelEingrVorschau)
        If nKDStapelEingrenzVorschau IsNot Nothing Then
            nKDStapelEingrenzVorschau.AuswahlSpeichern()
        End If

    End Sub

    ''' <summary>
    ''' The setter only swaps the stored option. It does not set FormStapelParent or reload the tree
    ''' selection or subforms.
    ''' </summary>
    Public Property KDStapelOption() As KDStapelOption
        Get
            Return m_KDStapelOption
        End Get
        Set(ByVal value As KDStapelOption)
            m_KDStapelOption = value
        End Set
    End Property
End Class
