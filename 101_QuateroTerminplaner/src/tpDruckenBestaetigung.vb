' Shows the appointment confirmations that are due for printing in a grid, filtered by a date
' range taken either from a preset combo or from two date pickers, and prints or previews them.
' The constructor keeps Init set while LoadFormular restores registry settings and picks the print
' mode; only then does ShowData run the stored procedure and bind its result to the grid. Printing
' has two paths: a template control feeding tpDruckenProvider, or a database list of Word
' templates handed to an Access macro. Grid edits are saved through SqlRe before either path runs.
' Closing the form writes the choices back to the registry.
Imports Quatero
Imports Quatero.Basis
Imports Quatero.Controls
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports System
Imports System.Data.SqlClient
Imports Quatero.Basis.Vorgaben
Imports UtilString = Quatero.Basis.Datentypen.UtilString
Imports Quatero.Terminplaner.Allgemein

Public Class tpDruckenBestaetigung

    ''' <summary>
    ''' ShowData returns at once unless this is True and Init is False.
    ''' </summary>
    Private NeuLaden As Boolean = True
    ''' <summary>
    ''' True from the constructor's start until LoadFormular ends, so that change events raised
    ''' while settings are restored don't each run a query.
    ''' </summary>
    Private Init As Boolean = False
    ''' <summary>
    ''' Set once the settings dialog has been opened and never reset, so every later focus on the
    ''' template combo reloads its list.
    ''' </summary>
    Private InitVorlagen As Boolean = False
    Private popUpMenue As PopUp
    ''' <summary>
    ''' Result of the last ShowData; Drucken writes grid edits back through it, so ShowData must
    ''' have run before printing.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    Private m_ProjektId As Integer
    Private m_LfdNr As Integer

    Public Sub New()
        Me.New(-1, -1)
    End Sub

    ''' <summary>
    ''' Non-positive ids pass through; ShowData maps 0 to -1, so both New() and New(0, 0) send -1 to
    ''' the stored procedure.
    ''' </summary>
    Public Sub New(ByVal ProjektId As Integer, ByVal LfdNr As Integer)
        Init = True

        InitializeComponent()

        ' Assigned as callbacks instead of Handles clauses; both pickers share one handler.
        dtpVon.ValueChangedCallback = AddressOf dtpValueChanged
        dtpBis.ValueChangedCallback = AddressOf dtpValueChanged

        m_ProjektId = ProjektId
        m_LfdNr = LfdNr

        LoadFormular()
    End Sub

    Private Sub tpDruckenEinsatzliste_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RegistryStr.SaveSetting(RegistrySection.TpTerminbest, "TerminbestComboDatumDefault", cmbDatum.Text)
        RegistryBool.SaveSetting(RegistrySection.TpTerminbest, "TerminbestRadDirektChecked", radDirekt.Checked)
        ' The template combo is only loaded in the Word mode, so its value is saved only then,
        ' with -1 when nothing is selected.
        If Not panelNetDrke.Visible Then
            RegistryStr.SaveSetting(RegistrySection.TpTerminbest, "TerminbestVorlage", UtilString.NZ(cmbVorlage.SelectedValue, -1))
        End If
        RegistryInt.SaveSetting(RegistrySection.TpTerminbest, "TerminbestVorlageNetDrke", ctlVorlage.evrovanVorlageNr)
    End Sub

    Private Sub LoadFormular()
        ' Registryeinstellungen auslesen
        radDirekt.Checked = CBool(RegistryStr.GetSetting(RegistrySection.TpTerminbest, "TerminbestRadDirektChecked", CStr(True)))
        radVonBis.Checked = CBool(IIf(radDirekt.Checked, False, True))
        cmbDatum.Text = RegistryStr.GetSetting(RegistrySection.TpTerminbest, "TerminbestComboDatumDefault", "Aktuelle Woche")
        dtpVon.Value = DateTime.Today
        ' Adding 1439 minutes ends the range at 23:59 of the same day, so the whole of today is
        ' covered.
        dtpBis.Value = DateTime.Today.AddMinutes(1439)

        ' The same condition picks the print path in Drucken; both places must stay in step, or
        ' the visible controls won't match the path used.
        If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.netDeploy OrElse Not tpDruckenProvider.DruckTpBestätigungÜberWord Then
            panelNetDrke.Visible = True
            ctlVorlage.evrovanDatenpfad = App.ProgPfad.DatenPfad
            ctlVorlage.evrovanLokalerPfad = App.ProgPfad.LokalerPfad
            ctlVorlage.evrovanFormNummer = 6512
            ctlVorlage.evrovanVorlageNr = RegistryInt.GetSetting(RegistrySection.TpTerminbest, "TerminbestVorlageNetDrke", 1)
        Else
            panelNetDrke.Visible = False
            LadeVorlagen()
        End If

        ' Must be cleared before ShowData, which otherwise returns without loading.
        Init = False

        ShowData()
    End Sub

    Private Sub radCheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radDirekt.CheckedChanged
        ' Only the inputs of the active mode are enabled, and the grid is reloaded with the new
        ' range.
        If radDirekt.Checked Then
            cmbDatum.Enabled = True
            dtpVon.Enabled = False
            dtpBis.Enabled = False
        Else
            cmbDatum.Enabled = False
            dtpVon.Enabled = True
            dtpBis.Enabled = True
        End If
        ShowData()
    End Sub

    Private Sub cmbDatum_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbDatum.SelectedValueChanged
        If radDirekt.Checked Then ShowData()
    End Sub

    ''' <summary>
    ''' Changes to the pickers only reload when the from/to mode is active; the combo handler does
    ''' the same for the preset mode.
    ''' </summary>
    Private Sub dtpValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        If radVonBis.Checked Then ShowData()
    End Sub

    Private Sub chkAlleAnzeigen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAlleAnzeigen.CheckedChanged
        ShowData()
    End Sub

    Private Sub btnAktualisieren_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAktualisieren.Click
        ShowData()
    End Sub

    Private Sub btnDrucken_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDrucken.Click
        Drucken(False)
    End Sub

    Private Sub btnVorschau_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVorschau.Click
        Drucken(True)
    End Sub


    Private Sub cmbVorlage_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVorlage.GotFocus
        If InitVorlagen Then LadeVorlagen()
    End Sub

    Private Sub btnAssistent_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAssistent.Click
        VorgabeApp.OpenVorgabewerte(VorgabeParentNode.Terminplaner, "Einstellungen", "Wordvorlagen")
        InitVorlagen = True
    End Sub


    Private Sub grdAuswahl_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdAuswahl.CellDoubleClick
    End Sub

    ''' <summary>
    ''' A right-click selects the row under the pointer first, so the menu actions work on that row;
    ''' HitTest gives -1 over headers or empty space, and then no menu opens.
    ''' </summary>
    Private Sub grdAuswahl_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles grdAuswahl.MouseDown
        If (e.Button = MouseButtons.Right) Then
            Dim RowIndex As Integer = grdAuswahl.HitTest(e.X, e.Y).RowIndex

            If RowIndex >= 0 Then
                grdAuswahl.Rows(RowIndex).Selected = True
                ShowPopUp()
            End If
        End If
    End Sub

    Private Sub ShowData()
        Dim Cmd As New SqlCommand
        ' Init stays True while the form is being built, so no query runs until LoadFormular has
        ' finished.
        If Not NeuLaden Or Init Then Return ' Wird geladen

        Dim Eingrenzung As DateRange = GetVonBis()

        Cmd.Connection = tpConnect.SqlConnector.GetSqlCon
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "TP_GetBestaetigungDruckDaten"
        Cmd.Parameters.AddWithValue("@Von", Eingrenzung.Von)
        Cmd.Parameters.AddWithValue("@Bis", Eingrenzung.Bis)
        ' A 0 id is sent as -1, the same value the parameterless constructor passes.
        Cmd.Parameters.AddWithValue("@ProjektId", IIf(m_ProjektId = 0, -1, m_ProjektId))
        Cmd.Parameters.AddWithValue("@LfdNr", IIf(m_LfdNr = 0, -1, m_LfdNr))
        Cmd.Parameters.AddWithValue("@Alle", chkAlleAnzeigen.Checked)
        ' The rows are tied to this computer's id, which is also passed to the Access macro when
        ' printing.
        Cmd.Parameters.AddWithValue("@RechnerId", tpConnect.SqlConnector.GetSqlComputerId)

        SqlRe = tpConnect.SqlConnector.GetDataEdit(Cmd)

        bs.DataSource = SqlRe.DataTable
        grdAuswahl.DataSource = bs

        ' The result must contain these four columns; otherwise Columns returns Nothing and
        ' setting Visible throws.
        grdAuswahl.Columns("ProjektId").Visible = False
        grdAuswahl.Columns("LfdNr").Visible = False
        grdAuswahl.Columns("RechnerId").Visible = False
        grdAuswahl.Columns("ID").Visible = False

        bNavAuswahl.BindingSource = bs
    End Sub


    Private Function GetVonBis() As DateRange
        If radDirekt.Checked Then
            Return cmbDatum.GetEingrenzung
        Else
            Return New DateRange(dtpVon.Value, dtpBis.Value)
        End If
    End Function

    ''' <summary>
    ''' Formats the current range as two short dates in the current culture, joined by " - ".
    ''' </summary>
    Private Function GetEingrenzString() As String
        Dim Eingrenzung As DateRange = GetVonBis()

        Return Eingrenzung.Von.ToShortDateString & " - " & Eingrenzung.Bis.ToShortDateString
    End Function

    Private Sub LadeVorlagen()
        With cmbVorlage
            .DataSource = tpConnect.SqlConnector.GetData _
            ("SELECT f.ID, f.Bezeichnung " & _
            "FROM pm_TerminBestätigungsVorlagen As f ")
            .DisplayMember = "Bezeichnung"
            .ValueMember = "ID"

            ' Restores the last saved template id; "1" is used when none is stored.
            .SelectedValue = RegistryStr.GetSetting(RegistrySection.TpTerminbest, "TerminbestVorlage", CStr(1))
        End With
    End Sub

    Private Sub Drucken(ByVal Vorschau As Boolean)
        Try
            ' Ending the edit commits a cell still being edited, such as a ticked checkbox, so
            ' SaveChanges includes it.
            grdAuswahl.EndEdit()
            bs.EndEdit()
            SqlRe.DataTable = bs.DataSource
            SqlRe.SaveChanges()

            If App.ProgrammModus.ProgrammNetModus = ProgrammNetModusTyp.netDeploy OrElse Not tpDruckenProvider.DruckTpBestätigungÜberWord Then
                Dim di As New tpDruckenProvider
                di.Drucken_Terminbestätigung(Vorschau, ctlVorlage.evrovanVorlageNr)
            Else
                ' Immer bei mehr als einem Druck einen Hinweis anzeigen, dass gleichzeitige Druck geöffnet werden
                Dim Anzahl As Integer = CInt(UtilControls.GetAuswahlCount(grdAuswahl))
                ' Only a direct print of more than one selected row asks for confirmation;
                ' previews and single prints go straight on, and any answer other than Yes
                ' cancels.
                If Not Vorschau AndAlso Anzahl > 1 AndAlso _
                    EvrovanMsgBox.Show(Anzahl & " Dokumente werden direkt gedruckt!", MsgBoxStyle.YesNo, "Dokumente drucken", _
                                    "Abbrechen", "TerminKalenderDruckBestätigung", "Drucken", "!!! Achtung !!!") <> MsgBoxResult.Yes Then Exit Sub

                Dim Wordvorlage As String = ""
                ' Reads the Word template of the chosen entry; with nothing selected CInt fails,
                ' and the Catch below shows that error.
                Dim DtWordvorlage As DataTable = tpConnect.SqlConnector.GetData("SELECT f.WordVorlage " & _
                                                                                "FROM pm_TerminBestätigungsVorlagen As f " & _
                                                                                "WHERE f.ID=" & CInt(cmbVorlage.SelectedValue))
                If DtWordvorlage.Rows.Count > 0 Then
                    Wordvorlage = UtilString.NZ(DtWordvorlage.Rows(0).Item("WordVorlage"), "")
                End If
                ' In test runs the Access macro is skipped, though the grid edits above are still
                ' saved.
                If Not Quatero.Basis.App.IsTest Then
                    App.AccessApplication.Run("TpTerminbestaetigungDrucken", Wordvorlage, tpConnect.SqlConnector.GetSqlComputerId)
                End If
            End If

        Catch ex As Exception
            ' Any failure while saving or printing ends up here as a message; nothing is rethrown.
            MsgBox("#tpDruckenBestaetigung.Drucken#" & ControlChars.NewLine & ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub


    ''' <summary>
    ''' Works on the first selected row, which the right-click handler has just selected, and passes
    ''' the control four parents up as the owner of the details form.
    ''' </summary>
    Private Sub TerminBearbeiten()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim tpNeu As tpTerminDetails
            Dim ProjektId As Integer = CInt(grdAuswahl.SelectedRows(0).Cells("ProjektId").Value)
            Dim LfdNr As Integer = CInt(grdAuswahl.SelectedRows(0).Cells("LfdNr").Value)
            tpNeu = New tpTerminDetails(Me.Parent.Parent.Parent.Parent, ProjektId, LfdNr)
            tpNeu.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a tpTermin from the row's ids and its Beginn and Ende cells and shows it in the
    ''' calendar view from tpMain.Create; the grid must contain those columns.
    ''' </summary>
    Private Sub TerminImKalender()
        If grdAuswahl.SelectedRows.Count > 0 Then
            Dim start As Date = CDate(grdAuswahl.SelectedRows(0).Cells("Beginn").Value)
            Dim ende As Date = CDate(grdAuswahl.SelectedRows(0).Cells("Ende").Value)
            Dim ProjektId As Integer = CInt(grdAuswahl.SelectedRows(0).Cells("ProjektId").Value)
            Dim LfdNr As Integer = CInt(grdAuswahl.SelectedRows(0).Cells("LfdNr").Value)
            Dim Termin As New tpTermin(ProjektId, LfdNr)
            Termin.Anfang = start
            Termin.Ende = ende
            Dim widget As tpMain = tpMain.Create
            widget.ShowTermin(Termin)
        End If
    End Sub

    Private Sub ShowPopUp()
        ' A new menu is built on each right-click, so the previous instance in popUpMenue is
        ' replaced.
        popUpMenue = New PopUp(Me.grdAuswahl)
        popUpMenue.AddItem("alle Markieren", "Haeckchen", AddressOf popUp_AlleAuswählen_Click)
        popUpMenue.AddItem("alle Abwählen", AddressOf popUp_AlleAbwählen_Click)
        popUpMenue.AddItemSeperator()
        popUpMenue.AddItem("Termin bearbeiten", AddressOf popUp_TerminBearbeiten_Click)
        popUpMenue.AddItem("Termin anzeigen", AddressOf popUp_TerminAnzeigen_Click)
        popUpMenue.Show()
    End Sub

    Protected Sub popUp_TerminBearbeiten_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TerminBearbeiten()
    End Sub

    Protected Sub popUp_TerminAnzeigen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        TerminImKalender()
    End Sub

    Protected Sub popUp_AlleAuswählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Marks or clears every row's selection flag; the selection is only saved when printing
        ' starts.
        UtilControls.SetDatenAuswahl(grdAuswahl, True)
    End Sub

    Protected Sub popUp_AlleAbwählen_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        UtilControls.SetDatenAuswahl(grdAuswahl, False)
    End Sub

End Class
