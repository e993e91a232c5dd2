' Shows a dialog listing the booking log rows recorded for the current computer, either for
' creditors or for debtors, and lets the user undo those bookings. The view chosen in the
' constructor decides both the log table that is read and the stored procedure that is run. On
' load, the rows are bound to the grid, some columns are hidden, and the raw action codes are
' replaced with German labels. Closing returns Cancel, while a reset returns OK.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen
Imports Quatero.Controls

Public Class LetzteBuchungen
    ''' <summary>
    ''' Set only in the constructor. It picks the log table in ShowData and the stored procedure in
    ''' btnZuruecksetzen_Click.
    ''' </summary>
    Private m_Ansicht As Ansicht

    Public Enum Ansicht
        Debitorbuchungen
        Kreditorbuchungen
    End Enum

    Public Sub New(ByVal Ansicht As Ansicht)
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Me.m_Ansicht = Ansicht
    End Sub

    Private Sub LetzteBuchungen_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ShowData()
    End Sub

    ''' <summary>
    ''' Filters by the computer id, with single quotes doubled so the value stays inside the SQL
    ''' string literal.
    ''' </summary>
    Private Sub ShowData()
        If (Me.m_Ansicht = Ansicht.Kreditorbuchungen) Then
            bs.DataSource = FiBuConnect.SqlConnector.GetData("SELECT * FROM KrediVerw_Buchungslog WHERE RechnerId='" + Replace(FiBuConnect.SqlConnector.GetSqlComputerId(), "'", "''") + "'")
        Else
            bs.DataSource = FiBuConnect.SqlConnector.GetData("SELECT * FROM DebiVerw_Buchungslog WHERE RechnerId='" + Replace(FiBuConnect.SqlConnector.GetSqlComputerId(), "'", "''") + "'")
        End If

        bNavAuswahl.BindingSource = bs
        grdBuchungen.DataSource = bs
        grdBuchungen.Columns.Item("ID").Visible = False
        grdBuchungen.Columns.Item("VorgNr").Visible = False
        grdBuchungen.Columns.Item("OPBerechnung").Visible = False
        grdBuchungen.Columns.Item("RechnerId").Visible = False
        grdBuchungen.Columns.Item("SqlTyp").HeaderText = "Aktion"

        grdBuchungen.SetColumnFormat("Datum", EvrovanDataGridViewColumnFormat.Datum)
        grdBuchungen.SetColumnFormat("Betrag", EvrovanDataGridViewColumnFormat.Betrag)
        ' Runs after binding because it rewrites cell values in the rows the grid already holds.
        TexteSetzen()
    End Sub

    Private Sub btnSchließen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSchließen.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Undoes this computer's logged bookings and then returns OK, so the caller can tell a reset
    ''' apart from a plain close.
    ''' </summary>
    Private Sub btnZuruecksetzen_Click(sender As Object, e As EventArgs) Handles btnZuruecksetzen.Click
        Dim Cmd As New SqlCommand
        Cmd.Connection = FiBuConnect.SqlConnector.GetSqlCon()
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.Parameters.AddWithValue("@RechnerId", FiBuConnect.SqlConnector.GetSqlComputerId())
        If (Me.m_Ansicht = Ansicht.Kreditorbuchungen) Then
            Cmd.CommandText = "Kreditoren_BuchungenRueckgaengig"
        Else
            Cmd.CommandText = "Debitoren_BuchungenRueckgaengig"
        End If

        Cmd.ExecuteNonQuery()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub grdBuchungen_CellPainting(sender As Object, e As DataGridViewCellPaintingEventArgs) Handles grdBuchungen.CellPainting
        ' Header cells have a negative row index and hold no data.
        If e.RowIndex < 0 Then Exit Sub

        If e.ColumnIndex = grdBuchungen.Columns.Item("SqlTyp").Index Then
            Dim obj As Object = grdBuchungen.Item("SqlTyp", e.RowIndex).Value
            ' Both the raw and the translated values are checked because TexteSetzen replaces
            ' Insert and Delete with German labels.
            If obj = "Insert" OrElse obj = "Eingefügt" Then
                e.CellStyle.ForeColor = Color.Green
                e.CellStyle.SelectionForeColor = Color.Green
            ElseIf obj = "Delete" OrElse obj = "Gelöscht" Then
                e.CellStyle.ForeColor = Color.Red
                e.CellStyle.SelectionForeColor = Color.Red
            End If
        End If

        If e.ColumnIndex = grdBuchungen.Columns.Item("KontoFiBu").Index Then
            ' The placeholder account NOKONTO is shown as an empty cell.
            If UtilString.NZ(grdBuchungen.Item("KontoFiBu", e.RowIndex).Value) = FiBuKonten.NOKONTO Then
                grdBuchungen.Item("KontoFiBu", e.RowIndex).Value = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' Translates the action codes "Insert" to "Eingefügt" and "Delete" to "Gelöscht". Any other
    ''' value is left unchanged.
    ''' </summary>
    Private Sub TexteSetzen()
        For Each dgvRow As DataGridViewRow In grdBuchungen.Rows
            Dim obj As Object = dgvRow.Cells("SqlTyp").Value
            If obj = "Insert" Then
                grdBuchungen.Item("SqlTyp", dgvRow.Index).Value = "Eingefügt"
            ElseIf obj = "Delete" Then
                grdBuchungen.Item("SqlTyp", dgvRow.Index).Value = "Gelöscht"
            End If
        Next
    End Sub

End Class
