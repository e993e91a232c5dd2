' Maintains working-time models and, per employee, the week-model intervals and day-deviation
' intervals that assign them, using grids for selection and hosted subforms for editing. Choosing
' an employee in dgvMitarbeiter or sdgvMAInter stores the row in rowIndex or rowIndexTI and
' reloads the matching interval grid, and clicking or arrowing through that grid loads the chosen
' interval into SubFormWochenInt or SubFormTagesInt. Each edit area keeps its mode in its button
' caption: "Bearbeiten" means read-only and "Speichern" means the next click saves. The
' NewIntervall and NewTIntervall flags record whether the subform holds a freshly created record,
' and deletions issue direct SQL before reloading the affected grid.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Controls
Imports Quatero.CFG

Partial Public Class ZeitErfArbeitszeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region "Variablen definition"

#End Region

    Private Sub GridArbZeitModell_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GridArbZeitModell.SelectionChanged
        Try
            If (GridArbZeitModell.SelectedRows.Count > 0) Then

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub GridKategorie_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' HitTest yields a RowIndex of -1 when the click lands on a header or empty space, so only
    ''' clicks on data rows reload intervals. The stored rowIndex is what btnAddIntervall,
    ''' WiAbbrechen and LoadWochenIntervallSubForm later use to find the employee number.
    ''' </summary>
    Private Sub dgvMitarbeiter_MouseClick(sender As Object, e As MouseEventArgs) Handles dgvMitarbeiter.MouseClick
        rowIndex = dgvMitarbeiter.HitTest(e.X, e.Y).RowIndex
        If e.Button = MouseButtons.Left Then
            If rowIndex < 0 Then
                Exit Sub
            Else
                LoadIntervalle(dgvMitarbeiter.Rows(rowIndex).Cells("Nummer").Value)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The interval subform is cleared first so an editor showing another employee's interval does
    ''' not stay visible after the switch; rowIndex is then synced to the first selected row.
    ''' </summary>
    Private Sub dgvMitarbeiter_SelectionChanged(sender As Object, e As EventArgs) Handles dgvMitarbeiter.SelectionChanged
        SubFormWochenInt.SubForm = Nothing
        If (dgvMitarbeiter.SelectedRows.Count > 0) Then
            Dim vR As DataGridViewRow
            vR = dgvMitarbeiter.SelectedRows(0)
            rowIndex = vR.Index
            LoadIntervalle(vR.Cells("Nummer").Value)
        End If
    End Sub

    ''' <summary>
    ''' Reads all week-model intervals whose ObjTyp is 1 and whose ObjId is the given employee
    ''' number, e.g. MaNr 42 gives WHERE ObjTyp = 1 AND ObjId = 42. The result is kept in
    ''' SqlReIntervall and bound through BSIntervalle, and the subforms are built on that same
    ''' DataTable. The column settings come after the binding because they need the columns
    ''' generated from that table.
    ''' </summary>
    Private Sub LoadIntervalle(ByVal MaNr As Integer)

        Dim SQlString As String = "SELECT WochenModellIntervallID, WochenModellID, VonKW, BisKW, Jaehrlich, Jahr, ObjID, ObjTyp " &
            "FROM ZeitErf_WochenModellIntervall WHERE ObjTyp = 1 AND ObjId = " & MaNr
        SqlReIntervall = ZeitErfConnect.SqlConnector.GetDataEdit(SQlString)

        BSIntervalle.DataSource = SqlReIntervall.DataTable

        dgvIntervall.DataSource = BSIntervalle

        With dgvIntervall
            .Columns("WochenModellIntervallID").HeaderText = "ID"
            .Columns("ObjID").HeaderText = "Mitarbeiter"
            .Columns("Jaehrlich").HeaderText = "jährlich"
            .Columns("objTyp").Visible = False
            .Columns("WochenModellID").Visible = False
            .Columns("VonKW").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns("VonKW").HeaderText = "Von KW"
            .Columns("BisKW").AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
            .Columns("BisKW").HeaderText = "Bis KW"
            .Columns("Jahr").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
        End With
        ' With no intervals there is nothing to show or edit, so the subform and edit button are
        ' removed and edit mode is reset; WiAbbrechen finds SubForm already Nothing and only
        ' resets the captions.
        If dgvIntervall.RowCount < 1 Then
            SubFormWochenInt.SubForm = Nothing
            BtnWIBearb.Visible = False
            WiAbbrechen()
        End If
        PruefeLoeschenKnopf()
    End Sub

    Private Sub txtSpeichern_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' rowIndex must still point into the employee grid, since it was stored at click or selection
    ''' time and the list may have changed. Any open interval edit is cancelled before the new
    ''' record is created on the shared DataTable. The caption "Speichern" and NewIntervall = True
    ''' make the next BtnWIBearb click save this record as new.
    ''' </summary>
    Private Sub btnAddIntervall_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddIntervall.Click
        If rowIndex < 0 OrElse rowIndex >= dgvMitarbeiter.Rows.Count Then Exit Sub
        If SubFormWochenInt.SubForm IsNot Nothing Then WiAbbrechen()

        Dim new1 As ZeitErfWochenIntModell

        new1 = New ZeitErfWochenIntModell(BSIntervalle.DataSource, Me)
        new1.NewModell(dgvMitarbeiter.Rows(rowIndex).Cells("Nummer").Value)
        SubFormWochenInt.SubForm = new1
        BtnWIBearb.Text = "Speichern"
        BtnWiAbbr.Visible = True
        BtnWIBearb.Visible = True
        new1.FelderEntsperren(True)
        NewIntervall = True
    End Sub

    ''' <summary>
    ''' Deletes the selected interval, restricted to the selected employee, so both dgvMitarbeiter
    ''' and dgvIntervall need a selected row. It then reloads the list and drops the subform that
    ''' showed the deleted record.
    ''' </summary>
    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWochenintLoeschen.Click
        'Löschen eines Intervalls
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_WochenModellIntervall WHERE ObjID = " & dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value & _
                            " AND WochenModellIntervallID = " & dgvIntervall.SelectedRows(0).Cells("WochenModellIntervallID").Value)
        LoadIntervalle(dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value)
        SubFormWochenInt.SubForm = Nothing

    End Sub

    ''' <summary>
    ''' Asks for a name, and Abort or Cancel stops here. An OK result takes the typed text, while
    ''' any other result keeps the default name. An empty name creates nothing.
    ''' </summary>
    Private Sub cmdAddModell_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAddModell.Click

        Dim ModellName As String = "Neues Arbeitszeitmodell"

        Dim NewModelNameRes As IEvrovanEingabeBoxResult = EvrovanEingabeBox.Show_ResultDetailed("Bitte geben Sie einen Namen für das neue Arbeitszeitmodell ein.", "Neues Arbeitszeitmodell", "Neues Arbeitszeitmodell")

        If NewModelNameRes.DialogResult = DialogResult.Abort Or NewModelNameRes.DialogResult = DialogResult.Cancel Then Exit Sub
        If NewModelNameRes.DialogResult = DialogResult.OK Then
            ModellName = NewModelNameRes.ResultText
        End If

        If ModellName <> "" Then
            Dim cmd As New SqlCommand


            cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon()
            cmd.CommandType = CommandType.StoredProcedure

            cmd.CommandText = "ZeitErf_AZModellHinzufuegen"

            cmd.Parameters.AddWithValue("@Name", ModellName)

            ' Once the stored procedure has inserted the model, the model list is reloaded so the
            ' new entry can be selected. The week-model subform is created on first use only.
            cmd.ExecuteNonQuery()
            LoadModelle()
            PruefeLoeschenKnopf()

            If objZFWochenmodell Is Nothing Then
                objZFWochenmodell = New ZeitErfWochenModellForm(Me)
                SubFormWochenModell.SubForm = objZFWochenmodell
            End If
            ' Selects the last grid row, and the new model's ID is taken as the highest
            ' StandardWochenModellID. Both steps assume the new model sorts last and holds the
            ' largest ID.
            GridArbZeitModell.SelectRow(GridArbZeitModell.RowCount - 1)
            Dim NewModellID As Integer = UtilInt.NZ(ZeitErfConnect.SqlConnector.DMax("StandardWochenModellID", "ZF_Modelle_SollMonatsArbeitszeiten", ""))
            PruefenObFlexModell()

            objZFWochenmodell.LoadModellInFelder(NewModellID, ModellName)
            objZFWochenmodell.FelderSperren()
        End If

    End Sub

    ''' <summary>
    ''' Day-deviation counterpart of the employee click handler, storing rowIndexTI for AddNew,
    ''' TiAbbrechen and LoadTagesIntervallSubForm.
    ''' </summary>
    Private Sub sdgvMAInter_MouseClick(sender As Object, e As MouseEventArgs) Handles sdgvMAInter.MouseClick
        rowIndexTI = sdgvMAInter.HitTest(e.X, e.Y).RowIndex
        If e.Button = MouseButtons.Left Then
            If rowIndexTI < 0 Then
                Exit Sub
            Else
                LoadTagesIntervalle(sdgvMAInter.Rows(rowIndexTI).Cells("Nummer").Value, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps rowIndexTI in step with keyboard or programmatic selection changes and reloads that
    ''' employee's day intervals.
    ''' </summary>
    Private Sub sdgvMAInter_SelectionChanged(sender As Object, e As EventArgs) Handles sdgvMAInter.SelectionChanged

        If (sdgvMAInter.SelectedRows.Count > 0) Then
            Dim vR As DataGridViewRow
            vR = sdgvMAInter.SelectedRows(0)
            rowIndexTI = vR.Index
            LoadTagesIntervalle(vR.Cells("Nummer").Value, False)
        End If

    End Sub

    ''' <summary>
    ''' Same flow as btnAddIntervall but for day intervals. It requires a valid rowIndexTI, cancels
    ''' any open day edit, and sets NewTIntervall so the following save passes True.
    ''' </summary>
    Private Sub AddNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddNew.Click

        If rowIndexTI < 0 OrElse rowIndexTI >= sdgvMAInter.Rows.Count Then Exit Sub
        If Not SubFormTagesInt.SubForm Is Nothing Then TiAbbrechen()

        Dim new1 As ZeitErfTagesIntModell

        new1 = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)
        new1.NewModell(sdgvMAInter.Rows(rowIndexTI).Cells("Nummer").Value)
        SubFormTagesInt.SubForm = new1
        BtnTIBearb.Text = "Speichern"
        BtnTIAbbr.Visible = True
        BtnTIBearb.Visible = True
        new1.FelderEntsperren(True)
        NewTIntervall = True

    End Sub

    ''' <summary>
    ''' A day deviation may occupy several grid rows that share one TagesID, each with its own
    ''' ZeitenWerteID. All those value rows are deleted before the TagesAbweichung row for the
    ''' employee and TagesID. Any exception, for example when nothing is selected, leaves the method
    ''' without a message.
    ''' </summary>
    Private Sub cmdTagesabwLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTagesabwLoeschen.Click

        Try
            For Each r As DataGridViewRow In dgvTagesInterv.Rows
                If r.Cells("TagesID").Value = dgvTagesInterv.SelectedRows(0).Cells("TagesID").Value Then
                    ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & r.Cells("ZeitenWerteID").Value)
                End If
            Next


            ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_TagesAbweichung WHERE ObjID = " & sdgvMAInter.SelectedRows(0).Cells("Nummer").Value & _
                                " AND TagesID = " & dgvTagesInterv.SelectedRows(0).Cells("TagesID").Value)

            LoadTagesIntervalle(sdgvMAInter.SelectedRows(0).Cells("Nummer").Value, True)
            dgvTagesInterv.Refresh()
            SubFormTagesInt.SubForm = Nothing
        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' EndEdit commits the pending cell edit into the DataTable; without it the last typed value
    ''' would be missing from SaveChanges.
    ''' </summary>
    Private Sub cmdSpeichernTI_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


        BSTagesInterv.EndEdit()

        SqlReIntervall2.DataTable = BSTagesInterv.DataSource
        SqlReIntervall2.SaveChanges()
    End Sub

    Private Sub EvrovanSplitContainer2_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs)

    End Sub

    ''' <summary>
    ''' The caption doubles as the mode flag: "Bearbeiten" enters edit mode, and anything else saves
    ''' through the week-model subform.
    ''' </summary>
    Private Sub cmdBearbeiten_Click(sender As Object, e As EventArgs) Handles cmdBearbeiten.Click
        If cmdBearbeiten.Text = "Bearbeiten" Then
            Bearbeiten()
        Else
            objZFWochenmodell.Speichern()
        End If
    End Sub

    ''' <summary>
    ''' Switches the model area into edit mode, which assumes objZFWochenmodell has already been
    ''' created.
    ''' </summary>
    Public Sub Bearbeiten()
        cmdBearbeiten.Text = "Speichern"
        cmdabbrechen.Visible = True
        objZFWochenmodell.FelderEntsperren()
    End Sub

    ''' <summary>
    ''' Acts only while in edit mode, so calling it in read mode changes nothing.
    ''' </summary>
    Public Sub SetcmbBearbenTxtToBearb()
        If cmdBearbeiten.Text = "Speichern" Then
            cmdBearbeiten.Text = "Bearbeiten"
            objZFWochenmodell.FelderSperren()
            cmdabbrechen.Visible = False
        End If

    End Sub

    Private Sub cmdabbrechen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdabbrechen.Click
        Abbrechen()
    End Sub
    ''' <summary>
    ''' With DurchKlickAbbrechen True the selected model is reloaded from its ModellID and
    ''' Bezeichnung, so unsaved edits are discarded. With False the fields are only locked. Errors
    ''' are ignored, and Finally always restores the cursor.
    ''' </summary>
    Public Sub Abbrechen(Optional ByVal DurchKlickAbbrechen As Boolean = True)
        Cursor.Current = Cursors.WaitCursor
        Try
            cmdBearbeiten.Text = "Bearbeiten"
            objZFWochenmodell.FelderSperren()
            cmdabbrechen.Visible = False
            PruefenObFlexModell()
            If DurchKlickAbbrechen Then objZFWochenmodell.LoadModellInFelder(GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value, GridArbZeitModell.SelectedRows(0).Cells("Bezeichnung").Value)
        Catch ex As Exception

        Finally
            Cursor.Current = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' After confirmation, the model's time values are deleted first, because their IDs are read
    ''' from ZeitErf_WochenModell, which is deleted further down. Every table referring to the model
    ''' is then cleared, and staff assignments are set to ModellID 0 instead of being deleted.
    ''' </summary>
    Private Sub cmdAZLöschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAZLöschen.Click
        If EvrovanMsgBox.Show("Möchten Sie das Ausgewählte Arbeitszeitmodell wirklich löschen?", EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht Löschen") = EvrovanMsgBoxResult.EvrovanNo Then Exit Sub


        Dim cmd As New SqlCommand
        cmd.CommandText = "SELECT ZeitenWerteID FROM ZeitErf_WochenModell WHERE WochenID = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value


        Dim scr As SqlConnectResult = ZeitErfConnect.SqlConnector.GetDataEdit(cmd)
        Dim NewTable As DataTable = scr.DataTable
        For Each r As DataRow In NewTable.Rows
            ' Only a ZeitenWerteID other than -1 leads to a delete, so rows that yield -1 are
            ' skipped.
            Dim ZeitenWerteID As Integer = UtilInt.NZ(r("ZeitenWerteID"), -1)
            If ZeitenWerteID <> -1 Then ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_ZeitenWerte WHERE ZeitenWerteID = " & ZeitenWerteID)
        Next
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZF_Modelle_SollMonatsArbeitszeiten WHERE ModellID = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value)
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_WochenModell WHERE WochenID = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value)
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_WochenModellIntervall WHERE WochenModellID = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value)
        ZeitErfConnect.SqlConnector.RunSql("DELETE FROM ZeitErf_Arbeitszeiten WHERE FID_Modell = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value)
        ZeitErfConnect.SqlConnector.RunSql("UPDATE ZF_Personal_SollArbeitszeiten SET ModellID = 0 WHERE ModellID = " & GridArbZeitModell.SelectedRows(0).Cells("ModellID").Value)
        ' The deleted model's subform is discarded, and the selected employee's intervals are
        ' reloaded because intervals pointing to the model were just removed.
        LoadModelle()
        objZFWochenmodell = Nothing
        SubFormWochenModell.SubForm = Nothing
        PruefeLoeschenKnopf()

        If dgvMitarbeiter.SelectedRows.Count > 0 Then
            Dim vR As DataGridViewRow
            vR = dgvMitarbeiter.SelectedRows(0)
            rowIndex = vR.Index
            LoadIntervalle(vR.Cells("Nummer").Value)
        End If
        NachFlexModellPruefen()

    End Sub

    Private Sub BtnWiAbbr_Click(sender As Object, e As EventArgs) Handles BtnWiAbbr.Click

        WiAbbrechen()

    End Sub

    ''' <summary>
    ''' On save the hosted subform is reused so its unsaved field values are written. A fresh one is
    ''' created only when none is hosted. NewIntervall is cleared after the call, so a later save of
    ''' the same subform passes False.
    ''' </summary>
    Private Sub BtnWIBearb_Click(sender As Object, e As EventArgs) Handles BtnWIBearb.Click
        Dim new1 As ZeitErfWochenIntModell
        If BtnWIBearb.Text = "Bearbeiten" Then
            WiBearbeiten()
        Else 'Speichern
            If SubFormWochenInt.SubForm Is Nothing Then
                new1 = New ZeitErfWochenIntModell(BSIntervalle.DataSource, Me)
            Else
                new1 = CType(SubFormWochenInt.SubForm, ZeitErfWochenIntModell)
            End If
            new1.Speichern(NewIntervall)
            NewIntervall = False
        End If
    End Sub

    ''' <summary>
    ''' Locks the fields, then reloads the intervals from the database so unsaved changes are
    ''' dropped. It then hosts a new subform on the freshly loaded DataTable and reloads the
    ''' selected interval for the employee at rowIndex. When LoadIntervalle finds no rows it clears
    ''' SubForm before calling back here, so that nested call skips this block. Without a hosted
    ''' subform only the captions are reset.
    ''' </summary>
    Public Sub WiAbbrechen()

        Dim new1 As ZeitErfWochenIntModell
        BtnWIBearb.Text = "Bearbeiten"
        If SubFormWochenInt.SubForm IsNot Nothing Then
            new1 = CType(SubFormWochenInt.SubForm, ZeitErfWochenIntModell)
            new1.FelderEntsperren(False)
            LoadIntervalle(dgvMitarbeiter.SelectedRows(0).Cells("Nummer").Value)
            SubFormWochenInt.SubForm = Nothing

            new1 = New ZeitErfWochenIntModell(BSIntervalle.DataSource, Me)
            SubFormWochenInt.SubForm = new1
            If dgvIntervall.SelectedRows.Count > 0 Then
                new1.LadeModell(dgvMitarbeiter.Rows(rowIndex).Cells("Nummer").Value, dgvIntervall.SelectedRows(0).Cells("WochenModellIntervallID").Value)
            End If
        End If
        BtnWiAbbr.Visible = False
    End Sub

    ''' <summary>
    ''' The caption switches even without a selected interval, but the fields are only unlocked when
    ''' one is selected, creating a subform if none is hosted.
    ''' </summary>
    Private Sub WiBearbeiten()
        Dim new1 As ZeitErfWochenIntModell
        BtnWIBearb.Text = "Speichern"
        BtnWiAbbr.Visible = True
        If dgvIntervall.SelectedRows.Count > 0 Then
            If SubFormWochenInt.SubForm Is Nothing Then
                new1 = New ZeitErfWochenIntModell(BSIntervalle.DataSource, Me)
                SubFormWochenInt.SubForm = new1
            End If
            new1 = CType(SubFormWochenInt.SubForm, ZeitErfWochenIntModell)
            BtnWIBearb.Visible = True
            new1.FelderEntsperren(True)
        End If
    End Sub
    Private Sub dgvIntervall_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles dgvIntervall.SelectionChanged
    End Sub
    ''' <summary>
    ''' A cell click may pick a different interval, so the subform is rebuilt for the current
    ''' selection.
    ''' </summary>
    Private Sub dgvIntervall_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvIntervall.CellClick
        LoadWochenIntervallSubForm()
    End Sub

    ''' <summary>
    ''' The Speichern branch reuses the hosted day subform when there is one and passes
    ''' NewTIntervall to tell Speichern whether the record was created by AddNew.
    ''' </summary>
    Private Sub BtnTIBearb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTIBearb.Click

        If BtnTIBearb.Text = "Bearbeiten" Then
            TiBearbeiten()
        Else 'Speichern
            'new1 erzeugen, wenn nicht bereits vorhanden
            Dim new1 As ZeitErfTagesIntModell


            new1 = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)

            If SubFormTagesInt.SubForm Is Nothing Then
                new1 = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)
            Else
                new1 = CType(SubFormTagesInt.SubForm, ZeitErfTagesIntModell)
            End If


            new1.Speichern(NewTIntervall)
        End If
    End Sub

    Private Sub BtnTIAbbr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTIAbbr.Click
        TiAbbrechen()
    End Sub

    ''' <summary>
    ''' Mirrors WiAbbrechen for day intervals, reloading the employee at the selected sdgvMAInter
    ''' row and loading the selected row by its ID column.
    ''' </summary>
    Public Sub TiAbbrechen()
        Dim new1 As ZeitErfTagesIntModell

        BtnTIBearb.Text = "Bearbeiten"

        If Not SubFormTagesInt.SubForm Is Nothing Then

            new1 = CType(SubFormTagesInt.SubForm, ZeitErfTagesIntModell)
            new1.FelderEntsperren(False)
            LoadTagesIntervalle(sdgvMAInter.SelectedRows(0).Cells("Nummer").Value, False)

            SubFormTagesInt.SubForm = Nothing
            new1 = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)
            SubFormTagesInt.SubForm = new1
            If dgvTagesInterv.SelectedRows.Count > 0 Then
                new1.LadeModell(sdgvMAInter.Rows(rowIndexTI).Cells("Nummer").Value, dgvTagesInterv.SelectedRows(0).Cells("ID").Value)
            End If

        End If
        BtnTIAbbr.Visible = False
    End Sub
    ''' <summary>
    ''' Like WiBearbeiten, the caption changes regardless, while the fields are unlocked only with a
    ''' selected day interval.
    ''' </summary>
    Private Sub TiBearbeiten()
        Dim new1 As ZeitErfTagesIntModell
        BtnTIBearb.Text = "Speichern"
        BtnTIAbbr.Visible = True

        If dgvTagesInterv.SelectedRows.Count > 0 Then
            If SubFormTagesInt.SubForm Is Nothing Then
                new1 = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)
                SubFormTagesInt.SubForm = new1
            End If
            new1 = CType(SubFormTagesInt.SubForm, ZeitErfTagesIntModell)
            BtnTIBearb.Visible = True
            new1.FelderEntsperren(True)
        End If

    End Sub


    '22.05.2014 - Versuch eine bessere Navigation hinzubekommen.
    Private Sub dgvTagesInterv_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvTagesInterv.CellClick
        ' Rebuilds the day subform for the clicked row.
        LoadTagesIntervallSubForm()
    End Sub
    Private Sub dgvTagesInterv_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvTagesInterv.KeyUp
        ' KeyUp fires after the grid has moved its current row, so these navigation keys load the
        ' newly selected interval.
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Then
            LoadTagesIntervallSubForm()
        End If
    End Sub
    ''' <summary>
    ''' TiAbbrechen reloads the grid, which can change or clear the selection, so the selection is
    ''' tested again afterwards. rowIndexTI must be valid because it indexes sdgvMAInter.
    ''' </summary>
    Private Sub LoadTagesIntervallSubForm()

        PruefeLoeschenKnopf()
        If dgvTagesInterv.SelectedRows.Count > 0 Then
            TiAbbrechen()
            If dgvTagesInterv.SelectedRows.Count > 0 And rowIndexTI >= 0 Then
                Dim TISubform As ZeitErfTagesIntModell
                TISubform = New ZeitErfTagesIntModell(BSTagesInterv.DataSource, Me)
                BtnTIBearb.Visible = True
                SubFormTagesInt.SubForm = TISubform
                TISubform.LadeModell(sdgvMAInter.Rows(rowIndexTI).Cells("Nummer").Value, dgvTagesInterv.SelectedRows(0).Cells("ID").Value)
            End If
        End If

    End Sub

    '27.05.2014 - Versuch eine bessere Navigation hinzubekommen.
    Private Sub LoadWochenIntervallSubForm()
        ' Same sequence as LoadTagesIntervallSubForm for week intervals: cancel, recheck the
        ' selection after the reload, then host a new subform and load the selected interval for
        ' the employee at rowIndex.
        PruefeLoeschenKnopf()
        If dgvIntervall.SelectedRows.Count > 0 Then
            WiAbbrechen()
            If dgvIntervall.SelectedRows.Count > 0 Then
                Dim WISubform As ZeitErfWochenIntModell
                WISubform = New ZeitErfWochenIntModell(BSIntervalle.DataSource, Me)
                BtnWIBearb.Visible = True
                SubFormWochenInt.SubForm = WISubform
                WISubform.LadeModell(dgvMitarbeiter.Rows(rowIndex).Cells("Nummer").Value, dgvIntervall.SelectedRows(0).Cells("WochenModellIntervallID").Value)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Arrow and page keys change the selected interval without a cell click, so the subform is
    ''' reloaded here as well.
    ''' </summary>
    Private Sub dgvIntervall_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles dgvIntervall.KeyUp
        If e.KeyCode = Keys.Up Or e.KeyCode = Keys.Down Or e.KeyCode = Keys.PageUp Or e.KeyCode = Keys.PageDown Then
            LoadWochenIntervallSubForm()
        End If
    End Sub


    ''' <summary>
    ''' Runs for every painted row and hides each row whose KategorieID is not 1, so only that
    ''' category stays visible.
    ''' </summary>
    Private Sub dgvTagesInterv_RowPostPaint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewRowPostPaintEventArgs) Handles dgvTagesInterv.RowPostPaint
        '3.10.2018 - Sätze beim Tagesabweichungs-Intervall angeben

        If dgvTagesInterv.Rows(e.RowIndex).Cells("KategorieID").Value <> 1 Then dgvTagesInterv.Rows(e.RowIndex).Visible = False
    End Sub

    ''' <summary>
    ''' Counts five grid rows as one record, e.g. 15 rows show "3 Sätze" and exactly 5 rows show "1
    ''' Satz".
    ''' </summary>
    Private Sub EvrovanBindingNavigator6_RefreshItems(sender As Object, e As EventArgs) Handles EvrovanBindingNavigator6.RefreshItems
        Dim AnzZeilen As Integer = dgvTagesInterv.Rows.Count
        If AnzZeilen = 0 Then
            grdvTISaetze.Text = "0 Sätze"
        ElseIf AnzZeilen = 5 Then
            grdvTISaetze.Text = CStr(AnzZeilen / 5) & " Satz"
        Else
            grdvTISaetze.Text = CStr(AnzZeilen / 5) & " Sätze"
        End If
    End Sub
End Class
