' Builds a checkable tree from the rows of a DataTable, where each row points to its parent by
' key, and pushes a node's check state down to its whole subtree when that node asks for it.
' SetNodes reads the rows once, in order. It looks up each parent in a Collection keyed "K" plus
' the row key, so a parent row must come before its children. A check change in the control held
' by the EvrovanHierarchieTreeView field raises AfterCheck, whose handler casts the node and calls
' its AfterCheck, which does the recursive marking.
Imports System.ComponentModel

Public Class evrovanHierarchieTreeView

    Friend WithEvents EvrovanHierarchieTreeView As Quatero.Projektauftrag.evrovanHierarchieTreeView

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        MyClass.New()
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub


    Public Sub SetNodes(ByVal T As DataTable, _
                        ByVal FeldNameParentKey As String, _
                        ByVal FeldNameKey As String, _
                        ByVal FeldnameBezeichnung As String)
        'Thesen: 1) Ein Element kann nur einen Parent haben.
        '        2) Ein Element kann mehrere Childs haben.
        'Die Childs werden in der Reihenfolge der Zeilen
        'an ihren Parent angefügt.

        Dim rowTemp As DataRow
        Dim col As New Collection
        Dim CurrentNode As evrovanHierarchieTreeNode
        Dim tnParent As TreeNode = Nothing
        Me.BeginUpdate()
        ' Clearing first means a repeated call replaces the tree instead of appending to it.
        Me.Nodes.Clear()
        For Each rowTemp In T.Rows
            ' The two flag columns are read by the fixed names "ChildsAuotMark" and
            ' "ChildsGleich", whatever field names are passed; CBool throws on a DBNull value.
            CurrentNode _
                = New evrovanHierarchieTreeNode _
                        (rowTemp(FeldnameBezeichnung), _
                         CBool(rowTemp("ChildsAuotMark")), _
                         CBool(rowTemp("ChildsGleich")))

            ' An empty parent key makes the row a root node. Example: rows (Key 1, Parent "") then
            ' (Key 2, Parent 1) give root "K1" with child "K2".
            If rowTemp.Item(FeldNameParentKey) <> "" Then
                ' Collection lookup by a key that was never added throws, so a child row before
                ' its parent fails here.
                tnParent = col("K" & rowTemp.Item(FeldNameParentKey))
                tnParent.Nodes.Add(CurrentNode)
            Else
                Me.Nodes.Add(CurrentNode)
            End If
            ' Every node is registered, roots included; a duplicate key makes Collection.Add
            ' throw.
            col.Add(CurrentNode, "K" & rowTemp.Item(FeldNameKey))
        Next
        Me.EndUpdate()

    End Sub

    Private Sub TreeView_AfterCheck _
    (ByVal sender As Object, ByVal e As TreeViewEventArgs) _
    Handles EvrovanHierarchieTreeView.AfterCheck
        '----------------------------------------
        'Childs wie den Parent haken, wenn beim Parent ChildsAutoMark gesetzt ist.
        Dim Tr As evrovanHierarchieTreeNode = CType(e.Node, evrovanHierarchieTreeNode)
        ' Every node in this tree must be an evrovanHierarchieTreeNode, otherwise this cast
        ' throws.
        Tr.AfterCheck()
    End Sub

End Class

Public Class evrovanHierarchieTreeNode
    Inherits TreeNode

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New(ByVal container As IContainer)
        MyClass.New()
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
    End Sub


    Private blnChildsAutoMark As Boolean = False
    Public Property ChildsAutoMark() As Boolean
        Get
            Return Me.blnChildsAutoMark
        End Get
        Set(ByVal value As Boolean)
            Me.blnChildsAutoMark = value
        End Set
    End Property

    Private blnChildsGleich As Boolean = False
    Public Property ChildsGleich() As Boolean
        Get
            Return Me.blnChildsGleich
        End Get
        Set(ByVal value As Boolean)
            Me.blnChildsGleich = value
        End Set
    End Property

    Public Sub New(ByVal Bezeichnung As String, _
                   ByVal ChildsAutoMark As Boolean, _
                   ByVal ChildsGleich As Boolean)
        MyBase.New(Bezeichnung)
        Me.ChildsAutoMark = ChildsAutoMark
        Me.ChildsGleich = ChildsGleich
    End Sub

    ''' <summary>
    ''' Only a node with ChildsAutoMark set propagates. It copies its own Checked to itself and to
    ''' every descendant, regardless of the descendants' own flags.
    ''' </summary>
    Public Sub AfterCheck()
        If Me.ChildsAutoMark Then MarkTree(Me, Me.Checked)
    End Sub

    ''' <summary>
    ''' Depth-first recursion; the For Each casts every child to evrovanHierarchieTreeNode, so a
    ''' plain TreeNode child throws.
    ''' </summary>
    Private Sub MarkTree(ByVal N As evrovanHierarchieTreeNode, ByVal [Checked] As Boolean)
        Dim Child As evrovanHierarchieTreeNode
        If Not IsNothing(N) Then
            N.Checked = [Checked]
            For Each Child In N.Nodes
                MarkTree(Child, [Checked])
            Next
        End If
    End Sub


End Class
