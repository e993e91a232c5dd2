' Shows the entries of table KT_AuftragsAnnahmeStatus in an editable grid and writes the changes
' back when the form closes. LoadStatus fills the shared SqlRe result and binds its DataTable
' through BSStatus to grdvStatus. Cell validation checks the Nummer and Status columns while the
' user edits. On close the bound table is written back through the same SqlRe, but only when
' VorgabeFormSaveValues is True.
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class AuAnStatus

    ''' <summary>
    ''' Set in LoadStatus and read again on close. It stays Nothing if loading failed, and then
    ''' nothing is saved.
    ''' </summary>
    Private SqlRe As SqlConnectResult

    Private Sub AuAnStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadStatus()
    End Sub

    Private Sub LoadStatus()
        Try
            Dim sSQL As String
            sSQL = "SELECT StatusID, Nummer, Bezeichnung " & _
                   "FROM KT_AuftragsAnnahmeStatus Order by Nummer"

            SqlRe = DbConnect.SqlConnector.GetDataEdit(sSQL)

            ' New rows get the next free Nummer: the seed is the current maximum plus one. For
            ' example, with a maximum of 7, added rows get 8, 9 and so on.
            SqlRe.DataTable.Columns("Nummer").AutoIncrement = True
            SqlRe.DataTable.Columns("Nummer").AutoIncrementSeed = Quatero.Basis.Datentypen.UtilInt.Convert(DbConnect.SqlConnector.DMax("Nummer", "KT_AuftragsAnnahmeStatus", "")) + 1
            SqlRe.DataTable.Columns("Nummer").AutoIncrementStep = 1

            BSStatus.DataSource = SqlRe.DataTable

            grdvStatus.AutoGenerateColumns = False
            grdvStatus.DataSource = BSStatus

        Catch exp As Exception
            MsgBox("Message: " & vbNewLine & exp.Message)
        End Try
    End Sub


    Private Sub AuAnStatus_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        If VorgabeFormSaveValues = True Then
            If SqlRe IsNot Nothing Then
                ' The pending edits in the binding source and the grid are committed first, so
                ' that they are included in the DataTable that SaveChanges writes.
                BSStatus.EndEdit()
                grdvStatus.EndEdit()

                SqlRe.DataTable = BSStatus.DataSource
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub grdvStatus_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles grdvStatus.CellValidating
        Try
            If e.ColumnIndex >= 0 AndAlso _
               e.RowIndex >= 0 AndAlso _
               grdvStatus.Columns.Count > 0 Then
                ' A Nummer is rejected if it is empty, already used by another row, or negative.
                ' The cell then stays in edit mode.
                If e.ColumnIndex = grdvStatus.Columns("Nummer").Index Then
                    If UtilString.IsStringLeer(e.FormattedValue) Then e.Cancel = True
                    If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) Then e.Cancel = True
                    If Quatero.Basis.Datentypen.UtilInt.NZ(e.FormattedValue) < 0 Then e.Cancel = True
                End If

                If e.ColumnIndex = grdvStatus.Columns("Status").Index Then
                    Dim sText As String = e.FormattedValue.ToString

                    ' For example, a 30-character text is rejected. If the user answers Yes, the
                    ' cell gets only its first 25 characters.
                    If sText.Length > 25 Then
                        e.Cancel = True

                        If MessageBox.Show("Der Text darf maximal 25 Zeichen beinhalten." & vbNewLine & _
                           "Soll der Text automatisch gekürzt werden?", "Längenüberschreitung", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Hand) = _
                           System.Windows.Forms.DialogResult.Yes Then
                            grdvStatus.EndEdit()

                            grdvStatus.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = sText.Substring(0, 25)
                        End If
                    End If
                End If
            End If
        Catch exp As Exception

        End Try
    End Sub


    Private Function CheckZeilenNummerExists(ByVal nZeilenNummer As Integer, _
                                             ByVal RowIndex As Integer) As Boolean
        For Each oRow As DataGridViewRow In grdvStatus.Rows
            If oRow IsNot Nothing Then
                ' The row being edited is skipped, so that keeping its own unchanged Nummer does
                ' not count as a duplicate.
                If oRow.Index <> RowIndex Then
                    If Quatero.Basis.Datentypen.UtilInt.NZ(oRow.Cells("Nummer").Value) = nZeilenNummer Then
                        Return True
                    End If
                End If
            End If
        Next

        Return False
    End Function


End Class
