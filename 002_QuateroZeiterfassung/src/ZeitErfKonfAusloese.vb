''' <summary>
''' Edits the ZeitErf_Ausloese table in a grid that is loaded on Load and written back on
''' FormClosed. LoadAusloese fetches an editable DataTable through the shared SqlConnector and makes
''' its number column auto-increment from above the current database maximum. It then binds the
''' table to the grid through BSAusloese. Cell validation rounds amounts and rejects empty or
''' duplicate numbers before they reach the table. The blnLaden flag stays True until Shown, so rows
''' added while binding get no defaults, while rows added by the user do.
''' </summary>
Public Class ZeitErfKonfAusloese
    Inherits Basis.Vorgaben.VorgabeForm

    Dim SqlRe As Basis.Datenbank.SqlConnectResult

    Dim AusloeseDT As DataTable

    Dim blnLaden As Boolean = True

    Dim sqlCon As SqlClient.SqlConnection = ZeitErfConnect.SqlConnector.GetSqlCon

    Public Sub New()
        InitializeComponent()

    End Sub
    Private Sub ZeitErfAusloese_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                                       Handles MyBase.Load

        Dim modulNummer As Integer

        modulNummer = Basis.Datentypen.UtilInt.NZ(Basis.Vorgaben.Vorgabe.GetVorgabewert("EvrovanModul_Zeiterfassung", "10"), 10)
        ' Passes True unless the module number is 10, and a missing setting counts as 10.
        Me.FelderEinAusBlenden("ZeitErfAusloese", Not (modulNummer = 10))


        LoadAusloese()

    End Sub
    Private Sub LoadAusloese()
        Try

            Dim sql As String

            sql = "SELECT AusloeseID, AusloeseNr As [AuslöseNr], " & _
                      "Bezeichnung, Betrag, Ab, Bis " & _
                  "FROM ZeitErf_Ausloese Order By AusloeseNr"

            SqlRe = ZeitErfConnect.SqlConnector.GetDataEdit(sql)

            SqlRe.DataTable.Columns("AuslöseNr").AutoIncrement = True
            ' The seed continues after the stored maximum, so with a maximum of 7, new rows get 8,
            ' 9 and so on, which avoids existing numbers.
            SqlRe.DataTable.Columns("AuslöseNr").AutoIncrementSeed = GetMaxAusloeseNummer() + 1
            SqlRe.DataTable.Columns("AuslöseNr").AutoIncrementStep = 1

            BSAusloese.DataSource = SqlRe.DataTable
            grdvAusloese.DataSource = BSAusloese

            ' Ab and Bis stay in the table but are hidden, and the RowsAdded handler gives new
            ' rows 0 in them.
            grdvAusloese.Columns("AusloeseID").Visible = False
            grdvAusloese.Columns("Bis").Visible = False
            grdvAusloese.Columns("Ab").Visible = False

        Catch ex As Exception
            MsgBox("Message:" & ex.Message)
        End Try


    End Sub
    Private Function GetMaxAusloeseNummer() As Integer
        Return Basis.Datentypen.UtilInt.NZ(ZeitErfConnect.SqlConnector.DMax("AusloeseNr", "ZeitErf_Ausloese", ""))
    End Function

    Private Sub ZeitErfAusloese_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        If Not SqlRe Is Nothing Then
            grdvAusloese.EndEdit()
            ' Commits the pending cell edit and reassigns the bound table before SaveChanges, so
            ' the last edit is included in the write.
            SqlRe.DataTable = BSAusloese.DataSource
            SqlRe.SaveChanges()
        End If
    End Sub

    Private Sub grdvAusloeseNr_CellValidating(sender As Object, e As DataGridViewCellValidatingEventArgs) _
        Handles grdvAusloese.CellValidating

        ' Skips header cells and an empty grid, where the column lookups below would find no
        ' column.
        If e.ColumnIndex < 0 OrElse e.RowIndex < 0 OrElse grdvAusloese.Columns.Count <= 0 Then Exit Sub

        If e.ColumnIndex = grdvAusloese.Columns("Betrag").Index Then
            If Not Basis.Datentypen.UtilDouble.IsDouble(e.FormattedValue) Then
                Windows.Forms.MessageBox.Show("Der eingegebene Wert ist kein Zahlenwert." & vbCrLf & _
                    "Bitte überprüfen Sie Ihre Eingabe", "Kein Zahlenwert", _
                    MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                e.Cancel = True
            Else
                Try
                    Dim d As Double
                    ' Rounds to two places away from zero, so 1.125 becomes 1.13, and writes the
                    ' rounded text back into the open editor.
                    d = Math.Round(Basis.Datentypen.UtilDouble.NZ(e.FormattedValue, 0), 2, MidpointRounding.AwayFromZero)

                    If Not grdvAusloese.EditingControl Is Nothing Then
                        grdvAusloese.EditingControl.Text = Basis.Datentypen.UtilString.NZ(d)
                    End If

                Catch ex As Exception
                    Windows.Forms.MessageBox.Show("Der eingegebene Wert ist kein Zahlenwert." & vbCrLf & _
                        "Bitte überprüfen Sie Ihre Eingabe", "Kein Zahlenwert", _
                        MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

                End Try

            End If
        End If

        ' An empty number cancels the edit, and so does a number already held by another row.
        If e.ColumnIndex = grdvAusloese.Columns("AuslöseNr").Index Then
            If Basis.Datentypen.UtilString.IsStringLeer(e.FormattedValue) Then
                e.Cancel = True
            End If

            If CheckZeilenNummerExists(Basis.Datentypen.UtilInt.NZ(e.FormattedValue), e.RowIndex) Then
                e.Cancel = True
            End If
        End If

    End Sub

    Private Sub grdvAusloese_userAddedRow(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles grdvAusloese.RowsAdded
        ' Defaults apply only after Shown, so rows created while binding keep their loaded values.
        If Not blnLaden Then
            grdvAusloese.Rows(e.RowIndex).Cells("Betrag").Value = 0.0

            grdvAusloese.Rows(e.RowIndex).Cells("Ab").Value = 0
            grdvAusloese.Rows(e.RowIndex).Cells("Bis").Value = 0
        End If
    End Sub

    Private Function CheckZeilenNummerExists(nZeilenNummer As Integer, RowIndex As Integer) As Boolean
        Dim Row As DataGridViewRow
        For Each Row In grdvAusloese.Rows
            If Not Row Is Nothing Then
                ' Skipping the row being validated lets a row keep its own number.
                If Row.Index <> RowIndex Then
                    If Basis.Datentypen.UtilInt.NZ(Row.Cells("Auslösenr").Value) = nZeilenNummer Then Return True
                End If
            End If
        Next

        Return False

    End Function

    Private Sub ZeitErfKonfAusloese_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' From here on, RowsAdded treats new rows as user-added and fills in their defaults.
        blnLaden = False
    End Sub
End Class
