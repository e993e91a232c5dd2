' Main window for browsing a tree of work items (Leistungen) grouped by Kapitel, Baugruppe and
' Bauelement. It shows the selected node's entries either in a grid or in an edit panel, and lets
' the user check items for export. The load handler restores the window layout, checks the licence
' and builds the import menu from add-ins. It then sets up the grid columns, fills the tree and
' LeistungNodes, and builds the Jet connection string in strCN from data and security file paths
' kept in the registry. Tree selection and check events all pass through SetID, which stores the
' node in objLastNode so LoadTree can reselect it after a reload. Grid edits are written back to
' node objects found by a "Kapitel;Baugruppe;Bauelement;Leistung" key. Option Compare Text makes
' every string comparison here case-insensitive, so the path checks below treat
' "RALDEREL_DATA.MDW" and "RALDEREL_Data.MDW" as equal.
Option Compare Text

Imports System.IO
Imports System.Data.SqlClient
Imports quatero.RALDEREL.ImportInterface
Imports Quatero.Basis


Public Class frmHaupt
    ''' <summary>
    ''' Set while AfterCheck cascades check marks. Each programmatic change of Checked raises
    ''' AfterCheck again, and this flag makes those nested calls do nothing, so the cascade runs
    ''' once per user click.
    ''' </summary>
    Private blnCheckInProgress As Boolean
    ''' <summary>
    ''' Chooses which view SetID builds: the edit panel when True, the grid when False. It also
    ''' chooses the right-click menu: the node's own edit entries when True, the export variants
    ''' when False.
    ''' </summary>
    Private _RALDERELBaumEditMode As Boolean
    ''' <summary>
    ''' True only while SetID fills the grid or panel. CellValueChanged then ignores changes, and
    ''' RowValidating skips the database write-back, so filling the view never counts as a user
    ''' edit.
    ''' </summary>
    Private blnBeimDatenLaden As Boolean
    Private blnBeiNodeLabelUpdate As Boolean
    Friend Property RALDERELBaumEditMode() As Boolean
        Get
            Return _RALDERELBaumEditMode
        End Get
        Set(ByVal value As Boolean)
            _RALDERELBaumEditMode = value
        End Set
    End Property
    Private objStartForm As frmStartRALDEREL
    ''' <summary>
    ''' Node last passed to SetID; LoadTree uses its four IDs and its expanded state to restore the
    ''' view after a reload.
    ''' </summary>
    Private objLastNode As clsRALDERELTreeNode
    Private _RALDERELApplication As RALDERELApplication
    Public Property RALDERELApplication() As RALDERELApplication
        Get
            Return Me._RALDERELApplication
        End Get
        Set(ByVal value As RALDERELApplication)
            Me._RALDERELApplication = value
        End Set
    End Property
    ''' <summary>
    ''' Callback handed to BaumÜberSQLServerFüllen for rebuilding the tree. The last node is copied
    ''' first, because the reload and the reselection both run SetID, which overwrites objLastNode.
    ''' Reselection goes through ShowLeistung, which raises AfterSelect and so refreshes the grid
    ''' for that node.
    ''' </summary>
    Private Sub LoadTree()
        Dim objLast As clsRALDERELTreeNode = Me.objLastNode

        Me.frmHaupt_Load(Nothing, Nothing)
        If Not IsNothing(objLast) Then
            Me.ShowLeistung(objLast.KapitelTeilID, objLast.BaugruppeTeilID, objLast.BauelementTeilID, objLast.LeistungID)
            ' Restores the expanded state on whatever node ShowLeistung selected, so a reload does
            ' not collapse the branch the user was working in.
            If objLast.IsExpanded Then
                If Me.trvLeistungen.SelectedNode.IsExpanded = False Then
                    Me.trvLeistungen.SelectedNode.Expand()
                End If
            End If
        End If

    End Sub
    ''' <summary>
    ''' Window geometry and splitter distance are stored here so that the load handler can restore
    ''' them on the next start.
    ''' </summary>
    Private Sub frmHaupt_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Forms.UtilForm.SaveWindow(CType(Me, Form), Forms.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize)
        Reg.SetRootKey(Reg.RegKey.Splitter, CStr(Me.EvrovanSplitContainer2.SplitterDistance))
    End Sub
    Private objDaten As New clsRALDERELDatenzugriff
    ''' <summary>
    ''' Besides the Load event, this is called directly with Nothing arguments by LoadTree, the
    ''' import handlers and the settings dialogs to rebuild everything. Each call repeats the steps
    ''' below, except the add-in menu, which blnAddInsGelesen limits to the first successful build.
    ''' </summary>
    Private Sub frmHaupt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim strRegRALDERELData As String
        Dim strRegRALDERELSecure As String
        Dim strP1 As String
        Dim strP2 As String
        Dim strP3 As String
        Dim strP4 As String
        Dim strP5 As String
        Dim strP6 As String

        ' Restore errors are ignored; for example, an empty registry value on first start makes
        ' CInt("") throw, and the splitter then keeps its designer position.
        Try
            Forms.UtilForm.RestoreWindow(Me, False)
            Me.EvrovanSplitContainer2.SplitterDistance = CInt(Reg.GetRootKey(Reg.RegKey.Splitter, ""))
        Catch ex As Exception

        End Try

        ' If the unlock code is not valid, the user is told and an application exit is requested.
        If fktCheckLizenz() = False Then
            MsgBox("Der Freischaltcode ist nicht gültig. Das Programm wird geschlossen.", MsgBoxStyle.Critical, "!!! ACHTUNG !!!")
            Application.Exit()
        End If

        If Val(Reg.GetRootKey(Reg.RegKey.UseSQLServer, "")) <> 0 Or 1 = 1 Then

            Try
                ' Add-in discovery failures are swallowed. blnAddInsGelesen then stays False, so
                ' the next load tries again.
                VerfügbareImportAddInsErmitteln()
            Catch ex As Exception

            End Try

            ' The Betrag format plus the Double value type give these minute columns a non-empty
            ' CellStyle.Format, which lvwLeistungen_CellFormatting applies to numeric values.
            Me.lvwLeistungen.SetColumnFormat("Grundlohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
            Me.lvwLeistungen.Columns("Grundlohnminuten").ValueType = GetType(Double)
            Me.lvwLeistungen.SetColumnFormat("Lohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
            Me.lvwLeistungen.Columns("Lohnminuten").ValueType = GetType(Double)
            Me.lvwLeistungen.SetColumnFormat("FaktorGrundlohnminuten", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
            Me.lvwLeistungen.Columns("FaktorGrundlohnminuten").ValueType = GetType(Double)
            Me.lvwLeistungen.SetColumnFormat("LohnminutenErgebnis", Quatero.Controls.EvrovanDataGridViewColumnFormat.Betrag)
            Me.lvwLeistungen.Columns("LohnminutenErgebnis").ValueType = GetType(Double)

            ' The cell stores ZyklusID and shows Bezeichnung; RowValidating later reads the stored
            ' ID with CInt.
            With CType(Me.lvwLeistungen.Columns("Zyklus"), DataGridViewComboBoxColumn)
                .DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT * FROM RALDEREL_tabZyklus ORDER BY ZyklusID")
                .ValueMember = "ZyklusID"
                .DisplayMember = "Bezeichnung"
            End With
            ' GROUP BY yields each execution variant once, taken only from rows marked as base
            ' values (IstGrundwert<>0).
            With CType(Me.lvwLeistungen.Columns("Ausführung"), DataGridViewComboBoxColumn)
                .DataSource = Quatero.Basis.Datenbank.SqlConnect.GetData("SELECT Ausführung FROM RALDEREL_tabLeistungLohnminuten WHERE IstGrundwert<>0 GROUP BY Ausführung")
                .ValueMember = "Ausführung"
                .DisplayMember = "Ausführung"
            End With

            Try
                ' Fills the tree and the LeistungNodes collection used by the grid handlers, and
                ' registers LoadTree as the routine for later reloads.
                DB_Objects.BaumÜberSQLServerFüllen(Me.trvLeistungen, LeistungNodes, Me.txtKapitel, Me.txtBaugruppe, Me.txtBauelement, AddressOf LoadTree)

                ' A Bauelement preset through SetBauelement is shown right away. MarkBauelementID
                ' collects matching nodes below the root, and the first match (VB Collection
                ' indexes start at 1) is rendered through SetID.
                If intSetBauelementTeilID > 0 Then
                    Dim objCol As New Collection
                    TryCast(Me.trvLeistungen.Nodes(0), clsRALDERELTreeNode).MarkBauelementID(intSetBauelementTeilID, objCol)
                    If objCol.Count > 0 Then
                        SetID(CType(objCol(1), clsRALDERELTreeNode), True)
                    End If
                End If

            Catch ex As Exception
                ' Any failure while filling the tree or preselecting shows only a generic message;
                ' path resolution below still runs.
                MsgBox("Datenfehler!")
            End Try

            ' Resolves the Access data file in order of preference. A copy in the shared data
            ' directory Datenpfad wins and is stored in the registry. Otherwise, if the registered
            ' file is missing (Dir returns an empty string), Datenpfad is tried again, and failing
            ' that the user picks a file through GetRALDERELData. Example: registry holds
            ' C:\x\a.mdb and Datenpfad is \\srv\d\ containing RALDEREL_Data.MDB, so the path
            ' becomes \\srv\d\RALDEREL_Data.MDB.
            strRegRALDERELData = Reg.GetRootKey(Reg.RegKey.RALDEREL_Data, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Data.mdb")
            ' Falls im Datenpfad eine Datei vorhanden ist, wird diese sofort übernommen
            If Datenpfad & "RALDEREL_Data.MDB" <> strRegRALDERELData AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDB") Then
                strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Data, strRegRALDERELData)
            ElseIf Dir(strRegRALDERELData).Length = 0 Then
                If Datenpfad <> "" AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDB") Then
                    strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
                Else
                    strRegRALDERELData = GetRALDERELData()
                End If
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Data, strRegRALDERELData)
            End If

            ' Same resolution for the Jet workgroup security file (.mdw). The shared copy is
            ' preferred, and the user is asked when the registered file is missing.
            strRegRALDERELSecure = Reg.GetRootKey(Reg.RegKey.RALDEREL_Secure, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Secure.mdw")
            If System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDW") AndAlso strRegRALDERELSecure <> Datenpfad & "RALDEREL_DATA.MDW" Then
                strRegRALDERELSecure = Datenpfad & "RALDEREL_DATA.MDW"
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, strRegRALDERELSecure)
            ElseIf Dir(strRegRALDERELSecure).Length = 0 Then
                If Datenpfad <> "" AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDW") Then
                    strRegRALDERELSecure = Datenpfad & "RALDEREL_Data.MDW"
                Else
                    strRegRALDERELSecure = GetRALDERELSecure()
                End If
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, strRegRALDERELSecure)
            End If

            ' Assembles strCN from the provider, the quoted data file path, the user ID and
            ' password, the quoted system database and the database password. Quoting keeps paths
            ' that contain spaces intact. All credentials come from StringEntschlüsseln.
            strP1 = "Provider=Microsoft.Jet.OLEDB.4.0"
            strP2 = "Data Source=""" & strRegRALDERELData & """"
            strP3 = "Jet OLEDB:System database=""" & strRegRALDERELSecure & """"
            strP4 = "Jet OLEDB:Database Password=" & StringEntschlüsseln("", 100)
            strP5 = "User ID=" & StringEntschlüsseln("", 100)
            strP6 = "Password=" & StringEntschlüsseln("", 100)
            strCN = strP1 & ";" & strP2 & ";" & strP5 & ";" & strP6 & ";" & strP3 & ";" & strP4

        Else
            ' This branch resolves the paths the same way, but also offers to copy a chosen file
            ' into Datenpfad. At the next load the first check then prefers that shared copy, so
            ' other workstations use the same file.
            strRegRALDERELData = Reg.GetRootKey(Reg.RegKey.RALDEREL_Data, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Data.mdb")
            ' Falls im Datenpfad eine Datei vorhanden ist, wird diese sofort übernommen
            If Datenpfad & "RALDEREL_Data.MDB" <> strRegRALDERELData AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDB") Then
                strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Data, strRegRALDERELData)
            ElseIf Dir(strRegRALDERELData).Length = 0 Then
                If Datenpfad <> "" AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDB") Then
                    strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
                Else
                    strRegRALDERELData = GetRALDERELData()
                    ' Kopieren von Version NEU 19.2.2009
                    If Datenpfad <> "" AndAlso strRegRALDERELData.Length > 0 AndAlso MsgBox("Datendatei für andere Arbeitsplätze in das quatero Datenverzeichnis kopieren?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        FileCopy(strRegRALDERELData, Datenpfad & "RALDEREL_Data.MDB")
                        strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
                    End If
                End If

                ' An empty path means the file dialog produced no file; the form is closed.
                If strRegRALDERELData.Length = 0 Then
                    Me.Close()
                End If
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Data, strRegRALDERELData)

            ElseIf Not System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDB") AndAlso Datenpfad <> "" AndAlso strRegRALDERELData.Length > 0 AndAlso MsgBox("Datendatei für andere Arbeitsplätze in das quatero Datenverzeichnis kopieren?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Kopieren von Version NEU 19.2.2009
                FileCopy(strRegRALDERELData, Datenpfad & "RALDEREL_Data.MDB")
                ' A registered file exists but Datenpfad has no copy yet, so the user is offered
                ' one. The registry is not rewritten here; the next load picks the shared copy
                ' through the first check, because it now exists.
                strRegRALDERELData = Datenpfad & "RALDEREL_Data.MDB"
            End If


            ' Security file handling mirrors the data file: prefer the shared copy, otherwise ask
            ' the user, then offer to copy the result into Datenpfad.
            strRegRALDERELSecure = Reg.GetRootKey(Reg.RegKey.RALDEREL_Secure, "C:\Programme\Quatero RALDEREL Converter\RALDEREL_Secure.mdw")
            If System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDW") AndAlso strRegRALDERELSecure <> Datenpfad & "RALDEREL_DATA.MDW" Then
                strRegRALDERELSecure = Datenpfad & "RALDEREL_DATA.MDW"
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, strRegRALDERELSecure)
            ElseIf Dir(strRegRALDERELSecure).Length = 0 Then
                If Datenpfad <> "" AndAlso System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDW") Then
                    strRegRALDERELSecure = Datenpfad & "RALDEREL_Data.MDW"
                Else
                    strRegRALDERELSecure = GetRALDERELSecure()
                    ' No security file chosen, so the form is closed.
                    If strRegRALDERELSecure.Length = 0 Then
                        Me.Close()
                    End If
                    ' Kopieren von Version NEU 19.2.2009
                    If Datenpfad <> "" AndAlso strRegRALDERELSecure.Length > 0 AndAlso MsgBox("Datei für andere Arbeitsplätze in das quatero Datenverzeichnis kopieren?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        ' After this copy the registry still receives the originally chosen path;
                        ' the shared copy is picked up at the next load.
                        FileCopy(strRegRALDERELSecure, Datenpfad & "RALDEREL_Data.MDW")
                    End If
                End If
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, strRegRALDERELSecure)
            ElseIf Not System.IO.File.Exists(Datenpfad & "RALDEREL_Data.MDW") AndAlso Datenpfad <> "" AndAlso strRegRALDERELSecure.Length > 0 AndAlso MsgBox("Datei für andere Arbeitsplätze in das quatero Datenverzeichnis kopieren?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                ' Kopieren von Version NEU 19.2.2009
                FileCopy(strRegRALDERELSecure, Datenpfad & "RALDEREL_Data.MDW")
                ' The registry keeps the local path here as well; the next load switches to the
                ' copied file through the first check.
                Reg.SetRootKey(Reg.RegKey.RALDEREL_Secure, strRegRALDERELSecure)
            End If


            strP1 = "Provider=Microsoft.Jet.OLEDB.4.0"
            strP2 = "Data Source=""" & strRegRALDERELData & """"
            strP3 = "Jet OLEDB:System database=""" & strRegRALDERELSecure & """"
            strP4 = "Jet OLEDB:Database Password=" & StringEntschlüsseln("", 100)
            strP5 = "User ID=" & StringEntschlüsseln("", 100)
            strP6 = "Password=" & StringEntschlüsseln("", 100)
            strCN = strP1 & ";" & strP2 & ";" & strP5 & ";" & strP6 & ";" & strP3 & ";" & strP4

            ' In this branch the tree is filled by reading the data and displaying it, instead of
            ' through the SQL Server fill.
            DB_Objects.DatenLesen()
            DB_Objects.DatenAnzeigen(Me.trvLeistungen)
        End If

    End Sub
    ''' <summary>
    ''' Work-item nodes keyed by "KapitelTeilID;BaugruppeTeilID;BauelementTeilID;LeistungID", for
    ''' example "3;12;45;7". GetLeistungNode and RowValidating look up the node behind a grid row
    ''' with this key.
    ''' </summary>
    Private LeistungNodes As Microsoft.VisualBasic.Collection
    ''' <summary>
    ''' Holder for a base-value node that other code sets and reads through AktGrundWertNode.
    ''' </summary>
    Private objAktGrundWertNode As clsRALDERELTreeNode
    Dim strAuftragNr As String
    Dim strSonstKey As String
    Dim intAuftragStatus As Integer

        Public Sub SetEvrovanProjektauftrag(ByVal AuftragNr As String, ByVal SonstKey As String, ByVal AuftragStatus As Integer)
            strAuftragNr = AuftragNr
            strSonstKey = SonstKey
            intAuftragStatus = AuftragStatus
        End Sub
        Public Property AktGrundWertNode() As clsRALDERELTreeNode
            Get
                AktGrundWertNode = objAktGrundWertNode
            End Get
            Set(ByVal value As clsRALDERELTreeNode)
                objAktGrundWertNode = value
            End Set
        End Property
        ''' <summary>
        ''' Builds the same four-part key and searches the whole tree by node name
        ''' (searchAllChildren True). For IDs 3, 12, 45, 7 the key is "3;12;45;7". When nothing
        ''' matches, the index (0) throws, the exception is swallowed and the selection stays as it
        ''' was. A successful selection raises AfterSelect.
        ''' </summary>
        Public Sub ShowLeistung(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer)
            Dim objNode As clsRALDERELTreeNode

            Try
                objNode = CType(Me.trvLeistungen.Nodes.Find(CStr(KapitelTeilID) & ";" & CStr(BaugruppeTeilID) & ";" & CStr(BauelementTeilID) & ";" & CStr(LeistungID), True)(0), clsRALDERELTreeNode)

                If Not IsNothing(objNode) Then
                    Me.trvLeistungen.SelectedNode = objNode
                End If
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Looks up a grid row's node in LeistungNodes by key. A missing key makes the VB
        ''' Collection indexer throw, and a node of another type makes CType throw.
        ''' </summary>
        Private Function GetLeistungNode(ByVal KapitelTeilID As Integer, ByVal BaugruppeTeilID As Integer, ByVal BauelementTeilID As Integer, ByVal LeistungID As Integer) As clsRALDERELTreeNodeLeistung
            GetLeistungNode = CType((Me.LeistungNodes(CStr(KapitelTeilID) & ";" & CStr(BaugruppeTeilID) & ";" & CStr(BauelementTeilID) & ";" & CStr(LeistungID))), clsRALDERELTreeNodeLeistung)
        End Function

        Dim objNavHistory As New Microsoft.VisualBasic.Collection

        ''' <summary>
        ''' Bauelement to preselect on load; 0 means none. It is set by SetBauelement and read in
        ''' the load handler.
        ''' </summary>
        Dim intSetBauelementTeilID As Integer = 0

        ''' <summary>
        ''' Checking cascades down to every descendant and up to each parent whose children are now
        ''' all checked. Unchecking cascades down and clears every ancestor. Example: checking the
        ''' last unchecked item under a Bauelement checks that Bauelement, and the Baugruppe too if
        ''' all its children are then checked. A work-item leaf also recolours its grid row, black
        ''' when checked and gray when not, and the parent is re-rendered; any other node is
        ''' re-rendered itself.
        ''' </summary>
        Private Sub trvLeistungen_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvLeistungen.AfterCheck
            If blnCheckInProgress = False Then
                blnCheckInProgress = True
                If e.Node.Checked Then
                    CheckChildNodes(e.Node)
                    CheckParentNode(e.Node)
                Else
                    UncheckChildNodes(e.Node)
                    UncheckParentNode(e.Node)
                End If
                Dim objLNode As clsRALDERELTreeNodeLeistung

                objLNode = TryCast(e.Node, clsRALDERELTreeNodeLeistung)
                If objLNode IsNot Nothing Then
                    Dim i As Integer
                    For i = 0 To objLNode.AnzeigeDataRow.Cells.Count - 1
                        objLNode.AnzeigeDataRow.Cells(i).Style.ForeColor = CType(IIf(objLNode.Checked, Color.Black, Color.Gray), Color)
                    Next
                    SetID(CType(e.Node.Parent, clsRALDERELTreeNode), True)
                Else
                    SetID(CType(e.Node, clsRALDERELTreeNode), True)
                End If
                blnCheckInProgress = False
            End If
        End Sub
        ''' <summary>
        ''' Renders the selected node and publishes its full path in
        ''' DB_Objects.strActiveNodeFullPath.
        ''' </summary>
        Private Sub trvLeistungen_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles trvLeistungen.AfterSelect
            SetID(CType(e.Node, clsRALDERELTreeNode), True)
            DB_Objects.strActiveNodeFullPath = Me.trvLeistungen.SelectedNode.FullPath
        End Sub
        ''' <summary>
        ''' Right-click builds a popup for the currently selected node. In edit mode the node adds
        ''' its own entries; otherwise the export variants do.
        ''' </summary>
        Private Sub trvLeistungen_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles trvLeistungen.NodeMouseClick
            Try

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    If Not IsNothing(e) Then
                        Dim objPopUp As New Forms.PopUp(Me)
                        If Me.RALDERELBaumEditMode Then
                            TryCast(Me.trvLeistungen.SelectedNode, clsRALDERELTreeNode).AddMenuEntry(objPopUp, Me.ImageList1)
                        Else
                            ' The export variants need the main form and the image list assigned
                            ' before they add their entries.
                            GlobalVar.ExportVarianten.HauptForm = Me
                            FormsCore.PopUpCore.PopUpBilder = Me.ImageList1
                            GlobalVar.ExportVarianten.AddMenuEntry(objPopUp)
                        End If
                        objPopUp.Show()
                    End If
                End If
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Central rendering step. It records the node for LoadTree, sets blnBeimDatenLaden so the
        ''' grid handlers treat the fill as loading, and resets both minute sums to "0" before the
        ''' node fills the view and calls UpdateHForm. In edit mode the panel and the upper split
        ''' pane are cleared and refilled. The splitter is then set to the height of the first
        ''' control in Panel1. Otherwise the grid rows are cleared and refilled. SuspendLayout and
        ''' ResumeLayout avoid a relayout for every added control or row.
        ''' </summary>
        Private Sub SetID(ByVal oNode As clsRALDERELTreeNode, ByVal blnShowValues As Boolean)
            objLastNode = oNode

            blnBeimDatenLaden = True

            Dim dt As New DataTable

            Me.SumMinutenGewählt.Text = "0"
            Me.SumMinutenGesamt.Text = "0"

            If Me.RALDERELBaumEditMode Then
                Me.PanelLeistungen.Visible = True
                Me.lvwLeistungen.Visible = False
                Me.SplitContainer1.Visible = True
                Me.PanelLeistungen.SuspendLayout()
                Me.PanelLeistungen.Controls.Clear()
                Me.SplitContainer1.Panel1.Controls.Clear()

                oNode.GetLeistungsdaten(dt, Me, Me.PanelLeistungen)

                If SplitContainer1.Panel1.Controls.Count > 0 Then
                    SplitContainer1.SplitterDistance = SplitContainer1.Panel1.Controls(0).Height
                End If
                Me.PanelLeistungen.ResumeLayout(True)
            Else
                Me.PanelLeistungen.Visible = False
                Me.lvwLeistungen.Visible = True
                Me.SplitContainer1.Visible = False
                Me.lvwLeistungen.SuspendLayout()
                Me.lvwLeistungen.Rows.Clear()
                oNode.GetLeistungsdaten(dt, Me, Me.lvwLeistungen)
                Me.lvwLeistungen.ResumeLayout(True)
            End If
            oNode.UpdateHForm(Me)

            blnBeimDatenLaden = False
        End Sub
        ''' <summary>
        ''' Checks the parent only when every sibling, including this node, is checked, then climbs
        ''' further. The resulting AfterCheck events are ignored because blnCheckInProgress is set.
        ''' </summary>
        Private Sub CheckParentNode(ByVal objN As TreeNode)
            Dim objPN As TreeNode
            Dim blnChecked As Boolean = True

            objPN = objN.Parent
            If Not IsNothing(objPN) Then
                Dim objItem As TreeNode
                For Each objItem In objPN.Nodes
                    If objItem.Checked = False Then
                        blnChecked = False
                    End If
                Next
                If blnChecked Then
                    objPN.Checked = True
                    CheckParentNode(objPN)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Clears the parent when any child is unchecked. Since this runs after the user unchecked
        ''' objN, at least one child is always unchecked, so every ancestor up to the root gets
        ''' cleared.
        ''' </summary>
        Private Sub UncheckParentNode(ByVal objN As TreeNode)
            Dim objPN As TreeNode
            Dim blnChecked As Boolean = False

            objPN = objN.Parent
            If Not IsNothing(objPN) Then
                Dim objItem As TreeNode
                For Each objItem In objPN.Nodes
                    If objItem.Checked = False Then
                        blnChecked = True
                    End If
                Next
                If blnChecked Then
                    objPN.Checked = False
                    UncheckParentNode(objPN)
                End If
            End If
        End Sub
        ''' <summary>
        ''' Recurses to the leaves first, then marks each descendant checked. Only leaves that are
        ''' work-item nodes with a grid row are recoloured black.
        ''' </summary>
        Private Sub CheckChildNodes(ByVal objN As TreeNode)
            Dim objTN As TreeNode
            If objN.Nodes.Count = 0 Then
                Dim objLNode As clsRALDERELTreeNodeLeistung
                objLNode = TryCast(objN, clsRALDERELTreeNodeLeistung)
                If objLNode IsNot Nothing Then
                    If objLNode.AnzeigeDataRow IsNot Nothing Then
                        Dim i As Integer
                        For i = 0 To objLNode.AnzeigeDataRow.Cells.Count - 1
                            objLNode.AnzeigeDataRow.Cells(i).Style.ForeColor = Color.Black
                        Next
                    End If
                End If
            Else
                For Each objTN In objN.Nodes
                    CheckChildNodes(objTN)
                    objTN.Checked = True
                Next
            End If
        End Sub
        ''' <summary>
        ''' Mirror of CheckChildNodes: it clears every descendant and recolours work-item leaf rows
        ''' gray.
        ''' </summary>
        Private Sub UncheckChildNodes(ByVal objN As TreeNode)
            Dim objTN As TreeNode
            If objN.Nodes.Count = 0 Then
                Dim objLNode As clsRALDERELTreeNodeLeistung
                objLNode = TryCast(objN, clsRALDERELTreeNodeLeistung)
                If objLNode IsNot Nothing Then
                    If objLNode.AnzeigeDataRow IsNot Nothing Then
                        Dim i As Integer
                        For i = 0 To objLNode.AnzeigeDataRow.Cells.Count - 1
                            objLNode.AnzeigeDataRow.Cells(i).Style.ForeColor = Color.Gray
                        Next
                    End If
                End If
            Else
                For Each objTN In objN.Nodes
                    UncheckChildNodes(objTN)
                    objTN.Checked = False
                Next
            End If
        End Sub
        ''' <summary>
        ''' Right-click opens the database menu at the mouse position.
        ''' </summary>
        Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
            Try

                If e.Button = Windows.Forms.MouseButtons.Right Then
                    Me.mnuDBAuswählen.Show(Cursor.Position.X, Cursor.Position.Y)
                End If
            Catch ex As Exception

            End Try
        End Sub
        ''' <summary>
        ''' Formatting the Nummer cell also recalculates the row's dependent fields and colours.
        ''' Numeric values in columns with a format string are formatted with VB Format. Errors, for
        ''' example a row whose key is not in LeistungNodes, are ignored.
        ''' </summary>
        Private Sub lvwLeistungen_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs)
            Try


                If e.ColumnIndex = Me.lvwLeistungen.Columns("Nummer").Index Then
                    SetAbhängigeFelder(e.RowIndex)
                End If
                If e.CellStyle.Format <> "" Then
                    If IsNumeric(e.Value) Then
                        e.Value = Format(e.Value, e.CellStyle.Format)
                        e.FormattingApplied = True
                    End If
                End If
            Catch ex As Exception

            End Try
        End Sub
    ''' <summary>
    ''' Finds the row's node from its four ID cells and writes the computed LohnminutenErgebnis. A
    ''' base-value row gets both minute cells white. An absolute row grays Grundlohnminuten. It
    ''' marks Lohnminuten MistyRose when its own minutes are 0 but the base-value node's result is
    ''' non-zero, for example 0 against 30. A relative row grays Lohnminuten instead.
    ''' </summary>
    Private Sub SetAbhängigeFelder(ByVal FürZeile As Integer)
        Dim objR As DataGridViewRow
        Dim objL As clsRALDERELTreeNodeLeistung

        objR = Me.lvwLeistungen.Rows(FürZeile)
        objL = Me.GetLeistungNode(CInt(objR.Cells("KapitelTeilID").Value), CInt(objR.Cells("BaugruppeTeilID").Value), CInt(objR.Cells("BauelementTeilID").Value), CInt(objR.Cells("LeistungID").Value))

        objR.Cells("LohnminutenErgebnis").Value = objL.LohnminutenErgebnis()

        If objL.IstGrundwert Then
            objR.Cells("Lohnminuten").Style.BackColor = Color.White
            objR.Cells("Grundlohnminuten").Style.BackColor = Color.White
        Else
            If objL.LohnMinutenAbsolut Then
                objR.Cells("Grundlohnminuten").Style.BackColor = Color.LightGray
                If objL.LohnMinuten = 0 AndAlso objL.GrundwertNode.LohnminutenErgebnis <> 0 Then
                    objR.Cells("Lohnminuten").Style.BackColor = Color.MistyRose
                Else
                    objR.Cells("Lohnminuten").Style.BackColor = Color.White
                End If
            Else
                objR.Cells("Lohnminuten").Style.BackColor = Color.LightGray
                objR.Cells("Grundlohnminuten").Style.BackColor = Color.White
            End If
        End If
        objR = Nothing
        objL = Nothing
    End Sub
    ''' <summary>
    ''' Typing Lohnminuten derives the LohnminutenAbsolut flag from the value: 12.5 sets True, 0
    ''' sets False. Nothing happens while SetID is loading or on the new-row placeholder.
    ''' </summary>
    Private Sub lvwLeistungen_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs)
        If Not blnBeimDatenLaden Then
            If Not IsNothing(Me.lvwLeistungen.CurrentRow) Then
                If Not Me.lvwLeistungen.CurrentRow.IsNewRow Then
                    If e.ColumnIndex = Me.lvwLeistungen.Columns("Lohnminuten").Index Then
                        Me.lvwLeistungen.Rows(e.RowIndex).Cells("LohnminutenAbsolut").Value = Me.lvwLeistungen.Rows(e.RowIndex).Cells("Lohnminuten").Value > 0
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' After a user edit, copies the row's values into its node, saves them through UpdateDatabase
    ''' and refreshes the colours. Conversion or lookup errors, such as CDbl on an empty cell, are
    ''' swallowed, so that row is not saved. During loading only the dependent fields are
    ''' recalculated.
    ''' </summary>
    Private Sub lvwLeistungen_RowValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellCancelEventArgs)
        If Not blnBeimDatenLaden Then
            Dim objR As DataGridViewRow
            objR = Me.lvwLeistungen.CurrentRow
            If Not objR.IsNewRow Then
                Try
                    Dim objL As clsRALDERELTreeNodeLeistung

                    objL = CType(Me.LeistungNodes(objR.Cells("KapitelTeilID").Value & ";" & objR.Cells("BaugruppeTeilID").Value & ";" & objR.Cells("BauelementTeilID").Value & ";" & objR.Cells("LeistungID").Value), clsRALDERELTreeNodeLeistung)

                    objL.LohnMinuten = CDbl(objR.Cells("Lohnminuten").Value)
                    objL.IstGrundwert = CBool(objR.Cells("IstGrundWert").Value)
                    objL.LohnMinutenAbsolut = CBool(objR.Cells("LohnminutenAbsolut").Value)
                    objL.Ausführung = CStr(objR.Cells("Ausführung").Value)
                    objL.Zyklus = CInt(objR.Cells("Zyklus").Value)
                    objL.LohnMinutenFaktor = CDbl(objR.Cells("FaktorGrundLohnminuten").Value)

                    objL.UpdateDatabase()
                    SetAbhängigeFelder(e.RowIndex)
                Catch ex As Exception

                End Try
            End If
            objR = Nothing
        Else
            SetAbhängigeFelder(e.RowIndex)
        End If
    End Sub
    ''' <summary>
    ''' Starts the search at the root node, which marks nodes matching the term.
    ''' </summary>
    Private Sub NodesDurchsuchen(ByVal Suchbegriff As String)
        Dim objCol As New Microsoft.VisualBasic.Collection

        TryCast(Me.trvLeistungen.Nodes(0), clsRALDERELTreeNode).MarkSuchbegriff(Suchbegriff, objCol)

    End Sub
    Private Sub PushNavHistory()
    End Sub
    Private Sub PopNavHistory(Optional ByVal OhneAnzeige As Boolean = False)
    End Sub
    ''' <summary>
    ''' The search runs only when Enter is pressed in the search box.
    ''' </summary>
    Private Sub strSuchbegriff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles strSuchbegriff.KeyDown
        If e.KeyCode = Keys.Enter Then
            NodesDurchsuchen(Me.strSuchbegriff.Text)
        End If
    End Sub
    ''' <summary>
    ''' Hands the checked nodes to Export.objRoot and closes the form, so the caller can take the
    ''' selection from there.
    ''' </summary>
    Private Sub mnuMain_AnEvrovan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMain_AnEvrovan.Click
        Export.objRoot = Me.trvLeistungen.GetRALDERELNodesSelected
        Me.Close()
    End Sub
    ''' <summary>
    ''' Takes effect only if called before the load handler runs, because only the load reads
    ''' intSetBauelementTeilID.
    ''' </summary>
    Public Sub SetBauelement(ByVal BauelementTeilID As Integer)
        intSetBauelementTeilID = BauelementTeilID
    End Sub
    Private Sub BeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BeendenToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub QualifikationenAnlegenUndBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QualifikationenAnlegenUndBearbeitenToolStripMenuItem.Click
        Dim objForm As New frmQualifikationen
        objForm.ShowDialog()
    End Sub

    Private Sub DatenbankWählenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DatenbankWählenToolStripMenuItem.Click
        Dim objForm As New frmDatenbankWählen
        objForm.ShowDialog()
        ' Reloads so that the newly chosen database is used for the tree and strCN.
        frmHaupt_Load(Nothing, Nothing)
    End Sub
    Private Sub trvLeistungen_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles trvLeistungen.ItemDrag
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Left drag offers a move, right drag a copy of the dragged node.
            DoDragDrop(e.Item, DragDropEffects.Move)
        ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
            DoDragDrop(e.Item, DragDropEffects.Copy)
        End If
    End Sub

    Private Sub ProgrammeinstellungenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProgrammeinstellungenToolStripMenuItem.Click
        Dim objForm As New frmRALDERELProgEinstellungen
        objForm.ShowDialog()
        ' Reloads so that changed program settings take effect.
        frmHaupt_Load(Nothing, Nothing)
    End Sub

    Private Sub RALDERELElementeBearbeitenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RALDERELElementeBearbeitenToolStripMenuItem.Click
        ' Switches to edit mode and swaps the two menu entries; the view changes at the next
        ' SetID.
        Me.RALDERELBaumEditMode = True
        Me.RALDERELElementeBearbeitenToolStripMenuItem.Visible = False
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Visible = True
    End Sub

    Private Sub RALDERELElementbearbeitungBeendenToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RALDERELElementbearbeitungBeendenToolStripMenuItem.Click
        ' Leaves edit mode and restores the menu entries; the grid view returns at the next SetID.
        Me.RALDERELBaumEditMode = False
        Me.RALDERELElementeBearbeitenToolStripMenuItem.Visible = True
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Visible = False
    End Sub
    ''' <summary>
    ''' Stretches every control in the edit panel to the panel's width whenever the panel is
    ''' resized.
    ''' </summary>
    Private Sub lvwLeistungen_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles PanelLeistungen.Resize
        Dim ctl As Control
        Try

            For Each ctl In Me.PanelLeistungen.Controls
                ctl.Width = Me.PanelLeistungen.Width
            Next
        Catch ex As Exception

        End Try
    End Sub

    Private Sub quateroImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objImportAddIn As quatero.RALDEREL.ImportInterface.IInterface = Nothing
        Dim objKapitelCollection As Collection = Nothing
        Dim SQLCon As SqlClient.SqlConnection
        Dim objForm As frmStartRALDEREL

        SQLCon = Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu

        If Not IsNothing(objImportAddIn) Then
            If objImportAddIn.StartImport Then
                objForm = New frmStartRALDEREL
                objForm.Label2.Text = "Import läuft..."
                objForm.Show()
                System.Windows.Forms.Application.DoEvents()
                If objImportAddIn.GetKapitelCollection(objKapitelCollection) Then
                    KapitelCollectionImportieren(SQLCon, objKapitelCollection)
                    frmHaupt_Load(Nothing, Nothing)
                End If
                objForm.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shared click handler for every add-in menu entry. It finds the add-in paired with the
    ''' clicked item in objImportAddIns. It shows a progress form, and DoEvents lets it paint before
    ''' the blocking import. It imports the returned chapters over a new SQL connection, reloads the
    ''' form and closes the progress form. Nothing happens if no pair matches or StartImport returns
    ''' False.
    ''' </summary>
    Private Sub ImportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim objImportAddIn As quatero.RALDEREL.ImportInterface.IInterface = Nothing
        Dim objKapitelCollection As Collection = Nothing
        Dim SQLCon As SqlClient.SqlConnection
        Dim objForm As frmStartRALDEREL
        Dim objToolMenu As Object

        SQLCon = Quatero.Basis.Datenbank.SqlConnect.GetSqlConNeu

        For Each objToolMenu In Me.objImportAddIns
            If sender Is objToolMenu(0) Then
                objImportAddIn = CType(objToolMenu(1), quatero.RALDEREL.ImportInterface.IInterface)
            End If
        Next


        If Not IsNothing(objImportAddIn) Then
            If objImportAddIn.StartImport Then
                objForm = New frmStartRALDEREL
                objForm.Label2.Text = "Import läuft..."
                objForm.Show()
                System.Windows.Forms.Application.DoEvents()
                If objImportAddIn.GetKapitelCollection(objKapitelCollection) Then
                    KapitelCollectionImportieren(SQLCon, objKapitelCollection)
                    frmHaupt_Load(Nothing, Nothing)
                End If
                objForm.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each entry is an Object array of {menu item, add-in}; ImportToolStripMenuItem_Click matches
    ''' the sender against element 0.
    ''' </summary>
    Private objImportAddIns As Collection
    ''' <summary>
    ''' Set once the import menu is built, so that later reloads do not rebuild it.
    ''' </summary>
    Private blnAddInsGelesen As Boolean = False
    ''' <summary>
    ''' Loads the add-ins from the RALDERELAddIn folder under LokalerPfad while a progress form and
    ''' wait cursor are shown. It rebuilds the import menu with a fixed Excel-format entry first,
    ''' then one entry per add-in, labelled with its MenuBezeichnung.
    ''' </summary>
    Private Sub VerfügbareImportAddInsErmitteln()
        Dim objImportAddIn As quatero.RALDEREL.ImportInterface.IInterface
        Dim objTopLevelMen As ToolStripMenuItem
        Dim objImportMenu As ToolStripMenuItem
        Dim objAddIns As Collection
        Dim objForm As frmStartRALDEREL

        If blnAddInsGelesen = False Then
            Dim objAddinHandler As New clsRALDERELAddInHandler
            objTopLevelMen = Me.ImportToolStripMenuItem
            objAddIns = objAddinHandler.GetAddIns(LokalerPfad & "RALDERELAddIn\")

            objForm = New frmStartRALDEREL()

            objForm.Label2.Text = "Lade AddIns...."

            objForm.Show()
            Me.Cursor = Cursors.WaitCursor

            Me.objImportAddIns = New Collection


            ' Clearing drops every existing entry, so the Excel-format entry is created again and
            ' wired to the same handler.
            objTopLevelMen.DropDownItems.Clear()
            objImportMenu = CType(objTopLevelMen.DropDownItems.Add("quatero Excelformat"), ToolStripMenuItem)
            AddHandler objImportMenu.Click, AddressOf QuateroExcelformatToolStripMenuItem1_Click

            For Each objImportAddIn In objAddIns
                objImportMenu = CType(objTopLevelMen.DropDownItems.Add(objImportAddIn.MenuBezeichnung), ToolStripMenuItem)
                Me.objImportAddIns.Add(New Object() {objImportMenu, objImportAddIn})
                AddHandler objImportMenu.Click, AddressOf ImportToolStripMenuItem_Click
            Next

            Me.Cursor = Cursors.Default

            Me.blnAddInsGelesen = True
            objForm.Close()
            objForm = Nothing

        End If

    End Sub

    Private Sub QuateroExcelformatToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuateroExcelformatToolStripMenuItem.Click
        ' Opens the wizard with frmWizzardP1 as its first page.
        Dim objWizzard As New frmWizzard
        objWizzard.WizzardSubForm = New frmWizzardP1
        objWizzard.StartExport()
    End Sub

    ''' <summary>
    ''' Opens the wizard with the import page frmImportWizzardP0, then reloads so the imported data
    ''' appears in the tree.
    ''' </summary>
    Private Sub QuateroExcelformatToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles QuateroExcelformatToolStripMenuItem1.Click
        Dim objWizzard As New frmWizzard
        objWizzard.WizzardSubForm = New frmImportWizzardP0
        objWizzard.StartExport()
        frmHaupt_Load(Nothing, Nothing)
    End Sub
End Class
