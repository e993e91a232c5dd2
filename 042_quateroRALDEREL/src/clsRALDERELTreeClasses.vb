' Holds persisted settings, the export variants loaded from the database, and the abstract node
' type of the navigation tree view. clsPropertyString mirrors one stored value from Vorgaben in
' memory: it reads the value when its Key is set and writes it back on each Wert assignment;
' clsPropertyInt adds an integer view over it. clsRALDERELProgEinstellungen combines such a
' property, a registry flag and the export variants. Choosing a variant from the popup sets it on
' its parent collection, which passes the marked tree nodes to Export.objRoot and closes the main
' form. Tree nodes share recursive walks that visit children first and then following siblings via
' NextNode, to save and restore expansion, mark search hits, fill display text boxes and collect
' checked elements for export. Option Compare Text makes string = and <> in this file
' case-insensitive, which applies to the type-name and Bezeichnung comparisons below.
Option Compare Text
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports quatero.RALDEREL.ImportInterface
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls

''' <summary>
''' Integer view over a stored text setting; Shadows hides the string Wert only when accessed
''' through a clsPropertyInt reference, so code holding it as clsPropertyString still sees the raw
''' text.
''' </summary>
Public Class clsPropertyInt
    Inherits clsPropertyString
    Public Shadows Property Wert As Integer
        Get
            Try
                ' Text that CInt cannot convert, such as "abc" or an empty stored value, falls
                ' into the catch and reads as 0; "12" reads as 12.
                Wert = CInt(MyBase.Wert)
            Catch ex As Exception
                Wert = 0
            End Try
        End Get
        Set(value As Integer)
            ' Goes through the base setter, so the number is stored as text and saved to the
            ' Vorgaben store at once.
            MyBase.Wert = CStr(value)
        End Set
    End Property

#Region "Konstruktor"
    Sub New(AKey As String, ADefaultValue As Integer)
        ' The default is converted to text, and because the base constructor assigns Key, the
        ' stored value is loaded right away, so a new instance already reflects the saved setting.
        MyBase.New(AKey, CStr(ADefaultValue))

    End Sub

    Sub New()
        ' Leaves Key unset, so nothing is loaded until Key is assigned.
        MyBase.New()

    End Sub
#End Region
End Class

''' <summary>
''' Keeps one named setting in strWert and synchronises it with Vorgaben.VorgabeStr: assigning Key
''' loads, assigning Wert saves.
''' </summary>
Public Class clsPropertyString
    Friend strKey As String
    Public Property Key() As String
        Get
            Key = strKey
        End Get
        Set(value As String)
            strKey = value
            ' Loading happens whenever Key is assigned, using the current DefaultValue as the
            ' fallback, so DefaultValue must already be set at that point.
            strWert = Vorgaben.VorgabeStr.GetVorgabewert(value, DefaultValue)
        End Set
    End Property
    Public Overridable Property DefaultValue As String = ""
    Friend strWert As String = ""
    Public Overridable Property Wert As String
        Get
            Wert = strWert
        End Get
        Set(value As String)
            strWert = value
            ' Every assignment writes through to the store under the current Key, even when the
            ' value is unchanged.
            Vorgaben.VorgabeStr.SaveVorgabewert(Key, value)
        End Set
    End Property

#Region "Konstruktors"
    Sub New(AKey As String)
        Key = AKey
    End Sub

    Sub New(AKey As String, ADefaultValue As String)
        ' Order matters: DefaultValue is set first so that the lookup in the Key setter uses it
        ' instead of the empty initial default.
        DefaultValue = ADefaultValue
        Key = AKey
    End Sub

    Sub New()

    End Sub
#End Region
End Class

''' <summary>
''' Creating this object builds clsRALDERELExportVarianten, which queries the database in its
''' constructor.
''' </summary>
Public Class clsRALDERELProgEinstellungen
    Public ExportVarianten As New clsRALDERELExportVarianten
    Private objBauelementUndUnterteilungAnzeigen As New clsPropertyInt("RALDEREL_BauelemUndUnterteilungAnzeigen", 0)
    Property BauelementUndUnterteilungAnzeigen As Boolean
        Get
            ' The stored integer converts to Boolean, so any nonzero value reads True; the default
            ' 0 reads False.
            BauelementUndUnterteilungAnzeigen = objBauelementUndUnterteilungAnzeigen.Wert
        End Get
        Set(value As Boolean)
            ' Stored as 1 or 0 so the integer setting round-trips through the Boolean property.
            objBauelementUndUnterteilungAnzeigen.Wert = If(value, 1, 0)
        End Set
    End Property
    Property EditMode_QualiAnzeigen As Boolean
        Get
            ' Read from the registry on every access, with True as the fallback when nothing is
            ' saved; the value is not cached.
            EditMode_QualiAnzeigen = RegistryBool.GetSetting(RegistrySection.RALDEREL, "RALDEREL_EditModeOpenQuali", True)
        End Get
        Set(value As Boolean)
            RegistryBool.SaveSetting(RegistrySection.RALDEREL, "RALDEREL_EditModeOpenQuali", value)
        End Set
    End Property
End Class

#Region "Exportvarianten"

''' <summary>
''' One export variant row; it keeps a reference to its collection so that choosing it from the
''' popup can set the collection's selection.
''' </summary>
Public Class clsRALDERELExportVariante
    Private objParent As clsRALDERELExportVarianten
    Sub New(Parent As clsRALDERELExportVarianten, ID As Int16, Bez As String, KapitelExpArt As Int16, BaugruppeExpArt As Int16, BauelementLeistungExpArt As Int16, IstStandard As Boolean)
        objParent = Parent
        Me.ID = ID
        Bezeichnung = Bez
        KapitelExportArt = KapitelExpArt
        BaugruppeExportArt = BaugruppeExpArt
        BauelementLeistungExportArt = BauelementLeistungExpArt
        Standard = IstStandard
    End Sub
    Public Property ID As Int16
    Public Property Bezeichnung As String = ""
    Public Property KapitelExportArt As Int16
    Public Property BaugruppeExportArt As Int16
    Public Property BauelementLeistungExportArt As Int16
    Public Property Standard As Boolean = False

    Private Sub SetAktiv()
        ' Looks the variant up again by ID through the parent (key "K" & ID). The assignment then
        ' runs the parent's setter, which passes the marked nodes to Export and closes the main
        ' form.
        objParent.GewählteExportVariante = objParent.Item(ID)
    End Sub

    Public Sub AddMenuEntry(objPopUp As PopUp)
        ' Only the first row loaded gets the Standard suffix; for example, Bezeichnung "Kurz" as
        ' the first row gives "...Kurz (Standard)".
        objPopUp.AddItem("..." & Bezeichnung & IIf(Standard, " (Standard)", ""), Sub()
                                                                                     SetAktiv()
                                                                                 End Sub)
    End Sub
End Class

''' <summary>
''' Loads every export variant once, at construction, into a VB Collection keyed "K" &amp; ID.
''' </summary>
Public Class clsRALDERELExportVarianten
    Private objCol As New Collection
    Sub New()
        Dim dsExpVarianten As DataSet
        ' ORDER BY SortID decides both which row becomes the Standard variant and the order of the
        ' menu entries.
        dsExpVarianten = SqlConnect.OpenDataset("SELECT * FROM RALDEREL_tabExportVariante ORDER BY SortID")
        Dim blnErsterDatensatz As Boolean = True
        For Each dr As DataRow In dsExpVarianten.Tables(0).Rows
            ' The key is "K" followed by the ID, so ID 3 gives "K3"; the VB Collection rejects a
            ' duplicate key, so two rows with the same ID make Add throw. Only the first row gets
            ' IstStandard True.
            objCol.Add(New clsRALDERELExportVariante(Me, dr("ID"), dr("Bezeichnung"), dr("KapitelExportArt"), dr("BaugruppeExportArt"), dr("BauelementLeistungExportArt"), blnErsterDatensatz), "K" & dr("ID"), Nothing, Nothing)
            blnErsterDatensatz = False
        Next
    End Sub

    Private intGewählteVariante As Integer
    Private objGewählteExportVariante As clsRALDERELExportVariante
    Property GewählteExportVariante As clsRALDERELExportVariante
        Set(value As clsRALDERELExportVariante)
            objGewählteExportVariante = value
            ' HauptForm must be assigned before a variant is chosen: the setter reads the marked
            ' nodes from its tree and then closes the form, so selecting a variant ends the
            ' dialog.
            Export.objRoot = HauptForm.trvLeistungen.GetRALDERELNodesSelected()
            HauptForm.Close()
        End Set
        Get
            GewählteExportVariante = objGewählteExportVariante
        End Get
    End Property
    Public Sub AddMenuEntry(objPopUp As PopUp)
        ' Adds the heading entry first, with no action, then one entry per variant in SortID
        ' order.
        objPopUp.AddItem("markierte Datensätze an quatero übergeben...", Nothing, True)
        For Each objExpVar As clsRALDERELExportVariante In objCol
            objExpVar.AddMenuEntry(objPopUp)
        Next
    End Sub
    Public Function Count() As Integer
        Count = objCol.Count()
    End Function
    Public Function Item(ID As Integer) As clsRALDERELExportVariante
        ' The Integer overload builds the key from the ID; passing a string such as "K3" selects
        ' the other overload, which uses the text as the key directly.
        Item = objCol.Item("K" & ID)
    End Function
    Public Function Item(Index As String) As clsRALDERELExportVariante
        Item = objCol.Item(Index)
    End Function

    Public HauptForm As frmHaupt
