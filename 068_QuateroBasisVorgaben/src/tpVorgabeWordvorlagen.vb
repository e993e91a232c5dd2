' Loads the rows of pm_TerminBestätigungsVorlagen into an editable table and binds it through one
' BindingSource to both the grid and the navigator. Button columns in the grid let the user pick a
' Word file path into the WordVorlage cell, or open the stored path with the program associated
' with its file type. When the form closes, edits are written back only if VorgabeFormSaveValues
' is True.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen

Public Class tpVorgabeWordvorlagen

    Private SqlRe As SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist erforderlich.
        InitializeComponent()

        SqlRe = DbConnect.SqlConnector.GetDataEdit("SELECT ID, Bezeichnung, WordVorlage FROM pm_TerminBestätigungsVorlagen")
        bs.DataSource = SqlRe.DataTable
        ' The grid shows only the columns defined in the designer, so the names used below must
        ' exist there.
        grdVorlagen.AutoGenerateColumns = False
        grdVorlagen.DataSource = bs

        bNavTerminarten.BindingSource = bs

    End Sub


    Private Sub tpVorgabeWordvorlagen_FormClosed(ByVal sender As Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
        If VorgabeFormSaveValues = True Then
            If SqlRe IsNot Nothing Then
                ' Commits the cell still being edited so its value is in the table before saving.
                Me.grdVorlagen.EndEdit()
                SqlRe.DataTable = bs.DataSource
                SqlRe.SaveChanges()
            End If
        End If
    End Sub

    Private Sub grdVorlagen_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdVorlagen.CellContentClick
        If (e.ColumnIndex = grdVorlagen.Columns("ButtonAuswahl").Index) Then
            Dim openFileDialog As OpenFileDialog = New OpenFileDialog()
            openFileDialog.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"
            openFileDialog.ShowDialog()
            ' If the dialog is cancelled, FileName stays empty and the cell is left unchanged.
            If (Not UtilString.IsStringLeer(openFileDialog.FileName)) Then
                Me.grdVorlagen.Rows(e.RowIndex).Cells("WordVorlage").Value = openFileDialog.FileName
                Me.grdVorlagen.Refresh()
            End If
        ElseIf (e.ColumnIndex = grdVorlagen.Columns("ButtonEdit").Index) Then
            Dim s As String = UtilString.NZ(grdVorlagen.Rows(e.RowIndex).Cells("WordVorlage").Value)
            If Not UtilString.IsStringLeer(s) Then
                System.Diagnostics.Process.Start(s)
            End If

        End If
    End Sub

End Class
