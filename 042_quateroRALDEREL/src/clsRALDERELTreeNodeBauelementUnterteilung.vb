' Represents a subdivision node under a building element; it reuses the element's constructor and
' menu and adds a delete entry. Unlike the parent class, UpdateDatabase always writes Bezeichnung
' to the subdivision by BauelementTeilID and then reloads the tree. GetLeistungsdaten leaves the
' form fields alone and only forwards the call to its children. GetNummer adds no level, so a
' subdivision under element "3.2.5." is also numbered "3.2.5.".
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Controls

''' <summary>
''' Treenode für einen Pflegeeintrag für die Untergruppe
''' </summary>
Public Class clsRALDERELTreeNodeBauelementUnterteilung : Inherits clsRALDERELTreeNodeBauelement

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer, ByVal BaugruppeTeilID As Integer,
                   ByVal BauelementID As Integer, ByVal BauelementTeilID As Integer, ByVal Key As String, ByVal BauelementBez As String, ByVal BauelementUnterteilungBez As String, ByVal ReloadTreeSub As ReloadTree)
        MyBase.new(DBZugriff, AnzeigeTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, BauelementID, BauelementTeilID, Key, BauelementBez, BauelementUnterteilungBez, ReloadTreeSub)
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            DBZugriff.UpdateBauelementUnterteilung(BauelementTeilID, Bezeichnung)
            SetDirty(False)
            CallReloadTree.Invoke() 'Änderung in Datenbank geschrieben -> Baum aktualisieren / anzeigen
        End If
    End Sub

    Public Overrides Sub GetLeistungsdaten(ByVal ResultDT As DataTable, ByVal HForm As frmHaupt, ByVal ParentDataGrid As IVDMALeistungAnzeige)
        ' Every child is visited, and each must be a clsRALDERELTreeNode or the typed loop throws.
        For Each TreeNode As clsRALDERELTreeNode In Nodes
            TreeNode.GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
        Next
    End Sub

    Private Sub UntergruppeLöschen()
        ' This is reached through the menu delegate; it deletes by BauelementTeilID alone and then
        ' reloads.
        clsRALDERELDatenzugriff.DeleteBauelementUntergruppe(BauelementTeilID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        M.AddItem("Bauelement - Untergruppe löschen", "Loeschen", AddressOf UntergruppeLöschen)
    End Sub

    Public Overrides Function GetNummer() As String
        Return TryCast(Me.Parent, clsRALDERELTreeNode).GetNummer()
    End Function

#Region "Properties"
    Public Overrides ReadOnly Property BezeichnungNodeTyp() As String
        Get
            Return "Bauelement Unterteilung"
        End Get
    End Property
#End Region

End Class
