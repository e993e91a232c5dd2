' Builds and edits a four-level tree of Kapitel, Baugruppe, Bauelement and Leistung. It has two
' separate paths. BaumÜberSQLServerFüllen walks the database through SqlConnect, one query per
' level and per item: KapitelEinfügen calls BaugruppenEinfügen, which calls BauelementEinfügen,
' which calls LeistungEinfügen. The other path works through OleDb with the connection string
' strCN. DatenLesen caches four tables in the ts_* fields, and DatenAnzeigen and GetLeistung read
' only from that cache, so DatenLesen must run first. DatenSchreiben, DatenÜberschreiben and
' DatenLöschen change the database directly. MakeNodeKey gives the "a;b;c;d" key format used for
' node names and for the LeistungNodes collection.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Controls
Imports quatero.RALDEREL.Export


Module DB_Objects

''' <summary>
''' Module-level cache tables. They are filled only by DatenLesen and read by DatenAnzeigen and
''' GetLeistung. Until DatenLesen has run they are Nothing.
''' </summary>
Dim ts_kapitel As DataTable
Dim ts_baugruppe As DataTable
Dim ts_bauelement As DataTable
Dim ts_leistung As DataTable
Public objCN As System.Data.OleDb.OleDbConnection


''' <summary>
''' Each OleDb method in this module opens its own connection from this string.
''' </summary>
Public strCN As String = ""           ' Connectionstring
''' <summary>
''' GetNextLstNr converts these three IDs with CLng. They must therefore hold numeric text whenever
''' a Leistung is pasted through DatenSchreiben; an empty string would make CLng raise.
''' </summary>
Public strKapitelID As String = ""
Public strBaugruppeID As String = ""
Public strBauelementID As String = ""
Public strLeistungID As String = ""

'Für NodeKeyGenration
'#########################
Private Enum TypNodeTiefe
    Kapitel = 1
    Baugruppe = 2
    Bauelement = 3
    KapitelUnterteilung = 4
    BaugruppeUnterteilung = 5
    BauelementUnterteilung = 6
End Enum
'#########################

'Wird gebraucht, damit man aus der Subroutine, welche nachlädt, ausstzen kann.
'#########################
Public strActiveNodeFullPath As String = ""
''' <summary>
''' These are set only while BaumÜberSQLServerFüllen runs. That lets the nested insert subs hand
''' them to the node constructors without passing them through every call.
''' </summary>
Private objKapitelInfoTextBox As EvrovanTextBox
Private objBaugruppeInfoTextBox As EvrovanTextBox
Private objBauelementInfoTextBox As EvrovanTextBox
'#########################

Public Sub BaumÜberSQLServerFüllen(objTV As evrovanRALDERELTreeView, ByRef LeistungNodes As Collection, KapitelInfoTextBox As EvrovanTextBox, BaugruppeINfoTextBox As EvrovanTextBox, BauelementInfoTextBox As EvrovanTextBox, ReloadTreeSub As clsRALDERELTreeNode.ReloadTree)
    ' Clears objTV and refills it from the database, one Kapitel at a time. LeistungNodes is ByRef
    ' and is replaced with a new collection, so the caller's variable receives every Leistung node
    ' under its "KapitelTeilID;BaugruppeTeilID;BauelementTeilID;LeistungID" key.
    Dim TreeNodeGrundwert(0 To 6) As TreeNode
    Dim GrundNodes As Collection
    Dim objStartRALDEREL As frmStartRALDEREL
    Dim dr As Data.DataRow
    Dim ds As Data.DataSet
    Dim DBZugriff As clsRALDERELDatenzugriff = New clsRALDERELDatenzugriff

    ' A single GrundNodes collection is shared by all chapters of one fill. A Leistung can
    ' therefore find its Grundwert node anywhere that was loaded earlier in the same run.
    GrundNodes = New Collection

    ' The start form is shown with a wait cursor. Application.DoEvents lets it paint before the
    ' long, blocking load begins.
    objStartRALDEREL = New frmStartRALDEREL
    objStartRALDEREL.Show()
    objStartRALDEREL.UseWaitCursor = True
    Application.DoEvents()

    objKapitelInfoTextBox = KapitelInfoTextBox
    objBaugruppeInfoTextBox = BaugruppeINfoTextBox
    objBauelementInfoTextBox = BauelementInfoTextBox

    ' This query runs before the Try, so an error here goes to the caller and not to the MsgBox
    ' below.
    ds = SqlConnect.OpenDataset("SELECT * FROM RALDEREL_tabKapitel ORDER BY KapitelID")

    objTV.Nodes.Clear()
    ' BeginUpdate suppresses repainting of the tree until EndUpdate, so the many Nodes.Add calls
    ' of the nested subs do not redraw one by one.
    objTV.BeginUpdate()

    Try
        LeistungNodes = New Collection()
        For Each dr In ds.Tables(0).Rows
            ' Each chapter row triggers the whole nested load for that chapter. An exception at
            ' any depth leaves this loop, and the nodes added so far stay in the tree.
            KapitelEinfügen(DBZugriff, GrundNodes, LeistungNodes, dr.Item("KapitelID"), objTV, ReloadTreeSub)
        Next

        ' The text-box references are released only on success. After an exception they stay set
        ' until the next fill.
        objKapitelInfoTextBox = Nothing
        objBaugruppeInfoTextBox = Nothing
        objBauelementInfoTextBox = Nothing

    Catch ex As Exception
        ' Any error from the nested inserts ends up here, including a missing row or a duplicate
        ' collection key.
        MsgBox("Fehler bei Datenselektion: " + ex.Message)
    End Try

    ' EndUpdate and Close run on both the success and the error path, so the tree always repaints
    ' again and the start form always closes.
    objTV.EndUpdate()
    objStartRALDEREL.Close()

End Sub

''' <summary>
''' Adds one chapter to the root of objTV. A chapter without any subdivision rows is skipped. With
''' more than one subdivision row it gets a parent node with one child per subdivision; otherwise a
''' single node stands for it.
''' </summary>
Private Sub KapitelEinfügen(DBZugriff As clsRALDERELDatenzugriff, GrundNodes As Collection, LeistungNodes As Collection, KapitelID As Integer, objTV As evrovanRALDERELTreeView, ReloadTreeSub As clsRALDERELTreeNode.ReloadTree)
    Dim dr As Data.Datarow
    Dim dsKapitelteilID As DataSet
    Dim dsKapunt As DataSet
    Dim objKapitel As clsRALDERELTreeNodeKapitel
    Dim objKapitelUnterteilung As clsRALDERELTreeNodeKapitelUnterteilung

    ' Kapitel nachladen
    dsKapitelteilID = SqlConnect.OpenDataset("SELECT KapitelID FROM RALDEREL_tabKapitelUnterteilung WHERE KapitelID=" + CStr(KapitelID) + " GROUP BY KapitelID HAVING COUNT(KapitelID)>1")
    ' Returns one row per subdivision, each carrying the chapter name together with its
    ' KapitelTeilID and Bezeichnung.
    dsKapunt = SqlConnect.OpenDataset("SELECT RALDEREL_tabKapitel.KapitelName, RALDEREL_tabKapitel.KapitelID, RALDEREL_tabKapitelUnterteilung.KapitelTeilID, RALDEREL_tabKapitelUnterteilung.Bezeichnung FROM RALDEREL_tabKapitel INNER JOIN RALDEREL_tabKapitelUnterteilung ON RALDEREL_tabKapitel.KapitelID = RALDEREL_tabKapitelUnterteilung.KapitelID WHERE RALDEREL_tabKapitel.KapitelID=" + CStr(KapitelID) + " ORDER BY RALDEREL_tabKapitel.KapitelID")
    If dsKapunt.Tables(0).Rows.Count > 0 Then
        dr = dsKapunt.Tables(0).Rows.Item(0)
        ' The first query returns a row only when the chapter has more than one subdivision.
        ' Example: subdivisions 31 and 32 give a parent node with children "Name (Bez31)" and
        ' "Name (Bez32)", whose Names are "31;0;0;0" and "32;0;0;0".
        If dsKapitelteilID.Tables(0).Rows.Count > 0 Then
            ' The parent node takes the first row's KapitelTeilID and gets no Name, so only the
            ' child nodes carry keys.
            objKapitel = objTV.Nodes(objTV.Nodes.Add(New clsRALDERELTreeNodeKapitel(DBZugriff, objKapitelInfoTextBox, dr.Item("KapitelID"), dr.Item("KapitelTeilID"), dr.Item("KapitelTeilID"), dr.Item("Kapitelname"), ReloadTreeSub)))
            For Each dr In dsKapunt.Tables(0).Rows
                objKapitelUnterteilung = New clsRALDERELTreeNodeKapitelUnterteilung(DBZugriff, objKapitelInfoTextBox, dr.Item("KapitelID"), dr.Item("KapitelTeilID"), dr.Item("KapitelTeilID"), dr.Item("Kapitelname") & " (" & dr.Item("Bezeichnung") & ")", ReloadTreeSub)
                objKapitelUnterteilung.Name = MakeNodeKey(dr.Item("KapitelTeilID"), 0, 0, 0)
                objKapitel.Nodes.Add(objKapitelUnterteilung)
                ' Baugruppe nachladen
                BaugruppenEinfügen(DBZugriff, GrundNodes, LeistungNodes, dr.Item("KapitelID"), dr.Item("KapitelTeilID"), objKapitelUnterteilung, ReloadTreeSub)
            Next
        Else
            ' Single-subdivision case: dr is still the first row, and the chapter node itself
            ' carries the key and the Baugruppen.
            objKapitel = objTV.Nodes(objTV.Nodes.Add(New clsRALDERELTreeNodeKapitel(DBZugriff, objKapitelInfoTextBox, dr.Item("KapitelID"), dr.Item("KapitelTeilID"), dr.Item("KapitelTeilID"), dr.Item("Kapitelname"), ReloadTreeSub)))
            objKapitel.Name = MakeNodeKey(dr.Item("KapitelTeilID"), 0, 0, 0)
            ' Baugruppe nachladen
            BaugruppenEinfügen(DBZugriff, GrundNodes, LeistungNodes, dr.Item("KapitelID"), dr.Item("KapitelTeilID"), objKapitel, ReloadTreeSub)
        End If
    End If
