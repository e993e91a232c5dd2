' Shows a form that lists time-sheet rows in a grid for one fitter or all of them over a chosen
' period, with footer totals, Excel export, print or preview, and PDF-by-mail. GetStundenDt turns
' the filter controls into a date range and a fitter number, using -1 for all fitters, and fetches
' the table. grdStundenSetzen rebinds the grid and the navigator to that table, then grdFormat
' relabels and hides columns and switches on the footer sums. The m_IsInit flag is set at the end
' of the constructor and cleared in Shown, so change events only reload the grid once the form is
' on screen. Druckstart reads the same filters and hands them, with an output mode, to
' DruckenListen.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports Quatero.RegieDaten
Imports Quatero.Adressen.Allgemein
Imports Quatero.Controls

Public Class Stundenzettel

    ''' <summary>
    ''' Builds the query arguments from the filter controls and returns the table that
    ''' grdStundenSetzen binds to the grid.
    ''' </summary>
    Private Function GetStundenDt() As DataTable
        Dim Monteur As Integer
        Dim VonDat, BisDat As DateTime
        If Me.chkAlleMonteure.Checked = True Then
            Monteur = -1
        Else
            Monteur = Me.cbxMonteur.SelectedValue
        End If
        ' An empty period text gives a one-day range of today for both ends instead of reading the
        ' period control.
        If IsStringLeer(Me.Zeitraum.Text) = False Then
            VonDat = Me.Zeitraum.GetEingrenzung.Von
            BisDat = Me.Zeitraum.GetEingrenzung.Bis
        Else
            VonDat = Now.Date
            BisDat = Now.Date
        End If
        Dim RA As New RegieDaten.RegieAuftrag
        Dim dt As DataTable
        dt = RA.GetStundenZettelDt(VonDat, BisDat, Monteur)
        Return dt
    End Function

    ''' <summary>
    ''' The header renames and column hiding only run when the grid has at least one row, and the
    ''' names used here must match the column names of the table that GetStundenDt returns.
    ''' </summary>
    Private Sub grdFormat()
            If Me.grdStunden IsNot Nothing Then
                If Me.grdStunden.RowCount > 0 Then
                    Me.grdStunden.Columns.Item("AuszuführendeArbeiten").HeaderText = "Auszuführende Arbeiten"
                    Me.grdStunden.Columns.Item("DurchgeführteArbeiten").HeaderText = "Durchgeführte Arbeiten"
                    Me.grdStunden.Columns.Item("Dauer_Stunden").HeaderText = "Stunden"
                    Me.grdStunden.Columns.Item("B_Suchname").HeaderText = "Baustelle Name"
                    Me.grdStunden.Columns.Item("B_Strasse").HeaderText = "Straße"
                    Me.grdStunden.Columns.Item("B_Ort").HeaderText = "Ort"
                    Me.grdStunden.Columns.Item("B_KundenNummer").Visible = False
                    Me.grdStunden.Columns.Item("Monteur").Visible = False
                    Me.grdStunden.Columns.Item("LfdNr_Termin").Visible = False
                    Me.grdStunden.Columns.Item("Kostenstelle").Visible = False

                    ' Two decimals with no group separator, so 7.5 shows as 7.50.
                    Me.grdStunden.Columns.Item("Dauer").DefaultCellStyle.Format = "#####0.00"
                    Me.grdStunden.Columns.Item("Dauer").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                    Me.grdStunden.Columns.Item("Dauer_Stunden").DefaultCellStyle.Format = "#####0.00"
                    Me.grdStunden.Columns.Item("Dauer_Stunden").DefaultCellStyle.Alignment = DataGridViewContentAlignment.BottomRight
                End If
            End If
            ' The footer totals use a group separator, so a sum of 1234.5 shows as 1,234.50 with
            ' the separators of the current culture.
            If Me.StundenSummen.DataGridViewFooterCells.Count > 0 Then
                Me.StundenSummen.DataGridViewFooterCells.Item("Dauer").SummeBilden = True
                Me.StundenSummen.DataGridViewFooterCells.Item("Dauer").Style.Format = "#,##0.00"
                Me.StundenSummen.DataGridViewFooterCells.Item("Dauer").Style.Alignment = DataGridViewContentAlignment.BottomRight

                Me.StundenSummen.DataGridViewFooterCells.Item("Dauer_Stunden").SummeBilden = True
            Me.StundenSummen.DataGridViewFooterCells.Item("Dauer_Stunden").Style.Alignment = DataGridViewContentAlignment.BottomRight
            Me.StundenSummen.DataGridViewFooterCells.Item("Dauer_Stunden").Style.Format = "#,##0.00"
                Me.StundenSummen.Refresh()
            End If
        End Sub

    ''' <summary>
    ''' Clearing DataSource first lets AutoGenerateColumns rebuild the columns from the new table.
    ''' grdFormat runs last because it needs those generated columns.
    ''' </summary>
    Private Sub grdStundenSetzen()
        Dim bs As New BindingSource
        Me.grdStunden.AutoGenerateColumns = True
        Me.grdStunden.DataSource = Nothing
        Me.grdStunden.DataSource = Me.GetStundenDt
        ' The navigator gets its own BindingSource over the same table the grid shows.
        bs.DataSource = Me.grdStunden.DataSource
        Me.bNavStunden.BindingSource = bs
        Me.grdFormat()

    End Sub
    Private Sub cbxMonteurSetzen()
        Dim CtlBes As New ControlsBesetzen
        CtlBes.grdCmbxMonteurBesetzen(Me.cbxMonteur)
    End Sub

    ''' <summary>
    ''' Enter or Tab in either date field reloads the grid without waiting for a value change.
    ''' </summary>
    Private Sub VonDatum_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles BisDatum.KeyDown, VonDatum.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.Tab Then
            Me.grdStundenSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Ignored while m_IsInit is set, so that filling the controls during construction does not
    ''' query data.
    ''' </summary>
    Private Sub Zeitraum_SelectedValueChanged(sender As System.Object, e As System.EventArgs) Handles Zeitraum.SelectedValueChanged
        If Me.m_IsInit = False Then
            Me.grdStundenSetzen()
        End If
    End Sub


    ''' <summary>
    ''' Each ExcelConFeldFormat gives a data type for one column name, and the collection is
    ''' assigned before the export. The CType needs the grid's DataSource to be the DataTable that
    ''' grdStundenSetzen set.
    ''' </summary>
    Private Sub btnExcel_Click(sender As System.Object, e As System.EventArgs) Handles btnExcel.Click
        Me.Cursor = Cursors.WaitCursor
        Dim ex As New ExcelCon
        Dim ExFrmtColl As New ExcelConFeldFormatCollection
        If ex.CheckExcel = True Then
            Dim ExFrmtObjekt As ExcelConFeldFormat
            ExFrmtObjekt = New ExcelConFeldFormat("MonteurName", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Von", "", UtilDatentyp.TypDate)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Bis", "", UtilDatentyp.TypDate)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Dauer", "", UtilDatentyp.TypDouble)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Dauer_Stunden", "", UtilDatentyp.TypDouble)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Bemerkung", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("DurchzuführendeArbeiten", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("DurchgeführteArbeiten", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("B_KundenNummer", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("B_Suchname", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("B_Strasse", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("B_Ort", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("MitarbeiterEmail", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
            ExFrmtObjekt = New ExcelConFeldFormat("Kostenstelle", "", UtilDatentyp.TypString)
            ExFrmtColl.Add(ExFrmtObjekt)
        ExFrmtObjekt = New ExcelConFeldFormat("Vorgang", "", UtilDatentyp.TypString)
        ExFrmtColl.Add(ExFrmtObjekt)

        ex.FeldFormatColl = ExFrmtColl
            ex.NewWorkbook()
            ' Columns hidden in the grid are passed to the export by their header text.
            ex.InvisibleColsColl = Me.grdStunden.GetInVisibleColumnNames(EvrovanDataGridViewGetColumnNamesResult.HeaderText)
            ex.Export(CType(Me.grdStunden.DataSource, DataTable), True)
            ex.Show()
        End If
        ' The cursor goes back to default only when the method runs to its end.
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub Vorschau_Click(sender As System.Object, e As System.EventArgs) Handles btn_Vorschau.Click
        Me.Druckstart(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Vorschau)
    End Sub

    Private Sub Drucken_Click(sender As System.Object, e As System.EventArgs) Handles btn_Drucken.Click
        Me.Druckstart(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.Drucken)
    End Sub
    ''' <summary>
    ''' Unlike GetStundenDt, this reads the period control even when its text is empty, because it
    ''' has no fallback to today.
    ''' </summary>
    Private Sub Druckstart(ByVal Ausgabe As quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus)
        Dim dr As New DruckenListen
        Dim Monteur As Integer
        Dim VnD, BsD As Date
        If Me.chkAlleMonteure.Checked = True Then
            Monteur = -1
        Else
            Monteur = Me.cbxMonteur.SelectedValue
        End If
        VnD = Me.Zeitraum.GetEingrenzung.Von
        BsD = Me.Zeitraum.GetEingrenzung.Bis

        dr.VonDatum = VnD
        dr.BisDatum = BsD
        dr.Monteur = Monteur
        dr.Ausgabe = Ausgabe
        ' The e-mail address is looked up from the fitter combo's current value in personnel
        ' addresses whether or not the all-fitters box is checked. NZ wraps the lookup result
        ' before it is handed to the print job.
        Dim OA = NZ(RegieDaten.RegieAuftrag.SqlConnector.DLookUp("email", "Adressen", "Nummer=" & Me.cbxMonteur.SelectedValue & " AND Gruppe=" & AdrGruppe.Personal))
        dr.Emailadresse = OA
        dr.ABA_OnlineStundenZettel_Drucken()
    End Sub


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()


        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.cbxMonteurSetzen()
        ' Set after the combo is filled. The change handlers stay idle until Shown clears the
        ' flag.
        Me.m_IsInit = True
    End Sub


    ''' <summary>
    ''' True from the end of construction until the form is first shown. While it is true, the
    ''' period and date change events do not reload the grid.
    ''' </summary>
    Dim m_IsInit As Boolean

    ''' <summary>
    ''' Clears the flag first, so if the period text change raises SelectedValueChanged, that
    ''' handler loads the grid as well.
    ''' </summary>
    Private Sub Online_Stunden_Zusammenfassung_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        m_IsInit = False
        Me.chkAlleMonteure.Checked = True
        Me.Zeitraum.Text = "aktuelle Woche"

        ' Disabled explicitly because CheckedChanged does not fire when the box was already
        ' checked.
        Me.cbxMonteur.Enabled = False
        Me.grdStundenSetzen()
    End Sub

    Private Sub chkAlleMonteure_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAlleMonteure.CheckedChanged
        Me.cbxMonteur.Enabled = Not Me.chkAlleMonteure.Checked
    End Sub

    ''' <summary>
    ''' Mailing needs one fitter, because the recipient address is looked up from the single
    ''' selected fitter.
    ''' </summary>
    Private Sub btnPerMail_Click(sender As System.Object, e As System.EventArgs) Handles btnPerMail.Click

        If Me.chkAlleMonteure.Checked = True Then
            EvrovanMsgBox.Show("Bitte wählen Sie nur einen Monteur.", EvrovanMsgBoxStyle.PictureInformation)
        Else
            Me.Druckstart(quatero.Druckengine.clsLLDruckDatenEmpfänger.evrovanDruckAusgabeModus.PDFExportUndMail)
        End If
    End Sub

    Private Sub VonDatum_ValueChanged(sender As System.Object, e As System.EventArgs) Handles BisDatum.ValueChanged, VonDatum.ValueChanged
        If Me.m_IsInit = False Then
            Me.grdStundenSetzen()
        End If
    End Sub

    ''' <summary>
    ''' Manual reload with the current filters.
    ''' </summary>
    Private Sub btnSuchen_Click(sender As System.Object, e As System.EventArgs) Handles btnSuchen.Click
        Me.grdStundenSetzen()
    End Sub

    ''' <summary>
    ''' SelectionChangeCommitted fires only for user picks, so filling the combo in code does not
    ''' trigger a reload.
    ''' </summary>
    Private Sub cbxMonteur_SelectionChangeCommitted(sender As System.Object, e As System.EventArgs) Handles cbxMonteur.SelectionChangeCommitted
        Me.grdStundenSetzen()
    End Sub
End Class
