' Lets the user edit two lookup tables of salutations, Anreden and Brief Anreden, in two grids and
' write the changes back to the database. Load runs a query for each table and binds its DataTable
' to a grid. Edits and confirmed deletions change only those in-memory tables until save sends
' both through the DataAdapters held in the query results. The two result fields are set only in
' Load, so save and delete rely on Load having run first.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms

Public Class AdrDetailsEditAnreden : Inherits Quatero.Basis.Forms.EvrovanForm
    Private m_Adresse As Adresse
    Private m_MainForm As AdrMain
    Private m_SqlRe As SqlConnectResult
    Private m_OpenFileImage As Image
    Private m_OpenFolderImage As Image

    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = False
        Me.EvrovanFormMouseDownEnabled = True
        Me.BackColor = Color.Transparent
    End Sub
    ''' <summary>
    ''' Filled in Load and read again in save, where their DataAdapters push the grid edits back.
    ''' </summary>
    Dim DTAnrede As SqlConnectResult
    Dim DTBriefanrede As SqlConnectResult

    ''' <summary>
    ''' Each grid is bound straight to its query's DataTable, so edits in a grid change that table
    ''' directly.
    ''' </summary>
    Private Sub AdrDetailsBonitaetsgruppen_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        DTAnrede = SQLConnect.GetDataEdit("SELECT AnredeID, Anrede FROM Anreden")
        grdAnreden.DataSource = DTAnrede.DataTable

        DTBriefanrede = SQLConnect.GetDataEdit("SELECT AnredeID, Anrede FROM [Brief Anreden]")
        grdBriefAnreden.DataSource = DTBriefanrede.DataTable


    End Sub

    ''' <summary>
    ''' Anreden is updated before Brief Anreden, and the form closes only if both updates succeed.
    ''' On an exception the form stays open with the edits kept and a notice is shown, passing 10
    ''' along.
    ''' </summary>
    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        Try
            ' Daten in das Dataset übertragen

            DTAnrede.DataAdapter.Update(grdAnreden.DataSource)
            DTBriefanrede.DataAdapter.Update(grdBriefAnreden.DataSource)

            Me.Close()
        Catch ex As Exception

            Basis.clsPushNotification.showPushInfo("Beim Speichern der Anreden ist ein Fehler aufgetreten. Bitte informieren Sie den Contoso Support.", 10)

        End Try
    End Sub

    Private Sub BindingNavigatorDeleteItem_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItemAnrede.Click

        Try
            ' Removing a bound grid row marks its DataRow as deleted, so the database row goes
            ' only when save runs.
            If EvrovanMsgBox.Show("Soll die Anrede mit der Bezeichnung '" & grdAnreden.CurrentRow.Cells("Anrede").Value & "' wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Anrede löschen", "Nicht löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                grdAnreden.Rows.Remove(grdAnreden.CurrentRow)
            End If

        Catch ex As Exception

        End Try

    End Sub


    ''' <summary>
    ''' Closes without calling Update, so unsaved grid edits are not written.
    ''' </summary>
    Private Sub BelletraButton1_Click(sender As Object, e As EventArgs) Handles BelletraButton1.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both counters are refreshed only when grdAnreden repaints.
    ''' </summary>
    Private Sub grdAnreden_Paint(sender As Object, e As PaintEventArgs) Handles grdAnreden.Paint
        BindingNavigatorCountItemAnreden.Text = grdAnreden.Rows.Count & " Sätze"
        BindingNavigatorCountItemBriefAnreden.Text = grdBriefAnreden.Rows.Count & " Sätze"
    End Sub

    Private Sub grdBriefAnreden_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grdBriefAnreden.CellContentClick

    End Sub
    Private Sub BindingNavigatorDeleteItemBriefanrede_Click(sender As Object, e As EventArgs) Handles BindingNavigatorDeleteItemBriefanrede.Click
        Try
            ' Like the Anreden delete, the row is removed from the database only by a later save.
            If EvrovanMsgBox.Show("Soll die Briefanrede mit der Bezeichnung '" & grdBriefAnreden.CurrentRow.Cells("Anrede").Value & "' wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo, "Anrede löschen", "Nicht löschen") = EvrovanMsgBoxResult.EvrovanYes Then
                grdBriefAnreden.Rows.Remove(grdBriefAnreden.CurrentRow)
            End If
        Catch ex As Exception

        End Try


    End Sub

End Class