End Sub

''' <summary>
''' Adds all Baugruppen of the chapter below objParentNode. The list is taken by KapitelID, and the
''' subdivisions are narrowed to the current KapitelTeilID. The same one-node or
''' parent-with-children rule as for chapters applies.
''' </summary>
Private Sub BaugruppenEinfügen(DBZugriff As clsRALDERELDatenzugriff, GrundNodes As Collection, LeistungNodes As Collection, KapitelID As Integer, KapitelTeilID As Integer, objParentNode As clsRALDERELTreeNode, ReloadTreeSub As clsRALDERELTreeNode.ReloadTree)
    Dim dsBG As DataSet
    Dim dsBGU As DataSet
    Dim dr As Data.DataRow
    Dim dr2 As Data.DataRow
    Dim objBaugruppe As clsRALDERELTreeNodeBaugruppe
    Dim objBaugruppeUnterteilung As clsRALDERELTreeNodeBaugruppeUnterteilung

    dsBG = SqlConnect.OpenDataset("SELECT * FROM RALDEREL_tabBaugruppe WHERE FID_KapitelID=" + CStr(KapitelID))
    For Each dr2 In dsBG.Tables(0).Rows
        ' There is one join query per Baugruppe. It returns that Baugruppe's subdivisions that
        ' belong to the given KapitelTeilID.
        dsBGU = SqlConnect.OpenDataset("SELECT RALDEREL_tabBaugruppe.BaugruppeName, RALDEREL_tabBaugruppe.BaugruppeID, RALDEREL_tabBaugruppeUnterteilung.BaugruppeTeilID, RALDEREL_tabBaugruppeUnterteilung.Bezeichnung FROM RALDEREL_tabBaugruppe INNER JOIN RALDEREL_tabBaugruppeUnterteilung ON RALDEREL_tabBaugruppe.BaugruppeID = RALDEREL_tabBaugruppeUnterteilung.BaugruppeID AND RALDEREL_tabBaugruppe.FID_KapitelID = RALDEREL_tabBaugruppeUnterteilung.FID_KapitelID WHERE RALDEREL_tabBaugruppe.FID_KapitelID=" + CStr(KapitelID) + " AND RALDEREL_tabBaugruppeUnterteilung.KapitelTeilID=" + CStr(KapitelTeilID) + " AND RALDEREL_tabBaugruppe.BaugruppeID=" & dr2.Item("BaugruppeID") & " ORDER BY RALDEREL_tabBaugruppe.BaugruppeID")
        ' More than one subdivision gives a parent node plus one child node per subdivision. Each
        ' child then receives its own Bauelemente.
        If dsBGU.Tables(0).Rows.Count > 1 Then
            dr = dsBGU.Tables(0).Rows.Item(0)
            objBaugruppe = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeBaugruppe(DBZugriff, objBaugruppeInfoTextBox, KapitelID, KapitelTeilID, dr.Item("BaugruppeID"), dr.Item("BaugruppeTeilID"), dr.Item("BaugruppeID"), dr.Item("Baugruppename"), ReloadTreeSub)))
            dr = Nothing
            For Each dr In dsBGU.Tables(0).Rows
                objBaugruppeUnterteilung = New clsRALDERELTreeNodeBaugruppeUnterteilung(DBZugriff, objBaugruppeInfoTextBox, KapitelID, KapitelTeilID, dr.Item("BaugruppeID"), dr.Item("BaugruppeTeilID"), dr.Item("BaugruppeTeilID"), dr.Item("Baugruppename") & " (" & dr.Item("Bezeichnung") & ")", ReloadTreeSub)
                ' Key example: KapitelTeilID 31 with BaugruppeTeilID 2 gives "31;2;0;0".
                objBaugruppeUnterteilung.Name = MakeNodeKey(KapitelTeilID, dr.item("Baugruppeteilid"), 0, 0)
                objBaugruppe.Nodes.Add(objBaugruppeUnterteilung)
                ' Bauelement nachladen
                BauelementEinfügen(DBZugriff, GrundNodes, LeistungNodes, KapitelID, KapitelTeilID, dr.Item("Baugruppeid"), dr.Item("BaugruppeTeilID"), objBaugruppeUnterteilung, ReloadTreeSub)
            Next
        Else
            ' This branch expects at least one subdivision row for each Baugruppe under this
            ' KapitelTeilID. Rows.Item(0) raises if there is none, and the caller's Catch ends the
            ' load.
            dr = dsBGU.Tables(0).Rows.Item(0)
            objBaugruppe = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeBaugruppe(DBZugriff, objBaugruppeInfoTextBox, KapitelID, KapitelTeilID, dr.Item("BaugruppeID"), dr.Item("BaugruppeTeilID"), dr.Item("BaugruppeID"), dr.Item("Baugruppename"), ReloadTreeSub)))
            objBaugruppe.Name = MakeNodeKey(KapitelTeilID, dr.Item("BaugruppeTeilID"), 0, 0)
            BauelementEinfügen(DBZugriff, GrundNodes, LeistungNodes, KapitelID, KapitelTeilID, dr.Item("BaugruppeID"), dr.Item("BaugruppeTeilID"), objBaugruppe, ReloadTreeSub)
            dr = Nothing
        End If
    Next

End Sub

''' <summary>
''' Adds the Bauelemente of one Baugruppe subdivision below objParentNode. When a Bauelement has
''' several subdivisions, GlobalVar.BauelementUndUnterteilungAnzeigen decides between two layouts: a
''' parent node with child nodes, or one flat node per subdivision.
''' </summary>
Private Sub BauelementEinfügen(DBZugriff As clsRALDERELDatenzugriff, GrundNodes As Collection, LeistungNodes As Collection, KapitelID As Integer, KapitelTeilID As Integer, BaugruppeID As Integer, BaugruppeTeilID As Integer, objParentNode As clsRALDERELTreeNode, ReloadTreeSub As clsRALDERELTreeNode.ReloadTree)
    Dim dsBE As DataSet
    Dim dsBEU As DataSet
    Dim dr3 As DataRow
    Dim dr4 As DataRow
    Dim objBauelementUnterteilung As clsRALDERELTreeNodeBauelementUnterteilung
    Dim objBauelement As clsRALDERELTreeNodeBauelement

    ' The Bauelemente are selected by the main IDs. The subdivision filter uses the TeilIDs in the
    ' query below.
    dsBE = SqlConnect.OpenDataset("SELECT * FROM RALDEREL_tabBauelement WHERE FID_KapitelID=" + CStr(KapitelID) + " AND FID_BaugruppeID=" + CStr(BaugruppeID))
    For Each dr3 In dsBE.Tables(0).Rows
        ' One row per subdivision of this Bauelement that belongs to the given KapitelTeilID and
        ' BaugruppeTeilID.
        dsBEU = SqlConnect.OpenDataset("SELECT RALDEREL_tabBauelement.BauelementName, RALDEREL_tabBauelement.BauelementID, RALDEREL_tabBauelementUnterteilung.BauelementTeilID, RALDEREL_tabBauelementUnterteilung.Bezeichnung FROM RALDEREL_tabBauelement INNER JOIN RALDEREL_tabBauelementUnterteilung ON RALDEREL_tabBauelement.BauelementID = RALDEREL_tabBauelementUnterteilung.BauelementID AND RALDEREL_tabBauelement.FID_KapitelID = RALDEREL_tabBauelementUnterteilung.FID_KapitelID AND RALDEREL_tabBauelement.FID_BaugruppeID = RALDEREL_tabBauelementUnterteilung.FID_BaugruppeID WHERE RALDEREL_tabBauelementUnterteilung.KapitelTeilID=" + CStr(KapitelTeilID) + " AND RALDEREL_tabBauelementUnterteilung.BaugruppeTeilID=" + CStr(BaugruppeTeilID) + " AND RALDEREL_tabBauelementUnterteilung.BauelementID=" & dr3.Item("BauelementID") & " ORDER BY RALDEREL_tabBauelement.BauelementID")
        If dsBEU.Tables(0).Rows.Count > 1 Then
            If GlobalVar.BauelementUndUnterteilungAnzeigen Then
                dr4 = dsBEU.Tables(0).Rows.Item(0)
                ' The parent node is built with an empty Bezeichnung and gets no Name. The
                ' subdivision text goes to the child nodes instead.
                objBauelement = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeBauelement(DBZugriff, objBauelementInfoTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("BauelementID"), dr4.Item("BauelementTeilID"), dr4.Item("BauelementID"), dr4.Item("Bauelementname"), "", ReloadTreeSub)))
                dr4 = Nothing
                For Each dr4 In dsBEU.Tables(0).Rows
                    objBauelementUnterteilung = New clsRALDERELTreeNodeBauelementUnterteilung(DBZugriff, objBauelementInfoTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("BauelementID"), dr4.Item("BauelementTeilID"), dr4.Item("BauelementTeilID"), dr4.Item("Bauelementname"), dr4.Item("Bezeichnung"), ReloadTreeSub)
                    ' Key example: 31, 2 and BauelementTeilID 5 give "31;2;5;0".
                    objBauelementUnterteilung.Name = MakeNodeKey(KapitelTeilID, BaugruppeTeilID, dr4.Item("BauelementTeilID"), 0)
                    objBauelement.Nodes.Add(objBauelementUnterteilung)
                    LeistungEinfügen(DBZugriff, GrundNodes, LeistungNodes, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("Bauelementid"), dr4.Item("BauelementTeilID"), objBauelementUnterteilung, ReloadTreeSub)
                Next
            Else
                ' Flat layout: each subdivision becomes its own Bauelement node directly under
                ' objParentNode, carrying its Bezeichnung. The keys match those of the other
                ' layout, so lookups by key work with either setting.
                For Each dr4 In dsBEU.Tables(0).Rows
                    objBauelement = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeBauelement(DBZugriff, objBauelementInfoTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("BauelementID"), dr4.Item("BauelementTeilID"), dr4.Item("BauelementID"), dr4.Item("Bauelementname"), dr4.Item("Bezeichnung"), ReloadTreeSub)))
                    objBauelement.Name = MakeNodeKey(KapitelTeilID, BaugruppeTeilID, dr4.Item("BauelementTeilID"), 0)
                    LeistungEinfügen(DBZugriff, GrundNodes, LeistungNodes, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("Bauelementid"), dr4.Item("BauelementTeilID"), objBauelement, ReloadTreeSub)
                Next
            End If
        Else
            ' Rows.Item(0) is read outside the Try below, so an empty result still reaches the
            ' caller's Catch.
            dr4 = dsBEU.Tables(0).Rows.Item(0)
            ' This Try only covers this single Bauelement. Its error is printed to the debug
            ' output and the loop goes on with the next Bauelement.
            Try
                objBauelement = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeBauelement(DBZugriff, objBauelementInfoTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("BauelementID"), dr4.Item("BauelementTeilID"), dr4.Item("BauelementID"), dr4.Item("Bauelementname"), "", ReloadTreeSub)))
                objBauelement.Name = MakeNodeKey(KapitelTeilID, BaugruppeTeilID, dr4.Item("BauelementTeilID"), 0)
                LeistungEinfügen(DBZugriff, GrundNodes, LeistungNodes, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, dr4.Item("BauelementID"), dr4.Item("BauelementTeilID"), objBauelement, ReloadTreeSub)
            Catch ex As Exception
                Debug.Print(ex.Message)
            End Try
            dr4 = Nothing
        End If
    Next
