' A dialog that collects a table's row count, column count and a pixel width for each column. The
' widths live in the Spaltengroesse DataTable, one row per column with a 1-based ID and a width,
' and that table is bound to cmbSpalte. The column spinner adds or removes rows, choosing a column
' loads its width into txtPixel, and editing txtPixel or pressing OK writes the width back to the
' selected row.
Imports Quatero.Basis.Datentypen

Public Class MsgBoxTabelleHinzufuegen
    Public Property Spaltenanzahl As Integer

    Public Property Zeilenanzahl As Integer

    Public Property Spaltengroesse As New DataTable

    Public Sub New()
        InitializeComponent()
        SetDatable()
        ' Seeds column 1 with width 1000, so the combo box has an entry before the spinner is
        ' touched.
        Spaltengroesse.Rows.Add(1, 1000)
        cmbSpalte.DataSource = Spaltengroesse
        cmbSpalte.DisplayMember = "ID"
        cmbSpalte.ValueMember = "ID"
    End Sub

    Private Sub SetDatable()
        Spaltengroesse.Columns.Add("ID", GetType(Integer))
        Spaltengroesse.Columns.Add("Breite", GetType(Integer))
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Me.DialogResult = DialogResult.OK
        ' Stores the width for the selected column once more before the dialog closes.
        SpaltenGroesseSpeichern()
        Me.Close()
    End Sub

    Private Sub btAbbrechen_Click(sender As Object, e As EventArgs) Handles btAbbrechen.Click
        Me.DialogResult = DialogResult.Abort
        Me.Close()
    End Sub


    Private Sub nudSpaltenanz_ValueChanged(sender As Object, e As EventArgs) Handles nudSpaltenanz.ValueChanged
        ' Spaltenanzahl still holds the previous count, so this decides between trimming rows from
        ' the end and appending them. New rows get the next ID and width 1000; going from 2 to 4
        ' adds IDs 3 and 4.
        If Spaltenanzahl > nudSpaltenanz.Value Then
            Do While Spaltengroesse.Rows.Count > nudSpaltenanz.Value
                Spaltengroesse.Rows(Spaltengroesse.Rows.Count - 1).Delete()
            Loop
        Else
            Do While Spaltengroesse.Rows.Count < nudSpaltenanz.Value
                Spaltengroesse.Rows.Add(Spaltengroesse.Rows.Count + 1, 1000)
            Loop
        End If


        cmbSpalte.DataSource = Spaltengroesse


        ' Updated only after the loops, so the next change compares against this count.
        Spaltenanzahl = CInt(nudSpaltenanz.Value)
    End Sub


    Private Sub nudZeilenanz_ValueChanged(sender As Object, e As EventArgs) Handles nudZeilenanz.ValueChanged
        Zeilenanzahl = CInt(nudZeilenanz.Value)
    End Sub

    Private Sub SpaltenGroesseSpeichern()
        If IsNumeric(cmbSpalte.SelectedValue) AndAlso cmbSpalte.SelectedValue >= 0 Then
            ' IDs run from 1 while row indexes run from 0, so column 3 writes into row 2.
            Spaltengroesse.Rows(cmbSpalte.SelectedValue - 1).SetField(Of Integer)("Breite", UtilInt.NZ(txtPixel.Text))
        End If
    End Sub
    Private Sub txtPixel_TextDurchEingabeGeaendert(sender As Object, e As EventArgs) Handles txtPixel.TextDurchEingabeGeaendert
        SpaltenGroesseSpeichern()
    End Sub

    Private Sub cmbSpalte_SelectedValueChanged(sender As Object, e As EventArgs) Handles cmbSpalte.SelectedValueChanged
        If IsNumeric(cmbSpalte.SelectedValue) AndAlso cmbSpalte.SelectedValue >= 0 Then
            ' Uses the same ID minus 1 mapping to show the stored width of the chosen column.
            txtPixel.Text = Spaltengroesse.Rows(cmbSpalte.SelectedValue - 1)("Breite")
        End If
    End Sub
End Class
