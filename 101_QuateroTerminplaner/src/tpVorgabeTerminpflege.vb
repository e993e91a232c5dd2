' Maintenance form for stored queries. The constructor reads command rows from an XML resource and
' fills the combo box with the SELECT rows, each labelled with a count from its CommandCount
' query. The chosen SubID decides which SELECT fills the grid. After the user confirms, the DELETE
' row with the same SubID is run and the grid is reloaded.
Imports sdb = Quatero.Basis.Datenbank
Imports sf = Quatero.Basis.Forms
Imports un = Quatero.Basis.Datentypen

Public Class tpVorgabeTerminpflege
    Private Const m_FILENAME As String = "tpTerminpflegeBefehle.xml"

    ''' <summary>
    ''' Holds every command row; LoadData and SätzeLöschen look rows up by SubID and Type.
    ''' </summary>
    Private dtPflege As DataTable

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        Dim dsPflege As New DataSet
        dsPflege.ReadXml(tpApp.GetRessource(m_FILENAME))

        dtPflege = dsPflege.Tables("Terminpflege")

        ' ComboBox zur Steuerung der Abfrage laden
        Dim rows As DataRow() = dtPflege.Select("Type='SELECT'")

        ' CopyToDataTable throws if the resource has no SELECT rows.
        Dim dtQuery As DataTable = rows.CopyToDataTable

        cmbAbfragen.DataSource = dtQuery
        cmbAbfragen.DisplayMember = "Text"
        cmbAbfragen.ValueMember = "SubID"

        For Each row As DataRow In dtQuery.Rows
            ' Appends the count to the label, for example "Text" becomes "Text : 12".
            row("Text") = row("Text") & " : " & un.UtilInt.NZ(tpConnect.SqlConnector.GetOneValue(row("CommandCount")))
        Next

        LoadData()

    End Sub

    Private Sub cmbAbfragen_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbAbfragen.SelectedValueChanged

        ' While binding is set up, SelectedValue can still be the row view itself, so no query is
        ' run then.
        If cmbAbfragen.SelectedValue.ToString <> "System.Data.DataRowView" Then
            LoadData()
        End If

    End Sub

    Private Sub btnLoeschen_Click(sender As Object, e As EventArgs) Handles btnLoeschen.Click

        SätzeLöschen()

    End Sub

    Private Sub LoadData()

        Dim SqlBefehl As String

        ' Sql holen

        Dim rows As DataRow() = dtPflege.Select("SubID='" & cmbAbfragen.SelectedValue & "' AND Type='SELECT'")

        ' Only the first matching row is used; if none matches, the index access throws.
        SqlBefehl = rows(0)("Command")

        ' daten laden und Datagrid füllen

        bs.DataSource = tpConnect.SqlConnector.GetData(SqlBefehl)
        grdAuswahl.DataSource = bs
        bNavAuswahl.BindingSource = bs

    End Sub

    Private Sub SätzeLöschen()

        Dim SqlBefehl As String
        Dim SqlCommand As New SqlClient.SqlCommand

        ' The number shown is the grid's current row count.
        If sf.EvrovanMsgBox.Show("Sie beabsichtigen " & grdAuswahl.RowCount & " Sätze zu löschen!", sf.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Abbrechen", "!!! Achtung !!!") = sf.EvrovanMsgBoxResult.EvrovanYes Then

            ' Sql holen

            Dim rows As DataRow() = dtPflege.Select("SubID='" & cmbAbfragen.SelectedValue & "' AND Type='DELETE'")

            SqlBefehl = rows(0)("Command")

            ' Sql absetzen

            SqlCommand.Connection = tpConnect.SqlConnector.GetSqlCon
            ' 1800 seconds gives long deletes time to finish.
            SqlCommand.CommandTimeout = 1800
            SqlCommand.CommandText = SqlBefehl

            SqlCommand.ExecuteNonQuery()

            ' Reloads the grid so it shows what is left after the delete.
            LoadData()

        End If

    End Sub

End Class
