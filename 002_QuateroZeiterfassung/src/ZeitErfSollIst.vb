' Loads a day-by-day table of target hours (SollAZ) and actual hours (IstAZ) for one address
' number on a background worker and shows it in a grid. LoadSollIst stores the address, shows a
' one-row placeholder with an animated image, and starts the worker with four packed arguments.
' DoWork unpacks them and builds the table with a holiday calendar, and RunWorkerCompleted binds
' the result, sets up columns and footer, then totals hours into fields behind the read-only
' properties. Cell painting reads the holiday object made during the load, and row clicks pass the
' selected date to the parent form.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.CFG
Imports System.Text
Imports Quatero.Projektauftrag.Datenzugriff
Imports System.Data.SqlClient

Public Class ZeitErfSollIst

#Region "Deklarationen"

    Private SqlRe As SqlConnectResult
    Private feiertage As Feiertag

    ''' <summary>
    ''' Parent form from the constructor; its runtime type decides what a click does, and its
    ''' methods are called late-bound through Object.
    ''' </summary>
    Private frmparent As Object
    Public BS As BindingSource = New BindingSource
    ''' <summary>
    ''' These four are filled only by SetSollIstAZ after a completed load; until then they keep
    ''' their default values.
    ''' </summary>
    Private dblSollAZ As Double
    Private dblIstAZ As Double
    Private dtAnfangsDate As Date
    Private dtEndDate As Date
    ''' <summary>
    ''' Address number of the latest request, read later by the completion handler's query and by
    ''' the click forwarded to ZeitErfBuchungen.
    ''' </summary>
    Private intAdrNr As Integer
    ''' <summary>
    ''' Animated image drawn into the placeholder cell while loading.
    ''' </summary>
    Private imgLoadWait As Image = My.Resources.Evrovan_Load
    Private cmdIsKrank As New SqlClient.SqlCommand
    Private cmdIsUrlaub As New SqlClient.SqlCommand

#End Region

#Region "Function"

    Public Sub LoadSollIst(ByVal AdrNr As Integer, ByVal AdrGr As Integer, _
                           ByVal Datum As Date, ByVal InclMulti As Boolean, Optional ByVal blnAndereNr As Boolean = False)

        cmdIsKrank.Connection = ZeitErfConnect.SqlConnector.GetSqlCon
        cmdIsUrlaub.Connection = ZeitErfConnect.SqlConnector.GetSqlCon

        cmdIsKrank.CommandType = CommandType.Text
        cmdIsUrlaub.CommandType = CommandType.Text

        ' Unless blnAndereNr is set, a grid with more than 28 rows counts as already loaded and
        ' the call returns, e.g. 30 rows return but 28 rows do not; the one-row placeholder never
        ' blocks.
        If Not blnAndereNr Then If GridSollIst.RowCount > 28 Then Exit Sub

        intAdrNr = AdrNr

        If BWLoadSollIst.IsBusy Then
            BWLoadSollIst.CancelAsync()
        End If

        Call SetWaitColumn(AdrNr)

        ' DoWork reads these by position and only loads when exactly four items arrive, so the
        ' order must match.
        Dim argums(3) As Object

        argums(0) = AdrNr
        argums(1) = AdrGr
        argums(2) = Datum
        argums(3) = InclMulti

        BWLoadSollIst.RunWorkerAsync(argums)

    End Sub

    ''' <summary>
    ''' Binds a one-row table with the single column LadeSollIst, which CellPainting checks by name
    ''' to draw the image; the header reads e.g. "Lade Soll-Ist für 1234".
    ''' </summary>
    Private Sub SetWaitColumn(ByVal adr As Integer)

        Dim dt As New DataTable
        Dim CL As New DataColumn
        CL.ColumnName = "LadeSollIst"
        dt.Columns.Add(CL)

        dt.Rows.Add("")
        BSSollIst.DataSource = dt
        GridSollIst.DataSource = BSSollIst

        GridSollIst.Columns("LadeSollIst").Width = GridSollIst.Width
        GridSollIst.Columns("LadeSollIst").HeaderText = "Lade Soll-Ist für " & adr

    End Sub

    ''' <summary>
    ''' Repaints the grid so CellPainting draws the next frame of the loading image.
    ''' </summary>
    Private Sub OnFrameChanged(ByVal sender As Object, ByVal e As EventArgs)
        GridSollIst.Invalidate()
    End Sub

    ''' <summary>
    ''' Runs on the worker thread; the new holiday calendar for Datum is kept in the field that
    ''' CellPainting reads for coloring.
    ''' </summary>
    Private Function LoadSollIstAsync(ByVal AdrNr As Integer, ByVal AdrGr As Integer, ByVal Datum As Date, ByVal InclMulti As Boolean) As DataTable

        feiertage = New Feiertag(Datum)

        Return ZeitErfSollIstClass.LoadSollIst(AdrNr, AdrGr, Datum, InclMulti, feiertage)

    End Function

    ''' <summary>
    ''' Sums SollAZ and IstAZ over all grid rows, e.g. SollAZ 8 and 7.5 give 15.5, and takes the
    ''' range from the Datum of the first and last rows in their current order.
    ''' </summary>
    Private Sub SetSollIstAZ()

        Dim dblSAZ As Double = 0D
        Dim dblIAZ As Double = 0D
        For Each grdso As DataGridViewRow In GridSollIst.Rows
            dblSAZ += grdso.Cells("SollAZ").Value
            dblIAZ += grdso.Cells("IstAZ").Value

        Next
        dblSollAZ = dblSAZ
        dblIstAZ = dblIAZ
        If GridSollIst.Rows.Count > 0 Then
            dtAnfangsDate = GridSollIst.Rows(0).Cells("Datum").Value
            dtEndDate = GridSollIst.Rows(GridSollIst.Rows.Count - 1).Cells("Datum").Value
        End If
    End Sub

