' Lets the user maintain the Word document templates in WordApp_Dokumente through a grid bound to
' an editable table. Load fills SqlRe and binds it via BS, the button column stores a chosen file
' path, and validation rejects empty or duplicate ZeilenNr values. On close, changes are saved
' only when VorgabeFormSaveValues is set and SqlRe was loaded.
Imports Quatero.Controls
Imports Quatero.Basis.Vorgaben.DbConnect
Imports Quatero.Basis.FormsCore
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class KDWord
    Dim SqlRe As SqlConnectResult

    Private Sub KDWord_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SqlRe = SqlConnector.GetDataEdit("SELECT ID, Bezeichnung, WordVorlage, ZeilenNr FROM WordApp_Dokumente")
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrement = True
        ' New rows continue numbering after the stored maximum in steps of 10; for example, a
        ' maximum of 30 gives 40, then 50. NZ turns a missing maximum (empty table) into 0, so the
        ' first row gets 10.
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrementSeed = UtilInt.NZ(SqlConnector.DMax("ZeilenNr", "WordApp_Dokumente", "")) + 10
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrementStep = 10
        BS.DataSource = SqlRe.DataTable
        GridKDWord.AutoGenerateColumns = False
        GridKDWord.DataSource = BS
    End Sub

    Private Sub GridKDWord_CellContentClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridKDWord.CellContentClick

        If (e.ColumnIndex = GridKDWord.Columns("cmd").Index) Then
            Dim Datei As New OpenFileDialog
            Datei.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"
            Datei.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so the cell keeps its old value.
            If UtilString.IsStringLeer(Datei.FileName) = False Then
                ' The path is cut to 256 characters before it is stored.
                GridKDWord.Rows(e.RowIndex).Cells("WordVorlage").Value = UtilString.NZLeft(Datei.FileName, 256)
                GridKDWord.Refresh()

            End If

        End If

    End Sub

    Private Sub KDWord_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                ' Pending edits in both the binding source and the grid are committed first, so
                ' the last edited cell is included in the save.
                BS.EndEdit()
                GridKDWord.EndEdit()
                SqlRe.DataTable = BS.DataSource
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub GridKDWord_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles GridKDWord.CellValidating
        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 Then
            If GridKDWord.Columns.Count > 0 Then
                If e.ColumnIndex = GridKDWord.Columns("ZeilenNr").Index Then
                    If UtilString.IsStringLeer(e.FormattedValue) Then
                        ' Cancelling keeps the user in the cell until it holds a non-empty, unique
                        ' number.
                        e.Cancel = True
                    End If
                    If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) Then
                        e.Cancel = True
                    End If
                End If
            End If
        End If
    End Sub

    Private Function CheckZeilenNummerExists(nZeilenNummer As Integer, RowIndex As Integer) As Boolean

        ' Every grid row except the one being edited is compared; empty cells count as 0 through
        ' NZ.
        For Each DgvR As DataGridViewRow In GridKDWord.Rows
            If DgvR IsNot Nothing Then
                If DgvR.Index <> RowIndex Then
                    If UtilInt.NZ(DgvR.Cells("ZeilenNr").Value) = nZeilenNummer Then
                        Return True
                    End If
                End If
            End If
        Next DgvR

        Return False

    End Function

End Class