End Sub


''' <summary>
''' Adds the Leistungen of one fully addressed Bauelement subdivision. It links each non-Grundwert
''' row to its Grundwert node and registers every node in LeistungNodes.
''' </summary>
Private Sub LeistungEinfügen(DBZugriff As clsRALDERELDatenzugriff, GrundNodes As Collection, LeistungNodes As Collection, KapitelID As Integer, KapitelTeilID As Integer, BaugruppeID As Integer, BaugruppeTeilID As Integer, BauelementID As Integer, BauelementTeilID As Integer, objParentNode As clsRALDERELTreeNode, ReloadTreeSub As clsRALDERELTreeNode.ReloadTree)
    Dim dsL As DataSet
    Dim dr5 As DataRow
    Dim objLeistung As clsRALDERELTreeNodeLeistung

    ' Sorting IstGrundwert descending puts the Grundwert rows first. They are then already in
    ' GrundNodes when the dependent rows of the same result look them up below.
    dsL = SqlConnect.OpenDataset("SELECT RALDEREL_tabLeistungLohnminuten.*, RALDEREL_tabLeistung.LeistungText FROM RALDEREL_tabLeistung INNER JOIN RALDEREL_tabLeistungLohnminuten ON RALDEREL_tabLeistung.LeistungID = RALDEREL_tabLeistungLohnminuten.LeistungID WHERE FID_KapitelID=" + CStr(KapitelID) + " AND FID_BaugruppeiD=" + CStr(BaugruppeID) + " AND FID_BauelementID=" + CStr(BauelementID) + " AND KapitelTeilID=" + CStr(KapitelTeilID) + " AND BaugruppeTeilID=" + CStr(BaugruppeTeilID) + " AND BauelementTeilID=" + CStr(BauelementTeilID) + " ORDER BY RALDEREL_tabLeistungLohnminuten.IstGrundwert DESC")
    For Each dr5 In dsL.Tables(0).Rows
        objLeistung = objParentNode.Nodes(objParentNode.Nodes.Add(New clsRALDERELTreeNodeLeistung(DBZugriff, KapitelID, BaugruppeID, BauelementID, dr5.Item("LeistungID"), dr5.Item("Leistungid"), dr5.Item("LeistungText"), ReloadTreeSub)))
        ' The row values are copied into the node's properties one by one. The constructor above
        ' receives only the IDs and the text.
        objLeistung.KapitelTeilID = dr5.Item("KapitelTeilID")
        objLeistung.BaugruppeTeilID = dr5.Item("BaugruppeTeilID")
        objLeistung.BauelementTeilID = dr5.Item("BauelementTeilid")
        objLeistung.LeistungID = dr5.Item("LeistungID")
        objLeistung.Ausführung = dr5.Item("Ausführung")
        objLeistung.Zyklus = dr5.Item("Zyklus")
        objLeistung.LohnMinutenFaktor = dr5.Item("FaktorGrundLohnminuten")
        objLeistung.IstGrundwert = dr5.Item("IstGrundwert")
        objLeistung.LohnMinutenAbsolut = dr5.Item("Lohnminutenabsolut")
        objLeistung.LohnMinuten = dr5.Item("Lohnminuten")
        ' The node Name uses the same format as the LeistungNodes key built below, so the two
        ' always match for a node.
        objLeistung.Name = MakeNodeKey(objLeistung.KapitelTeilID, objLeistung.BaugruppeTeilID, objLeistung.BauelementTeilID, objLeistung.LeistungID)

        ' A Grundwert is stored under its GetNummer() value. Collection.Add raises
        ' ArgumentException if that key already exists, and the caller's Catch receives it.
        If objLeistung.IstGrundwert Then
            GrundNodes.Add(objLeistung, objLeistung.GetNummer())
        Else
            Try
                ' A missing GetNummer() key makes this lookup raise, and the Catch then reaches
                ' Stop, which halts in the debugger.
                objLeistung.GrundwertNode = GrundNodes(objLeistung.GetNummer())
                objLeistung.GrundwertNode.AddChildNode(objLeistung)
            Catch ex As Exception
                Stop
            End Try
        End If

        ' Runs after all the property assignments above, so a freshly loaded node starts with its
        ' dirty state set to False.
        objLeistung.SetDirty(False)

        With objLeistung
            ' A second Leistung with the same four key parts makes Collection.Add raise here.
            LeistungNodes.Add(Key:=.KapitelTeilID & ";" & .BaugruppeTeilID & ";" & .BauelementTeilID & ";" & .LeistungID, Item:=objLeistung)
        End With

    Next dr5