#End Region

    Private Sub ZeitErfSollIst_Load(sender As System.Object, e As System.EventArgs)

    End Sub

    Private Sub GridSollIst_CellPainting(sender As System.Object, e As System.Windows.Forms.DataGridViewCellPaintingEventArgs) Handles GridSollIst.CellPainting

        Try
            ' Placeholder mode is recognized by the first column's name.
            If GridSollIst.Columns(0).Name = "LadeSollIst" Then
                If (e.RowIndex >= 0 AndAlso e.ColumnIndex = 0) Then
                    e.Paint(e.CellBounds, DataGridViewPaintParts.Background)
                    ' Advances the animation to its current frame before drawing.
                    ImageAnimator.UpdateFrames()
                    e.Graphics.DrawImage(imgLoadWait, e.CellBounds.Location)
                    ' Stops the default painting of the empty placeholder text.
                    e.Handled = True
                End If
            Else
                If e.RowIndex >= 0 Then
                    Dim dtDat As Date = GridSollIst.Item("Datum", e.RowIndex).Value
                    Dim blnKrank As Boolean = UtilBool.Convert(GridSollIst.Item("Krank", e.RowIndex).Value)
                    Dim blnUrlaub As Boolean = UtilBool.Convert(GridSollIst.Item("Urlaub", e.RowIndex).Value)
                    ' DayOfWeek as an integer: 0 is Sunday, 6 is Saturday.
                    Dim Tag As Integer = dtDat.DayOfWeek

                    ' Holidays and weekends only get red text, so a sick or vacation flag on those
                    ' days gets no background; sick wins over vacation.
                    If feiertage.IsFeiertag(dtDat) Or Tag = 6 Or Tag = 0 Then
                        e.CellStyle.ForeColor = Color.Red
                    ElseIf blnKrank Then
                        e.CellStyle.BackColor = Color.LightBlue
                    ElseIf blnUrlaub Then
                        e.CellStyle.BackColor = ColorTranslator.FromHtml("#B2FEDB")
                    End If

                End If
            End If

        Catch ex As Exception

        End Try

    End Sub

    Public Sub New(ByVal _frmBuchungen As Object)

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        frmparent = _frmBuchungen
    End Sub

    ''' <summary>
    ''' RowIndex is -1 on headers or empty space, which is ignored; the date itself comes from the
    ''' first selected row.
    ''' </summary>
    Private Sub GridSollIst_MouseDoubleClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GridSollIst.MouseDoubleClick
        If TypeOf (frmparent) Is ZeitErfBuchungen Then
            Dim row As Integer = GridSollIst.HitTest(e.X, e.Y).RowIndex
            If row >= 0 Then
                frmparent.LoadDayinBuchung(GridSollIst.SelectedRows(0).Cells("Datum").Value)
            End If
        End If
    End Sub

    Private Sub GridSollIst_MouseClick(sender As System.Object, e As System.Windows.Forms.MouseEventArgs) Handles GridSollIst.MouseClick

        ' Limits the handler to single clicks.
        If e.Clicks <= 1 Then

            ' A ZeitErfSollIstMain parent gets the date only, a ZeitErfBuchungen parent gets the
            ' date plus the stored address number.
            If TypeOf (frmparent) Is ZeitErfSollIstMain Then
                Dim row As Integer = GridSollIst.HitTest(e.X, e.Y).RowIndex

                If row >= 0 Then

                    frmparent.BuchungenAnzeigen(UtilDate.NZ(GridSollIst.SelectedRows(0).Cells("Datum").Value))

                End If
            ElseIf TypeOf (frmparent) Is ZeitErfBuchungen Then

                Dim row As Integer = GridSollIst.HitTest(e.X, e.Y).RowIndex
                If row >= 0 Then
                    Call frmparent.ShowGebuchtenSatz(UtilDate.NZ(GridSollIst.SelectedRows(0).Cells("Datum").Value), intAdrNr)
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' These four return the values from SetSollIstAZ for the latest completed load.
    ''' </summary>
    Public ReadOnly Property SollAz As Double
        Get
            Return dblSollAZ
        End Get
    End Property

    Public ReadOnly Property IstAz As Double
        Get
            Return dblIstAZ
        End Get
    End Property

    Public ReadOnly Property MinDate As Date
        Get
            Return dtAnfangsDate
        End Get
    End Property

    Public ReadOnly Property MaxDate As Date
        Get
            Return dtEndDate
        End Get
    End Property

    ''' <summary>
    ''' Converts each argument with the NZ helpers; with any other count, Result stays Nothing.
    ''' </summary>
    Private Sub BWLoadSollIst_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BWLoadSollIst.DoWork
        Dim MyArguments() As Object = CType(e.Argument, Object())

        If MyArguments.Count = 4 Then
            e.Result = LoadSollIstAsync(UtilInt.NZ(MyArguments(0)), UtilInt.NZ(MyArguments(1)), UtilDate.NZ(MyArguments(2)), UtilBool.NZ(MyArguments(3)))
        End If

    End Sub

    Private Sub BWLoadSollIst_RunWorkerCompleted(sender As System.Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BWLoadSollIst.RunWorkerCompleted

        ' Applies the result only when the worker had no error and was not cancelled.
        If IsNothing(e.Error) And Not e.Cancelled Then
            Dim dtReturn As DataTable
            dtReturn = TryCast(e.Result, DataTable)

            ' Reads the monthly target for address group 4 and this address; a missing value
            ' becomes -1, which means no monthly target.
            Dim intMonSollAzRow As Double = UtilDouble.NZ(ZeitErfConnect.SqlConnector.GetOneValue("SELECT MonatsSollAZ FROM ZF_Personal_SollArbeitszeiten " _
            & "WHERE AdrGruppe = 4 AND AdrNummer = " & intAdrNr), -1)

            ' With a monthly target (even 0), every daily SollAZ is set to 0, so SollAz totals 0
            ' and the footer shows the monthly value instead.
            If intMonSollAzRow >= 0 Then
                For Each row As DataRow In dtReturn.Rows
                    row("SollAZ") = 0
                Next
            End If

            BSSollIst.DataSource = dtReturn
            GridSollIst.DataSource = BSSollIst

            Try

                ' Skipped when the table has no columns; an error from a missing column name is
                ' ignored.
                If GridSollIst.Columns.Count > 0 Then
                    GridSollIst.Columns("NormalStd").Visible = False
                    GridSollIst.Columns("Krank").Visible = False
                    GridSollIst.Columns("Urlaub").Visible = False
                    GridSollIst.Columns("SollAZ").DefaultCellStyle.Format = "n2"
                    GridSollIst.Columns("IstAZ").DefaultCellStyle.Format = "n2"
                    GridSollIst.Columns("Datum").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                    GridSollIst.Columns("SollAZ").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                    GridSollIst.Columns("IstAZ").AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill

                    ' Fixed display order: Datum, SollAZ, IstAZ.
                    GridSollIst.Columns("Datum").DisplayIndex = 0
                    GridSollIst.Columns("SollAZ").DisplayIndex = 1
                    GridSollIst.Columns("IstAZ").DisplayIndex = 2

                    grdSollIstFooter.SetFooterColumnBetragFormat("SollAZ")
                    grdSollIstFooter.SetFooterColumnBetragFormat("IstAZ")
                    grdSollIstFooter.Refresh()

                End If
            Catch ex As Exception
            End Try

            ' Overwrites the SollAZ footer with the monthly target in format "##.00", e.g. 160
            ' shows "160.00" and 0.5 shows ".50".
            If intMonSollAzRow >= 0 Then
                grdSollIstFooter.SetFooterCellText("SollAZ", intMonSollAzRow.ToString("##.00"))
            End If

            ' Totals are taken from the freshly bound grid, so zeroed daily targets count as 0.
            Call SetSollIstAZ()

        End If

    End Sub
    
End Class
