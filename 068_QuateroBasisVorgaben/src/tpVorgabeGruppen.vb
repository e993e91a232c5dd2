' Maintains groups of resources: a combo box lists the group records, one grid shows the members
' of the selected group and the other shows candidates that can be added. Rows are moved between
' the two grids only in memory, and the Aenderung flag records that this happened. Changes are
' written by GruppeSpeichern, which runs before a group switch replaces the grids and again when
' the form closes if VorgabeFormSaveValues is set. LastGruppe tracks which group the member grid
' belongs to.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein

Public Class tpVorgabeGruppen
  Inherits VorgabeForm
  ''' <summary>
  ''' Set by moving rows between the grids. GruppeSpeichern writes only while this is True.
  ''' </summary>
  Private Aenderung As Boolean = False
  ''' <summary>
  ''' Id of the group whose members fill grdZug. It is updated only after the previous group has
  ''' been saved.
  ''' </summary>
  Private LastGruppe As Integer

  Public Sub New()
    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Restores the stored setting before the grids are loaded, so LadeVerfObjekte uses the right
    ' candidate query.
    chkMehrfachzuordnen.Checked = VorgabeBool.GetVorgabewert("TpMehrfachZuordnenErlaubt", True)

    LadeGruppenCombo()
    LadeZugObjekte()
    LadeVerfObjekte()

    ' Add any initialization after the InitializeComponent() call.
  End Sub
  Private Sub tpVorgabeGruppen_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    VorgabeBool.SaveVorgabewert("TpMehrfachZuordnenErlaubt", chkMehrfachzuordnen.Checked, True)

    ' Membership is saved on close only when the base form says values should be kept. The
    ' checkbox setting above is saved in either case.
    If VorgabeFormSaveValues Then
      GruppeSpeichern()
    End If
  End Sub

  Private Sub btnGruppeAnlegen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGruppeAnlegen.Click
    If Not UtilString.IsStringLeer(txtGruppe.Text) Then
      Dim gruppe As New tpObjekt
      ' The new group takes the next free resource number and is stored with the group type, so
      ' LadeGruppenCombo finds it again.
      gruppe.RessourceId = tpObjekt.GetNextNummer
      gruppe.Bezeichnung = UtilString.NZ(txtGruppe.Text)
      gruppe.TypId = tpObjekttypId.tpGruppen
      gruppe.Anlegen()

      LadeGruppenCombo()
      ' Selects the new group by its text after the combo has been rebound.
      cmbGruppe.Text = txtGruppe.Text
      txtGruppe.Text = ""
    End If
  End Sub

  Private Sub btnDazu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDazu.Click
    If grdVerf.SelectedRows.Count > 0 Then
      ' Copies the id, name and type cells of the selected row in column order. This assumes the
      ' selection covers exactly that row's cells.
      Dim neueZeile As String() = New String() {
                          CStr(grdVerf.SelectedCells(0).Value),
                          CStr(grdVerf.SelectedCells(1).Value),
                          CStr(grdVerf.SelectedCells(2).Value)}
      grdZug.Rows.Add(neueZeile)
      grdVerf.Rows.Remove(grdVerf.SelectedRows(0))
      Aenderung = True
    End If
  End Sub

  Private Sub btnWeg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWeg.Click
    If grdZug.SelectedRows.Count > 0 Then
      Dim neueZeile As String() = New String() {
                          CStr(grdZug.SelectedCells(0).Value),
                          CStr(grdZug.SelectedCells(1).Value),
                          CStr(grdZug.SelectedCells(2).Value)}
      grdVerf.Rows.Add(neueZeile)
      grdZug.Rows.Remove(grdZug.SelectedRows(0))
      Aenderung = True
    End If
  End Sub

  Private Sub btnGrpLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGrpLoeschen.Click
    ' The group is deleted only after the user confirms it in the message box.
    If EvrovanMsgBox.Show("Ausgewählte Gruppe",
                       EvrovanMsgBoxStyle.YesNo Or EvrovanMsgBoxStyle.Exclamation Or EvrovanMsgBoxStyle.AlwayQuestion,
                       "Löschen", "Nicht Löschen",
                       "TerminVorgaben", "GruppeLöschen") = EvrovanMsgBoxResult.Yes Then
      Dim gruppe As New tpObjekt()
      ' With no selection the id falls back to 0.
      gruppe.RessourceId = CInt(UtilString.NZ(cmbGruppe.SelectedValue, 0))
      gruppe.Delete(True)
      LadeGruppenCombo()
    End If
  End Sub

  Private Sub cmbGruppe_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbGruppe.SelectedValueChanged
    ' Saves the grid contents under LastGruppe, the group that was shown before. Updating
    ' LastGruppe or reloading first would lose them or store them under the new group.
    GruppeSpeichern()
    LastGruppe = CInt(cmbGruppe.SelectedValue)
    LadeZugObjekte()
    LadeVerfObjekte()
  End Sub

  Private Sub chkMehrfachzuordnen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkMehrfachzuordnen.CheckedChanged
    ' Switching the mode changes which objects count as candidates, so the list is reloaded.
    LadeVerfObjekte()
  End Sub

  Private Sub LadeGruppenCombo()
    Dim dataGruppen As DataTable = DbConnect.SqlConnector.GetData(
                  "SELECT RessourceId, Bezeichnung " &
                  "FROM pm_Objekte " &
                  "WHERE TypId=" & tpObjekttypId.tpGruppen)
    cmbGruppe.ValueMember = "RessourceId"
    cmbGruppe.DisplayMember = "Bezeichnung"
    ' Binding the data source can raise SelectedValueChanged, which saves and reloads the grids.
    cmbGruppe.DataSource = dataGruppen
  End Sub

  Private Sub LadeZugObjekte()
    Dim dataZug As DataTable =
      DbConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, t.Bezeichnung As Typ " &
                                     "FROM pm_Objekte As o " &
                                     " INNER JOIN pm_RessGruppen ON GruppeSonId=o.RessourceId " &
                                     " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " &
                                     " WHERE pm_RessGruppen.GruppeDadId=" & UtilString.NZ(cmbGruppe.SelectedValue, 0))

    grdZug.Columns.Clear()
    If dataZug IsNot Nothing Then
      UtilControls.DataGridView_FillData(grdZug, dataZug)
    End If
    ' The id column stays in the grid but is hidden, because GruppeSpeichern reads it by name.
    grdZug.Columns("RessourceId").Visible = False
  End Sub

  Private Sub LadeVerfObjekte()
    Dim dataVerf As DataTable
    ' Checked: active non-group objects that are not yet in this group, so an object may belong to
    ' several groups. Unchecked: only objects that belong to no group at all.
    If chkMehrfachzuordnen.Checked Then
      dataVerf =
        DbConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, " & _
                                       " t.Bezeichnung As Typ " & _
                                       "FROM pm_Objekte As o " & _
                                       " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " & _
                                       " WHERE o.Aktiviert=1 AND NOT EXISTS " & _
                                       " (SELECT GruppeSonId FROM pm_RessGruppen WHERE GruppeSonId=o.RessourceId " & _
                                       " AND GruppeDadId=" & UtilString.NZ(cmbGruppe.SelectedValue, 0) & ") " & _
                                       " AND o.TypId <> " & tpObjekttypId.tpGruppen)
    Else
      dataVerf =
        DbConnect.SqlConnector.GetData("SELECT o.RessourceId, o.Bezeichnung, " & _
                                       " t.Bezeichnung As Typ " & _
                                       "FROM pm_Objekte As o " & _
                                       " INNER JOIN pm_Objekttypen As t ON t.TypId=o.TypId " & _
                                       " WHERE o.Aktiviert=1 AND NOT EXISTS " & _
                                       " (SELECT GruppeSonId FROM pm_RessGruppen WHERE GruppeSonId=o.RessourceId) " & _
                                       " AND o.TypId <> " & tpObjekttypId.tpGruppen)
    End If

    grdVerf.Columns.Clear()
    If dataVerf IsNot Nothing Then
      UtilControls.DataGridView_FillData(grdVerf, dataVerf)
    End If
    grdVerf.Columns("RessourceId").Visible = False
  End Sub

  Private Sub GruppeSpeichern()
    If Aenderung Then
      Dim zugOpjekte As New List(Of tpObjekt)
      For Each zeile As DataGridViewRow In grdZug.Rows
        ' Each row's hidden RessourceId becomes one member, so the whole current grid is saved.
        zugOpjekte.Add(New tpObjekt(CInt(zeile.Cells("RessourceId").Value)))
      Next
      ' Passes the complete member list for LastGruppe.
      tpObjekt.GruppenZuordnungAnlegen(LastGruppe, zugOpjekte)
    End If
  End Sub
End Class
