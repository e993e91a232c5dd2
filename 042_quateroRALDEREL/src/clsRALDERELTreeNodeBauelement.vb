' Represents one building element (Bauelement) in the maintenance tree. The constructor builds its
' numbered caption and stores the IDs that locate it. The context-menu handlers open frmNeu or
' call the data classes, then invoke CallReloadTree so the tree is reloaded instead of being
' changed node by node here. UpdateDatabase writes an inline-edited Bezeichnung either to the
' element or to its subdivision, depending on a global display flag. GetLeistungsdaten fills the
' element field of the main form and then hands the request down to the child nodes. Option
' Compare Text makes the string comparisons in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls


''' <summary>
''' Treenode für einen Pflegeeintrag
''' </summary>
Public Class clsRALDERELTreeNodeBauelement : Inherits clsRALDERELTreeNode

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer, ByVal BaugruppeTeilID As Integer,
                   ByVal BauelementID As Integer, ByVal BauelementTeilID As Integer, ByVal Key As String, ByVal BauelementBez As String, ByVal BauelementUnterteilungBez As String, ByVal ReloadTreeSub As ReloadTree)
        ' The caption is the chapter.group.element number followed by the name, with the
        ' subdivision in brackets only when it is non-empty: IDs 3, 2, 5 with "Tür" and "links"
        ' give "3.2.5. Tür (links)", and with "" they give "3.2.5. Tür".
        MyBase.new(Key, KapitelID & "." & BaugruppeID & "." & BauelementID & ". " & BauelementBez & IIf(BauelementUnterteilungBez <> "", " (" & BauelementUnterteilungBez & ")", ""), BauelementBez, BauelementUnterteilungBez, ReloadTreeSub)
        Me.DBZugriff        = DBZugriff
        ElementBezeichnung = BauelementBez
        ElementUnterteilungBezeichnung = BauelementUnterteilungBez
        ' Bezeichnung starts as the element name; UpdateDatabase later writes this value back.
        Bezeichnung = BauelementBez
        Me.KapitelID = KapitelID
        Me.KapitelTeilID = KapitelTeilID
        Me.BaugruppeID = BaugruppeID
        Me.BaugruppeTeilID = BaugruppeTeilID
        Me.BauelementID = BauelementID
        Me.BauelementTeilID = BauelementTeilID
        StateImageKey = "Bauelement"
        SelectedImageKey = "Bauelement"
        ImageKey = "Bauelement"
        BezeichnungAnzeigeFeld = AnzeigeTextBox
    End Sub

    Public Overrides Sub ShowFormNewElement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID, .Baugruppe_ID = Me.BaugruppeID, .Bauelement_ID = Me.BauelementID}
        ' The tree is reloaded after the dialog returns, whether or not anything was saved.
        HForm.ShowDialog(frmNeu.TypDialogModus.BauelementAdd)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub ShowFormEditElement()
        clsRALDERELBauelement.Edit(Me.KapitelID, BaugruppeID, BauelementID, BauelementTeilID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub DeleteFromDatabase()
        ' Only the three IDs are passed, so the element is identified without its
        ' BauelementTeilID.
        clsRALDERELBauelement.Delete(SqlConnect.GetSqlCon(), KapitelID, BaugruppeID, BauelementID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            ' When the flag is True, the edited text is the element name, goes to the element row
            ' and leaves the caption as it is. When it is False, the text is the subdivision name,
            ' is saved by BauelementTeilID, and the caption becomes the name plus brackets without
            ' the number prefix, e.g. "Tür (neu)". No reload follows in either branch.
            If GlobalVar.BauelementUndUnterteilungAnzeigen Then
                ElementBezeichnung = Bezeichnung
                DBZugriff.UpdateBauelement(KapitelID, BaugruppeID, BauelementID, Bezeichnung)
            Else
                ElementUnterteilungBezeichnung = Bezeichnung
                DBZugriff.UpdateBauelementUnterteilung(BauelementTeilID, Bezeichnung)
                Me.Text = ElementBezeichnung & " (" & ElementUnterteilungBezeichnung & ")"
            End If
            SetDirty(False)
        End If
    End Sub

    Public Overrides Sub AddUnterteilung()
        clsRALDERELBauelementUnterteilung.Add(SqlConnect.GetSqlConNeu(), KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, BauelementID,"neue Unterteilung", 0)   'zuerst Datensatz in DB schreiben lassen
        ' No node is added here; the new subdivision appears only through the reload.
        CallReloadTree.Invoke()
    End Sub

    Public Sub AddLeistung()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID, .Baugruppe_ID = Me.BaugruppeID, .Bauelement_ID = Me.BauelementID}
        HForm.ShowDialog(frmNeu.TypDialogModus.LeistungAdd)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        ' The base entries come first; these two are appended after them.
        M.AddItem("Leistung anlegen", "Plus1", AddressOf AddLeistung)
        M.AddItem("Bauelement - Untergruppe anlegen", "Plus", AddressOf AddUnterteilung)
    End Sub

    Public Overrides Sub GetLeistungsdaten(ByVal ResultDT As DataTable, ByVal HForm As frmHaupt, ByVal ParentDataGrid As IVDMALeistungAnzeige)
        If ElementUnterteilungBezeichnung <> "" Then
            HForm.txtbauelement.Text = Bezeichnung & " " & ElementUnterteilungBezeichnung
        Else
            HForm.txtbauelement.Text = Bezeichnung
        End If
        ' TypeName is compared case-insensitively under Option Compare Text. When the first child
        ' is a subdivision node, only that child is asked, and any further children are not
        ' visited.
        If Nodes.Count > 0 AndAlso TypeName(Nodes(0)) = "clsRALDERELTreeNodeBauelementUnterteilung" Then    'falls Untergruppe vorhanden
            TryCast(Nodes(0), clsRALDERELTreeNodeBauelementUnterteilung).GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
        Else
            ' Each child must be a clsRALDERELTreeNode, otherwise the typed For Each throws an
            ' InvalidCastException.
            For Each TreeNode As clsRALDERELTreeNode In Nodes
                TreeNode.GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
            Next
        End If
    End Sub

    Public Overrides Function GetNummer() As String
        ' The number is the parent's number plus this ID and a dot, e.g. "3.2." and 5 give
        ' "3.2.5.". The parent must be a clsRALDERELTreeNode, otherwise TryCast yields Nothing and the
        ' call throws.
        Return TryCast(Me.Parent, clsRALDERELTreeNode).GetNummer() & BauelementID & "."
    End Function

#Region "Properties"
    Public Overrides ReadOnly Property BezeichnungNodeTyp() As String
        Get
            Return "Bauelement"
        End Get
    End Property


    Friend Overrides ReadOnly Property AllowAddNew() As Boolean
        Get
            Return True
        End Get
    End Property

    Friend Overrides ReadOnly Property AllowDelete() As Boolean
        Get
            Return True
        End Get
    End Property

    Friend Overrides ReadOnly Property AllowEdit() As Boolean
        Get
            Return True
        End Get
    End Property
#End Region

End Class
