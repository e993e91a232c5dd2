' Lets the user create and delete resource groups and choose which objects belong to the group
' selected in the combo box. grdZug lists the current members and grdVerf the objects still
' available; the move buttons shift rows between these two grids in memory only. The assignment is
' written through GruppeSpeichern when the selection changes, and on close if
' VorgabeFormSaveValues is set. The form-level fields carry the pending state, so saving must run
' before LastGruppe is overwritten.
Imports Quatero.Basis.Vorgaben
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis

Public Class tpVorgabeGruppen
    Inherits VorgabeForm

    ''' <summary>
    ''' Set by either move button; GruppeSpeichern writes nothing while it is False.
    ''' </summary>
    Dim Aenderung As Boolean = False
    ''' <summary>
    ''' Id of the group whose members grdZug currently shows, so a save targets that group and not
    ''' the one just selected.
    ''' </summary>
    Dim LastGruppe As Integer
#Region "Sub New and Form Events"
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        chkMehrfachzuordnen.Checked = VorgabeBool.GetVorgabewert("TpMehrfachZuordnenErlaubt", True)
        LadeGruppenCombo()
        LadeZugObjekte()
        LadeVerfObjekte()
    End Sub
    Private Sub tpVorgabeGruppen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The checkbox state is persisted on every close, independent of whether the group
        ' assignment is saved.
        VorgabeBool.SaveVorgabewert("TpMehrfachZuordnenErlaubt", chkMehrfachzuordnen.Checked, True)
        If VorgabeFormSaveValues = True Then GruppeSpeichern()
    End Sub
#End Region

#Region "Gruppe anlegen"
    Private Sub btnGruppeAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGruppeAnlegen.Click
        If UtilString.IsStringLeer(txtGruppe.Text) = False Then
            Dim grp As New tpObjekt
            ' The new group gets the next free number from tpObjekt and is stored with the group
            ' type, so LadeGruppenCombo picks it up.
            grp.RessourceId = tpObjekt.GetNextNummer
            grp.Bezeichnung = UtilString.NZ(txtGruppe.Text)
            grp.TypId = tpObjekttypId.Gruppe
            grp.Anlegen()
            LadeGruppenCombo()
            ' Selects the new group by its display text, which fires the selection handler and
            ' loads its (empty) member list.
            cmbGruppe.Text = txtGruppe.Text
            txtGruppe.Text = ""
        End If
    End Sub
#End Region

#Region "Mitglieder einer Gruppe zu oder wegordnen"
    Private Sub btnDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDazu.Click
        If grdVerf.SelectedRows.Count > 0 Then
            Dim sz(2) As String
            ' Copies the three cells of the selected row (RessourceId, Bezeichnung, Typ) so the
            ' row can be rebuilt in the other grid.
            sz(0) = grdVerf.SelectedCells(0).Value
            sz(1) = grdVerf.SelectedCells(1).Value
            sz(2) = grdVerf.SelectedCells(2).Value
            grdZug.Rows.Add(sz)
            grdVerf.Rows.Remove(grdVerf.SelectedRows(0))
            Aenderung = True
        End If
    End Sub

    Private Sub btnWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeg.Click
        If grdZug.SelectedRows.Count > 0 Then
            Dim sz(2) As String
            sz(0) = grdZug.SelectedCells(0).Value
            sz(1) = grdZug.SelectedCells(1).Value
            sz(2) = grdZug.SelectedCells(2).Value
            grdVerf.Rows.Add(sz)
            grdZug.Rows.Remove(grdZug.SelectedRows(0))
            Aenderung = True
        End If
    End Sub
#End Region

#Region "Gruppe löschen"
    Private Sub btnGrpLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrpLoeschen.Click
        ' The dialog defaults to "Nicht Löschen", so pressing Enter does not delete.
        Dim nRet As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Ausgewählte Gruppe", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht Löschen", "TerminVorgaben", "GruppeLöschen")
        If nRet = EvrovanMsgBoxResult.EvrovanYes Then
            Dim grp As New tpObjekt
            ' With no selection NZ yields 0 as the id.
            grp.RessourceId = UtilString.NZ(cmbGruppe.SelectedValue, 0)
            grp.Delete(True)
            LadeGruppenCombo()
        End If
    End Sub
#End Region

#Region "Gruppenzuordnung speichern"
    Private Sub cmbGruppe_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGruppe.SelectedValueChanged
        ' Saves first, while LastGruppe still names the old group. Example: with group A shown and
        ' rows moved, switching to B writes grdZug's rows to A, then sets LastGruppe to B and
        ' reloads both grids for B.
        GruppeSpeichern()
        LastGruppe = cmbGruppe.SelectedValue
        LadeZugObjekte()
        LadeVerfObjekte()
    End Sub
#End Region

#Region "MehrfachZuordnen ändern"
    Private Sub chkMehrfachzuordnen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMehrfachzuordnen.CheckedChanged
        ' Only the available list depends on the checkbox; the member list stays unchanged.
        LadeVerfObjekte()
    End Sub
#End Region

#Region "Methods"
    Private Sub LadeGruppenCombo()
        Dim dt As DataTable = tpConnect.SqlConnector.GetData("SELECT RessourceId, Bezeichnung FROM pm_Objekte WHERE TypId=" & tpObjekttypId.Gruppe)
        cmbGruppe.ValueMember = "RessourceId"
        cmbGruppe.DisplayMember = "Bezeichnung"
        cmbGruppe.DataSource = dt
    End Sub
    Private Sub LadeZugObjekte()
        Dim dt As DataTable = tpConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, t.Bezeichnung As Typ " & _
            "FROM pm_Objekte As o " & _
            " INNER JOIN pm_RessGruppen ON GruppeSonId=o.RessourceId " & _
            " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " & _
            " WHERE pm_RessGruppen.GruppeDadId=" & UtilString.NZ(cmbGruppe.SelectedValue, 0))
        ' Columns are cleared so each load rebuilds the column set from the query result.
        grdZug.Columns.Clear()
        If dt Is Nothing = False Then
            Quatero.Controls.UtilControls.DataGridView_FillData(grdZug, dt)
        End If
        grdZug.Columns("RessourceId").Visible = False
    End Sub
    Private Sub LadeVerfObjekte()
        Dim dt As DataTable
        ' When checked, objects are hidden only if already in this group; otherwise any object in
        ' any group is hidden. Both queries show only activated objects and exclude groups and
        ' type 5.
        If chkMehrfachzuordnen.Checked = True Then
            dt = tpConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, " & _
                " t.Bezeichnung As Typ FROM pm_Objekte As o " & _
                " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " & _
                " WHERE o.Aktiviert=1 AND NOT EXISTS " & _
                " (SELECT GruppeSonId FROM pm_RessGruppen WHERE GruppeSonId=o.RessourceId " & _
                " AND GruppeDadId=" & UtilString.NZ(cmbGruppe.SelectedValue, 0) & ") " & _
                " AND o.TypId <> " & tpObjekttypId.Gruppe & _
                " AND o.TypId<>5 ")
        Else
            dt = tpConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, " & _
                " t.Bezeichnung As Typ FROM pm_Objekte As o " & _
                " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " & _
                " WHERE o.Aktiviert=1 AND NOT EXISTS " & _
                " (SELECT GruppeSonId FROM pm_RessGruppen WHERE GruppeSonId=o.RessourceId) " & _
                " AND o.TypId <> " & tpObjekttypId.Gruppe & _
                " AND o.TypId<>5 ")
        End If
        grdVerf.Columns.Clear()
        If dt Is Nothing = False Then
            Quatero.Controls.UtilControls.DataGridView_FillData(grdVerf, dt)
        End If
        grdVerf.Columns("RessourceId").Visible = False
    End Sub
    Private Sub GruppeSpeichern()
        'Neue Zuordnung speichern
        If Aenderung = True Then
            Dim col As New List(Of Allgemein.tpObjekt)
            ' The full member list is sent, built from every row of grdZug, not just the moved
            ' rows.
            For Each row As DataGridViewRow In grdZug.Rows
                Dim obj As New tpObjekt(CInt(row.Cells("RessourceId").Value))
                col.Add(obj)
            Next
            tpObjekt.GruppenZuordnungAnlegen(LastGruppe, col)
        End If
    End Sub
#End Region
End Class
