' Represents the subdivision of a building group; it inherits the group's constructor, dialogs and
' menu and adds a delete entry. Inline edits are stored by BaugruppeTeilID. GetNummer passes the
' parent's number through unchanged, so it adds no level: "3.2." stays "3.2.".
Imports Quatero.Basis.Datentypen
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Controls

''' <summary>
''' Treenode für einen Pflegeeintrag für die Unterteilung
''' </summary>
Public Class clsRALDERELTreeNodeBaugruppeUnterteilung : inherits clsRALDERELTreeNodeBaugruppe

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal BaugruppeID As Integer, ByVal BaugruppeTeilID As Integer,
                   ByVal Key As String, ByVal Text As String, ByVal ReloadTreeSub As ReloadTree)
        MyBase.New(DBZugriff, AnzeigeTextBox, KapitelID, KapitelTeilID, BaugruppeID, BaugruppeTeilID, Key, Text, ReloadTreeSub)
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            DBZugriff.UpdateBaugruppeUnterteilung(BaugruppeTeilID, Bezeichnung)
            SetDirty(False)
            CallReloadTree.Invoke()
        End If
    End Sub

    Private Sub UntergruppeLöschen()
        ' This is reached only through the menu delegate; it deletes by BaugruppeTeilID and then
        ' reloads.
        clsRALDERELDatenzugriff.DeleteBaugruppeUntergruppe(BaugruppeTeilID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        M.AddItem("Baugruppe - Untergruppe löschen", "Loeschen", AddressOf UntergruppeLöschen)
    End Sub

    Public Overrides Function GetNummer() As String
        Return TryCast(Me.Parent, clsRALDERELTreeNode).GetNummer()
    End Function

    Public Overrides Function GetBaugruppeTeilID() As Integer
        ' Overrides the base version, which returns BaugruppeID, so callers get the subdivision's
        ' own TeilID.
        Return Me.BaugruppeTeilID
    End Function

#Region "Properties"
    Public Overrides ReadOnly Property BezeichnungNodeTyp() As String
        Get
            Return "Baugruppe Unterteilung"
        End Get
    End Property
#End Region

End Class
