' Defines the tree node for a single service (Leistung) and the RALDEREL tree view. A Leistung
' node holds its labour-minute values and marks itself dirty when a setter changes one.
' UpdateDatabase writes those values back through the node's DBZugriff object only while the node
' is dirty. The node's effective minutes either come from the node itself or are its factor times
' the result of the linked base-value node, computed recursively. The add and delete form actions
' end by invoking the CallReloadTree delegate passed in at construction, and the tree view walks
' chapter nodes to collect ticked entries for export.
Option Compare Text
Imports Quatero.Basis.Datenbank

Public Class clsRALDERELTreeNodeLeistung
    Inherits clsRALDERELTreeNode

    Dim strAusführung As String
    Dim intZyklus As Integer
    Dim dblLohnMinutenFaktor As Double
    Dim dblLohnminuten As Double
    Dim dblLohnMinutenAbsolut As Boolean
    Dim blnIstGrundWert As Boolean
    Public Property EditAnzeigeControl As evrovanRALDERELLeistungAnzeige
    Public Property GrundwertNode As clsRALDERELTreeNodeLeistung = Nothing
    ''' <summary>
    ''' Child nodes are kept in this collection, separate from the TreeView Nodes collection.
    ''' </summary>
    Private objColChildNodes As New Collection
    Public Property AnzeigeDataRow As DataGridViewRow
    ''' <summary>
    ''' Recreates the collection first if it has been set to Nothing.
    ''' </summary>
    Friend Sub AddChildNode(ByVal N As clsRALDERELTreeNodeLeistung)
        If IsNothing(objColChildNodes) Then objColChildNodes = New Collection
        objColChildNodes.Add(N)
    End Sub
    Public Overrides Sub ShowFormNewElement()
        Dim frmNew As New frmNeu
        frmNew.Kapitel_ID = Me.KapitelID
        frmNew.Baugruppe_ID = Me.BaugruppeID
        frmNew.Bauelement_ID = Me.BauelementID
        ' The dialog runs modally in add mode, and the tree is reloaded afterwards whatever the
        ' dialog result.
        frmNew.ShowDialog(frmNeu.TypDialogModus.LeistungAdd)
        CallReloadTree.Invoke()
    End Sub
    Public Overrides Sub DeleteFromDatabase()
        ' Uses the shared connection from SqlConnect and this node's four IDs, then rebuilds the
        ' tree so the removed node disappears.
        clsRALDERELLeistung.Delete(SqlConnect.GetSqlCon, Me.KapitelID, Me.BaugruppeID, Me.BauelementID, Me.LeistungID)
        CallReloadTree.Invoke()
    End Sub


    Public Property Ausführung() As String
        Get
            Return strAusführung
        End Get
        Set(ByVal value As String)
            ' Under Option Compare Text, a change only in letter case compares as equal, so it
            ' leaves the node clean.
            If strAusführung <> value Then
                strAusführung = value
                blnDirty = True
            End If
        End Set
    End Property
    Public Property Zyklus() As Integer
        Get
            Return intZyklus
        End Get
        Set(ByVal Value As Integer)
            If intZyklus <> Value Then
                intZyklus = Value
                blnDirty = True
            End If
        End Set
    End Property
    Public Property LohnMinutenFaktor() As Double
        Get
            Return dblLohnMinutenFaktor
        End Get
        Set(ByVal value As Double)
            If dblLohnMinutenFaktor <> value Then
                dblLohnMinutenFaktor = value
                blnDirty = True
            End If
        End Set
    End Property

    Public Property LohnMinuten() As Double
        Get
            Return dblLohnminuten
        End Get
        Set(ByVal value As Double)
            If dblLohnminuten <> value Then
                dblLohnminuten = value
                blnDirty = True
            End If
        End Set
    End Property
    Public Property LohnMinutenAbsolut As Boolean
        Get
            Return dblLohnMinutenAbsolut
        End Get
        Set(value As Boolean)
            If dblLohnMinutenAbsolut <> value Then
                dblLohnMinutenAbsolut = value
                blnDirty = True
            End If
        End Set
    End Property
    Public Property IstGrundwert As Boolean
        Get
            Return blnIstGrundWert
        End Get
        Set(value As Boolean)
            If blnIstGrundWert <> value Then
                blnIstGrundWert = value
                blnDirty = True
            End If
        End Set
    End Property
    ''' <summary>
    ''' A node that is neither a base node nor absolute needs GrundwertNode set, or the call fails.
    ''' For example, a base node with 10 minutes and a node with factor 1.5 and LohnMinutenAbsolut
    ''' False give 15. A chain of factor nodes multiplies down to the base.
    ''' </summary>
    Public Function LohnminutenErgebnis() As Double
        If IstGrundwert = True Then
            'Grundwertnode!
            Return LohnMinuten
        Else
            If LohnMinutenAbsolut = True Then
                Return LohnMinuten
            Else
                Return GrundwertNode.LohnminutenErgebnis * LohnMinutenFaktor
            End If
        End If
    End Function
    ''' <summary>
    ''' The flag is cleared even when nothing was written, so a later call writes only after another
    ''' setter changes a value.
    ''' </summary>
    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            DBZugriff.UpdateLeistung(Me.KapitelTeilID,
                       Me.BaugruppeTeilID,
                       Me.BauelementTeilID,
                       Me.LeistungID,
                       Me.Ausführung,
                       Me.Zyklus,
                       Me.LohnMinutenAbsolut,
                       Me.LohnMinuten,
                       Me.LohnMinutenFaktor,
                       Me.IstGrundwert)
        End If
        blnDirty = False
    End Sub
    Public Overrides Function GetNummer() As String
        ' For example, a parent numbered "2.3.1." with LeistungID 4 gives "2.3.1.4.".
        Dim ParentNode As clsRALDERELTreeNode = TryCast(Me.Parent, clsRALDERELTreeNode)
        ' Expects the parent to be a clsRALDERELTreeNode. The result is the parent's number followed
        ' by LeistungID and a dot.
        Return ParentNode.GetNummer & Me.LeistungID & "."
    End Function
    ''' <summary>
    ''' Caches the comma-separated list of qualification codes; the empty string means "not loaded
    ''' yet".
    ''' </summary>
    Dim strQualifikationen As Object = ""
    ''' <summary>
    ''' Clears the cache and loads it again at once, so the next GetQualifikationen reads fresh
    ''' data.
    ''' </summary>
    Public Sub ReloadQualifikationen()
        strQualifikationen = ""
        GetQualifikationen()
    End Sub
    Public Function GetQualifikationen() As String

        ' The database is queried only on the first call after construction or after
        ' ReloadQualifikationen.
        If strQualifikationen = "" Then
            Dim DS As DataSet
            'lade zunächst die Leistungsqualifikationen
            DS = SqlConnect.OpenDataset("SELECT Kuerzel FROM RALDEREL_tabLeistungLohnminutenQualifikation " &
                                           "INNER JOIN RALDEREL_tabQualifikation ON RALDEREL_tabLeistungLohnminutenQualifikation.QualiID=RALDEREL_tabQualifikation.QualiID " &
                                           "WHERE KapitelTeilID=" & Me.KapitelTeilID & " AND BaugruppeTeilID=" & Me.BaugruppeTeilID &
                                           " AND BauelementTeilID=" & Me.BauelementTeilID & " AND LeistungID=" & Me.LeistungID)

            'wenn hier keine Qualifikationen vorliegen, lade die den Bauelement Qualifikationen
            If DS.Tables(0).Rows.Count = 0 Then
                DS.Tables.Clear()

                DS = SqlConnect.OpenDataset("SELECT Kuerzel FROM RALDEREL_tabBauelementQualifikation " &
                                               "INNER JOIN RALDEREL_tabQualifikation ON RALDEREL_tabBauelementQualifikation.QualiID=RALDEREL_tabQualifikation.QualiID " &
                                               "WHERE BauelementTeilID=" & Me.BauelementTeilID)
            End If
            ' For example, Kuerzel rows A and B build "A,B,", and cutting the last comma gives
            ' "A,B".
            For Each R As DataRow In DS.Tables(0).Rows
                strQualifikationen &= R("Kuerzel") & ","
            Next
            If strQualifikationen <> "" Then
                'pack das letzte Komma weg
                strQualifikationen = Left(strQualifikationen, Len(strQualifikationen) - 1)
            Else
                ' "-" marks an empty result and, being non-empty, also stops the next call from
                ' querying again.
                strQualifikationen = "-"
            End If
        End If
        Return strQualifikationen
    End Function
    ''' <summary>
    ''' Adds this node's minutes to the overall total text box and, when the node is ticked, to the
    ''' selected total as well. Both boxes must hold text that converts to Double. AktGrundWertNode
    ''' becomes Nothing for a base node and the linked base node otherwise.
    ''' </summary>
    Public Overrides Sub GetLeistungsdaten(ResultDT As DataTable, HForm As frmHaupt, ParentDataGrid As IVDMALeistungAnzeige)
        ParentDataGrid.SetLeistung(Me, HForm.SplitContainer1.Panel1)
        If Me.IstGrundwert Then
            HForm.AktGrundWertNode = Nothing
        Else
            HForm.AktGrundWertNode = Me.GrundwertNode
        End If
        If Me.Checked Then
            CType(HForm.SumMinutenGewählt, TextBox).Text = CType(CType(HForm.SumMinutenGewählt, TextBox).Text, Double) + Me.LohnminutenErgebnis
        End If
        CType(HForm.SumMinutenGesamt, TextBox).Text = CType(CType(HForm.SumMinutenGesamt, TextBox).Text, Double) + Me.LohnminutenErgebnis
    End Sub
    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff,
                   ByVal KapitelID As Integer,
                   ByVal BaugruppeID As Integer,
                   ByVal BauelementID As Integer,
                   ByVal LeistungID As Integer,
                   ByVal Key As String,
                   ByVal Text As String,
                   ByVal ReloadTreeSub As ReloadTree)
        ' The displayed text prefixes the four IDs. For example, chapter 2, group 3, element 1,
        ' service 4 and the text "Reinigen" give "2.3.1.4. Reinigen".
        MyBase.New(Key, KapitelID & "." & BaugruppeID & "." & BauelementID & "." & LeistungID & ". " & Text, Text, "", ReloadTreeSub)
        Me.DBZugriff = DBZugriff
        Me.Bezeichnung = Text
        Me.KapitelID = KapitelID
        Me.BaugruppeID = BaugruppeID
        Me.BauelementID = BauelementID
        Me.LeistungID = LeistungID
        ' The same "Leistung" key is used for the state image, the normal image and the selected
        ' image.
        Me.StateImageKey = "Leistung"
        Me.SelectedImageKey = Me.StateImageKey
        Me.ImageKey = Me.StateImageKey

    End Sub
    ''' <summary>
    ''' This parameterless constructor leaves the IDs, DBZugriff and the reload delegate unset.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Overrides Sub SetHFormTextBottomUp(HForm As frmHaupt)
        ' The form text comes entirely from the ancestors, so this call needs a
        ' clsRALDERELTreeNode parent.
        Dim ParentNode As clsRALDERELTreeNode = TryCast(Me.Parent, clsRALDERELTreeNode)
        ParentNode.SetHFormTextBottomUp(HForm)
    End Sub
    Public Overrides Sub SetHFormTextTopDown(HForm As frmHaupt)

    End Sub
    Public Overrides ReadOnly Property BezeichnungNodeTyp As String
        Get
            Return "Leistung"
        End Get
    End Property
    Public Overrides Sub ShowFormEditElement()
        Dim frmEdit As New frmNeu
        frmEdit.Kapitel_ID = Me.KapitelID
        frmEdit.KapitelTeilID = Me.KapitelTeilID
        frmEdit.Baugruppe_ID = Me.BaugruppeID
        frmEdit.BaugruppeTeilID = Me.BaugruppeTeilID
        frmEdit.Bauelement_ID = Me.BauelementID
        frmEdit.BauelementTeilID = Me.BauelementTeilID
        frmEdit.Leistung_ID = Me.LeistungID

        ' The form is preset with the current values. Zyklus and Ausführung are selected by value,
        ' so the form's lists must contain those values.
        CType(frmEdit.Lohnminuten, TextBox).Text = Me.LohnMinuten
        frmEdit.Zyklus.SelectedValue = Me.Zyklus
        frmEdit.Ausführung.SelectedValue = Me.Ausführung

        ' Unlike the add and delete paths, no CallReloadTree call follows this dialog.
        frmEdit.ShowDialog(frmNeu.TypDialogModus.LeistungEdit)
    End Sub
    Friend Overrides ReadOnly Property AllowEdit As Boolean
        Get
            Return True
        End Get
    End Property
    Friend Overrides ReadOnly Property AllowDelete As Boolean
        Get
            Return True
        End Get
    End Property

