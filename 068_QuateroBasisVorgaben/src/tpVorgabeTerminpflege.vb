' Lets the user pick a maintenance query from an XML command list, shows its result rows in a
' grid, and after confirmation runs the delete command that shares the same SubID. The constructor
' reads the list into dtPflege once, and both loading and deleting look rows up there by SubID and
' Type.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datenbank

Public Class tpVorgabeTerminpflege

    Const m_FILENAME As String = "tpTerminpflegeBefehle.xml"
    Private dtPflege As DataTable

    Public Sub New()
        MyBase.New()
        InitializeComponent()


        Dim ds As New DataSet
        ds.ReadXml(VorgabeApp.GetRessource(m_FILENAME))
        dtPflege = ds.Tables("Terminpflege")

        ' Only SELECT rows feed the combo box. CopyToDataTable throws if no row matches.
        Dim drs() As DataRow = dtPflege.Select("Type='SELECT'")
        Dim dt As DataTable
        dt = drs.CopyToDataTable()

        cmbAbfragen.DataSource = dt
        cmbAbfragen.DisplayMember = "Text"
        cmbAbfragen.ValueMember = "SubID"

        For Each dr As DataRow In dt.Rows
            ' Appends the value returned by the row's CommandCount statement to each caption, for
            ' example "Text : 42".
            dr.Item("Text") = dr.Item("Text") & " : " & UtilInt.NZ(DbConnect.SqlConnector.GetOneValue(dr.Item("CommandCount")))
        Next

        Me.LoadData()

    End Sub

    Private Sub cmbAbfragen_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbAbfragen.SelectedValueChanged

        ' Skips the event while SelectedValue still holds the row view instead of a SubID value.
        If cmbAbfragen.SelectedValue.ToString = "System.Data.DataRowView" Then Exit Sub

        Me.LoadData()

    End Sub

    Private Sub btnLoeschen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLoeschen.Click

        SätzeLöschen()

    End Sub

    Private Sub LoadData()

        Dim drs() As DataRow = dtPflege.Select("SubID='" & cmbAbfragen.SelectedValue & "' AND Type='SELECT'")
        ' Uses the first matching row, and fails if none exists.
        Dim strCommand As String = drs(0).Item("Command")

        bs.DataSource = DbConnect.SqlConnector.GetData(strCommand)
        grdAuswahl.DataSource = bs
        bNavAuswahl.BindingSource = bs

    End Sub

    Private Sub SätzeLöschen()

        Dim cmd As New Data.SqlClient.SqlCommand

        Dim result As EvrovanMsgBoxResult = EvrovanMsgBoxResult.EvrovanNo
        ' The count shown is the number of rows in the grid. The DELETE command decides what is
        ' actually removed.
        result = EvrovanMsgBox.Show("Sie beabsichtigen " & grdAuswahl.RowCount & " Sätze zu löschen!", EvrovanMsgBoxStyle.ButtonYesNoCustum, "Löschen", "Abbrechen", "!!! Achtung !!!")

        If result = EvrovanMsgBoxResult.EvrovanYes Then
            Dim drs() As DataRow = dtPflege.Select("SubID='" & cmbAbfragen.SelectedValue & "' AND Type='DELETE'")
            Dim strCommand As String = drs(0).Item("Command")

            cmd.Connection = DbConnect.SqlConnector.GetSqlCon()
            ' 1800 seconds allows long-running deletes.
            cmd.CommandTimeout = 1800
            cmd.CommandText = strCommand
            cmd.ExecuteNonQuery()

            ' Reloads the grid so that it shows the state after the deletion.
            Me.LoadData()
        End If


    End Sub

End Class
