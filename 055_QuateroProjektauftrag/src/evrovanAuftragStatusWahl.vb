' Offers the same eight document statuses as a check-box tree inside an evrovanEXTCombo, but gives
' each status one child node "auch gedruckte" so that printed documents of that status can be
' ticked separately. The container constructor runs the parameterless one first, then builds the
' two-level tree, expands it and passes it to AddControl. The Resize handler keeps the tree as
' wide as the combo at a fixed height. GetGewählteStatusTags returns whatever the tree reports as
' selected.
Option Strict Off
Option Explicit On

Partial Public Class evrovanAuftragStatusWahl
    Inherits evrovanEXTCombo

    Private objTreeView As evrovanTreeView4Combo

#Region "Windows-Code für Komponente"

    ''' <summary>
    ''' Erforderlicher Designer-Konstruktor
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' InitializeComponent runs here through the parameterless constructor before objTreeView
        ' exists, which is why the Resize handler has to check for Nothing.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

        ' Each child is created before its parent because the TreeNode constructor takes the child
        ' array. The pairs run 1/2, 3/4 up to 15/16, and the odd-numbered node of each pair is the
        ' child.
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Blankett", New System.Windows.Forms.TreeNode() {TreeNode1})
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Angebot", New System.Windows.Forms.TreeNode() {TreeNode3})
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Materialbedarf", New System.Windows.Forms.TreeNode() {TreeNode5})
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Auftragsbestätigung", New System.Windows.Forms.TreeNode() {TreeNode7})
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lieferschein", New System.Windows.Forms.TreeNode() {TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Abschlags-Rechnung", New System.Windows.Forms.TreeNode() {TreeNode11})
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schlussrechnung", New System.Windows.Forms.TreeNode() {TreeNode13})
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("auch gedruckte")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gutschrift", New System.Windows.Forms.TreeNode() {TreeNode15})

        ' Until here objTreeView is Nothing, and a control built only with the parameterless
        ' constructor never gets a tree.
        Me.objTreeView = New Quatero.Projektauftrag.evrovanTreeView4Combo(components)


        '
        'evrovanTreeView4Combo1
        '
        Me.objTreeView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.objTreeView.CheckBoxes = True
        Me.objTreeView.CloseComboBoxDelegate = Nothing
        Me.objTreeView.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.objTreeView.Location = New System.Drawing.Point(334, -54)
        Me.objTreeView.Name = "evrovanTreeView4Combo1"
        ' Child tags add "_gedruckt" to the parent's tag, so Blankett has Tag "10" and its child
        ' has "10_gedruckt", and the suffix tells the two apart. Child Names equal their Tags,
        ' which gives the eight identical "auch gedruckte" texts distinct keys.
        TreeNode1.Name = "10_gedruckt"
        TreeNode1.Tag = "10_gedruckt"
        TreeNode1.Text = "auch gedruckte"
        TreeNode2.Name = "Blankett"
        TreeNode2.Tag = "10"
        TreeNode2.Text = "Blankett"
        TreeNode3.Name = "20_gedruckt"
        TreeNode3.Tag = "20_gedruckt"
        TreeNode3.Text = "auch gedruckte"
        TreeNode4.Name = "Angebot"
        TreeNode4.Tag = "20"
        TreeNode4.Text = "Angebot"
        TreeNode5.Name = "30_gedruckt"
        TreeNode5.Tag = "30_gedruckt"
        TreeNode5.Text = "auch gedruckte"
        TreeNode6.Name = "Materialbedarf"
        TreeNode6.Tag = "30"
        TreeNode6.Text = "Materialbedarf"
        TreeNode7.Name = "40_gedruckt"
        TreeNode7.Tag = "40_gedruckt"
        TreeNode7.Text = "auch gedruckte"
        TreeNode8.Name = "Auftragsbestätigung"
        TreeNode8.Tag = "40"
        TreeNode8.Text = "Auftragsbestätigung"
        TreeNode9.Name = "50_gedruckt"
        TreeNode9.Tag = "50_gedruckt"
        TreeNode9.Text = "auch gedruckte"
        TreeNode10.Name = "Lieferschein"
        TreeNode10.Tag = "50"
        TreeNode10.Text = "Lieferschein"
        TreeNode11.Name = "60_gedruckt"
        TreeNode11.Tag = "60_gedruckt"
        TreeNode11.Text = "auch gedruckte"
        TreeNode12.Name = "Abschlagsrechnung"
        TreeNode12.Tag = "60"
        TreeNode12.Text = "Abschlags-Rechnung"
        TreeNode13.Name = "70_gedruckt"
        TreeNode13.Tag = "70_gedruckt"
        TreeNode13.Text = "auch gedruckte"
        ' Name uses "ß" while Text uses "ss", as in the other status combo, so lookups by key need
        ' this spelling.
        TreeNode14.Name = "Schlußrechnung"
        TreeNode14.Tag = "70"
        TreeNode14.Text = "Schlussrechnung"
        TreeNode15.Name = "80_gedruckt"
        TreeNode15.Tag = "80_gedruckt"
        TreeNode15.Text = "auch gedruckte"
        TreeNode16.Name = "Gutschrift"
        TreeNode16.Tag = "80"
        TreeNode16.Text = "Gutschrift"
        ' Only the eight parents are added here, and their children come with them. Adding the
        ' children to this collection as well would fail, because a node that already belongs to a
        ' tree cannot be added again.
        Me.objTreeView.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode4, TreeNode6, TreeNode8, TreeNode10, TreeNode12, TreeNode14, TreeNode16})
        Me.objTreeView.TabIndex = 2
        ' ExpandAll shows every "auch gedruckte" child under its status, so both levels are
        ' visible in the drop-down without clicking.
        Me.objTreeView.ExpandAll()
        Me.AddControl(Me.objTreeView)

    End Sub

    ''' <summary>
    ''' Erforderlicher Designer-Konstruktor.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
    End Sub

#End Region

    Private Sub evrovanAuftragStatusWahl_Resize(sender As System.Object, e As System.EventArgs) Handles MyBase.Resize
        ' Resize may be raised while objTreeView is still Nothing, for example on a control made
        ' with the parameterless constructor.
        If Not IsNothing(objTreeView) Then
            ' Width follows the combo, so a 250-pixel-wide combo gives a 250×300 tree. The height
            ' stays at 300 whatever DropDownHeight is, unlike the plain status combo, which sizes
            ' its tree in LoadChildControl.
            objTreeView.Size = New Size(Width, 300)
        End If
    End Sub

    ''' <summary>
    ''' Gibt die gewählten Tags als CSV-String zurüch.
    ''' </summary>
    Public Function GetGewählteStatusTags() As String
        ' Delegates to the tree, which decides how parent tags and "_gedruckt" child tags appear
        ' in the returned string.
        Return objTreeView.GetGewählteStatusTags
    End Function

End Class