End Class
Public Class evrovanRALDERELTreeView
    Inherits TreeView

    ''' <summary>
    ''' Collects the ticked entries of every chapter into one element list for export. Every
    ''' top-level node must be a clsRALDERELTreeNodeKapitel, or the loop cast fails.
    ''' </summary>
    Public Function GetRALDERELNodesSelected() As RALDERELElement
        Dim retELements As New RALDERELElement
        'frage die in der exportvariante festgelegte exportart der kapitel, 
        'baugruppen und bauelemente-ebene ab
        Dim KapitelExportArt As Integer = GlobalVar.ExportVarianten.GewählteExportVariante.KapitelExportArt
        Dim BaugruppeExportArt As Integer = GlobalVar.ExportVarianten.GewählteExportVariante.BaugruppeExportArt
        Dim BauelementExportArt As Integer = GlobalVar.ExportVarianten.GewählteExportVariante.BauelementLeistungExportArt

        Dim AktKapitelElement As RALDERELElement

        For Each N As clsRALDERELTreeNodeKapitel In Me.Nodes
            AktKapitelElement = N.GetSelectedRALDERELElement(KapitelExportArt, BaugruppeExportArt, BauelementExportArt)

            ' A chapter that returns Nothing contributes no entry.
            If Not IsNothing(AktKapitelElement) Then
                retELements.Add(AktKapitelElement)
            End If
        Next


        Return retELements
    End Function

End Class
