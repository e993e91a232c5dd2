' Lists letters whose subject contains a given text, together with their recipient rows within a
' date range, and lets the user export the visible grid to Excel. The constructor fills the
' subject box and the date filter before setting m_Init, and LoadData does nothing until that flag
' is set, so the first query runs from the Shown event. Later reloads come from the date pickers,
' from Enter in the subject box, or from a timer that each key release restarts, so the query runs
' once typing pauses.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen


Public Class frmBriefGleicherBetreff

    ''' <summary>
    ''' Stays False during construction so that LoadData ignores events raised while the form's
    ''' controls are being filled.
    ''' </summary>
    Private m_Init As Boolean = False

    Public Sub New(ByVal _Betreff As String)
        ' This call is required by the designer.
        InitializeComponent()
        Me.txtBetreff.Text = _Betreff
        Call LoadFormular()
        m_Init = True
    End Sub

    Private Sub LoadFormular()

        Me.ctlEingAnlageDatum.Text = "Aktuelles Jahr"

    End Sub

    Private Sub LoadData()

        If Not m_Init Then
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor
            Dim l_sql As String


            l_sql = "SELECT KBU.ID, KBU.KundenNr, KBU.BriefID, KBU.Anrede, KBU.Name1, " & _
                    "KBU.Name2, KBU.zuHänden, KBU.Straße, KBU.PLZ, KBU.Ort, KBU.Land, " & _
                    "KBU.IhrZeichen, KBU.IhreNachricht, KBU.Fax, KBU.Tel, KBU.eMail, " & _
                    "KBU.KundenGr, KBU.Name3,  " & _
                    "KBB.Betreff, KBB.Datum " & _
                    "FROM KurzBriefUser As KBU LEFT JOIN KurzBriefBrief As KBB ON KBU.BriefID = KBB.BriefID"

            Dim l_where As String
            l_where = ""

            Dim l_daterange As DateRange = ctlEingAnlageDatum.GetEingrenzung()

            l_where = l_where & " WHERE (KBB.Datum >= '" & l_daterange.Von & "' " & _
                      "AND KBB.Datum <= '" & l_daterange.Bis & "')"

            ' Single quotes are doubled so a subject such as O'Neil stays inside the SQL string
            ' literal; an empty box adds no subject filter.
            If Not String.IsNullOrEmpty(txtBetreff.Text) Then
                l_where = l_where & " AND (KBB.Betreff like '%" & txtBetreff.Text.Replace("'", "''") & "%')"
            End If

            l_sql = l_sql & l_where

            ' The grid is detached first and AutoGenerateColumns is turned off, so the new table
            ' fills the designer-defined columns instead of adding generated ones.
            grdBriefe.DataSource = Nothing
            bsBriefe.DataSource = BriefConnect.SqlConnector.GetData(l_sql)
            bNavBriefe.BindingSource = bsBriefe
            grdBriefe.AutoGenerateColumns = False
            grdBriefe.DataSource = bsBriefe.DataSource
        Catch ex As Exception
        Finally
            Me.Cursor = Nothing
        End Try

    End Sub

    Private Sub txtBetreff_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBetreff.KeyUp
        ' Stopping and then starting resets the interval, so each key release postpones the
        ' reload.
        tBetreffTimer.Stop()
        tBetreffTimer.Start()
    End Sub

    Private Sub tBetreffTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles tBetreffTimer.Tick
        tBetreffTimer.Stop()
        LoadData()
    End Sub

    Private Sub txtBetreff_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBetreff.KeyDown

        ' auf Enter prüfen
        If e.KeyCode = Keys.Enter Then
            tBetreffTimer.Stop()
            LoadData()
        End If

    End Sub

    Private Sub frmBriefGleicherBetreff_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        LoadData()
    End Sub

    Private Sub dtpAnlageDatumVonBis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpAnlageDatumVon.ValueChanged, dtpAnlageDatumBis.ValueChanged
        LoadData()
    End Sub

    Private Sub btnExcelExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExcelExport.Click

        Try
            Me.Cursor = Cursors.WaitCursor

            Dim l_excelcon As New ExcelCon
            If l_excelcon.CheckExcel() Then
                l_excelcon.NewWorkbook(Nothing)
                ' Exports the grid's visible data rather than the full bound table.
                l_excelcon.Export(Me.grdBriefe.GetVisibleDataTable(), True)
                l_excelcon.Show()
            End If
        Catch ex As Exception
        Finally
            Me.Cursor = Nothing
        End Try

    End Sub
End Class
