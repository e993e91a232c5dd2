' Lists the current computer's duplicate appointments from the TP_GetDoppelteTermine procedure in
' an editable grid and deletes all, the newer or the older duplicates through
' TP_DeleteDoppelteTermine. ShowData binds the result to one binding source shared by the grid and
' the navigator. Loeschen first saves the grid's edits through that same result, then runs the
' delete, logs it and reloads the grid. A right-click menu marks or unmarks every row.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System.ComponentModel
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.Terminplaner.Allgemein

Public Class tpVorgabeDoppelte
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    ''' <summary>
    ''' Filled by ShowData and used by Loeschen to save grid edits, so it must be the result that
    ''' currently backs the grid.
    ''' </summary>
    Private SqlRe As SqlConnectResult

    Private Enum LoeschAuswahl
        Alle
        Neuere
        Altere
    End Enum

    ''' <summary>
    ''' ShowData runs after InitializeComponent because it needs the grid, binding source and
    ''' navigator to exist.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        ShowData()


    End Sub

    Private Sub grdAuswahl_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAuswahl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ShowPopUp()
        End If
    End Sub

    Private Sub btnAlleLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAlleLoeschen.Click
        Loeschen(LoeschAuswahl.Alle)
    End Sub

    Private Sub btnNeuereLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNeuereLoeschen.Click
        Loeschen(LoeschAuswahl.Neuere)
    End Sub

    Private Sub btnAeltereLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAeltereLoeschen.Click
        Loeschen(LoeschAuswahl.Altere)
    End Sub

    Private Sub ShowData()
        Dim com As New SqlClient.SqlCommand

        com.Connection = tpConnect.SqlConnector.GetSqlCon
        com.CommandType = CommandType.StoredProcedure
        com.CommandText = "TP_GetDoppelteTermine"

        com.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)
        SqlRe = tpConnect.SqlConnector.GetDataEdit(com)
        bs.DataSource = SqlRe.DataTable
        grdAuswahl.DataSource = bs

        ' These key columns must be in the procedure's result, or the column lookup fails.
        grdAuswahl.Columns("ProjektId").Visible = False
        grdAuswahl.Columns("LfdNr").Visible = False
        grdAuswahl.Columns("RechnerId").Visible = False

        bNavAuswahl.BindingSource = bs
    End Sub

    Private Sub Loeschen(ByVal Auswahl As LoeschAuswahl)
        Dim com As New SqlClient.SqlCommand
        Dim AuswahlCount As Integer

        ' With an empty grid there is nothing to confirm or delete.
        If grdAuswahl.RowCount <= 0 Then Exit Sub

        AuswahlCount = UtilControls.GetAuswahlCount(grdAuswahl)

        If evrovanMsgBox.Show("Sie beabsichtigen " & AuswahlCount & " Termine zu löschen!", evrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen") <> evrovanMsgBoxResult.EvrovanYes Then Exit Sub

        ' Ends the cell edit in progress so that the last change is in the data before SaveChanges
        ' writes it, ahead of the delete.
        grdAuswahl.EndEdit()
        SqlRe.SaveChanges()

        com.Connection = tpConnect.SqlConnector.GetSqlCon
        com.CommandType = CommandType.StoredProcedure
        com.CommandText = "TP_DeleteDoppelteTermine"

        com.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)
        com.Parameters.AddWithValue("@LoeschAuswahl", Auswahl)

        com.ExecuteNonQuery()

        tpConnect.tpProgLogEintragTerminLöschen(AuswahlCount & " doppelte " & Auswahl.ToString & " Termine gelöscht")

        ' Reloads the list and replaces SqlRe, so the grid shows what remains after the delete.
        ShowData()

    End Sub

    Private Sub ShowPopUp()
        Dim popUpMenu As PopUp = New PopUp(grdAuswahl)

        ' Both entries set or clear the selection on every grid row.
        popUpMenu.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        popUpMenu.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)

        popUpMenu.Show()
    End Sub


    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

End Class