End Class
#End Region

#Region "Navigations-Treeview"

''' <summary>
''' Base for every navigation tree node. The recursive walks descend into Nodes and then move along
''' NextNode, so starting at the first top-level node covers the whole tree.
''' </summary>
Public MustInherit Class clsRALDERELTreeNode
    Inherits TreeNode
    Public Property ElementBezeichnung As String
#Region "Properties"

    Public Property ElementUnterteilungBezeichnung As String
    Public MustOverride ReadOnly Property BezeichnungNodeTyp As String

#End Region
#Region "Knoten-Kontextmenüeinträge"

    ''' <summary>
    ''' idividuell nach Art des Elements, deshalb in der Vererbung
    ''' </summary>
    Public MustOverride Sub ShowFormNewElement()
    ''' <summary>
    ''' individuell nach Art des Elements, deshalb in der Vererbung
    ''' </summary>
    Public MustOverride Sub ShowFormEditElement()
    Public MustOverride Sub DeleteFromDatabase()

#End Region

#Region "treeView"
    Public Sub SaveNodeValues(NodesValues As Collection)
        Try
            Debug.Print(Me.FullPath)
            ' Status is keyed "K" & FullPath; a second node with the same path makes Add throw,
            ' and the catch breaks into an attached debugger before the walk goes on with the
            ' children.
            NodesValues.Add(New clsRALDERELTreeNodeStatus(Me), "K" & Me.FullPath, Nothing, Nothing)
        Catch ex As Exception
            Debugger.Break()
        End Try
        For Each n As clsRALDERELTreeNode In Me.Nodes
            n.SaveNodeValues(NodesValues)
        Next
        Try
            ' At the last sibling NextNode is Nothing, so the call throws and the empty catch ends
            ' the sibling chain there; a sibling that is not a clsRALDERELTreeNode ends it the
            ' same way.
            TryCast(NextNode, clsRALDERELTreeNode).SaveNodeValues(NodesValues)
        Catch ex As Exception
        End Try
    End Sub
    Public Sub RestoreNodeValues(NodesValues As Collection)
        ' Every node's FullPath must have been saved beforehand; a missing key throws out of this
        ' method, since this line is not inside a Try.
        TryCast(NodesValues("K" & Me.FullPath), clsRALDERELTreeNodeStatus).RestoreStatus()
        For Each n As clsRALDERELTreeNode In Me.Nodes
            n.RestoreNodeValues(NodesValues)
        Next
        Try
            TryCast(NextNode, clsRALDERELTreeNode).RestoreNodeValues(NodesValues)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Snapshot of one node's expansion and selection, taken at construction; it keeps the node
    ''' object itself, so RestoreStatus acts on that same object.
    ''' </summary>
    Private Class clsRALDERELTreeNodeStatus
        Public Sub New(Node As clsRALDERELTreeNode)
            Expanded = Node.IsExpanded()
            Selected = Node.IsSelected()
            objN = Node
        End Sub
        Public Property Expanded As Boolean
        Public Property Selected As Boolean
        Private objN As clsRALDERELTreeNode
        Public Sub RestoreStatus()
            If Expanded Then
                objN.Expand()
            Else
                objN.Collapse()
            End If
            ' Selection is only ever set here, never cleared, so a node saved as unselected does
            ' not remove a selection made since.
            If Selected Then objN.TreeView.SelectedNode = objN
        End Sub
    End Class

    ''' <summary>
    ''' Marks nodes whose BauelementTeilID matches, visiting children first, then the node itself,
    ''' then following siblings; returns True if a hit was found in this subtree or in the subtree
    ''' of any later sibling.
    ''' </summary>
    Public Function MarkBauelementID(BauelementTeilID As Integer, NodesFound As Collection) As Boolean
        Dim blnFound As Boolean = False

        For Each n As clsRALDERELTreeNode In Me.Nodes
            ' Or, unlike OrElse, keeps visiting every child after a hit, so each node still gets
            ' expanded or collapsed and all hits are collected.
            blnFound = blnFound Or n.MarkBauelementID(BauelementTeilID, NodesFound)
        Next

        ' The type name must equal exactly "clsRALDERELTreeNodeBauelement". Nodes of any other
        ' type, derived types included, never count as a hit, even with the same
        ' BauelementTeilID.
        If Me.BauelementTeilID = BauelementTeilID AndAlso TypeName(Me) = "clsRALDERELTreeNodeBauelement" Then
            ' Example: in Kapitel > Baugruppe > Bauelement with TeilID 5, searching 5 adds and
            ' expands the Bauelement; its ancestors expand because blnFound comes back True, and
            ' unrelated branches collapse.
            Expand()
            NodesFound.Add(Me)
            blnFound = True
        ElseIf blnFound Then
            Expand()
        Else
            Collapse()
        End If
        Try
            If Not IsNothing(Me.NextNode) Then
                Return blnFound Or TryCast(NextNode, clsRALDERELTreeNode).MarkBauelementID(BauelementTeilID, NodesFound)
            Else
                Return blnFound
            End If
        Catch ex As Exception
        End Try
        ' Reached only when the sibling call throws, for example on a next sibling that is not a
        ' clsRALDERELTreeNode; this subtree's result is then reported as False.
        Return False
    End Function
    ''' <summary>
    ''' Uses the same traversal and expand/collapse rules as MarkBauelementID, but the hit test is
    ''' SuchbegriffEnthalten, which derived nodes can override.
    ''' </summary>
    Public Function MarkSuchbegriff(Suchbegriff As String, NodesFound As Collection) As Boolean
        Dim blnFound As Boolean = False

        For Each n As clsRALDERELTreeNode In Me.Nodes
            blnFound = blnFound Or n.MarkSuchbegriff(Suchbegriff, NodesFound)
        Next

        If SuchbegriffEnthalten(Suchbegriff) Then
            Expand()
            NodesFound.Add(Me)
            blnFound = True
        ElseIf blnFound Then
            Expand()
        Else
            Collapse()
        End If
        Try
            If Not IsNothing(Me.NextNode) Then
                Return blnFound Or TryCast(NextNode, clsRALDERELTreeNode).MarkSuchbegriff(Suchbegriff, NodesFound)
            Else
                Return blnFound
            End If
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' Wird nur von den clsRALDERELTreeNode-Nachfahren verwendet, die einen ap:comment enthalten.
    ''' </summary>
    Public Overridable Function SuchbegriffEnthalten(Suchbegriff As String) As Boolean
        Dim strTeil As String
        ' Under Option Compare Text this test and the InStr check are case-insensitive; the method
        ' returns True as soon as one part cut from Suchbegriff occurs in Bezeichnung.
        Do Until Suchbegriff = ""
            strTeil = UtilString.CutBeforeChar(Suchbegriff, " ", "l")
            If InStr(Bezeichnung, strTeil, CompareMethod.Text) > 0 Then Return True
        Loop
        Return False
    End Function

    Dim strBezeichnung As String
    ''' <summary>
    ''' Marks the node as changed; passing False clears the flag.
    ''' </summary>
    Public Sub SetDirty(Optional NeuerWert As Boolean = True)
        blnDirty = NeuerWert
    End Sub

    Friend blnDirty As Boolean
    ''' <summary>
    ''' Wird von clsRALDERELTreeNode, clsRALDERELTreeNodeKapitel, clsRALDERELTreeNodeBaugruppe und clsRALDERELTreeNodeBauelement verwendet
    ''' </summary>
    Public Overridable Sub UpdateDatabase()
    End Sub
