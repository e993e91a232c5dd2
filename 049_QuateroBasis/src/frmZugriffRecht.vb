' Shows and edits the access rights of one program user in a grid and copies rights from one user
' to another. On load the form calls the admin check, blocks the right fields for users without
' edit permission, fills both user lists and loads the grid for the selected user. Grid values are
' written back to ZugriffsRechte when another user is chosen and, if VorgabeFormSaveValues is set,
' when the form closes. The popup menu and the copy button write to the database first and then
' reload the grid.
Option Strict Off
Option Explicit On

Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DbConnect
Imports Quatero.Basis.Forms
Imports Quatero.Controls

Public Class frmZugriffRecht
    Inherits Vorgaben.VorgabeForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub frmZugriffRecht_Load(sender As Object, e As EventArgs) Handles Me.Load

        ZugriffRecht.CheckAdminRechte()

        ' Without the edit permission the grid is still loaded, so the rights can be viewed.
        If Not ZugriffRecht.Berechtigt(ZugriffRecht.ZurgriffsRechtTyp.Zugriffrechte_bearbeiten, False) Then
            Me.FelderEnabledSetzen("ZugriffFelder", False)
            lblBerechtigung.Visible = True
        End If

        LoadFormular()
    End Sub

    Private Sub frmZugriffRecht_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then Speichern()
    End Sub

    Private Sub LoadFormular()

        ' RessourceID is the value stored as Nummer in ZugriffsRechte; ValueMember must be set
        ' before the grid is loaded, because loading reads SelectedValue.
        cmbBenutzer.DataSource = SqlConnector.GetData("SELECT RessourceID, Bezeichnung FROM pm_Ressourcen As r WHERE r.IstProgBenutzer=1 ORDER BY Bezeichnung")
        cmbBenutzer.DisplayMember = "Bezeichnung"
        cmbBenutzer.ValueMember = "RessourceID"
        LoadZugriffRechtZuBenutzer()

        ' A second query gives this combo its own table, so its DataSource differs from
        ' cmbBenutzer's; with a shared table both combos would share one position and move
        ' together.
        cmbVonBenutzer.DataSource = SqlConnector.GetData("SELECT RessourceID, Bezeichnung FROM pm_Ressourcen As r WHERE r.IstProgBenutzer=1 ORDER BY Bezeichnung")
        cmbVonBenutzer.DisplayMember = "Bezeichnung"
        cmbVonBenutzer.ValueMember = "RessourceID"

    End Sub


    Private Sub LoadZugriffRechtZuBenutzer()

        Me.Cursor = Cursors.WaitCursor

        ' The WHERE filter on z.Nummer means a description appears only if this user already has a
        ' ZugriffsRechte row for it.
        bsRechte.DataSource = SqlConnector.GetData("SELECT zb.ID, zb.Beschreibung, z.Berechtigt, zb.Hilfetext, zb.SortID, z.Nummer FROM ZugriffsRechteBeschreibung As zb " &
                                    " LEFT OUTER JOIN ZugriffsRechte As z ON z.RechtID=zb.ID " &
                                    " WHERE(zb.Anzeigen = 1 And z.Nummer = " & utilInt.NZ(cmbBenutzer.SelectedValue) & ")" &
                                    " ORDER BY zb.SortID ")

        ' The grid is bound to the loaded table, and Speichern later reads the values back from
        ' the grid rows.
        grdRechte.DataSource = bsRechte.DataSource

        grdRechte.Columns("ID").Visible = False
        grdRechte.Columns("Hilfetext").Visible = False
        grdRechte.Columns("SortID").Visible = False
        grdRechte.Columns("Nummer").Visible = False

        grdRechte.Columns("Beschreibung").ReadOnly = True
        ' This read-only flag keeps the Administrator's rights from being changed; the CellClick
        ' handler only shows a message.
        grdRechte.Columns("Berechtigt").ReadOnly = UtilString.NZ(cmbBenutzer.Text) = "Administrator"
        grdRechte.Columns("Beschreibung").Width = 245
        grdRechte.Columns("Berechtigt").Width = 65

        grdRechte.Sort(grdRechte.Columns("SortID"), ListSortDirection.Ascending)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub cmbBenutzer_SelectionChangeCommitted(sender As Object, e As EventArgs) Handles cmbBenutzer.SelectionChangeCommitted
        ' Save before reloading: the grid still holds the previous user's rows with their own
        ' Nummer, so reversing the order would drop unsaved checkbox changes.
        Speichern()
        LoadZugriffRechtZuBenutzer()
    End Sub

    Private Sub grdRechte_CellClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdRechte.CellClick
        If UtilString.NZ(cmbBenutzer.Text) = "Administrator" Then
            If e.ColumnIndex = grdRechte.Columns("Berechtigt").Index Then
                MsgBox("Zugriffsrechte für den Administrator können nicht verändert werden!", MsgBoxStyle.Exclamation, "Hinweis")
            End If
        End If
    End Sub

    Private Sub grdRechte_CellMouseDown(sender As Object, e As DataGridViewCellMouseEventArgs) Handles grdRechte.CellMouseDown

        If e.Button = Windows.Forms.MouseButtons.Right Then

            ' A right click on the header row (RowIndex -1) opens no menu.
            If e.RowIndex < 0 Then Exit Sub
            ' For the Administrator the deselect entry is passed False, while the select-all entry
            ' is always added.
            Dim abwaehlenErlaubt As Boolean = UtilString.NZ(cmbBenutzer.Text) <> "Administrator"

            Dim popUpMenu As New PopUp(Me)

            popUpMenu.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
            popUpMenu.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click, abwaehlenErlaubt)

            popUpMenu.Show()

        End If

    End Sub

    Private Sub grdRechte_SelectionChanged(sender As Object, e As EventArgs) Handles grdRechte.SelectionChanged
        ' Only the first selected row's Hilfetext is shown; with no selection the text stays as it
        ' was.
        If grdRechte.SelectedRows.Count > 0 Then
            txtDetailbeschreibung.Text = UtilString.NZ(grdRechte.SelectedRows(0).Cells("Hilfetext").Value)
        End If
    End Sub

    Private Sub btnRechteKopieren_Click(sender As Object, e As EventArgs) Handles btnRechteKopieren.Click

        If UtilString.NZ(cmbBenutzer.Text) = "Administrator" Then
            MsgBox("Zugriffsrechte für den Administrator können nicht verändert werden!", MsgBoxStyle.Exclamation, "Hinweis")
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        ' Copying a user onto itself is skipped, because the DELETE would remove the rows the
        ' INSERT then reads. For example, target 5 and source 7 deletes the rows with Nummer 5 and
        ' inserts copies of the rows with Nummer 7 under Nummer 5.
        If utilInt.NZ(cmbBenutzer.SelectedValue) <> utilInt.NZ(cmbVonBenutzer.SelectedValue) Then
            SqlConnector.RunSql("DELETE FROM ZugriffsRechte WHERE Nummer=" & utilInt.NZ(cmbBenutzer.SelectedValue))
            SqlConnector.RunSql("INSERT INTO ZugriffsRechte(Nummer, RechtID, Berechtigt) " &
               " SELECT " & utilInt.NZ(cmbBenutzer.SelectedValue) & ", RechtID, Berechtigt FROM ZugriffsRechte WHERE Nummer=" & utilInt.NZ(cmbVonBenutzer.SelectedValue))
            LoadZugriffRechtZuBenutzer()
        End If

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub Speichern()
        For Each drv As DataGridViewRow In grdRechte.Rows
            ' Each row is keyed by its own RechtID and Nummer, so the values go to the user they
            ' were loaded for; only existing rows are updated.
            SqlConnector.RunSql("UPDATE ZugriffsRechte SET Berechtigt=" & utilInt.NZ(drv.Cells("Berechtigt").Value) & " WHERE RechtID=" &
                         utilInt.NZ(drv.Cells("ID").Value) & " AND Nummer=" & utilInt.NZ(drv.Cells("Nummer").Value))
        Next
    End Sub

    Private Sub SpeichernSpezWert(Berechtigt As Boolean)
        For Each drv As DataGridViewRow In grdRechte.Rows
            ' Writes the fixed value for every grid row and ignores the cell values, so the grid
            ' must be reloaded afterwards.
            SqlConnector.RunSql("UPDATE ZugriffsRechte SET Berechtigt=" & utilInt.NZ(Berechtigt) & " WHERE RechtID=" &
                                utilInt.NZ(drv.Cells("ID").Value) & " AND Nummer=" & utilInt.NZ(drv.Cells("Nummer").Value))
        Next
    End Sub


    Private Sub AuswahlSetzen(Berechtigt As Boolean)

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The database is written before the reload so the grid shows the new values; Finally
            ' resets the cursor even when a query throws.
            SpeichernSpezWert(Berechtigt)

            LoadZugriffRechtZuBenutzer()

        Catch ex As Exception
            Throw ex
        Finally
            Me.Cursor = Cursors.Default
        End Try

    End Sub


    Protected Sub popUp_AlleAuswählen_Click(sender As Object, e As EventArgs)
        AuswahlSetzen(True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(sender As Object, e As EventArgs)
        AuswahlSetzen(False)
    End Sub

End Class
