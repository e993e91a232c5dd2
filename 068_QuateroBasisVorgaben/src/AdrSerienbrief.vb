' Edits the AdressenSerienbriefe table in a grid where each row pairs a number with a Word file
' path. Load fetches the table into SqlRe, binds it through bs to the grid and navigator, and
' numbers new rows in steps of ten. Cell events pick files and check the Nr column, and closing
' the form writes the changes back through SqlRe.
Imports System.Windows.Forms
Imports Quatero.Basis.FormsCore
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class AdrSerienbrief

    ''' <summary>
    ''' Holds the loaded table from Load until FormClosed saves it; saving is skipped while it is
    ''' Nothing.
    ''' </summary>
    Private SqlRe As SqlConnectResult
    Private RowIndex As Integer
    Private WordDateiname As String
    Private SerienID As String

    ''' <summary>
    ''' Diese Sub wird beim Laden des Fensters
    ''' ausgeführt.
    ''' </summary>
    Private Sub AdrSerienbrief_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT * FROM AdressenSerienbriefe")
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrement = True
        ' New rows start ten above the highest stored number, so they never reuse one: with a
        ' stored maximum of 30, the next rows get 40, then 50.
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrementSeed = UtilInt.NZ(DbConnect.SqlConnector.DMax("ZeilenNr", "AdressenSerienbriefe", "")) + 10
        SqlRe.DataTable.Columns("ZeilenNr").AutoIncrementStep = 10
        bs.DataSource = SqlRe.DataTable

        GridSerienbrief.AutoGenerateColumns = False
        GridSerienbrief.DataSource = bs

        ' Sorting once by Nr sets the display order, which stays because header sorting is
        ' switched off below.
        GridSerienbrief.Sort(GridSerienbrief.Columns("Nr"), System.ComponentModel.ListSortDirection.Ascending)

        BindingNavSerienbrief.BindingSource = bs

        ' Grid
        ' ====================================================================================
        GridSerienbrief.EvrovanDGVColsNotInvisible = New String() {"SerienbriefID"}
        GridSerienbrief.EvrovanAllowUsersToSortColumns = False

    End Sub

    ''' <summary>
    ''' Diese Sub realisiert den Spaltenbutton
    ''' für die Dateiauswahl
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub GridSerienbrief_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles GridSerienbrief.CellContentClick

        ' Only clicks in the cmd button column open the file dialog.
        If e.ColumnIndex = GridSerienbrief.Columns("cmd").Index Then
            Dim openfile As New OpenFileDialog
            openfile.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"
            openfile.ShowDialog()
            ' A cancelled dialog leaves FileName empty, so the cell keeps its old path.
            If Not UtilString.IsStringLeer(openfile.FileName) Then
                ' The path goes through NZLeft with a length of 256 before it is stored in the
                ' WordDatei cell.
                GridSerienbrief.Rows(e.RowIndex).Cells("WordDatei").Value = UtilString.NZLeft(openfile.FileName, 256)
                GridSerienbrief.Refresh()
            End If
        ElseIf e.ColumnIndex = GridSerienbrief.Columns("cmd").Index Then

            Dim s As String = UtilString.NZ(GridSerienbrief.Rows(e.RowIndex).Cells("WordDatei").Value)
            Process.Start(s)

        End If

    End Sub

    Private Sub AdrSerienbrief_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        ' Changes are written back only when VorgabeFormSaveValues is set; otherwise grid edits
        ' are dropped on close.
        If VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                ' EndEdit commits a cell still in edit mode, so its value reaches the DataTable
                ' before SaveChanges runs.
                GridSerienbrief.EndEdit()
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If

    End Sub

    Private Sub GridSerienbrief_CellValidating(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellValidatingEventArgs) Handles GridSerienbrief.CellValidating

        If e.ColumnIndex >= 0 AndAlso e.RowIndex >= 0 AndAlso GridSerienbrief.Columns.Count > 0 Then

            ' A Nr value is refused when it is empty, negative or already used by another row, and
            ' Cancel keeps the cursor in the cell. For example, with rows numbered 10 and 20,
            ' typing 20 into the first row is refused.
            If e.ColumnIndex = GridSerienbrief.Columns("Nr").Index Then
                If UtilString.IsStringLeer(e.FormattedValue) Then
                    e.Cancel = True
                End If
                If CheckZeilenNummerExists(UtilInt.NZ(e.FormattedValue), e.RowIndex) = True Then
                    e.Cancel = True
                End If
                If UtilInt.NZ(e.FormattedValue) < 0 Then
                    e.Cancel = True
                End If
            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first match. It skips the row being edited, so confirming that row's
    ''' unchanged number still passes.
    ''' </summary>
    Private Function CheckZeilenNummerExists(ByVal nZeilenNummer As Integer, ByVal RowIndex As Integer) As Boolean

        For Each zeile As DataGridViewRow In GridSerienbrief.Rows

            If zeile IsNot Nothing Then
                If zeile.Index <> RowIndex Then
                    If UtilInt.NZ(zeile.Cells("Nr").Value) = nZeilenNummer Then
                        Return True
                    End If
                End If
            End If

        Next

        Return False

    End Function

End Class
