' Builds and manages a TreeView of interest categories for an address group, and links the checked
' categories to one address. GenerateInteressenBaum must run first: it fills the tree and the
' keyed collection that the load and save methods use. The methods then link tree and data.
' LoadInteressenBaum ticks the stored links, SaveInteressenBaum rewrites them from the ticks, and
' the expand methods keep the open branches in the registry for each group. BackUpBaum swaps the
' working tree for a detached copy.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Adressen.Allgemein
Imports Quatero.Adressen.Allgemein.AdrConnect
Imports Quatero.Controls

Public Class AdrInteressenBaumBuilder
  Private m_Baum As TreeView
  Private m_Adr As Adresse
  Private m_AdrIntColl As AdrInteresseCollection

  Public Sub New(ByVal nBaum As TreeView, ByVal nAdrGruppe As AdrGruppe)
    m_Baum = nBaum
    ' Uses a placeholder address with number -1 that carries only the group, for when just the
    ' group's category tree is needed.
    m_Adr = New Adresse(-1, nAdrGruppe)
  End Sub

  Public Sub New(ByVal nBaum As TreeView, ByVal nAdr As Adresse)
    m_Baum = nBaum
    m_Adr = nAdr
  End Sub

  ''' <summary>
  ''' Rebuilds the tree from scratch and returns the category collection that SaveNodes looks up by
  ''' node key.
  ''' </summary>
  Public Function GenerateInteressenBaum() As AdrInteresseCollection
    Dim AdrInters As AdrInteresse
    Dim ParentKey As String
    Dim LevelNr As Integer = 0
    Dim PAdtNoni$ = ""

    Dim SQL As String
    Dim IntBez As DataTable
    Dim BezRow As DataRow
    Dim LoadNode As TreeNode = Nothing

    ' The IDs encode the hierarchy and sorting by them puts every parent before its children, so
    ' the parent node already exists when a child is added.
    SQL = "SELECT [InteressenID], [Bezeichnung], [AdrGruppe], [AdrInterBezID] " +
          "FROM [AdressenInteressenBezeichnungen] " +
          "WHERE AdrGruppe=" & CInt(m_Adr.Gruppe) & " " +
          "ORDER BY InteressenID"

    IntBez = SqlConnector.GetData(SQL)
    m_AdrIntColl = New AdrInteresseCollection

    m_Baum.Nodes.Clear()

    If Not IntBez Is Nothing AndAlso IntBez.Rows.Count > 0 Then
      For Each BezRow In IntBez.Rows
        If Not BezRow Is Nothing Then
          AdrInters = New AdrInteresse
          AdrInters.AdrInterBezID = UtilInt.NZ(BezRow.Item("AdrInterBezID"))
          AdrInters.InteressenId = UtilString.NZ(BezRow.Item("InteressenID"))
          AdrInters.InteressenIdBackup = AdrInters.InteressenId
          AdrInters.Bezeichnung = UtilString.NZ(BezRow.Item("Bezeichnung"))
          AdrInters.AdrGruppe = m_Adr.Gruppe
          m_AdrIntColl.Add(AdrInters)
          ' Each category enters the collection even if its node cannot be placed below.
          ParentKey = GetInteressenParentID(AdrInters.InteressenId)

          If UtilString.IsStringLeer(ParentKey) Then
            LoadNode = m_Baum.Nodes.Add(AdrInters.InteressenId, AdrInters.Bezeichnung)
          Else
            LoadNode = UtilControls.GetNodeByKey(m_Baum, ParentKey)
            ' If the parent key is not in the tree, the category gets no node at all.
            If Not LoadNode Is Nothing Then
              LoadNode = LoadNode.Nodes.Add(AdrInters.InteressenId, AdrInters.Bezeichnung)
            End If
          End If

          If Not LoadNode Is Nothing Then
            LoadNode.ImageKey = "HaeckchenOff"
            LoadNode.SelectedImageKey = "HaeckchenOff"
          End If
        End If
      Next
    End If

    ' A user setting either expands everything or restores the branches saved for this group.
    If RegistryBool.GetSetting(RegistrySection.UserSettings, "InteressenBaumAufgeklappt", False) Then
      m_Baum.ExpandAll()
    Else
      LoadInteressenBaumExpandStatus()
    End If

    Return m_AdrIntColl
  End Function

  ''' <summary>
  ''' Needs the tree built first, since checks are applied by looking up node keys.
  ''' </summary>
  Public Sub LoadInteressenBaum()
    Dim LoadNode As TreeNode
    Dim AdrIntTable As DataTable
    Dim AdrIntRow As DataRow
    Dim NachInterID As String

    AdrIntTable = SqlConnector.GetData("SELECT [InteressenID] " +
                                       "FROM AdressenInteressen " +
                                       "WHERE AdrNr=" & m_Adr.Nummer & " " +
                                       "AND AdrGruppe=" & CInt(m_Adr.Gruppe))

    If Not AdrIntTable Is Nothing Then
      For Each AdrIntRow In AdrIntTable.Rows
        NachInterID = UtilString.NZ(AdrIntRow.Item("InteressenID"))
        LoadNode = UtilControls.GetNodeByKey(m_Baum, NachInterID)

        If Not LoadNode Is Nothing Then
          LoadNode.Checked = True
          LoadNode.ImageKey = "Haeckchen"
          LoadNode.SelectedImageKey = "Haeckchen"
        End If
      Next
    End If
  End Sub

  ''' <summary>
  ''' Copies checks from another node set, such as a backup, by key. It only descends under checked
  ''' nodes, so a checked child below an unchecked parent is not copied.
  ''' </summary>
  Public Sub ReloadInteressenBaum(ByVal nNodes As TreeNodeCollection)
    Dim ZeigNode As TreeNode
    For Each Node As TreeNode In nNodes
      If Node.Checked Then
        ZeigNode = UtilControls.GetNodeByKey(m_Baum, Node.Name)
        If Not ZeigNode Is Nothing Then
          ZeigNode.Checked = True
          ZeigNode.ImageKey = "Haeckchen"
          ZeigNode.SelectedImageKey = "Haeckchen"
        End If
        ReloadInteressenBaum(Node.Nodes)
      End If
    Next
  End Sub

  ''' <summary>
  ''' Removes all of the address's existing links first, so the save fully replaces them.
  ''' </summary>
  Public Sub SaveInteressenBaum()
    AdrInteressenLink.DeleteAllInteressenLinks(m_Adr)
    SaveNodes(m_Baum.Nodes)
  End Sub

  Private Sub SaveNodes(nParentNodes As TreeNodeCollection)
    Dim IntBez As AdrInteresse
    Dim AdrInters As AdrInteressenLink

    For Each Node As TreeNode In nParentNodes
      ' As in ReloadInteressenBaum, children are only visited below checked parents.
      If Node.Checked Then
        IntBez = m_AdrIntColl(Node.Name)
        AdrInters = New AdrInteressenLink
        AdrInters.InteressenID = IntBez.InteressenId
        AdrInters.AdrInterBezID = IntBez.AdrInterBezID
        AdrInters.AdrGruppe = m_Adr.Gruppe
        AdrInters.AdrNummer = m_Adr.Nummer
        AdrInters.Anlegen()
        SaveNodes(Node.Nodes)
      End If
    Next
  End Sub

  Public Sub SaveInteressenBaumExpandStatus()
    Dim ExpandStr$ = ""
    ExpandStr = SaveNodesExpandStatus(m_Baum.Nodes, ExpandStr)
    RegistryStr.SaveSetting(RegistrySection.UserSettings, "AdrInteressenBaumExpandStatus" & CInt(m_Adr.Gruppe), ExpandStr)
  End Sub

  ''' <summary>
  ''' Builds a string of the names of expanded nodes, each followed by "¿", going depth-first and
  ''' only into expanded nodes; expanded "01" and "0102" give "01¿0102¿".
  ''' </summary>
  Private Function SaveNodesExpandStatus(nParentNodes As TreeNodeCollection, ByVal nSaveStr$) As String
    For Each Node As TreeNode In nParentNodes
      If Node.IsExpanded Then
        nSaveStr = nSaveStr & Node.Name & "¿"
        nSaveStr = SaveNodesExpandStatus(Node.Nodes, nSaveStr)
      End If
    Next
    Return nSaveStr
  End Function

  Private Sub LoadInteressenBaumExpandStatus()
    Dim LoadStr$ = RegistryStr.GetSetting(RegistrySection.UserSettings, "AdrInteressenBaumExpandStatus" & CInt(m_Adr.Gruppe), "")
    Dim ExpandKeys As String() = LoadStr.Split("¿"c)
    Dim ExpandNode As TreeNode
    For Each Key As String In ExpandKeys
      If Not Key Is Nothing Then
        ExpandNode = UtilControls.GetNodeByKey(m_Baum, Key)
        If Not ExpandNode Is Nothing Then
          ExpandNode.Expand()
        End If
      End If

    Next
  End Sub

  Private Function GetInteressenLevelNr(ID As String) As Integer
    ' The level is one plus half the ID length, rounded down after subtracting one; "01" gives
    ' level 1, "0102" and "012" level 2, "010203" level 3.
    Return CInt(Int((Len(ID) - 1) / 2) + 1)
  End Function

  Private Function GetInteressenParentID(ID As String) As String
    Dim LevelNr As Integer = GetInteressenLevelNr(ID)
    Dim ParentKey$ = ""

    If LevelNr > 1 Then
      ' Keeps two characters per ancestor level, so "0102" gets parent "01" and "010203" gets
      ' "0102"; level 1 IDs get an empty key, which marks them as root nodes.
      ParentKey = Left(ID, CInt(LevelNr * 2 - 2))
    End If

    Return ParentKey
  End Function

  ''' <summary>
  ''' Clone copies each node with its subtree. Later calls then act on the detached copy, which the
  ''' Baum property exposes, and no longer on the displayed tree.
  ''' </summary>
  Public Sub BackUpBaum()
    Dim NewTree As New TreeView
    Dim NewNodes(m_Baum.Nodes.Count - 1) As TreeNode
    Dim I As Int32

    For Each Node As TreeNode In m_Baum.Nodes
      NewNodes(I) = CType(Node.Clone, TreeNode)
      I += 1
    Next
    NewTree.Nodes.AddRange(NewNodes)

    m_Baum = NewTree
  End Sub

  Public ReadOnly Property Baum As TreeView
    Get
      Return m_Baum
    End Get
  End Property
End Class
