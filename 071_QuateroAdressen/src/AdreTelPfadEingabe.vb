''' <summary>
''' Dialog for editing the eTel program path. On load it shows the current Vorgabe_eTelPfad, and the
''' file button replaces the text with a chosen file. Speichern writes the text back through
''' UtilString.NZ and closes with OK. Any other way of closing, including the window's close box,
''' ends with DialogResult Cancel.
''' </summary>
Public Class AdreTelPfadEingabe

    Private Sub AdreTelPfadEingabe_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtPfad.Text = AdreTelProvider.Vorgabe_eTelPfad
    End Sub

    Private Sub AdreTelPfadEingabe_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        If DialogResult <> Windows.Forms.DialogResult.OK Then
            DialogResult = Windows.Forms.DialogResult.Cancel
        End If
    End Sub


    Private Sub btnDateiAuswahl_Click(sender As Object, e As EventArgs) Handles btnDateiAuswahl.Click
        txtPfad.Text = Basis.IxmeTo.UtilDienst.SelectFile(txtPfad.Text)
    End Sub

    Private Sub btnSpeichern_Click(sender As Object, e As EventArgs) Handles btnSpeichern.Click
        AdreTelProvider.Vorgabe_eTelPfad = Basis.Datentypen.UtilString.NZ(txtPfad.Text)
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Private Sub btnAbbrechen_Click(sender As Object, e As EventArgs) Handles btnAbbrechen.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub
End Class
