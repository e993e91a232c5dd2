' Represents a chapter (Kapitel), the top numbered level of the tree. Its GetNummer uses only
' KapitelID, so numbering starts here and the Baugruppe and Bauelement nodes below append their
' IDs to it. GetKapitelTeilID likewise ends the upward walk of those nodes. Add, delete and
' inline-edit actions go to frmNeu or the data classes and then invoke CallReloadTree.
Imports Quatero.Basis.Datenbank
Imports System.Windows.Forms
Imports Quatero.Basis.Forms
Imports Quatero.Basis.FormsCore
Imports Quatero.Controls

''' <summary>
''' Treenode für einen Pflegeeintrag
''' </summary>
Public Class clsRALDERELTreeNodeKapitel : Inherits clsRALDERELTreeNode

    Public Sub New(ByVal DBZugriff As clsRALDERELDatenzugriff , ByVal AnzeigeTextBox As EvrovanTextBox, ByVal KapitelID As Integer, ByVal KapitelTeilID As Integer, ByVal Key As String, ByVal Text As String, ByVal ReloadTreeSub As ReloadTree)
        MyBase.New(Key, Text, Text, "", ReloadTreeSub)
        Me.DBZugriff = DBZugriff
        Bezeichnung = Text
        Me.KapitelID = KapitelID
        Me.KapitelTeilID = KapitelTeilID
        StateImageKey = "Kapitel"
        SelectedImageKey = "Kapitel"
        ImageKey = "Kapitel"
        ' GetNummer reads KapitelID, which must already be set above; ID 3 and text "Elektrik"
        ' give "3. Elektrik". The call is overridable, so a subclass's GetNummer would run here as
        ' well.
        Me.Text = GetNummer() & " " & Me.Text
        BezeichnungAnzeigeFeld = AnzeigeTextBox
    End Sub

    Public Overrides Sub ShowFormNewElement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID}
        HForm.ShowDialog(frmNeu.TypDialogModus.KapitelAdd)
        ' Only this handler checks for a missing callback; the others invoke it directly.
        If Not IsNothing(CallReloadTree) Then CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub ShowFormEditElement()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID}
        ' No reload follows the edit dialog.
        HForm.ShowDialog(frmNeu.TypDialogModus.KapitelEdit)
    End Sub

    Public Overrides Sub DeleteFromDatabase()
        clsRALDERELKapitel.Delete(SqlConnect.GetSqlCon(), KapitelID)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub UpdateDatabase()
        If blnDirty Then
            DBZugriff.UpdateKapitel(KapitelID, Bezeichnung)
            SetDirty(False)
            CallReloadTree.Invoke()
        End If
    End Sub

    Public Overrides Sub AddUnterteilung()
        ' Adds a placeholder subdivision named "neue Unterteilung" with 0 as the second argument;
        ' it shows up through the reload.
        clsRALDERELDatenzugriff.AddKapitelUnterteilung(KapitelID, 0, "neue Unterteilung")
        CallReloadTree.Invoke()
    End Sub

    Private Sub AddBaugruppe()
        Dim HForm As New frmNeu With {.Kapitel_ID = Me.KapitelID}
        HForm.ShowDialog(frmNeu.TypDialogModus.BaugruppeAdd)
        CallReloadTree.Invoke()
    End Sub

    Public Overrides Sub AddMenuEntry(ByVal M As PopUp, ByVal ImageList As ImageList)
        MyBase.AddMenuEntry(M, ImageList)
        M.AddItem("Baugruppe anlegen", "Plus1", AddressOf AddBaugruppe)
    End Sub

#Region "Properties"
    Public Overrides ReadOnly Property BezeichnungNodeTyp() As String
        Get
            Return "Kapitel"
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

    Public Overrides Sub GetLeistungsdaten(ByVal ResultDT As DataTable, ByVal HForm As frmHaupt, ByVal ParentDataGrid As IVDMALeistungAnzeige)
        ' This only forwards to the base and sets no form field itself.
        MyBase.GetLeistungsdaten(ResultDT, HForm, ParentDataGrid)
    End Sub

    Public Overrides Function GetKapitelTeilID() As Integer
        Return KapitelTeilID
    End Function

    Public Overrides Function GetNummer() As String
        Return KapitelID & "."
    End Function

    ''' <summary>
    ''' The parameterless constructor sets nothing itself; IDs and image keys keep their defaults.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
