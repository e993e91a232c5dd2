' Builds a check-box tree of eight document statuses and hosts it as the drop-down content of an
' evrovanEXTCombo, so a user can tick several statuses at once. The container constructor first
' runs the parameterless one, which calls InitializeComponent, and then creates the tree, fills it
' and hands it to AddControl. LoadChildControl later fits the tree to the drop-down's height and
' width. GetGewählteStatusTags reads the selection back from the tree.
Option Strict Off
Option Explicit On

Partial Public Class evrovanAuftragReineStatusWahl
    Inherits evrovanEXTCombo

    Private objTreeView As evrovanTreeView4Combo

#Region "Windows-Code für Komponente"

    ''' <summary>
    ''' Erforderlicher Designer-Konstruktor
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        ' MyClass.New calls this class's own parameterless constructor, so InitializeComponent has
        ' already run before the tree below is created.
        MyClass.New()

        'Required for Windows.Forms Class Composition Designer support
        If (container IsNot Nothing) Then
            container.Add(Me)
        End If

        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Blankett")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Angebot")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Materialbedarf")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Auftragsbestätigung")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lieferschein")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Abschlags-Rechnung")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Schlussrechnung")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Gutschrift")

        ' objTreeView stays Nothing until this point, and the parameterless constructor alone
        ' never assigns it.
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
        ' Each status carries a string Tag from "10" to "80" in steps of 10, in the same order as
        ' the nodes are added. Name is the key for lookups by name and differs from Text for two
        ' nodes ("Abschlagsrechnung" and "Schlußrechnung"), so code that finds nodes by key must
        ' use the Name spelling.
        TreeNode1.Name = "Blankett"
        TreeNode1.Tag = "10"
        TreeNode1.Text = "Blankett"
        TreeNode2.Name = "Angebot"
        TreeNode2.Tag = "20"
        TreeNode2.Text = "Angebot"
        TreeNode3.Name = "Materialbedarf"
        TreeNode3.Tag = "30"
        TreeNode3.Text = "Materialbedarf"
        TreeNode4.Name = "Auftragsbestätigung"
        TreeNode4.Tag = "40"
        TreeNode4.Text = "Auftragsbestätigung"
        TreeNode5.Name = "Lieferschein"
        TreeNode5.Tag = "50"
        TreeNode5.Text = "Lieferschein"
        TreeNode6.Name = "Abschlagsrechnung"
        TreeNode6.Tag = "60"
        TreeNode6.Text = "Abschlags-Rechnung"
        TreeNode7.Name = "Schlußrechnung"
        TreeNode7.Tag = "70"
        TreeNode7.Text = "Schlussrechnung"
        TreeNode8.Name = "Gutschrift"
        TreeNode8.Tag = "80"
        TreeNode8.Text = "Gutschrift"
        ' All eight nodes are top-level and none has children, so ExpandAll below has nothing to
        ' open in this tree.
        Me.objTreeView.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6, TreeNode7, TreeNode8})
        Me.objTreeView.TabIndex = 2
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

    ''' <summary>
    ''' Gibt die gewählten Tags als CSV-String zurüch.
    ''' </summary>
    Public Function GetGewählteStatusTags() As String
        ' The tree computes the whole result, and this control passes it through unchanged.
        Return objTreeView.GetGewählteStatusTags
    End Function

    Public Overrides Sub LoadChildControl()
        '
        'evrovanTreeView4Combo1
        '
        MyBase.LoadChildControl()
        ' Sizing runs after the base load step, so the tree matches the drop-down's current height
        ' and width each time the child control is loaded.
        Me.objTreeView.Height = Me.DropDownHeight
        Me.objTreeView.Width = Me.DropDownWidth

    End Sub
End Class
