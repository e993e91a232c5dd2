' Represents a building group (Baugruppe) in the tree, the level between chapter and building
' element. Add and delete actions open frmNeu or call clsRALDERELBaugruppe and then reload the
' tree through CallReloadTree. UpdateDatabase writes an inline-edited Bezeichnung. GetNummer and
' GetKapitelTeilID ask the parent node, so the node must sit under a clsRALDERELTreeNode before
' they are called. The subdivision subclass overrides the update, the number and
' GetBaugruppeTeilID.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

''' <summary>
''' Treenode für einen Pflegeeintrag
''' </summary>
Public Class clsRALDERELTreeNodeBaugruppe : Inherits clsRALDERELTreeNode

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer, ByVal BaugruppeTeilID As Integer,
                   ByVal Key As String, ByVal Text As String, ByVal ReloadTreeSub As ReloadTree)
        ' The caption is the chapter.group number followed by the name, e.g. IDs 3 and 2 with
        ' "Sanitär" give "3.2. Sanitär". An empty string is passed as the subdivision name.
        MyBase.new(Key, KapitelID & "." & BaugruppeID & ". " & Text, Text, "", ReloadTreeSub)
        Me.DBZugriff = DBZugriff
        Bezeichnung = Text
        Me.KapitelID = KapitelID
        Me.KapitelTeilID = KapitelTeilID
        Me.BaugruppeID = BaugruppeID
        Me.BaugruppeTeilID = BaugruppeTeilID
        StateImageKey = "Baugruppe"
        SelectedImageKey = "Baugruppe"
        ImageKey = "Baugruppe"
        BezeichnungAnzeigeFeld = AnzeigeTextBox
    End Sub

    Public Overrides Sub ShowFormNewElement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID, .Baugruppe_ID = Me.BaugruppeID}
        HForm.ShowDialog(frmNeu.TypDialogModus.BaugruppeAdd)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub ShowFormEditElement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID, .Baugruppe_ID = Me.BaugruppeID}
        ' Unlike adding, editing does not reload the tree afterwards.
        HForm.ShowDialog(frmNeu.TypDialogModus.BaugruppeEdit)
    End Sub

    Public Overrides Sub DeleteFromDatabase()
        clsRALDERELBaugruppe.Delete(SqlConnect.GetSqlCon(), KapitelID, BaugruppeID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            DBZugriff.UpdateBaugruppe(KapitelID, BaugruppeID, Bezeichnung)
            SetDirty(False)
            CallReloadTree.Invoke()
        End If
    End Sub

    Public Overrides Sub AddUnterteilung()
        ' A placeholder record named "neue Unterteilung" is written; the node appears only through
        ' the reload.
        clsRALDERELBaugruppeUnterteilung.Add(SqlConnect.GetSqlConNeu(), KapitelID, KapitelTeilID, BaugruppeID, "neue Unterteilung", 0)  'zuerst Datensatz in DB schreiben lassen
        CallReloadTree.Invoke()
    End Sub

    Public Sub AddBauelement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID, .Baugruppe_ID = Me.BaugruppeID}
        HForm.ShowDialog(frmNeu.TypDialogModus.BauelementAdd)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        M.AddItem("Bauelement anlegen", "Plus1", AddressOf AddBauelement)
    End Sub

    Public Overrides Sub GetLeistungsdaten(ByVal ResultDT As DataTable, ByVal HForm As frmHaupt, ByVal ParentDataGrid As IVDMALeistungAnzeige)
        ' The group field is set after the base call, so it ends up holding this node's name.
        MyBase.GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
        HForm.txtBaugruppe.Text = Bezeichnung
    End Sub

    ''' <summary>
    ''' The parameterless constructor sets nothing itself; IDs, texts and image keys stay as the
    ''' base constructor leaves them.
    ''' </summary>
    Public Sub New()

    End Sub

    Public Overrides Function GetNummer() As String
        ' The number is the parent's number plus this ID and a dot: "3." and 2 give "3.2.".
        Return TryCast(Me.Parent, clsRALDERELTreeNode).GetNummer() & BaugruppeID & "."
    End Function

    Public Overrides Function GetKapitelTeilID() As Integer
        ' This walks up until the Kapitel node returns its own KapitelTeilID. The parent must be a
        ' clsRALDERELTreeNode.
        Return TryCast(Me.Parent, clsRALDERELTreeNode).GetKapitelTeilID()
    End Function

    Public Overrides Function GetBaugruppeTeilID() As Integer
        ' Returns BaugruppeID, not BaugruppeTeilID; the subdivision subclass returns its TeilID
        ' instead.
        Return Me.BaugruppeID
    End Function

#Region "Properties"
    Public Overrides ReadOnly Property BezeichnungNodeTyp() As String
        Get
            Return "Baugruppe"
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
