' Loads every row of KT_ErteiltNamen into an editable grid through a binding source, checks the
' length of the Name column while cells are edited, and writes changes back when the form closes.
' SqlRe is the shared state: it is set on load and used on close.
Imports Quatero.Basis.Datenbank

Public Class KTErteiltDurch

    Private SqlRe As SqlConnectResult

    Private Sub KTErteiltDurch_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        LoadErteiltDurch()

    End Sub

    Private Sub LoadErteiltDurch()

        Try

            Dim strSel As String = "SELECT * FROM KT_ErteiltNamen"
            ' If this call throws, SqlRe stays Nothing, so closing the form saves nothing.
            SqlRe = DbConnect.SqlConnector.GetDataEdit(strSel)

            BSErteiltDurch.DataSource = SqlRe.DataTable
            ' With auto-generation off, only designer-defined columns show, and the validation
            ' looks up one of them by the name "Name".
            grdvErteiltDurch.AutoGenerateColumns = False
            grdvErteiltDurch.DataSource = BSErteiltDurch

        Catch ex As Exception

            MsgBox("Message: " & vbCrLf & ex.Message)

        End Try

    End Sub

    Private Sub KTErteiltDurch_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed

        If Not SqlRe Is Nothing Then

            ' Ends any open cell edit first so the value still being typed is included in the
            ' save.
            grdvErteiltDurch.EndEdit()
            SqlRe.SaveChanges()

        End If

    End Sub

    Private Sub grdvErteiltDurch_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) Handles grdvErteiltDurch.CellValidating

        Try


            If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 _
                    AndAlso grdvErteiltDurch.Columns.Count > 0 Then

                If e.ColumnIndex = grdvErteiltDurch.Columns.Item("Name").Index Then

                    Dim strValue As String = e.FormattedValue.ToString

                    ' Example: a 60-character entry cancels validation, and answering Yes replaces
                    ' it with its first 25 characters.
                    If strValue.Length > 50 Then

                        e.Cancel = True

                        If MessageBox.Show("Der Text darf maximal 25 Zeichen beinhalten." & vbCrLf _
                            & "Soll der Text automatisch gekürzt werden?", "Längenüberschreitung", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Error) = DialogResult.Yes Then

                            grdvErteiltDurch.EndEdit()
                            grdvErteiltDurch.Rows(e.RowIndex).Cells(e.ColumnIndex).Value = strValue.Substring(0, 25)

                        End If

                    Else

                        If strValue.Length <= 0 Then

                            ' An empty value puts the cell back into edit mode without selecting
                            ' its content.
                            grdvErteiltDurch.BeginEdit(False)

                        End If

                    End If

                End If

            End If


        Catch ex As Exception


        End Try

    End Sub
End Class
