' Hosts a navigation tree with two header nodes whose children each open one specialised subform
' in SubFormHolder2, while SubFormHolder1 keeps a single AdrStapelEingrVorschau. The constructor
' styles the tree, stores the AdrStapelOption and gives it a back-reference to this form. When the
' form is shown, LoadNode picks the node matching the option's starting choice. From then on
' SelectNode writes each choice back into that same option object, builds a fresh subform by
' reflection and re-targets the preview. Both holders therefore work from one shared option
' instance, and both are emptied when the form closes.
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry

Public Class AdrStapel
    Inherits Quatero.Basis.Forms.EvrovanForm
    ''' <summary>
    ''' Shared by reference: every SetAnsicht call gets this same instance, so choices written by
    ''' SelectNode are visible through it.
    ''' </summary>
    Private m_AdrStapelOption As AdrStapelOption

    ''' <summary>
    ''' Opens on the Listen node for the given group.
    ''' </summary>
    Public Sub New(ByVal nGruppe As AdrGruppe)
        Me.New(New AdrStapelOption(nGruppe, AdrStapelListeFunkAuswahl.Listen))
    End Sub

    Public Sub New(ByVal nAdrStapelOption As AdrStapelOption)
        InitializeComponent()

        Me.trvNavigation.ImageList = App.Bilder.ImageListMenueImage
        ' The default font is applied first so the registry reads below have fallback values.
        Me.trvNavigation.Font = BelleTra.Adressen.AdrVorgabeAdrBaumText.GetVorgabeAdressBaumFontDefaultValue()

        ' Each registry value overrides name, size or style on its own. For example, if only
        ' AdrBaumSchriftSize is stored as 12, the tree keeps the default name and style at 12
        ' points. Size is stored as a Double and converted to Single.
        Me.trvNavigation.Font = New Font(RegistryStr.GetSetting(RegistrySection.VBProgramAdress, "AdrBaumSchriftName", Me.trvNavigation.Font.Name),
                                      CSng((RegistryDouble.GetSetting(RegistrySection.VBProgramAdress, "AdrBaumSchriftSize", CDbl(Me.trvNavigation.Font.Size)))),
                                      CType(RegistryInt.GetSetting(RegistrySection.VBProgramAdress, "AdrBaumSchriftStyle", CInt(Me.trvNavigation.Font.Style)), FontStyle),
                                      GraphicsUnit.Point)

        ' These keys must match the node names of the designed tree; a key that is not found
        ' yields Nothing and the property access throws.
        Me.trvNavigation.Nodes("NodeDruckenHeader").ImageKey = "ListenDrucken"
        Me.trvNavigation.Nodes("NodeDruckenHeader").SelectedImageKey = "ListenDrucken"

        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief").ImageKey = "Brief"
        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief").SelectedImageKey = "Brief"

        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeListen").ImageKey = "FaktCheck"
        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeListen").SelectedImageKey = "FaktCheck"

        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeExport").ImageKey = "AdressenImport"
        Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeExport").SelectedImageKey = "AdressenImport"

        Me.trvNavigation.Nodes("NodeFunktionenHeader").ImageKey = "Konfiguration"
        Me.trvNavigation.Nodes("NodeFunktionenHeader").SelectedImageKey = "Konfiguration"

        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeLoeschen").ImageKey = "AuswahlLoeschen"
        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeLoeschen").SelectedImageKey = "AuswahlLoeschen"

        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeMarkieren").ImageKey = "Markieren"
        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeMarkieren").SelectedImageKey = "Markieren"

        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeZuweisen").ImageKey = "Zuweisen"
        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeZuweisen").SelectedImageKey = "Zuweisen"

        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeInteressen").ImageKey = "Legende"
        Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeInteressen").SelectedImageKey = "Legende"

        ' Hiding plus/minus together with ExpandAll below keeps every node visible, so the headers
        ' act only as group labels.
        Me.trvNavigation.ShowPlusMinus = False
        m_AdrStapelOption = nAdrStapelOption

        ' The back-reference is set before any subform exists, because subforms are created only
        ' once the form is shown.
        m_AdrStapelOption.FormStapelParent = Me

        Me.trvNavigation.ExpandAll()


        ' Only Kunde and Personal get their own icon; every other group keeps the form's default
        ' icon.
        If nAdrStapelOption.Gruppe = AdrGruppe.Kunde Then
            Me.Icon = My.Resources.EvrovanAdressen
        ElseIf nAdrStapelOption.Gruppe = AdrGruppe.Personal Then
            Me.Icon = My.Resources.EvrovanPersonal
        End If
    End Sub

    Private Sub AdrStapel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Subforms are built here rather than in the constructor, so constructing the form alone
    ''' creates none.
    ''' </summary>
    Private Sub AdrStapel_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        LoadNode()
    End Sub

    Private Sub AdrStapel_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder2.SubForm = Nothing
    End Sub

    ''' <summary>
    ''' Maps the starting choice to its node. A choice with no case here, such as Word, leaves
    ''' nothing selected and no subform shown.
    ''' </summary>
    Private Sub LoadNode()
        Select Case m_AdrStapelOption.AdrStapelListeFunkAuswahl
            Case AdrStapelListeFunkAuswahl.Serienbrief
                SelectNode(Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeSerienbrief"))
            Case AdrStapelListeFunkAuswahl.Listen
                SelectNode(Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeListen"))
            Case AdrStapelListeFunkAuswahl.Export
                SelectNode(Me.trvNavigation.Nodes("NodeDruckenHeader").Nodes("NodeExport"))
            Case AdrStapelListeFunkAuswahl.Löschen
                SelectNode(Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeLoeschen"))
            Case AdrStapelListeFunkAuswahl.Markieren
                SelectNode(Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeMarkieren"))
            Case AdrStapelListeFunkAuswahl.Zuweisen
                SelectNode(Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeZuweisen"))
            Case AdrStapelListeFunkAuswahl.Interessen
                SelectNode(Me.trvNavigation.Nodes("NodeFunktionenHeader").Nodes("NodeInteressen"))
        End Select
    End Sub

    ''' <summary>
    ''' Keyboard selection of a header jumps to its first child. This handler only moves the
    ''' selection; subforms change only through SelectNode.
    ''' </summary>
    Private Sub trvNavigation_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvNavigation.AfterSelect
        If e.Node.Name = "NodeDruckenHeader" OrElse e.Node.Name = "NodeFunktionenHeader" Then
            ' Each header must have at least one child, or Nodes(0) throws.
            Me.trvNavigation.SelectedNode = e.Node.Nodes(0)
        End If
    End Sub

    ''' <summary>
    ''' Every click, even on the node already selected, runs SelectNode and so rebuilds the
    ''' specialised subform.
    ''' </summary>
    Private Sub trvNavigation_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        SelectNode(e.Node)
    End Sub

    ''' <summary>
    ''' Header nodes resolve to their first child. The choice is stored in the option before
    ''' ShowFormSpeziell runs, so the new subform and then the preview both read the updated value.
    ''' </summary>
    Private Sub SelectNode(ByVal n As TreeNode)
        If n.Name = "NodeDruckenHeader" OrElse n.Name = "NodeFunktionenHeader" Then
            Me.trvNavigation.SelectedNode = n.Nodes(0)
        Else
            Me.trvNavigation.SelectedNode = n
        End If

        ' A node name with no case leaves the option unchanged and creates no new subform, but the
        ' preview is still refreshed below.
        Select Case Me.trvNavigation.SelectedNode.Name
            Case "NodeSerienbrief"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Serienbrief
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelSerienbrief))

            Case "NodeWord"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Word
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelWord))

            Case "NodeListen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Listen
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelListen))

            Case "NodeExport"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Export
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelExport))

            Case "NodeLoeschen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Löschen
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelLoeschen))

            Case "NodeMarkieren"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Markieren
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelMarkieren))

            Case "NodeZuweisen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Zuweisen
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelZuweisen))

            Case "NodeInteressen"
                m_AdrStapelOption.AdrStapelListeFunkAuswahl = AdrStapelListeFunkAuswahl.Interessen
                ShowFormSpeziell(m_AdrStapelOption, GetType(AdrStapelInteressen))
        End Select

        ShowForm(m_AdrStapelOption)
    End Sub

    ''' <summary>
    ''' Creates the preview only on the first call; later calls reuse it through SetAnsicht. If the
    ''' holder contains a form of another type, nothing happens.
    ''' </summary>
    Private Overloads Sub ShowForm(ByVal nAdrStapelOption As AdrStapelOption)
        If Me.SubFormHolder1.SubForm Is Nothing Then
            Dim nFrm As Form = New AdrStapelEingrVorschau(nAdrStapelOption)

            Me.SubFormHolder1.SubForm = nFrm
        Else
            Dim nFrm As AdrStapelEingrVorschau

            nFrm = TryCast(Me.SubFormHolder1.SubForm, AdrStapelEingrVorschau)

            If Not nFrm Is Nothing Then
                nFrm.SetAnsicht(nAdrStapelOption)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The given type needs a parameterless constructor and must implement IAdrStapelForm, or
    ''' CreateInstance or CType throws. Each call puts a new instance into SubFormHolder2 in place
    ''' of the previous one.
    ''' </summary>
    Private Overloads Sub ShowFormSpeziell(ByVal nAdrStapelOption As AdrStapelOption,
                                                         ByVal nFormToCreate As System.Type)

        Dim frmTraget As IAdrStapelForm

        frmTraget = CType(Activator.CreateInstance(nFormToCreate), IAdrStapelForm)

        Me.SubFormHolder2.SubForm = frmTraget

        ' The view is set only after the form has been placed in the holder.
        frmTraget.SetAnsicht(nAdrStapelOption)

    End Sub

    ''' <summary>
    ''' Affects only the specialised subform; before the first selection the holder is empty and
    ''' this does nothing.
    ''' </summary>
    Public Sub RefreshFormSpeziell()
        If Not Me.SubFormHolder2.SubForm Is Nothing Then
            Me.SubFormHolder2.SubForm.Refresh()
        End If
    End Sub

    ''' <summary>
    ''' Forwards the save to the preview form. If SubFormHolder1 holds no AdrStapelEingrVorschau,
    ''' the call silently does nothing.
    ''' </summary>
    Public Sub EingrenzAuswahlSpeichern()
        Dim nFrm As AdrStapelEingrVorschau

        nFrm = TryCast(Me.SubFormHolder1.SubForm, AdrStapelEingrVorschau)

        If Not nFrm Is Nothing Then
            nFrm.AuswahlSpeichern()
        End If

    End Sub

    ''' <summary>
    ''' Setting a new option does not set its FormStapelParent or update the hosted subforms; they
    ''' keep the old instance until the next SelectNode passes the new one.
    ''' </summary>
    Public Property AdrStapelOption As AdrStapelOption
        Get
            Return m_AdrStapelOption
        End Get
        Set(ByVal value As AdrStapelOption)
            m_AdrStapelOption = value
        End Set
    End Property

End Class