End Sub


''' <summary>
''' Loads the whole content of tabKapitel, tabBaugruppe, tabBauelement and tabLeistung into the
''' cache tables. DatenAnzeigen and GetLeistung work only from this snapshot, so later database
''' changes are seen only after this runs again.
''' </summary>
Public Sub DatenLesen()

    Dim cnDataReader As System.Data.OleDb.OleDbConnection
    Dim strSQL As String
    Dim objCmdKap As OleDb.OleDbCommand
    Dim objCmdBG As OleDb.OleDbCommand
    Dim objCmdBE As OleDb.OleDbCommand
    Dim objCmdLST As OleDb.OleDbCommand

    cnDataReader = New OleDb.OleDbConnection(strCN)

    Try
        ' A failed Open only shows a message. The following ExecuteReader calls then raise,
        ' because OleDbCommand needs an open connection.
        cnDataReader.Open()
    Catch exDBLesen As Exception
        MsgBox(exDBLesen.Message)
    End Try

    'SQL festlegen
    strSQL = "SELECT * FROM [tabKapitel]"
    'Command erzeugen
    objCmdKap = New OleDb.OleDbCommand(strSQL, cnDataReader)
    'DataTable erzeugen
    ts_kapitel = New DataTable("Kapitel")
    'Reader in Tabelle importieren
    ts_kapitel.Load(objCmdKap.ExecuteReader)

    'SQL festlegen
    strSQL = "SELECT * FROM [tabBaugruppe]"
    'Command erzeugen
    objCmdBG = New OleDb.OleDbCommand(strSQL, cnDataReader)
    'DataTable erzeugen
    ts_baugruppe = New DataTable("Baugruppe")
    'Reader in Tabelle importieren
    ts_baugruppe.Load(objCmdBG.ExecuteReader)

    'SQL festlegen
    strSQL = "SELECT * FROM [tabBauelement]"
    'Command erzeugen
    objCmdBE = New OleDb.OleDbCommand(strSQL, cnDataReader)
    'DataTable erzeugen
    ts_bauelement = New DataTable("Bauelement")
    'Reader in Tabelle importieren
    ts_bauelement.Load(objCmdBE.ExecuteReader)

    'SQL festlegen
    strSQL = "SELECT * FROM [tabLeistung]"
    'Command erzeugen
    objCmdLST = New OleDb.OleDbCommand(strSQL, cnDataReader)
    'DataTable erzeugen
    ts_leistung = New DataTable("Leistung")
    'Reader in Tabelle importieren
    ts_leistung.Load(objCmdLST.ExecuteReader)

    AppWait(enuWaitMethode.DoEvents, 1)

End Sub

''' <summary>
''' Builds the tree from the cached tables alone and touches no database. Columns are read by
''' position, so the column order returned by SELECT * in DatenLesen decides which field lands
''' where.
''' </summary>
Public Sub DatenAnzeigen(ByRef trvL As evrovanRALDERELTreeView)

    Dim strSelectionCriteria As String
    Dim drKap As DataRow
    Dim drBG As DataRow
    Dim drBE As DataRow
    Dim drLST As DataRow

    trvL.Nodes.Clear()

    ' Gruppennamen hinzufügen
    strSelectionCriteria = "KapitelID > '0'"
    ' The filter and sort expressions are evaluated by DataTable.Select against the cached
    ' columns.
    For Each drKap In ts_kapitel.Select(strSelectionCriteria, "KapitelID ASC")
        Dim nodeKapitel As New clsRALDERELTreeNodeKapitel
        ' Names hold only the ID of their own level. A Baugruppe 2 therefore has the Name "2"
        ' under every chapter, so names are unique only among siblings.
        nodeKapitel.Name = drKap(0)
        nodeKapitel.Tag = "Kap"
        nodeKapitel.SelectedImageKey = "Kapitel"
        nodeKapitel.StateImageKey = "Kapitel"
        nodeKapitel.ImageKey = "Kapitel"
        nodeKapitel.Text = drKap(0) & ".  " & drKap(1)

        ' Baugruppe hinzufügen
        strSelectionCriteria = "FID_KapitelID = '" & drKap(0) & "'"
        ' Baugruppen are matched to the chapter through FID_KapitelID, using the chapter's ID from
        ' column 0.
        For Each drBG In ts_baugruppe.Select(strSelectionCriteria, "BaugruppeID ASC")
            Dim nodeBaugruppe As New clsRALDERELTreeNodeBaugruppe
            nodeBaugruppe.Name = drBG(1)
            nodeBaugruppe.Tag = "BG"
            nodeBaugruppe.StateImageKey = "Baugruppe"
            nodeBaugruppe.SelectedImageKey = "Baugruppe"
            nodeBaugruppe.ImageKey = "Baugruppe"
            ' Text example: row (3, 2, "Dach") gives "3.2.  Dach".
            nodeBaugruppe.Text = drBG(0) & "." & drBG(1) & ".  " & drBG(2)


            ' Bauelement hinzufügen
            strSelectionCriteria = "FID_KapitelID = '" & drBG(0) & "' AND FID_BaugruppeID = '" & drBG(1) & "'"
            For Each drBE In ts_bauelement.Select(strSelectionCriteria, "BauelementID ASC")
                ' Components here are plain TreeNodes, while the other levels use clsRALDERELTreeNode
                ' types.
                Dim nodeBauelement As New TreeNode
                nodeBauelement.Name = drBE(2)
                nodeBauelement.Tag = "BE"
                nodeBauelement.SelectedImageKey = "Bauelement"
                nodeBauelement.StateImageKey = "Bauelement"
                nodeBauelement.ImageKey = "Bauelement"
                ' Text example: row (3, 2, 1, "Rinne") gives "3.2.1.  Rinne".
                nodeBauelement.Text = drBE(0) & "." & drBE(1) & "." & drBE(2) & ".  " & drBE(3)

                ' Leistung hinzufügen
                strSelectionCriteria = "FID_KapitelID = '" & drBE(0) & "' AND FID_BaugruppeID = '" & drBE(1) & "' AND FID_BauelementID = '" & drBE(2) & "'"
                For Each drLST In ts_leistung.Select(strSelectionCriteria, "LeistungID ASC")
                    Dim nodeLeistung As New clsRALDERELTreeNodeLeistung
                    nodeLeistung.Name = drLST(3)
                    nodeLeistung.Tag = "Lst"
                    ' Text example: row (3, 2, 1, 4, "Reinigen") gives "3.2.1.4.  Reinigen".
                    nodeLeistung.Text = drLST(0) & "." & drLST(1) & "." & drLST(2) & "." & drLST(3) & ".  " & drLST(4)
                    nodeBauelement.Nodes.Add(nodeLeistung)
                Next
                ' Each child is added to its parent only after its own children are complete. The
                ' finished chapter goes into trvL at the end of its loop pass.
                nodeBaugruppe.Nodes.Add(nodeBauelement)
            Next
            nodeKapitel.Nodes.Add(nodeBaugruppe)
        Next
        trvL.Nodes.Add(nodeKapitel)

    Next

