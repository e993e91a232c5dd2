''' <summary>
''' Asks for the order date range of a list print. DatumVon and DatumBis are the chosen dates in
''' the short date form the orders keep; both stay empty when the dialog is cancelled.
''' </summary>
Public Class frmDatumEingrenzen
    Inherits Form

    Private ReadOnly dtpVon As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Left = 60, .Top = 12, .Width = 120}
    Private ReadOnly dtpBis As New DateTimePicker With {.Format = DateTimePickerFormat.Short, .Left = 60, .Top = 42, .Width = 120}
    Private WithEvents cmdOK As New Button With {.Text = "OK", .Left = 20, .Top = 80, .DialogResult = DialogResult.OK}
    Private ReadOnly cmdAbbrechen As New Button With {.Text = "Abbrechen", .Left = 105, .Top = 80, .DialogResult = DialogResult.Cancel}

    Public Property DatumVon As String = ""
    Public Property DatumBis As String = ""

    Public Sub New()
        Me.Text = "Bestelldatum eingrenzen"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.ClientSize = New Size(200, 115)
        dtpVon.Value = Today.AddMonths(-1)
        Me.Controls.AddRange(New Control() {New Label With {.Text = "Von", .Left = 12, .Top = 15, .Width = 40}, dtpVon,
                                            New Label With {.Text = "Bis", .Left = 12, .Top = 45, .Width = 40}, dtpBis, cmdOK, cmdAbbrechen})
        Me.AcceptButton = cmdOK
        Me.CancelButton = cmdAbbrechen
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
        DatumVon = dtpVon.Value.ToShortDateString
        DatumBis = dtpBis.Value.ToShortDateString
    End Sub

End Class
