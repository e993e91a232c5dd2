Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Controls

''' <summary>
''' Treenode für einen Pflegeeintrag für die Unterteilung
''' </summary>
Public Class clsRALDERELTreeNodeKapitelUnterteilung : Inherits clsRALDERELTreeNodeKapitel

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal Key As String, ByVal Text As String, ByVal ReloadTreeSub As ReloadTree)
        MyBase.New(DBZugriff, AnzeigeTextBox, KapitelID, KapitelTeilID, Key, Text, ReloadTreeSub)
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            ' The update is keyed by KapitelTeilID, and unlike the Kapitel version no tree reload
            ' follows.
            DBZugriff.UpdateKapitelUnterteilung(KapitelTeilID, Bezeichnung)
            SetDirty(False)
        End If
    End Sub

    Private Sub UntergruppeLöschen()
        ' The delete is keyed only by KapitelTeilID.
        clsRALDERELDatenzugriff.DeleteKapitelUntergruppe(KapitelTeilID)
    End Sub

    Public Overrides Sub GetLeistungsdaten(ByVal ResultDT As DataTable, ByVal HForm As frmHaupt, ByVal ParentDataGrid As IVDMALeistungAnzeige)
        MyBase.GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
        ' The text is assigned after the base call, so it is the value left in txtkapitel, e.g.
        ' "Elektrik - Schaltschrank". The parent must be a clsRALDERELTreeNode, otherwise TryCast
        ' yields Nothing and this line throws.
        HForm.txtkapitel.Text = TryCast(Me.Parent, clsRALDERELTreeNode).Bezeichnung & " - " & Bezeichnung
    End Sub


    'Überschreibung, Kapitel und Unterteilung enthalten nur die Unterteilung als anzuzeigenden Text
    Public Overrides Sub SetHFormTextBottomUp(ByVal HForm As frmHaupt)
        HForm.txtkapitel.Text = TryCast(Me.Parent, clsRALDERELTreeNode).Bezeichnung & " - " & Bezeichnung
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        ' This is added after the inherited "Baugruppe anlegen" entry.
        M.AddItem("Kapitel - Untergruppe löschen", "Loeschen", AddressOf UntergruppeLöschen)
    End Sub

    Public Overrides Sub ShowFormEditElement()
        'nichts tun, inline Editieren möglich
    End Sub

End Class
