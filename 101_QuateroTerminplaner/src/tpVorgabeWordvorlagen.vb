''' <summary>
''' Edits the rows of pm_TerminBestätigungsVorlagen in a grid. The constructor loads an editable
''' query result into the binding source that the grid and navigator share. The button columns pick
''' or open a Word file per row, and changes are written back on closing only when the base form
''' asks to save.
''' </summary>
Public Class tpVorgabeWordvorlagen : Inherits Quatero.Basis.Vorgaben.VorgabeForm

    Dim SqlRe As Quatero.Basis.Datenbank.SqlConnectResult


    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        SqlRe = tpConnect.SqlConnector.GetDataEdit("SELECT ID, Bezeichnung, WordVorlage FROM pm_TerminBestätigungsVorlagen")
        bs.DataSource = SqlRe.DataTable

        ' Columns come from the designer, and the click handler finds ButtonAuswahl, ButtonEdit
        ' and WordVorlage by name.
        grdVorlagen.AutoGenerateColumns = False
        'den richtigen Spalten zuordnen
        grdVorlagen.DataSource = bs

        bNavTerminarten.BindingSource = bs


    End Sub

    Private Sub tpVorgabeWordvorlagen_FormClosed(sender As Object, e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        If MyBase.VorgabeFormSaveValues Then
            If SqlRe IsNot Nothing Then
                ' Commits a pending cell edit so the last typed value reaches the table before
                ' saving.
                grdVorlagen.EndEdit()
                'Datatable hier übergeben, da Datatable versch. in Memory Objekte enthalten kann
                SqlRe.DataTable = CType(bs.DataSource, DataTable)
                SqlRe.SaveChanges()
            End If
        End If
    End Sub


    Private Sub grdVorlagen_CellContentClick(sender As System.Object, e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdVorlagen.CellContentClick
        If e.ColumnIndex = grdVorlagen.Columns("ButtonAuswahl").Index Then
            'Button Spalte 1
            Dim WordDatei As New OpenFileDialog
            WordDatei.Filter = "Word Dateien (.doc, .dot, .docx, .dotx)|*.doc;*.dot;*.docx;*.dotx|Alle (*.*)|*.*"

            ' The dialog result is ignored; on cancel FileName stays empty, so the check below
            ' leaves the cell unchanged.
            WordDatei.ShowDialog()
            Dim strDatei As String = WordDatei.FileName
            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(strDatei) Then
                grdVorlagen.Rows(e.RowIndex).Cells("WordVorlage").Value = strDatei
                grdVorlagen.Refresh()
            End If
        ElseIf e.ColumnIndex = grdVorlagen.Columns("ButtonEdit").Index Then

            Dim wordvorlage As String = Quatero.Basis.Datentypen.UtilString.NZ(grdVorlagen.Rows(e.RowIndex).Cells("WordVorlage").Value)

            If Not Quatero.Basis.Datentypen.UtilString.IsStringLeer(wordvorlage) Then
                ' Opens the stored path with the program registered for its file type.
                System.Diagnostics.Process.Start(wordvorlage)
            End If

        End If
    End Sub

End Class