End Sub


    ''' <summary>
    ''' Inserts a new row at the given level. With lngColIdx &gt; 0 the values come from
    ''' colCopyPaste and the number from GetNextLstNr; otherwise they come from a dialog. On Error
    ''' Resume Next skips any failing statement, so a failed insert gives no message.
    ''' </summary>
    Public Sub DatenSchreiben(ByVal lngEbene As enuEbene, Optional ByVal strID_Kap As String = "", Optional ByVal strID_BG As String = "", Optional ByVal strID_BE As String = "", Optional ByVal lngColIdx As Long = 0)

        On Error Resume Next
        Dim cnDataReader As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strCN)
        Dim objCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim objNeu As frmNeu = New frmNeu
        Dim objLeistung As frmLeistung = New frmLeistung
        Dim lstTemp As structLeistung

        Dim strNr As String = ""
        Dim strBeschr As String = ""
        Dim strAusführung As String = ""
        Dim strZyklus As String = ""
        Dim strLohnminuten As String = "0"
        Dim strSQL As String = ""

        If lngEbene = enuEbene.Leistung Then
            ' lngColIdx is a 1-based Collection index, so 0 means that no pasted entry is used.
            If lngColIdx > 0 Then
                'Daten aus Collection verwenden
                lstTemp = colCopyPaste.Item(lngColIdx)
                'ID neu berechnen
                strNr = GetNextLstNr()
                strBeschr = lstTemp.Text
                strAusführung = lstTemp.Ausführung
                strZyklus = lstTemp.Zyklus
                ' Val accepts only a dot as the decimal separator. "2,5" therefore becomes "2.5"
                ' and later 2.5, where it would otherwise become 2.
                strLohnminuten = Replace(lstTemp.Lohnminute, ",", ".")
            Else
                objLeistung.ShowDialog()
                strNr = objLeistung.txtNr.Text
                strBeschr = objLeistung.txtBeschr.Text
                strAusführung = objLeistung.cboAusführung.Text
                strZyklus = objLeistung.cboZyklus.Text
                strLohnminuten = Replace(objLeistung.txtLohnminuten.Text, ",", ".")
                objLeistung = Nothing
            End If
        Else
            objNeu.lngEbene = lngEbene
            objNeu.ShowDialog()
            strNr = objNeu.KapitelID.Text
            objNeu = Nothing
        End If

        ' strBeschr.Length is an Integer, so And works bitwise here. True is -1, and -1 And 5
        ' gives 5, which counts as True; a length of 0 gives 0, which counts as False.
        If strNr.Length > 0 And strBeschr.Length Then
            Select Case lngEbene
                Case enuEbene.Kapitel
                    ' OleDb binds parameters by position to the ? marks and ignores their names.
                    ' The AddWithValue calls must therefore follow the column order of the SQL.
                    strSQL = "INSERT INTO [tabKapitel] ([KapitelID], [KapitelName]) VALUES (?, ?)"
                    objCmd.Parameters.AddWithValue("@KapitelID", strNr)
                    objCmd.Parameters.AddWithValue("@KapitelName", strBeschr)
                Case enuEbene.Baugruppe
                    strSQL = "INSERT INTO [tabBaugruppe] ([FID_KapitelID], [BaugruppeID], [BaugruppeName]) VALUES (?, ?, ?)"
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", strID_Kap)
                    objCmd.Parameters.AddWithValue("@BaugruppeID", strNr)
                    objCmd.Parameters.AddWithValue("@BaugruppeName", strBeschr)
                Case enuEbene.Bauelement
                    strSQL = "INSERT INTO [tabBauelement] ([FID_KapitelID], [FID_BaugruppeID], [BauelementID], [BauelementName]) VALUES (?, ?, ?, ?)"
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", strID_Kap)
                    objCmd.Parameters.AddWithValue("@FID_BaugruppeID", strID_BG)
                    objCmd.Parameters.AddWithValue("@BauelementID", strNr)
                    objCmd.Parameters.AddWithValue("@BauelementName", strBeschr)
                Case enuEbene.Leistung
                    strSQL = "INSERT INTO [tabLeistung] ([FID_KapitelID], [FID_BaugruppeID], [FID_BauelementID], [LeistungID], [LeistungText], [Ausführung], [Zyklus], [Lohnminuten]) VALUES (?, ?, ?, ?, ?, ?, ?, ?)"
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", strID_Kap)
                    objCmd.Parameters.AddWithValue("@FID_BaugruppeID", strID_BG)
                    objCmd.Parameters.AddWithValue("@FID_BauelementID", strID_BE)
                    objCmd.Parameters.AddWithValue("@LeistungID", strNr)
                    objCmd.Parameters.AddWithValue("@LeistungText", strBeschr)
                    objCmd.Parameters.AddWithValue("@Ausführung", strAusführung)
                    objCmd.Parameters.AddWithValue("@Zyklus", strZyklus)
                    objCmd.Parameters.AddWithValue("@Lohnminuten", Val(strLohnminuten))
            End Select

            ' The connection is opened only when there is something to insert.
            cnDataReader.Open()
            objCmd.Connection = cnDataReader
            objCmd.CommandText = strSQL
            objCmd.ExecuteNonQuery()
        End If

        AppWait(enuWaitMethode.DoEvents, 1)

    End Sub

    ''' <summary>
    ''' Updates the name or the Leistung fields of one existing row. The IDs arrive as text and are
    ''' converted with CLng. The same positional ? binding applies as in DatenSchreiben.
    ''' </summary>
    Public Sub DatenÜberschreiben(ByVal bytEbene As enuEbene, Optional ByVal strBeschr As String = "", Optional ByVal strAusf As String = "", Optional ByVal strZyklus As String = "", Optional ByVal strLohnmin As String = "", Optional ByVal strID_Kap As String = "", Optional ByVal strID_BG As String = "", Optional ByVal strID_BE As String = "", Optional ByVal strID_Lst As String = "")

        On Error Resume Next
        Dim cnDataReader As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strCN)
        Dim objCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim strSQL As String = ""

        ' An empty description skips the update entirely.
        If strBeschr.Length Then
            Select Case bytEbene
                Case enuEbene.Kapitel
                    strSQL = "UPDATE [tabKapitel] SET [KapitelName] = ? WHERE [KapitelID] = ?"
                    objCmd.Parameters.AddWithValue("@KapitelName", strBeschr)
                    objCmd.Parameters.AddWithValue("@KapitelID", CLng(strID_Kap))
                Case enuEbene.Baugruppe
                    strSQL = "UPDATE [tabBaugruppe] SET [BaugruppeName] = ? WHERE [FID_KapitelID] = ? AND [BaugruppeID] = ?"
                    objCmd.Parameters.AddWithValue("@BaugruppeName", strBeschr)
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                    objCmd.Parameters.AddWithValue("@BaugruppeID", CLng(strID_BG))
                Case enuEbene.Bauelement
                    strSQL = "UPDATE [tabBauelement] SET [BauelementName] = ? WHERE [FID_KapitelID] = ? AND [FID_BaugruppeID] = ? AND [BauelementID] = ?"
                    objCmd.Parameters.AddWithValue("@BauelementName", strBeschr)
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                    objCmd.Parameters.AddWithValue("@FID_BaugruppeID", CLng(strID_BG))
                    objCmd.Parameters.AddWithValue("@BauelementID", CLng(strID_BE))
                Case enuEbene.Leistung
                    ' The SET values come first and the WHERE keys after them, matching the order
                    ' of the ? marks.
                    strSQL = "UPDATE [tabLeistung] SET [LeistungText] = ?, [Ausführung] = ?, [Zyklus] = ?, [Lohnminuten] = ? WHERE [FID_KapitelID] = ? AND [FID_BaugruppeID] = ? AND [FID_BauelementID] = ? AND [LeistungID] = ?"
                    objCmd.Parameters.AddWithValue("@LeistungText", strBeschr)
                    objCmd.Parameters.AddWithValue("@Ausführung", strAusf)
                    objCmd.Parameters.AddWithValue("@Zyklus", strZyklus)
                    objCmd.Parameters.AddWithValue("@Lohnminuten", Val(strLohnmin))
                    objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                    objCmd.Parameters.AddWithValue("@FID_BaugruppeID", CLng(strID_BG))
                    objCmd.Parameters.AddWithValue("@FID_BauelementID", CLng(strID_BE))
                    objCmd.Parameters.AddWithValue("@LeistungID", CLng(strID_Lst))
            End Select

            cnDataReader.Open()
            objCmd.Connection = cnDataReader
            objCmd.CommandText = strSQL
            objCmd.ExecuteNonQuery()
        End If

        AppWait(enuWaitMethode.DoEvents, 1)

    End Sub

    ''' <summary>
    ''' Deletes one row at the given level. With no error handler, a failed CLng, Open or execute
    ''' goes to the caller. The command issues only this single DELETE, so rows at lower levels are
    ''' not deleted by it.
    ''' </summary>
    Public Sub DatenLöschen(ByVal bytEbene As enuEbene, Optional ByVal strID_Kap As String = "", Optional ByVal strID_BG As String = "", Optional ByVal strID_BE As String = "", Optional ByVal strID_Lst As String = "")
        Dim cnDataReader As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strCN)
        Dim objCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim strSQL As String = ""

        Select Case bytEbene
            Case enuEbene.Kapitel
                strSQL = "DELETE FROM [tabKapitel] WHERE [KapitelID] = ?"
                objCmd.Parameters.AddWithValue("@KapitelID", CLng(strID_Kap))
            Case enuEbene.Baugruppe
                strSQL = "DELETE FROM [tabBaugruppe] WHERE [FID_KapitelID] = ? AND [BaugruppeID] = ?"
                objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                objCmd.Parameters.AddWithValue("@BaugruppeID", CLng(strID_BG))
            Case enuEbene.Bauelement
                strSQL = "DELETE FROM [tabBauelement] WHERE [FID_KapitelID] = ? AND [FID_BaugruppeID] = ? AND [BauelementID] = ?"
                objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                objCmd.Parameters.AddWithValue("@FID_BaugruppeID", CLng(strID_BG))
                objCmd.Parameters.AddWithValue("@BauelementID", CLng(strID_BE))
            Case enuEbene.Leistung
                strSQL = "DELETE FROM [tabLeistung] WHERE [FID_KapitelID] = ? AND [FID_BaugruppeID] = ? AND [FID_BauelementID] = ? AND [LeistungID] = ?"
                objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strID_Kap))
                objCmd.Parameters.AddWithValue("@FID_BaugruppeID", CLng(strID_BG))
                objCmd.Parameters.AddWithValue("@FID_BauelementID", CLng(strID_BE))
                objCmd.Parameters.AddWithValue("@LeistungID", CLng(strID_Lst))
        End Select

        ' An Ebene value outside the four cases leaves strSQL empty before it is executed.
        cnDataReader.Open()
        objCmd.Connection = cnDataReader
        objCmd.CommandText = strSQL
        objCmd.ExecuteNonQuery()

        AppWait(enuWaitMethode.DoEvents, 1)

    End Sub

    ''' <summary>
    ''' Looks up one Leistung in the cached tabLeistung snapshot. If several rows match, the last
    ''' one wins. If none matches, an empty structLeistung is returned.
    ''' </summary>
    Public Function GetLeistung(ByVal lngKap As Long, ByVal lngBG As Long, ByVal lngBE As Long, ByVal lngLst As Long) As structLeistung

        Dim dr As DataRow
        Dim drSel() As DataRow
        Dim strSql As String
        Dim lstTemp As structLeistung

        lstTemp = New structLeistung

        strSql = "FID_KapitelID = '" & CStr(lngKap) & "' AND FID_BaugruppeID = '" & CStr(lngBG) & "' AND FID_BauelementID = '" & CStr(lngBE) & "' AND LeistungID = '" & CStr(lngLst) & "'"
        drSel = ts_leistung.Select(strSql)
        For Each dr In drSel
            ' Columns 3 to 7 are read by position: number, text, Ausführung, Zyklus and
            ' Lohnminuten, as in DatenSchreiben's INSERT.
            lstTemp.Nr = dr(3)
            lstTemp.Text = dr(4)
            lstTemp.Ausführung = dr(5)
            lstTemp.Zyklus = dr(6)
            lstTemp.Lohnminute = dr(7)
        Next

        GetLeistung = lstTemp

    End Function

    ''' <summary>
    ''' Returns the next free LeistungID of the Bauelement chosen by strKapitelID, strBaugruppeID
    ''' and strBauelementID.
    ''' </summary>
    Public Function GetNextLstNr() As Long

        Dim cnDataReader As System.Data.OleDb.OleDbConnection = New System.Data.OleDb.OleDbConnection(strCN)
        Dim objCmd As OleDb.OleDbCommand = New OleDb.OleDbCommand
        Dim strSQL As String

        strSQL = "SELECT [LeistungID] FROM [tabLeistung] WHERE [FID_KapitelID] = ? AND [FID_BaugruppeID] = ? AND [FID_BauelementID] = ? ORDER BY [LeistungID] DESC"
        objCmd.Parameters.AddWithValue("@FID_KapitelID", CLng(strKapitelID))
        objCmd.Parameters.AddWithValue("@FID_BaugruppeID", CLng(strBaugruppeID))
        objCmd.Parameters.AddWithValue("@FID_BauelementID", CLng(strBauelementID))
        cnDataReader.Open()
        objCmd.Connection = cnDataReader
        objCmd.CommandText = strSQL
        ' ExecuteScalar returns the first row, which holds the highest ID because of the DESC
        ' sort: 7 gives 8. With no rows it returns Nothing, CLng turns that into 0, and the result
        ' is 1.
        GetNextLstNr = CLng(objCmd.ExecuteScalar) + 1

    End Function

''' <summary>
''' Builds the node key used throughout the tree. For example, (31, 2, 5, 4) gives "31;2;5;4", and
''' unused levels are 0, as in "31;0;0;0".
''' </summary>
Public Function MakeNodeKey(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer) As String
    MakeNodeKey = CStr(KapitelTeilID) & ";" & CStr(BaugruppeTeilID) & ";" & CStr(BauelementTeilID) & ";" & CStr(LeistungID)
End Function

End Module
