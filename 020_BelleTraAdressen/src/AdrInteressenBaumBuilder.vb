' Builds a WinForms tree of interest categories for one address group from a database table and
' keeps the same entries in a collection keyed by interest ID. Each entry is placed under the node
' whose key is the first part of its own ID. The interests linked to an address are then shown as
' checked nodes. Saving deletes all of that address's links and creates one link per checked node,
' and can notify a branch module that is loaded at run time. GenerateInteressenBaum must run
' first, because the other methods look up the nodes and the collection it fills.
Imports BelleTra.Adressen.Allgemein
Imports System.Windows.Forms
Imports Quatero.Basis
Imports Quatero.Controls
Imports Belletra.Basis.Events
Imports Quatero.Basis.Registry

Public Class AdrInteressenBaumBuilder

    Private m_Baum As TreeView
    Private m_Adr As Adresse
    Private m_AdrIntColl As AdrInteresseCollection

    ''' <summary>
    ''' Creates an address with number -1 in the given group, so the tree can be built for the group
    ''' without a real address.
    ''' </summary>
    Public Sub New(ByVal nBaum As TreeView, nAdrGruppe As AdrGruppe)
        m_Baum = nBaum
        m_Adr = New Adresse(-1, nAdrGruppe)
    End Sub

    Public Sub New(ByVal nBaum As TreeView, nAdr As Adresse)
        m_Baum = nBaum
        m_Adr = nAdr
    End Sub

    ''' <summary>
    ''' Clears the tree and collection and rebuilds both, then either expands everything or restores
    ''' the saved expand state.
    ''' </summary>
    Public Function GenerateInteressenBaum() As AdrInteresseCollection
        Dim CurrLevel As Integer = 0
        Dim PreviousID As String = ""
        Dim ParentNodeID As String
        Dim ParentNode As TreeNode = Nothing

        ' Sorting by ID puts a parent ID such as "01" before its children such as "0102", so each
        ' parent node already exists when its child is added.
        Dim DTab As DataTable = AdrConnect.SqlConnector.GetData("SELECT [InteressenID], [Bezeichnung], [AdrGruppe], [AdrInterBezID] " &
            "FROM [AdressenInteressenBezeichnungen] " &
            "WHERE AdrGruppe=" & CInt(m_Adr.Gruppe) & " ORDER BY InteressenID", False)

        Dim CurrAdrInteresse As AdrInteresse

        m_AdrIntColl = New AdrInteresseCollection
        m_Baum.Nodes.Clear()

        If Not DTab Is Nothing AndAlso DTab.Rows.Count > 0 Then
            For Each DRow As DataRow In DTab.Rows
                If Not DRow Is Nothing Then

                    CurrAdrInteresse = New AdrInteresse
                    CurrAdrInteresse.AdrInterBezID = Datentypen.UtilInt.NZ(DRow("AdrInterBezID"))
                    CurrAdrInteresse.InteressenId = Datentypen.UtilString.NZ(DRow("InteressenID"))
                    CurrAdrInteresse.InteressenIdBackup = CurrAdrInteresse.InteressenId
                    CurrAdrInteresse.Bezeichnung = Datentypen.UtilString.NZ(DRow("Bezeichnung"))
                    CurrAdrInteresse.AdrGruppe = m_Adr.Gruppe
                    m_AdrIntColl.Add(CurrAdrInteresse)

                    ' The parent ID comes from the ID's length. "0102" gives level Int(3/2)+1 = 2
                    ' and parent "01". "010203" gives level 3 and parent "0102". "01" gives level
                    ' 1 and no parent.
                    ParentNodeID = GetInteressenParentID(CurrAdrInteresse.InteressenId)
                    If Datentypen.UtilString.IsStringLeer(ParentNodeID) Then
                        ParentNode = m_Baum.Nodes.Add(CurrAdrInteresse.InteressenId, CurrAdrInteresse.Bezeichnung)
                    Else
                        ' If no parent node is found, the interest stays in the collection but
                        ' gets no node, and ParentNode stays Nothing, so no image is set.
                        ParentNode = UtilControls.GetNodeByKey(m_Baum, ParentNodeID)
                        If Not ParentNode Is Nothing Then
                            ParentNode = ParentNode.Nodes.Add(CurrAdrInteresse.InteressenId, CurrAdrInteresse.Bezeichnung)
                        End If
                    End If
                    If Not ParentNode Is Nothing Then
                        ParentNode.ImageKey = "HaeckchenOff"
                        ParentNode.SelectedImageKey = "HaeckchenOff"
                    End If
                End If
            Next
        End If

        ' The registry flag expands the whole tree. Otherwise only the nodes saved by
        ' SaveInteressenBaumExpandStatus for this group are expanded.
        If RegistryBool.GetSetting(RegistrySection.Programmkonfiguration, "InteressenBaumAufgeklappt", False) Then
            m_Baum.ExpandAll()
        Else
            LoadInteressenBaumExpandStatus()
        End If

        Return m_AdrIntColl
    End Function

    ''' <summary>
    ''' Checks the nodes of the interests linked to this address and shows the "Haeckchen" image on
    ''' them. Stored IDs that have no node in the tree are ignored.
    ''' </summary>
    Public Sub LoadInteressenBaum()
        Dim DTab As DataTable = AdrConnect.SqlConnector.GetData("SELECT [InteressenID] " &
            "FROM [AdressenInteressen Neu] " &
            "WHERE AdrNr=" & m_Adr.Nummer & " AND AdrGruppe=" & CInt(m_Adr.Gruppe), False)
        Dim InteressenID As String
        Dim CurrNode As TreeNode

        If Not DTab Is Nothing Then
            For Each DRow As DataRow In DTab.Rows
                InteressenID = Datentypen.UtilString.NZ(DRow("InteressenID"))
                CurrNode = UtilControls.GetNodeByKey(m_Baum, InteressenID)
                If Not CurrNode Is Nothing Then
                    CurrNode.Checked = True
                    CurrNode.ImageKey = "Haeckchen"
                    CurrNode.SelectedImageKey = "Haeckchen"
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies checks from another node collection by matching node names. It only goes down into
    ''' checked nodes, so checked children under an unchecked parent are not copied.
    ''' </summary>
    Public Sub ReloadInteressenBaum(ByVal nNodes As TreeNodeCollection)
        Dim NewNode As TreeNode

        For Each CurrNode As TreeNode In nNodes
            If CurrNode.Checked Then
                NewNode = UtilControls.GetNodeByKey(m_Baum, CurrNode.Name)
                If Not NewNode Is Nothing Then
                    NewNode.Checked = True
                    NewNode.ImageKey = "Haeckchen"
                    NewNode.SelectedImageKey = "Haeckchen"
                End If
                ReloadInteressenBaum(CurrNode.Nodes)
            End If
        Next
    End Sub

    Public Sub SaveInteressenBaum()
        ' All existing links are removed first, so unchecked interests disappear and checked ones
        ' are written again by SaveNodes.
        AdrInteressenLink.DeleteAllInteressenLinks(m_Adr)
        SaveNodes(m_Baum.Nodes)

        ' The branch module is loaded by name at run time. A missing instance or any exception is
        ' logged as an alert and not passed on to the caller.
        If Basis.Variables.GlobalVar.Filialmodul_V2 AndAlso Basis.Variables.GlobalVar.blnFILIALMOD2_InteressenAbgleich Then
            'Interessen Abgleich
            Try
                Dim ClassLoader As New Quatero.Basis.Datentypen.ClassLoader("Belletra.Filialmodul2.Events, Version=1.0.0.0, Culture=neutral")
                Dim EventStarter As Belletra.Basis.Interfaces.IBelletraFilialmodul = TryCast(ClassLoader.GetInstanceByName("EventStarter"), Belletra.Basis.Interfaces.IBelletraFilialmodul)
                If Not EventStarter Is Nothing Then
                    EventStarter.SendeEinzelneAdresseInteressenDaten(m_Adr.Nummer, m_Adr.Gruppe)
                Else
                    Belletra.Basis.Logging.Alert(Logging.LibrasModul.Adressen, "Fehler: InteressensAbgleichEvent konnte nicht gesendet werden!")
                End If
            Catch ex As Exception
                Belletra.Basis.Logging.Alert(Logging.LibrasModul.Filialmodul, "FilialmodulDLL dynamisch laden", ex)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Looks up each checked node in m_AdrIntColl by its Name, which is the interest ID used as its
    ''' key. It only goes down into checked nodes.
    ''' </summary>
    Private Sub SaveNodes(ByVal nParentNodes As TreeNodeCollection)
        Dim CurrAdrIntLink As AdrInteressenLink
        For Each CurrNode As TreeNode In nParentNodes
            If CurrNode.Checked Then
                Dim CurrAdrInteresse As AdrInteresse = m_AdrIntColl.Item(CurrNode.Name)

                CurrAdrIntLink = New AdrInteressenLink
                CurrAdrIntLink.InteressenID = CurrAdrInteresse.InteressenId
                CurrAdrIntLink.AdrInterBezID = CurrAdrInteresse.AdrInterBezID
                CurrAdrIntLink.AdrGruppe = m_Adr.Gruppe
                CurrAdrIntLink.AdrNummer = m_Adr.Nummer
                CurrAdrIntLink.Anlegen()
                SaveNodes(CurrNode.Nodes)
            End If
        Next
    End Sub

    ''' <summary>
    ''' The registry value is stored per group; group 2, for example, uses the key
    ''' "AdrInteressenBaumExpandStatus2".
    ''' </summary>
    Public Sub SaveInteressenBaumExpandStatus()
        Dim SaveStr As String = ""
        SaveStr = SaveNodesExpandStatus(m_Baum.Nodes, SaveStr)
        RegistryStr.SaveSetting(RegistrySection.Programmkonfiguration, "AdrInteressenBaumExpandStatus" & CInt(m_Adr.Gruppe), SaveStr)
    End Sub

    ''' <summary>
    ''' Appends the name of each expanded node followed by "¿", for example "01¿0102¿". Children are
    ''' only visited under expanded nodes, which matches how expansion can be restored from the top
    ''' down.
    ''' </summary>
    Private Function SaveNodesExpandStatus(ByVal nParentNodes As TreeNodeCollection, ByVal nSaveStr As String) As String
        For Each CurrNode As TreeNode In nParentNodes
            If CurrNode.IsExpanded Then
                nSaveStr = nSaveStr & CurrNode.Name & "¿"
                nSaveStr = SaveNodesExpandStatus(CurrNode.Nodes, nSaveStr)
            End If
        Next
        Return nSaveStr
    End Function

    Private Sub LoadInteressenBaumExpandStatus()
        Dim LoadStr As String = RegistryStr.GetSetting(RegistrySection.Programmkonfiguration, "AdrInteressenBaumExpandStatus" & CInt(m_Adr.Gruppe), "")
        ' The trailing separator leaves a final empty entry after the split, and it is looked up
        ' like the others.
        Dim SplitStr() As String = LoadStr.Split("¿"c)
        Dim CurrNode As TreeNode
        For Each TmpStr As String In SplitStr
            If Not TmpStr Is Nothing Then
                CurrNode = UtilControls.GetNodeByKey(m_Baum, TmpStr)
                If Not CurrNode Is Nothing Then
                    CurrNode.Expand()
                End If
            End If
        Next
    End Sub

    Private Function GetInteressenLevelNr(ByVal ID As String) As Integer
        Return CInt(Int((Len(ID) - 1) / 2) + 1)
    End Function

    Private Function GetInteressenParentID(ByVal ID As String) As String
        Dim Level As Integer = GetInteressenLevelNr(ID)
        Dim ParentID As String = ""

        If Level > 1 Then
            ParentID = Left(ID, Level * 2 - 2)
        End If
        Return ParentID
    End Function

    ''' <summary>
    ''' Points m_Baum to a new TreeView holding clones of the top-level nodes, whose clones include
    ''' their subtrees. After this, later changes to the original control no longer reach the
    ''' builder, and Baum returns the copy.
    ''' </summary>
    Public Sub BackUpBaum()
        Dim BackupBaum As New TreeView
        ' The array size equals the root node count, and i starts at 0, so each root fills one
        ' slot in order.
        Dim NewTreeNodeArray(m_Baum.Nodes.Count - 1) As TreeNode
        Dim i As Integer

        For Each CurrNode As TreeNode In m_Baum.Nodes
            NewTreeNodeArray(i) = CType(CurrNode.Clone, TreeNode)
            i = i + 1
        Next

        BackupBaum.Nodes.AddRange(NewTreeNodeArray)
        m_Baum = BackupBaum
    End Sub

    ''' <summary>
    ''' Returns the tree the builder currently works on, which is the backup copy once BackUpBaum
    ''' has run.
    ''' </summary>
    Public ReadOnly Property Baum() As TreeView
        Get
            Return m_Baum
        End Get
    End Property

End Class