#End Region

#Region "TreeView & HForm"
    Public Overridable Sub AddUnterteilung()
    End Sub

    ''' <summary>
    ''' The bottom-up pass fills the display boxes of this node and its ancestors; the top-down pass
    ''' then fills those along the first-child chain below, so the boxes show the path through this
    ''' node.
    ''' </summary>
    Public Sub UpdateHForm(HForm As frmHaupt)
        SetHFormTextBottomUp(HForm)
        SetHFormTextTopDown(HForm)
    End Sub

    Public Overridable Sub SetHFormTextBottomUp(HForm As frmHaupt)
        Dim n = TryCast(Parent, clsRALDERELTreeNode)
        ' Type names ending in "Unterteilung" (12 characters) show parent Bezeichnung, " - ", then
        ' their own ElementUnterteilungBezeichnung, e.g. "Fenster - Flügel". The walk then skips
        ' the parent's box and continues at the grandparent. Such a node needs a
        ' clsRALDERELTreeNode parent.
        If Right(TypeName(Me), 12) = "Unterteilung" Then 'wenn es das Bauelement ist, nur die Unterteilung anzeigen. Evt. später auch übergeordnete Köpfe.
            BezeichnungAnzeigeFeld.Text = n.Bezeichnung & " - " & ElementUnterteilungBezeichnung
            If Not IsNothing(n.Parent) Then
                TryCast(n.Parent, clsRALDERELTreeNode).SetHFormTextBottomUp(HForm)
            End If
        Else
            ' Other nodes show Bezeichnung, plus a space and ElementUnterteilungBezeichnung when
            ' that is not empty.
            If ElementUnterteilungBezeichnung <> "" Then
                BezeichnungAnzeigeFeld.Text = Bezeichnung & " " & ElementUnterteilungBezeichnung
            Else
                BezeichnungAnzeigeFeld.Text = Bezeichnung
            End If
            If Not IsNothing(n) Then n.SetHFormTextBottomUp(HForm)
        End If
    End Sub
    Public Overridable Sub SetHFormTextTopDown(HForm As frmHaupt)
        If Nodes.Count > 0 Then
            If Right(TypeName(Me), 12) = "Unterteilung" Then 'wenn es das Bauelement ist, nur die Unterteilung anzeigen. Evt. später auch übergeordnete Köpfe.
                BezeichnungAnzeigeFeld.Text = TryCast(Parent, clsRALDERELTreeNode).Bezeichnung & " - " & ElementUnterteilungBezeichnung
            Else
                If ElementUnterteilungBezeichnung <> "" Then
                    BezeichnungAnzeigeFeld.Text = Bezeichnung & " " & ElementUnterteilungBezeichnung
                Else
                    BezeichnungAnzeigeFeld.Text = Bezeichnung
                End If
            End If
            ' Only the first child is followed, so deeper levels show the first branch beneath
            ' this node.
            If Not IsNothing(Nodes(0)) Then TryCast(Nodes(0), clsRALDERELTreeNode).SetHFormTextTopDown(HForm)
        Else
            ' A node without children shows only its Bezeichnung, without any Unterteilung suffix.
            BezeichnungAnzeigeFeld.Text = Bezeichnung
        End If
    End Sub

    Friend CallReloadTree As ReloadTree
    Public Delegate Sub ReloadTree()
#End Region
    Public Property BezeichnungAnzeigeFeld As EvrovanTextBox
    Public Property DBZugriff As clsRALDERELDatenzugriff = Nothing

#Region "Update"
    Friend Property UpdateCommand As SqlClient.SqlCommand

    Public Overridable Property Bezeichnung As String
        Get
            Return strBezeichnung
        End Get
        Set(value As String)
            ' Under Option Compare Text a change of case alone compares equal, so it is neither
            ' stored nor marks the node dirty; the initial Nothing also compares equal to "".
            If strBezeichnung <> value Then
                strBezeichnung = value
                SetDirty()
            End If
        End Set
    End Property
    Private _KapitelID As Integer
    Public Overridable Property KapitelID As Integer
        Get
            Return _KapitelID
        End Get
        Set(value As Integer)
            _KapitelID = value
        End Set
    End Property
    Private _KapitelTeilID As Integer
    Public Overridable Property KapitelTeilID As Integer
        Get
            Return _KapitelTeilID
        End Get
        Set(value As Integer)
            _KapitelTeilID = value
        End Set
    End Property
    Private _BaugruppeID As Integer
    Public Overridable Property BaugruppeID As Integer
        Get
            Return _BaugruppeID
        End Get
        Set(value As Integer)
            _BaugruppeID = value
        End Set
    End Property
    Private _BaugruppeTeilID As Integer
    Public Overridable Property BaugruppeTeilID As Integer
        Get
            Return _BaugruppeTeilID
        End Get
        Set(value As Integer)
            _BaugruppeTeilID = value
        End Set
    End Property
    Private _BauelementID As Integer
    Public Overridable Property BauelementID As Integer
        Get
            Return _BauelementID
        End Get
        Set(value As Integer)
            _BauelementID = value
        End Set
    End Property
    Private _BauelementTeilID As Integer
    Public Overridable Property BauelementTeilID As Integer
        Get
            Return _BauelementTeilID
        End Get
        Set(value As Integer)
            _BauelementTeilID = value
        End Set
    End Property
    Public LeistungID As Integer
#Region "new"



#End Region

#End Region

#Region "Leistungsanzeige"
    ''' <summary>
    ''' individuell nach Art des Elements, deshalb in der Vererbung, Verzweigungen im Normalfall aber nur an Baugruppe-Ebene
    ''' </summary>
    Public Overridable Sub GetLeistungsdaten(ResultDT As DataTable, HForm As frmHaupt, Parent As IVDMALeistungAnzeige)
        Try
            ' By default this delegates to the first child only; with no children the exception is
            ' swallowed and ResultDT stays unchanged.
            TryCast(Nodes.Item(0), clsRALDERELTreeNode).GetLeistungsdaten(ResultDT, HForm, Parent)
        Catch ex As Exception
        End Try
    End Sub

    Public Overridable Function GetNummer() As String
        Return ""
    End Function

    Public Overridable Function GetKapitelTeilID() As Integer
        Try
            ' Returns 0 when the parent is missing or is not a clsRALDERELTreeNodeKapitel, since
            ' the cast or the member access then throws.
            Return CType(Parent, clsRALDERELTreeNodeKapitel).KapitelTeilID
        Catch ex As Exception
            Return 0
        End Try
    End Function
    Public Overridable Function GetBaugruppeTeilID() As Integer
        Return 0
    End Function
    Public Overridable Function GetBauelementTeilID() As Integer
        Return 0
    End Function

    ''' <summary>
    ''' Builds a RALDERELElement tree that mirrors the checked nodes: a node gets an element when it
    ''' is checked or when any descendant returned one, and otherwise returns Nothing.
    ''' </summary>
    Public Overridable Function GetSelectedRALDERELElement(ZeilenTyp_Kapitel As Integer,
                           ZeilenTyp_Baugruppe As Integer, ZeilenTyp_Bauelement As Integer) As RALDERELElement
        Dim selectedRALDERELElement As RALDERELElement = Nothing
        Dim strTypName As String
        Dim RALDERELElementNachfahre As RALDERELElement
        For Each n As clsRALDERELTreeNode In Nodes
            strTypName = Right(TypeName(n), 12)
            ' An Unterteilung child adds no level of its own; the elements of its children are
            ' attached directly to this node's element.
            If strTypName = "Unterteilung" Then
                For Each childnode As clsRALDERELTreeNode In n.Nodes
                    RALDERELElementNachfahre = childnode.GetSelectedRALDERELElement(
                                ZeilenTyp_Kapitel, ZeilenTyp_Baugruppe, ZeilenTyp_Bauelement)
                    If Not IsNothing(RALDERELElementNachfahre) Then
                        ' Wenn Bauelement oder BauelementUnterteilung angezeigt wird, aber man steht auf Kapitel oder Baugruppe, wird nicht exportiert
                        If IsNothing(selectedRALDERELElement) Then selectedRALDERELElement = New RALDERELElement(Me)
                        selectedRALDERELElement.Add(RALDERELElementNachfahre)
                    End If
                Next childnode
                If Not IsNothing(selectedRALDERELElement) AndAlso
                    TypeOf (n) Is clsRALDERELTreeNodeBauelementUnterteilung Then
                    ' Only the values 8 and 9 change anything: 8 sets evrovanKennung 1 and
                    ' evrovanUnterPosition False, 9 sets UnterPosition True and Kennung 0. Both
                    ' apply to the child at position ChildsCount.
                    If ZeilenTyp_Bauelement = 8 Then
                        selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanKennung = 1
                        selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanUnterPosition = False
                    ElseIf ZeilenTyp_Bauelement = 9 Then
                        selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanUnterPosition = True
                        selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanKennung = 0
                    End If
                End If
            Else
                RALDERELElementNachfahre = n.GetSelectedRALDERELElement(
                        ZeilenTyp_Kapitel, ZeilenTyp_Baugruppe, ZeilenTyp_Bauelement)
                If Not IsNothing(RALDERELElementNachfahre) Then
                    If IsNothing(selectedRALDERELElement) Then selectedRALDERELElement = New RALDERELElement(Me)
                    selectedRALDERELElement.Add(RALDERELElementNachfahre)
                End If
            End If
        Next n
        ' AndAlso matters here: a non-Nothing result implies at least one child, so Nodes.Item(0)
        ' exists when it is read.
        If Not IsNothing(selectedRALDERELElement) AndAlso
                    TypeOf (Nodes.Item(0)) Is clsRALDERELTreeNodeLeistung Then
            If ZeilenTyp_Bauelement = 8 Then
                selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanKennung = 1
                selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanUnterPosition = False
            ElseIf ZeilenTyp_Bauelement = 9 Then
                selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanUnterPosition = True
                selectedRALDERELElement.Child(selectedRALDERELElement.ChildsCount).evrovanKennung = 0
            End If
        End If
        ' A checked node with nothing selected beneath it still yields an element of its own.
        If Checked AndAlso IsNothing(selectedRALDERELElement) Then selectedRALDERELElement = New RALDERELElement(Me)
        Return selectedRALDERELElement
    End Function
