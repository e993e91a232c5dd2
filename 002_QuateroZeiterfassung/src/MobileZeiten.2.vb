' Shows mobile time bookings in an editable grid and lets the user book them. The constructor sets
' up the exchange provider and, if a password is stored, fetches app times right away. Load then
' builds the lookup combo columns, and Shown sets the cloud import button and calls getZeiten.
' getZeiten loads the rows from a stored procedure and filters them by intMitarbeiterFilterNr and
' blnDatumFilter. The cell painting handler reads the same two fields to draw filter icons in the
' headers, and colors rows by month-end closing and by age.
Option Infer On
Option Explicit On

Imports Quatero.Basis.Datenbank
Imports Quatero.MobileZeiterfassungApp.Allgemein
Imports Quatero.Zeiterfassung.Velbefen
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Partial Public Class MobileZeiten
    Inherits EvrovanForm

    Private intMitarbeiter As Integer = -1
    Private TDintMitarbeiter As Integer = -1
    Private intAZModell As Integer = -1
    Private TDintAZModell As Integer = -1
    Private blnTagesdetails As Boolean = False
    Private blnLoaded As Boolean = False
    Private objVelbefenServiceProvider As New ServiceProvider()
    ''' <summary>
    ''' Set to the first day of the month current at construction; the row coloring compares against
    ''' the last day of the month before it.
    ''' </summary>
    Private curfirstDate As DateTime = New DateTime(DateTime.Now.Year, DateTime.Now.Month, 1)
    Private blnFilterGelöscht As Boolean = True
    Private blnHeute As Boolean = False
    Private blnGestern As Boolean = False
    Private blnAktKW As Boolean = False
    Private blnLeKW As Boolean = False
    Private blnVLKW As Boolean = False
    Private blnAktMo As Boolean = False
    Private blnLeMo As Boolean = False
    Private blnVLMo As Boolean = False
    Private blnAktJa As Boolean = False
    Private blnLeJa As Boolean = False
    Private blnVonBis As Boolean = False
    Private blnQ1 As Boolean = False
    Private blnQ2 As Boolean = False
    Private blnQ3 As Boolean = False
    Private blnQ4 As Boolean = False
    ''' <summary>
    ''' When True, getZeiten limits rows to FilterDateBeginn..FilterDateEnde, and the Datum header
    ''' shows the filter icon.
    ''' </summary>
    Private blnDatumFilter As Boolean = False
    ''' <summary>
    ''' -1 means no employee filter; any value above -1 restricts rows to that MonteurNr and puts
    ''' the filter icon on the MonteurName header.
    ''' </summary>
    Private intMitarbeiterFilterNr As Integer = -1


    ''' <summary>
    ''' Passing Nothing makes the constructor create its own provider.
    ''' </summary>
    Public Shared Function CreateMobileZeiten() As MobileZeiten
        Return New MobileZeiten(Nothing)
    End Function
    ''' <summary>
    ''' Order matters: the controls must exist before the import time and app button are touched,
    ''' and MobileZEProvider must be assigned before AppZeitenAbrufen runs.
    ''' </summary>
    Public Sub New(mobZeProvider As ZFAppAustauschProvider)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        SetLastImportTime()
        ' Fügen Sie Initialisierungen unterhalb InitializeComponent() hinzu.
        If mobZeProvider Is Nothing Then
            ' No provider was supplied, so one is created here with False as its argument.
            MobileZEProvider = New ZFAppAustauschProvider(False)
        Else
            MobileZEProvider = mobZeProvider
        End If
        LoadMonatsabschluesse()

        ' Only when the shared password lookup returns a non-empty string is the app button shown
        ' and the fetch started, still inside the constructor and before Load.
        If ZFAppAustauschProvider.GetPWD.Equals("") = False Then
            btnAppZeitenAbrufen.Visible = True
            Call AppZeitenAbrufen()
        End If
    End Sub

    Private Sub LoadMonatsabschluesse()
    End Sub

    ''' <summary>
    ''' Runs before Shown, so the combo columns and filter are ready before getZeiten binds data.
    ''' </summary>
    Private Sub MobileZeiten_Load(sender As Object, e As EventArgs) Handles Me.Load
        LoadMultiColumn()
        SetGBTitel("-kein Filter")
        FilterLaden()

    End Sub

    Private Sub LoadMultiColumn()
        ' Any failure in the queries or column setup is swallowed, and the grid keeps its default
        ' column editors.
        Try
            Dim dt As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT KostenStelle, Bezeichnung FROM Kostenstellen ORDER BY KostenStelle")
            Dim dtLohn As DataTable = ZeitErfConnect.SqlConnector.GetData("SELECT Lohnartnummer, Bezeichnung FROM ZF_Lohnarten ORDER BY Lohnartnummer")
            Dim dataRow As DataRow = dt.NewRow
            Dim dRowLohn As DataRow = dtLohn.NewRow


            ' The drop-down is 260 wide, and the two column widths fill it exactly (80 + 180 here,
            ' 100 + 160 for Lohnart).
            DGVMZeiten.SetColumnMCComboBox("Kostenstelle", False, dt, "KostenStelle", 260, New Integer() {80, 180})
            DGVMZeiten.SetColumnMCComboBox("Lohnart", False, dtLohn, "Lohnartnummer", 260, New Integer() {100, 160})

        Catch ex As Exception

        End Try
    End Sub

    Private Sub MobileZeiten_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' A missing setting falls back to False, which hides the cloud import button; when active,
        ' the button is only enabled if GetVelbefenConString(True) succeeds.
        If UtilBool.NZ(Vorgabe.GetVorgabewert("VelbefenAktiv", ""), False) Then
            syBtnCloudImport.Visible = True
            If GetVelbefenConString(True) Then
                syBtnCloudImport.Enabled = True
            Else
                syBtnCloudImport.Enabled = False
            End If
        Else
            lblKeineZugangsdaten.Visible = False
            syBtnCloudImport.Visible = False
        End If
        ' Data is first loaded here, after Load has prepared the columns.
        Call getZeiten()
    End Sub

    Private Sub getZeiten()
        ' Stays False while the data is rebound; it is set back to True at the end even if loading
        ' failed.
        blnLoaded = False
        Try
            Cursor.Current = Cursors.WaitCursor
            Dim dt As DataTable = New DataTable
            Dim Cmd As New SqlClient.SqlCommand
            Cmd.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
            Cmd.CommandText = "ZeitErf_GetTOMTOMBuchungen"
            Cmd.CommandType = CommandType.StoredProcedure
            ' GetDataEdit returns an editable result held in SqlRe; its DataTable becomes the
            ' binding source.
            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(Cmd)
            DGVMZeiten.AutoGenerateColumns = False
            ' Filter and sort are cleared before the new table is bound, so old expressions are
            ' not applied to it.
            BSMZeiten.Filter = ""
            BSMZeiten.Sort = ""

            BSMZeiten.DataSource = Nothing
            BSMZeiten.DataSource = SqlRe.DataTable
            DGVMZeiten.EditMode = DataGridViewEditMode.EditOnEnter
            ' Only these columns are treated as editable by the grid.
            DGVMZeiten.EvrovanDGVEditColumns = New String() {
                                                          "Auswahl",
                                                          "ZeitVon",
                                                          "ZeitBis",
                                                          "Pause",
                                                          "Bemerkung",
                                                          "Kostenstelle",
                                                          "Lohnart",
                                                          "Multi",
                                                          "Lohnkosten"}

            DGVMZeiten.DataSource = BSMZeiten
            ' Every column is made read-only first; FormatDGV then opens the editable ones again.
            DGVMZeiten.SetColumnsReadOnly()
            ' Counted after binding but before the filter below is applied.
            intCountDataBeforeImport = DGVMZeiten.Rows.Count
            Dim filter As String = ""
            ' With employee 12 and no date filter the result is "MonteurNr = 12"; with a date
            ' filter too, " AND " joins the Datum range to it.
            If intMitarbeiterFilterNr > -1 Then
                filter = "MonteurNr = " & intMitarbeiterFilterNr
            End If
            If blnDatumFilter Then
                If Not String.IsNullOrEmpty(filter) Then filter &= " AND "
                ' Dates are written as dd.MM.yyyy literals inside the filter expression.
                filter &= $"Datum >= '{FilterDateBeginn.ToString("dd.MM.yyyy")}' AND Datum <= '{FilterDateEnde.ToString("dd.MM.yyyy")}'"
            End If
            If Not String.IsNullOrEmpty(filter) Then BSMZeiten.Filter = filter
            ' Newest day first; within a day, earliest start first.
            BSMZeiten.Sort = "Datum DESC, ZeitVon ASC"
            FormatDGV()
        Catch ex As Exception

        Finally
            ' Resets the form cursor whether or not loading succeeded.
            Me.Cursor = Nothing
        End Try
        blnLoaded = True
    End Sub

    ''' <summary>
    ''' Needs every named column to exist in the grid; a missing one makes the Columns lookup fail.
    ''' </summary>
    Private Sub FormatDGV()
        DGVMZeiten.Columns("MonteurNr").DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGVMZeiten.Columns("Datum").DefaultCellStyle.Format = "ddd dd.MM.yyyy"
        DGVMZeiten.Columns("ZeitVon").DefaultCellStyle.Format = "HH:mm"
        DGVMZeiten.Columns("ZeitBis").DefaultCellStyle.Format = "HH:mm"
        DGVMZeiten.Columns("Stunden").DefaultCellStyle.Format = "N2"
        DGVMZeiten.Columns("Multi").DefaultCellStyle.Format = "N2"
        DGVMZeiten.Columns("Lohnkosten").DefaultCellStyle.Format = "N2"
        DGVMZeiten.Columns("TagesIstAZ").DefaultCellStyle.Format = "N2"
        DGVMZeiten.Columns("AusloeseID").DefaultCellStyle.NullValue = String.Empty
        ' Empty pause cells show "0,00" rather than a blank.
        DGVMZeiten.Columns("Pause").DefaultCellStyle.NullValue = "0,00"
        DGVMZeiten.Columns("Pause").DefaultCellStyle.Format = "N2"
        DGVMZeiten.Columns("AW").DefaultCellStyle.Format = "N2"
        ' Re-enables editing after SetColumnsReadOnly; this list also includes Datum, which
        ' EvrovanDGVEditColumns does not.
        DGVMZeiten.Columns("Pause").ReadOnly = False
        DGVMZeiten.Columns("Auswahl").ReadOnly = False
        DGVMZeiten.Columns("Datum").ReadOnly = False
        DGVMZeiten.Columns("ZeitVon").ReadOnly = False
        DGVMZeiten.Columns("ZeitBis").ReadOnly = False
        DGVMZeiten.Columns("Bemerkung").ReadOnly = False
        DGVMZeiten.Columns("Kostenstelle").ReadOnly = False
        DGVMZeiten.Columns("Lohnart").ReadOnly = False
        DGVMZeiten.Columns("Multi").ReadOnly = False
        DGVMZeiten.Columns("Lohnkosten").ReadOnly = False

    End Sub

    Private PaintedHeaders As New ArrayList(New String() {"A", "ZA", "bez", "K", "U"})
    ''' <summary>
    ''' Header cells of MonteurName and Datum are drawn by hand; data rows get their color while
    ''' their Datum cell is painted.
    ''' </summary>
    Private Sub DGVMZeiten_CellPainting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles DGVMZeiten.CellPainting
        If e.RowIndex < 0 Then
            Dim strSpalte As String = DGVMZeiten.Columns(e.ColumnIndex).Name
            Dim sf As New StringFormat
            sf.Alignment = StringAlignment.Near
            sf.LineAlignment = StringAlignment.Center
            If strSpalte = "MonteurName" OrElse strSpalte = "Datum" Then
                e.PaintBackground(e.ClipBounds, False)
                ' The icon appears only on the header whose filter is active.
                If (intMitarbeiterFilterNr > -1 AndAlso strSpalte = "MonteurName") Or
                                   (blnDatumFilter AndAlso strSpalte = "Datum") Then
                    Dim img As Image = My.Resources.Filter
                    Dim pZoomatedPicture As Point = e.CellBounds.Location
                    ' Puts the icon against the right edge: for a 120 px header and a 16 px icon,
                    ' it sits 99 px from the left.
                    Dim sizeWidth As Integer = e.CellBounds.Width - img.Width - 5
                    pZoomatedPicture.X += sizeWidth
                    pZoomatedPicture.Y += 1
                    If strSpalte = "Datum" Then
                        ' The rectangle is one pixel smaller than the cell, so the gray border
                        ' stays inside it.
                        Dim rect As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
                        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(
                          rect, Color.White, Color.SkyBlue, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                        e.Graphics.FillRectangle(brush, rect)
                        e.Graphics.DrawRectangle(Pens.Gray, rect)
                    End If
                    e.Graphics.DrawImage(img, pZoomatedPicture)
                Else
                    If strSpalte = "Datum" Then
                        ' The text is centered only when no filter icon is drawn.
                        sf.Alignment = StringAlignment.Center
                        Dim rect As New Rectangle(e.CellBounds.X, e.CellBounds.Y, e.CellBounds.Width - 1, e.CellBounds.Height - 1)
                        Dim brush As New System.Drawing.Drawing2D.LinearGradientBrush(
                          rect, Color.White, Color.SkyBlue, System.Drawing.Drawing2D.LinearGradientMode.Vertical)
                        e.Graphics.FillRectangle(brush, rect)
                        e.Graphics.DrawRectangle(Pens.Gray, rect)
                    End If
                End If
                e.Graphics.DrawString(DGVMZeiten.Columns(e.ColumnIndex).HeaderCell.Value,
                                      Me.Font,
                        System.Drawing.Brushes.Black, e.CellBounds, sf)
                ' Stops the grid from drawing its own header over the custom one.
                e.Handled = True
            End If
        End If
        If Not e.RowIndex < 0 Then
            If DGVMZeiten.Columns(e.ColumnIndex).Name = "Datum" Then
                ' Rows whose month-end closing is booked turn orange and take precedence over the
                ' age check.
                If DGVMZeiten.Rows(e.RowIndex).Cells("MonatsabschlussGebucht").Value = True Then
                    DGVMZeiten.Rows(e.RowIndex).DefaultCellStyle.BackColor =
                                                    ColorTranslator.FromHtml("#ffba66")
                Else
                    ' If curfirstDate is the first of a month, the cutoff is the last day of the
                    ' previous month, so any row dated on or before it turns yellow.
                    If DGVMZeiten.Columns(e.ColumnIndex).Name = "Datum" AndAlso
               DGVMZeiten.Rows(e.RowIndex).Cells("Datum").Value <= EvrovanCalendar.getLastDateOfMonthByDate(curfirstDate.AddMonths(-1)) Then
                        DGVMZeiten.Rows(e.RowIndex).DefaultCellStyle.BackColor =
                                                        ColorTranslator.FromHtml("#fffa63")
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub DGVMZeiten_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVMZeiten.CellContentClick

    End Sub

    Private Sub btnBuchen_Click(sender As Object, e As EventArgs) Handles btnBuchen.Click
        ' The wait dialog is reused if it already exists; otherwise it is created and shown, and
        ' DoEvents lets it paint before the blocking save.
        If IsNothing(objWaitDialog) Then
            objWaitDialog = New ImExportWarteFeld
            objWaitDialog.AnzeigeText = "Mobile Datensätze werden gebucht ... "
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
            objWaitDialog.Show()
            Application.DoEvents()
        Else
            objWaitDialog.AnzeigeText = "Mobile Datensätze werden gebucht ... "
            objWaitDialog.Picture = ImExportWarteFeld.ImExportGif.CloudImport
        End If

        ' Pending grid edits are saved on the UI thread before the background booking starts.
        SaveChanges()

        ' The dialog is no longer kept above other windows while the worker runs.
        objWaitDialog.TopMost = False
        BWBuchen.RunWorkerAsync()
    End Sub

End Class
