' Lets the user pick appointments in a date range, filtered by resource, project and a checkbox,
' and delete them. The constructor sets the dates, fills both combos, clears Init and then loads
' the grid. After that, every filter change reloads the grid through a stored procedure. The
' delete button counts the checked rows, asks for confirmation, deletes each checked row, logs the
' count and reloads. A right-click popup checks or unchecks all rows.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Controls
Public Class tpVorgabeTermineLoeschen

    Private SqlRe As SqlConnectResult
    ''' <summary>
    ''' Stays True until the combos are filled, so the ValueChanged events raised by setting the
    ''' date pickers in the constructor do not query with unset combo values.
    ''' </summary>
    Private Init As Boolean = True

    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.dtpVon.Value = Date.Today
        ' The default range runs from today to tomorrow.
        Me.dtpBis.Value = Date.Today.AddDays(1)
        LoadFormular()
        Init = False
        ShowData()
    End Sub

    Private Sub LoadFormular()
        ' A synthetic 'Alle' row with ID -1 is added; TermineLoeschen treats -1 as no resource
        ' restriction.
        Me.cmbRessource.DataSource = tpConnect.SqlConnector.GetData("SELECT 'Alle' As Bezeichnung, -1 As RessourceID  " & _
               "UNION ALL SELECT Bezeichnung, RessourceID FROM pm_Objekte ")
        Me.cmbRessource.DisplayMember = "Bezeichnung"
        Me.cmbRessource.ValueMember = "RessourceID"
        ' Projects really named 'Alle' are excluded so the synthetic row is unambiguous. The ORDER
        ' BY sorts the whole union, so 'Alle' is placed alphabetically rather than forced first.
        Me.cmbTerminarten.DataSource = tpConnect.SqlConnector.GetData("SELECT 'Alle' As Bezeichnung, -1 As ProjektID  " & _
           " UNION ALL SELECT Bezeichnung, ProjektID FROM pm_Projekte " & _
           "WHERE (isnull(Bezeichnung,'')<>'Alle') ORDER BY Bezeichnung")

        Me.cmbTerminarten.DisplayMember = "Bezeichnung"
        Me.cmbTerminarten.ValueMember = "ProjektID"

    End Sub

    Private Sub dtpVon_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpVon.ValueChanged
        ShowData()
    End Sub

    Private Sub dtpBis_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dtpBis.ValueChanged
        ShowData()
    End Sub

    Private Sub chkNurGoogleTermine_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkNurGoogleTermine.CheckedChanged
        ShowData()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only on a user choice, not when DataSource is assigned in
    ''' LoadFormular.
    ''' </summary>
    Private Sub cmbRessource_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbRessource.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub cmbTerminarten_SelectionChangeCommitted(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbTerminarten.SelectionChangeCommitted
        ShowData()
    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click
        Dim AuswahlCount As Integer = UtilControls.GetAuswahlCount(grdAuswahl)
        If AuswahlCount > 0 Then
            If EvrovanMsgBox.Show("Evrovan beabsichtigen " & AuswahlCount & " Termin(e) zu löschen!", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen") = EvrovanMsgBoxResult.EvrovanYes Then
                ' More than 50 rows triggers a second, critical prompt. For example, 51 rows asks
                ' twice, while 50 rows asks once.
                If AuswahlCount > 50 Then
                    If MsgBox("Sind Sie wirklich sicher das Sie " & AuswahlCount & " Termine löschen wollen?", MsgBoxStyle.YesNo + MsgBoxStyle.Question + MsgBoxStyle.Critical, _
                    "!!! Sicherheitsabfrage !!!") <> MsgBoxResult.Yes Then
                        Return
                    End If
                End If
                ' Reloads afterwards so deleted rows disappear from the grid.
                TermineLoeschen()
                ShowData()
            End If
        End If
    End Sub

    Private Sub grdAuswahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAuswahl.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Right Then
            ShowPopUp()
        End If
    End Sub

    Private Sub ShowData()

        Dim sqlCom As New SqlClient.SqlCommand
        ' Skipped during construction; the command object is still created but never executed.
        If Not Init Then
            sqlCom.Connection = tpConnect.SqlConnector.GetSqlCon
            sqlCom.CommandType = CommandType.StoredProcedure
            sqlCom.CommandText = "TP_GetTerminDatenVonBis"
            sqlCom.Parameters.AddWithValue("@Von", dtpVon.Value)
            sqlCom.Parameters.AddWithValue("@Bis", dtpBis.Value)
            sqlCom.Parameters.AddWithValue("@RessourceID", cmbRessource.SelectedValue)
            sqlCom.Parameters.AddWithValue("@ProjektID", cmbTerminarten.SelectedValue)
            sqlCom.Parameters.AddWithValue("@NurGoogleTermine", chkNurGoogleTermine.Checked)
            sqlCom.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)

            ' The result is kept in SqlRe, and its DataTable feeds the shared BindingSource used
            ' by both the grid and the navigator.
            SqlRe = tpConnect.SqlConnector.GetDataEdit(sqlCom)

            bs.DataSource = SqlRe.DataTable
            grdAuswahl.DataSource = bs

            ' These hidden columns are still read as keys by TermineLoeschen, so they must stay in
            ' the procedure's result.
            grdAuswahl.Columns("ProjektId").Visible = False
            grdAuswahl.Columns("LfdNr").Visible = False
            grdAuswahl.Columns("RechnerId").Visible = False

            bNavAuswahl.BindingSource = bs
        End If

    End Sub

    Private Sub TermineLoeschen()
        ' Without the right, nothing is deleted, but the caller still reloads the grid.
        If Not Basis.ZugriffRecht.Berechtigt(Basis.ZugriffRecht.ZurgriffsRechtTyp.TerminplanerTermineVerändern, True) Then
            Return
        End If

        Dim row As DataGridViewRow
        Dim Termin As tpTermin
        Dim AuswahlCount As Integer
        ' A null selection becomes -1, which is handled the same as 'Alle'.
        Dim RessourceId As Integer = Basis.Datentypen.UtilInt.NZ(cmbRessource.SelectedValue, -1)
        For Each row In grdAuswahl.Rows
            If CBool(row.Cells("Auswahl").Value) Then
                Termin = New tpTermin(CInt(row.Cells("ProjektId").Value), CInt(row.Cells("LfdNr").Value))
                ' With a specific resource chosen, an appointment that also involves other
                ' resources loses only this resource's booking. Otherwise, the whole appointment
                ' is deleted.
                If RessourceId <> -1 Then
                    If Termin.ExistsOtherRessources Then
                        Termin.RessourceId = RessourceId
                        Termin.TerminBelegungLoeschen()
                    Else
                        Termin.TerminLoeschen(False)
                    End If
                Else
                    Termin.TerminLoeschen(False)
                End If
                ' Counts the rows actually processed, which can differ from the count confirmed
                ' earlier if the permission check has not run yet.
                AuswahlCount += 1
            End If
        Next

        ' Writes one log entry for the whole batch, not one per appointment.
        tpConnect.tpProgLogEintragTerminLöschen(AuswahlCount & " Termin(e) gelöscht")
    End Sub

    Private Sub ShowPopUp()
        ' The popup is tied to the grid and offers two entries that set the selection state of all
        ' rows.
        Dim objPU As New Basis.Forms.PopUp(grdAuswahl)
        objPU.AddItem("alle Markieren", "Haeckchen", New EventHandler(AddressOf popUp_AlleAuswählen_Click))
        objPU.AddItem("alle Abwählen", New EventHandler(AddressOf popUp_AlleAbwählen_Click))
        objPU.Show()
    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

End Class
