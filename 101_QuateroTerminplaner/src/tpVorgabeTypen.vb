' Edits the user-defined object types (rows with Eigener=1) in a grid bound through a
' BindingSource to an editable query result. The constructor loads and prepares the rows, closing
' the form writes changes back when saving is enabled, and deleting is refused for types still in
' use.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Adressen.Allgemein
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Terminplaner.Allgemein

Public Class tpVorgabeTypen
    Dim SqlRe As SqlConnectResult

    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        SqlRe = tpConnect.SqlConnector.GetDataEdit("SELECT TypId, Bezeichnung, Eigener FROM pm_Objekttypen WHERE Eigener=1")

        ' New rows get TypId values counting up by one from tpObjekttyp.GetNextNummer.
        SqlRe.DataTable.Columns("TypId").AutoIncrementSeed = tpObjekttyp.GetNextNummer
        SqlRe.DataTable.Columns("TypId").AutoIncrement = True
        SqlRe.DataTable.Columns("TypId").AutoIncrementStep = 1
        ' Defaulting Eigener to 1 keeps new rows within this form's Eigener=1 filter.
        SqlRe.DataTable.Columns("Eigener").DefaultValue = 1

        bs.DataSource = SqlRe.DataTable

        grdTypen.AutoGenerateColumns = False
        grdTypen.DataSource = bs
        bNavTerminarten.BindingSource = bs


    End Sub

    Private Sub tpVorgabeTypen_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
            If Not SqlRe Is Nothing Then
                ' Commits a cell still being edited so its value is saved too.
                grdTypen.EndEdit()
                SqlRe.DataTable = bs.DataSource
                SqlRe.SaveChanges()
            End If
        End If

    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As System.Object, e As System.EventArgs) Handles BindingNavigatorDeleteItem.Click
        Dim Typ As New tpObjekttyp
        Dim rvCurrent As DataRowView

        rvCurrent = bs.Current
        If rvCurrent Is Nothing Then Exit Sub
        Typ.TypId = UtilString.NZ(rvCurrent("TypId").ToString, -1)

        Dim nCount As Integer = Typ.GetObjektCount
        ' A type assigned even once cannot be removed; the message shows how often it is assigned.
        If nCount > 0 Then
            MsgBox("Typ kann nicht gelöscht werden, da er " & nCount & " mal Personal/Arbeitsmittel zugewiesen ist!",
                   MsgBoxStyle.Exclamation, "!!! Hinweis !!!")
            Exit Sub
        End If

        If bs.Count > 0 Then bs.RemoveCurrent()
    End Sub
End Class