#End Region

#Region "HPopup"
    ''' <summary>
    ''' individuell nach Art des Elements, deshalb in der Vererbung (Menüeinträge, unter welchen Bedingungen
    ''' angezeigt, mit welchen DropDownEinträgen)
    ''' </summary>
    Public Overridable Sub AddMenuEntry(M As PopUp, ImageList As ImageList)
        Dim ShowMEntry As New Collection
        ' The base AllowEdit and AllowDelete return False, so a derived node must override them
        ' for any entry to appear; deleting also requires AllowEdit.
        If AllowEdit Then  'Hinzufügen und Bearbeiten nur möglich, wenn Export nicht mehr möglich 
            M.AddItem(BezeichnungNodeTyp & " anlegen", "Plus1", Sub() ShowFormNewElement())
            M.AddItem(BezeichnungNodeTyp & " bearbeiten", Sub() ShowFormEditElement())
        End If
        If AllowDelete And AllowEdit Then
            M.AddItem(BezeichnungNodeTyp & " löschen", "Minus", Sub() DeleteFromDatabase())
        End If
    End Sub
#End Region

#Region "Suchfunktion"

#End Region


    Friend Overridable ReadOnly Property AllowAddNew As Boolean
        Get
            Return False
        End Get
    End Property
    Friend Overridable ReadOnly Property AllowEdit As Boolean
        Get
            Return False
        End Get
    End Property
    Friend Overridable ReadOnly Property AllowDelete As Boolean
        Get
            Return False
        End Get
    End Property
    Public Sub New()

    End Sub

    ''' <summary>
    ''' Key becomes the TreeNode Name and AnzeigeText its visible Text; ReloadTreeSub is kept in
    ''' CallReloadTree for later calls.
    ''' </summary>
    Public Sub New(Key As String, AnzeigeText As String, ElementBez As String, ElementUnterteilungBez As String, ReloadTreeSub As ReloadTree)
        ElementBezeichnung = ElementBez
        ElementUnterteilungBezeichnung = ElementUnterteilungBez
        Text = AnzeigeText
        Name = Key
        CallReloadTree = ReloadTreeSub
    End Sub

End Class

#End Region
