' Shows the cost centers in an editable grid and writes the edits back when the form closes.
' LoadKST binds SqlRe's table to BSKST and the grid, then adds a dropdown over the cost-type ID
' filled from the cost-type table. The cell validation handler blocks empty or duplicate cost
' center numbers. SqlRe links loading and saving: it is only set once the first query succeeds.
Option Explicit On
Option Strict On

Imports Quatero.Basis.Datenbank

Public Class ZeitErfKonfKostenstellen
    Dim SqlRe As SqlConnectResult
    Dim KstDt As DataTable
    Dim dsOptions As DataSet
    Dim daAdapter As SqlClient.SqlDataAdapter
    Dim bsKostenart As BindingSource
    ''' <summary>
    ''' The connection is taken when the form is created and is used only to fill the cost-type
    ''' list.
    ''' </summary>
    Dim sqlCon As SqlClient.SqlConnection = ZeitErfConnect.SqlConnector.GetSqlCon()
    Private Sub ZeitErfKonfKostenstellen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Falls back to 10 when the setting is missing or not numeric; any other value passes True
        ' to FelderEinAusBlenden.
        Dim SyModul As Integer = Basis.Datentypen.UtilInt.NZ(Basis.Vorgaben.Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        FelderEinAusBlenden("ZeitErfKonfKostenstellen", (SyModul <> 10))
        LoadKST()
    End Sub
    Private Sub LoadKST()
        Dim sSQLQuery As String
        Try
            sSQLQuery = "SELECT KostenStelle AS KST, Bezeichnung As Beschreibung, Kostenart As KSTArt FROM Kostenstellen"
            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(sSQLQuery)

            BSKST.DataSource = SqlRe.DataTable
            grdvKST.DataSource = BSKST

            dsOptions = New DataSet()
            sSQLQuery = "SELECT KostArtID , Bezeichnung FROM Kostenarten"
            daAdapter = New SqlClient.SqlDataAdapter(sSQLQuery, sqlCon)
            daAdapter.Fill(dsOptions, "KSTArt")
            bsKostenart = New BindingSource(dsOptions, "KSTArt")

            'Und setzen die Combobox an der gewünschten Stelle ein

            If grdvKST.Columns("Kostenart") Is Nothing Then
                ' The column is added only if it is missing, so a second LoadKST does not create a
                ' duplicate dropdown.
                Dim colKST As New DataGridViewComboBoxColumn()
                colKST.DataPropertyName = "KSTArt"
                colKST.HeaderText = "Kostenart"
                colKST.Name = "Kostenart"
                colKST.DataSource = bsKostenart
                colKST.DisplayMember = "Bezeichnung"
                colKST.ValueMember = "KostArtID"
                grdvKST.Columns.Add(colKST)
                grdvKST.Columns("KSTArt").Visible = False
                grdvKST.Columns("Kostenart").Width = 400
            End If

            ' Copies each row's raw ID into the dropdown cell, which shows the Bezeichnung whose
            ' KostArtID matches it.
            For Each Row As DataGridViewRow In grdvKST.Rows
                Row.Cells("Kostenart").Value = Row.Cells("KSTArt").Value
            Next

        Catch Ex As Exception
            ' If the first query fails, SqlRe stays Nothing and closing the form saves nothing.
            MsgBox("Message: " & Ex.Message)
        End Try
    End Sub
    Private Sub ZeitErfKonfKostenstellen_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If SqlRe IsNot Nothing Then
            ' Commits a cell that is still being edited, so its value reaches the table before
            ' SaveChanges.
            grdvKST.EndEdit()
            SqlRe.DataTable = CType(BSKST.DataSource, DataTable)
            SqlRe.SaveChanges()
        End If
    End Sub

    Private Sub grdvKST_CellValidating(ByVal sender As Object, ByVal e As Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdvKST.CellValidating
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso grdvKST.Columns.Count > 0 Then
            If e.ColumnIndex = grdvKST.Columns.Item("KST").Index Then
                If Basis.Datentypen.UtilString.IsStringLeer(e.FormattedValue) Then
                    ' Cancelling keeps the focus in the cell until the value is valid.
                    e.Cancel = True
                End If
                If CheckKSTNrExists(Basis.Datentypen.UtilString.NZ(e.FormattedValue), e.RowIndex) Then
                    e.Cancel = True
                End If
            ElseIf e.ColumnIndex = grdvKST.Columns.Item("KST").Index Then
            End If
        End If
    End Sub
    ''' <summary>
    ''' Skips the row being edited. With "100" and "200" present, typing "100" in the second row
    ''' matches the first row and returns True.
    ''' </summary>
    Private Function CheckKSTNrExists(ByVal nKSTNr As String, ByVal RowIndex As Integer) As Boolean
        For Each row As DataGridViewRow In grdvKST.Rows
            If row IsNot Nothing Then
                If row.Index <> RowIndex Then
                    If Basis.Datentypen.UtilString.NZ(row.Cells.Item("KST").Value) = nKSTNr Then
                        Return True
                    End If
                End If
            End If
        Next
        Return False
    End Function

End Class
