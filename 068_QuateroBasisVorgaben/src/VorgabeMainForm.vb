' Hosts a settings window: a navigation tree is built from an XML resource, and clicking a tree
' node loads the matching form into a panel beside the tree. The constructor picks which XML file
' to read and then builds the tree, recording for each form name its loader and its button
' visibility. SelectNode resolves the clicked node's Tag to a Type, closes whatever form is
' embedded, and creates the new one as a borderless child filling panelFormHolder. A selection
' made before the window is visible is held in m_NodeToSelect and replayed from Shown. OK and
' Cancel close the embedded forms with a save flag and then close the window, which triggers the
' optional close callback.
Imports System.ComponentModel
Imports System.Drawing.Design
Imports System.Collections.ObjectModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class VorgabeMainForm
    Inherits EvrovanForm


    ''' <summary>
    ''' Shared by all instances; LoadBaum reads it from the constructor. Unless a caller hands in
    ''' its own list, it is the program's menu pictures (FormsCore's BilderCore).
    ''' </summary>
    Private Shared s_BaumBilder As ImageList
    Private Shared s_ButtonBilder As ImageList

    ''' <summary>
    ''' Creates the list on the first read if no caller has set one. Setting it changes the tree
    ''' images of every instance constructed afterwards.
    ''' </summary>
    Public Shared Property BaumBilder As ImageList
        Get
            If s_BaumBilder Is Nothing Then s_BaumBilder = New Quatero.Basis.FormsCore.BilderCore().ImageListMenueImage
            Return s_BaumBilder
        End Get
        Set(ByVal value As ImageList)
            s_BaumBilder = value
        End Set
    End Property

    ''' <summary>
    ''' Has no default; it reads Nothing until a caller sets it.
    ''' </summary>
    Public Shared Property ButtonBilder As ImageList
        Get
            Return s_ButtonBilder
        End Get
        Set(ByVal value As ImageList)
            s_ButtonBilder = value
        End Set
    End Property


    ''' <summary>
    ''' Holds the resource name LoadBaum reads; the constructor may replace it before LoadBaum runs,
    ''' which is why it is not a Const.
    ''' </summary>
    Private m_VORGABE_BAUM_FILENAME As String = "VorgabeBaumConfig.xml"
    Private Const m_PARENTNODE_TAG As String = "ParentNode"
    Private Const m_NODE_TAG As String = "Node"
    Private Const m_SUBNODE_TAG As String = "SubNode"
    Private Const m_NODEELEMENT_BEZ_TAG As String = "Bezeichnung"
    Private Const m_NODEELEMENT_ICO_TAG As String = "Icon"
    Private Const m_NODEELEMENT_FRM_TAG As String = "Formular"
    Private Const m_NODEELEMENT_FRMDLLFULLNAME_TAG As String = "FormularDllFullName"
    Private Const m_NODEELEMENT_FRMDLLPATH_TAG As String = "FormularDllPath"
    Private Const m_NODEELEMENT_PARAMS_TAG As String = "Parameters"
    Private Const m_NODEELEMENT_PARAM_TAG As String = "Parameter"
    Private Const m_NODEELEMENT_BUTTON_SAVE_VISIBLE_TAG As String = "ButtonSpeichernVisible"
    Private Const m_NODEELEMENT_BUTTON_CANCEL_VISIBLE_TAG As String = "ButtonAbbrechenVisible"
    Private Const m_NODEDEFAULT_ICONNAME As String = "Neu"
    Private Const m_IDKEY As String = "_ID"


    Private VorgabeForms As New List(Of VorgabeForm)


    ''' <summary>
    ''' Maps a node's Tag (the form name) to the ClassLoader that can load its type from a DLL; only
    ''' the first row with a given Tag adds an entry.
    ''' </summary>
    Private FormularInfoColl As New ClassLoaderCollection
    ''' <summary>
    ''' Button visibility per form name; as with FormularInfoColl, the first row with a given Tag
    ''' wins.
    ''' </summary>
    Private NodeInfoColl As New NodeInformationCollection


    ''' <summary>
    ''' Holds the OK and Cancel visibility for one form name; both default to True when the XML does
    ''' not say otherwise.
    ''' </summary>
    Private Class NodeInformation

        Public Property NodeTag As Object
        Public Property ButtonSpeichernVisible As Boolean = True
        Public Property ButtonAbbrechenVisible As Boolean = True
        Public Sub New(ByVal nNodeTag As Object)
            NodeTag = nNodeTag
        End Sub

    End Class

    Private Class NodeInformationCollection
        Inherits KeyedCollection(Of Object, NodeInformation)

        ''' <summary>
        ''' Keys on the node Tag, so nodes that open the same form share one entry; Add throws on a
        ''' duplicate key, hence the Contains checks before every Add.
        ''' </summary>
        Protected Overrides Function GetKeyForItem(ByVal item As NodeInformation) As Object
            Return item.NodeTag
        End Function

    End Class

#Region " Custom Constructors "
    Public Sub New()
        Me.New(Nothing, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub
    Public Sub New(ByVal CloseCallback As DelVorgabeMainFormClosedCallback)
        Me.New(CloseCallback, VorgabeBaumConfigFile.VorgabeBaumConfigStandard)
    End Sub
    ''' <summary>
    ''' InitializeComponent must run before LoadBaum because it creates trvNavigation and
    ''' panelFormHolder. An enum value with no branch below keeps the default file name.
    ''' </summary>
    Public Sub New(ByVal CloseCallback As DelVorgabeMainFormClosedCallback, ByVal BaumConfigFile As VorgabeBaumConfigFile)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        m_CloseCallback = CloseCallback

        ' For the standard tree, only Softwarehaus = 1 swaps in another file; any other value
        ' keeps VorgabeBaumConfig.xml.
        If BaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigStandard Then
            If Basis.Forms.UtilForm.Softwarehaus = 1 Then

                m_VORGABE_BAUM_FILENAME = "VorgabeBaumConfig_DORDEREL.xml"
            End If
        ElseIf BaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigDataClient Then
            m_VORGABE_BAUM_FILENAME = "VorgabeBaumConfig_DataClient.xml"
        ElseIf BaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigAdressenTerminplaner Then
            m_VORGABE_BAUM_FILENAME = "VorgabeBaumConfig_TerminplanerAdressen.xml"
        ElseIf BaumConfigFile = VorgabeBaumConfigFile.VorgabeBaumConfigOnlineaufträge Then
            m_VORGABE_BAUM_FILENAME = "VorgabeBaumConfig_Onlineaufträge.xml"
        End If


        LoadBaum()
        ' Keeps the selected node highlighted while focus is in the embedded form.
        trvNavigation.HideSelection = False

    End Sub

#End Region

    Private m_CloseCallback As DelVorgabeMainFormClosedCallback
    ''' <summary>
    ''' Selection postponed by SelectNode while the window is hidden; only the latest request is
    ''' kept.
    ''' </summary>
    Private m_NodeToSelect As TreeNode

    Private Sub VorgabeMainForm_Load(sender As Object, e As EventArgs) Handles Me.Load

    End Sub

    ''' <summary>
    ''' Replays the postponed selection once the window is visible, then clears it so that a later
    ''' Shown does not repeat it.
    ''' </summary>
    Private Sub VorgabeMainForm_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        If m_NodeToSelect IsNot Nothing Then
            SelectNode(m_NodeToSelect)
            m_NodeToSelect = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Runs on every close, whether it came from OK, Cancel or the window's own close box.
    ''' </summary>
    Private Sub VorgabeMainForm_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If m_CloseCallback IsNot Nothing Then
            m_CloseCallback()
        End If
    End Sub
    Private Sub trvNavigation_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvNavigation.NodeMouseClick
        SelectNode(e.Node)
    End Sub

    ''' <summary>
    ''' OK closes the embedded forms with the save flag set; Cancel passes False.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CloseForms(True)
        Me.Close()
    End Sub

    Private Sub btnAbbrechen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAbbrechen.Click
        CloseForms(False)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Reads the resource into a DataSet and walks its tables. The code relies on the ParentNode
    ''' table coming before Node, and Node before SubNode, because each level indexes into tree
    ''' nodes the earlier level added. Any exception ends the whole load with a message box and
    ''' leaves the tree built only as far as it got.
    ''' </summary>
    Private Sub LoadBaum()
        Try

            Dim dsBaum As New DataSet
            Dim dtBaum As DataTable
            Dim drBaum As DataRow
            Dim subNode As TreeNode
            Dim subKey As Integer
            Dim parentKey As Integer
            Dim nodeKey As Integer

            Dim FormularObjektInfo As Object
            Dim FormularFullName As String = ""
            Dim FormularDllFullPath As String = ""
            Dim NodeInformation As NodeInformation

            trvNavigation.ImageList = BaumBilder
            dsBaum.ReadXml(VorgabeApp.GetRessource(m_VORGABE_BAUM_FILENAME))

            For Each dtBaum In dsBaum.Tables
                If dtBaum.TableName = m_PARENTNODE_TAG Then
                    Dim ParentNode As TreeNode
                    subKey = 0
                    For Each drBaum In dtBaum.Rows
                        ParentNode = New TreeNode
                        ' NZ turns DBNull into a string; with a second argument it uses that
                        ' argument as the fallback, so a row without an icon shows the "Neu"
                        ' image.
                        ParentNode.Text = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BEZ_TAG))
                        ParentNode.ImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        ParentNode.SelectedImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        ' The Tag carries the form name SelectNode will load; an empty Tag marks a
                        ' pure grouping node.
                        ParentNode.Tag = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRM_TAG))
                        trvNavigation.Nodes.Add(ParentNode)
                        subKey = subKey + 1
                    Next
                ElseIf dtBaum.TableName = m_NODE_TAG Then

                    subKey = 0

                    For Each drBaum In dtBaum.Rows
                        subNode = New TreeNode
                        subNode.Text = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BEZ_TAG))
                        subNode.ImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        subNode.SelectedImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        subNode.Tag = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRM_TAG))
                        ' ParentNode_ID is used directly as a top-level index; this works because
                        ' the ParentNode rows were added in row order, so row n became Nodes(n).
                        parentKey = dtBaum.Rows(subKey).Item("ParentNode_ID")
                        trvNavigation.Nodes(parentKey).Nodes.Add(subNode)
                        ' If no row in the file has these elements, the columns do not exist and
                        ' the lookup throws; the empty catch lets loading go on.
                        Try
                            FormularFullName = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRMDLLFULLNAME_TAG))
                            FormularDllFullPath = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRMDLLPATH_TAG))
                        Catch ex1 As Exception
                        End Try

                        ' One loader per form name: when several rows open the same form, the DLL
                        ' given by the first of them is used.
                        If FormularInfoColl.Contains(subNode.Tag) = False Then
                            FormularInfoColl.Add(New ClassLoader(FormularFullName, FormularDllFullPath, subNode.Tag))
                        End If

                        NodeInformation = New NodeInformation(subNode.Tag)
                        Try
                            ' UtilBool.NZ falls back to True for DBNull, so a row without these
                            ' elements shows both buttons.
                            NodeInformation.ButtonSpeichernVisible = UtilBool.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BUTTON_SAVE_VISIBLE_TAG), True)
                            NodeInformation.ButtonAbbrechenVisible = UtilBool.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BUTTON_CANCEL_VISIBLE_TAG), True)
                        Catch ex2 As Exception
                        End Try

                        If NodeInfoColl.Contains(subNode.Tag) = False Then
                            NodeInfoColl.Add(NodeInformation)
                        End If

                        subKey = subKey + 1
                    Next

                ElseIf dtBaum.TableName = m_SUBNODE_TAG Then

                    subKey = 0

                    For Each drBaum In dtBaum.Rows
                        subNode = New TreeNode
                        subNode.Text = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BEZ_TAG))
                        subNode.ImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        subNode.SelectedImageKey = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_ICO_TAG), m_NODEDEFAULT_ICONNAME)
                        subNode.Tag = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRM_TAG))
                        ' Node_ID numbers Node rows in one running sequence across all parents.
                        ' The two helpers split it into a top-level index and an index within that
                        ' parent.
                        nodeKey = dtBaum.Rows(subKey).Item("Node_ID")
                        parentKey = GetParentNode(nodeKey)
                        nodeKey = GetIndexInParent(nodeKey)
                        trvNavigation.Nodes(parentKey).Nodes(nodeKey).Nodes.Add(subNode)
                        Try
                            FormularFullName = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRMDLLFULLNAME_TAG))
                            FormularDllFullPath = UtilString.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_FRMDLLPATH_TAG))
                        Catch ex1 As Exception
                        End Try

                        If FormularInfoColl.Contains(subNode.Tag) = False Then
                            FormularInfoColl.Add(New ClassLoader(FormularFullName, FormularDllFullPath, subNode.Tag))
                        End If

                        NodeInformation = New NodeInformation(subNode.Tag)
                        Try
                            NodeInformation.ButtonSpeichernVisible = UtilBool.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BUTTON_SAVE_VISIBLE_TAG), True)
                            NodeInformation.ButtonAbbrechenVisible = UtilBool.NZ(dtBaum.Rows(subKey)(m_NODEELEMENT_BUTTON_CANCEL_VISIBLE_TAG), True)
                        Catch ex2 As Exception
                        End Try

                        If NodeInfoColl.Contains(subNode.Tag) = False Then
                            NodeInfoColl.Add(NodeInformation)
                        End If

                        subKey = subKey + 1
                    Next

                ElseIf dtBaum.TableName = m_NODEELEMENT_PARAMS_TAG Then
                    subKey = 0
                    Dim parameterValue As Object
                    For Each drBaum In dtBaum.Rows
                        parameterValue = dtBaum.Rows(subKey)(m_NODEELEMENT_PARAM_TAG)
                        nodeKey = dtBaum.Rows(subKey).Item("Node_ID")
                        subKey = subKey + 1
                    Next

                End If
            Next
        Catch ex As Exception
            MsgBox("#VorgabeMainForm.LoadBaum#" & vbCrLf & ex.Message, MsgBoxStyle.Critical, "!!! Fehler!!!")
        End Try

    End Sub

    ''' <summary>
    ''' Walks the top-level nodes, adding up their child counts, and returns the first parent whose
    ''' range covers NodeId. With 3 and 2 children, ids 0–2 give 0 and ids 3–4 give 1. Past the last
    ''' child, Return Nothing yields 0 for an Integer.
    ''' </summary>
    Private Function GetParentNode(ByVal NodeId As Integer) As Integer
        Dim OldNodeCount As Integer
        For Each node As TreeNode In trvNavigation.Nodes
            If OldNodeCount + node.Nodes.Count - 1 >= NodeId Then
                Return node.Index
            End If

            OldNodeCount += node.Nodes.Count
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Same walk as GetParentNode, but returns the offset inside the covering parent. With 3 and 2
    ''' children, id 4 gives 4 − 3 = 1. SubNode children hang one level lower, so they do not change
    ''' these counts.
    ''' </summary>
    Private Function GetIndexInParent(ByVal NodeId As Integer) As Integer
        Dim OldNodeCount As Integer
        For Each node As TreeNode In trvNavigation.Nodes
            If OldNodeCount + node.Nodes.Count - 1 >= NodeId Then
                Return NodeId - OldNodeCount
            End If
            OldNodeCount += node.Nodes.Count
        Next

        Return Nothing
    End Function


    ''' <summary>
    ''' Looks up the button flags and the loader by the node's Tag. A loader with a DLL name
    ''' supplies the type; otherwise Type.GetType resolves the Tag by name. If neither yields a
    ''' type, nothing changes and the current form stays.
    ''' </summary>
    Private Sub SelectNode(ByVal Node As TreeNode)
        ' While the window is hidden (for example when ExpandNodeParent is called before Show),
        ' the node is kept for the Shown handler.
        If Me.Visible = False Then
            m_NodeToSelect = Node
            Return
        End If
        If Node.Tag <> "" Then
            Dim frmType As Type = Nothing
            Dim clsObj As ClassLoader = Nothing
            Dim nodeInfo As NodeInformation = Nothing

            If NodeInfoColl.Contains(Node.Tag) Then
                nodeInfo = NodeInfoColl(Node.Tag)
            End If


            ' Without an entry, the buttons keep whatever visibility the previous form left.
            If nodeInfo IsNot Nothing Then
                btnOK.Visible = nodeInfo.ButtonSpeichernVisible
                btnAbbrechen.Visible = nodeInfo.ButtonAbbrechenVisible
            End If

            If FormularInfoColl.Contains(Node.Tag) Then
                clsObj = FormularInfoColl.Item(Node.Tag)
            End If

            If clsObj IsNot Nothing AndAlso UtilString.IsStringLeer(clsObj.DllFullName) = False Then
                frmType = clsObj.GetLoadType
            Else
                frmType = Type.GetType(Node.Tag)
            End If


            If frmType IsNot Nothing Then
                ' Switching nodes closes the previous form with saving, just like OK.
                CloseForms(True)
                ' Needs a parameterless constructor; the cast to VorgabeForm throws if the type is
                ' anything else.
                Dim HappyForm = CType(Activator.CreateInstance(frmType), VorgabeForm)
                HappyForm.VorgabeMainForm = Me
                HappyForm.VorgabeNodeText = Node.Text


                ' TopLevel must be False before the form can be added to a panel's Controls;
                ' otherwise Controls.Add rejects a top-level form.
                HappyForm.TopLevel = False
                HappyForm.FormBorderStyle = FormBorderStyle.None
                HappyForm.Dock = DockStyle.Fill
                panelFormHolder.Controls.Add(HappyForm)
                HappyForm.Visible = True

            End If

        Else
            'Demotext als Willkommensnachricht
            CloseForms(True)
            ' Grouping nodes show the default welcome form and restore both buttons.
            Dim form = New VorgabeDefaultForm
            form.TopLevel = False
            form.FormBorderStyle = FormBorderStyle.None
            form.Dock = DockStyle.Fill
            panelFormHolder.Controls.Add(form)
            form.Visible = True
            btnOK.Visible = True
            btnAbbrechen.Visible = True

        End If

    End Sub

    ''' <summary>
    ''' Only top-level nodes are compared by their Text, and every one that matches is expanded.
    ''' </summary>
    Public Sub ExpandAllSubNodes(ByVal parentNodeName As String)
        For Each node As TreeNode In trvNavigation.Nodes
            If node.Text = parentNodeName Then
                node.ExpandAll()
            End If
        Next
    End Sub

    ''' <summary>
    ''' Expands the first top-level node whose Text matches, then walks down by text. It selects the
    ''' deepest level named, or none if a name given matches nothing. Exit For stops after the first
    ''' matching top-level node.
    ''' </summary>
    Public Sub ExpandNodeParent(ByVal parentNodeName As String, Optional ByVal NodeName As String = Nothing, Optional ByVal SubNodeName As String = Nothing)
        For Each node As TreeNode In trvNavigation.Nodes

            If node.Text = parentNodeName Then

                node.Expand()
                If NodeName IsNot Nothing Then
                    For Each subnode As TreeNode In node.Nodes
                        If NodeName = subnode.Text Then
                            subnode.Expand()
                            If Not SubNodeName Is Nothing Then
                                For Each subsubnode As TreeNode In subnode.Nodes
                                    If SubNodeName = subsubnode.Text Then
                                        trvNavigation.SelectedNode = subsubnode
                                        SelectNode(subsubnode)
                                    End If
                                Next
                            Else
                                trvNavigation.SelectedNode = subnode
                                SelectNode(subnode)
                            End If
                        End If
                    Next
                Else
                    trvNavigation.SelectedNode = node
                    SelectNode(node)
                End If
                Exit For
            End If
        Next
    End Sub

    ''' <summary>
    ''' The save flag is set before Close so that the form can read it while it closes; every
    ''' control in the panel is cast to VorgabeForm. Clear then removes the closed forms from the
    ''' panel.
    ''' </summary>
    Private Sub CloseForms(ByVal SaveValues As Boolean)
        Dim form As VorgabeForm
        For Each form In panelFormHolder.Controls
            If Not form Is Nothing Then
                form.VorgabeFormSaveValues = SaveValues
                form.Close()
            End If
        Next
        panelFormHolder.Controls.Clear()
    End Sub
    Public Sub SetInfoText(ByVal value As String)
        lblInfoText.Text = value

    End Sub

End Class
