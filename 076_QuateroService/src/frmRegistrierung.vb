' Builds the registration dialog in code: it fills the customer number and five key boxes from the
' stored values, and OK writes them back before asking RegServiceProvider to load the
' registration.
Imports Quatero.Basis

''' <summary>
''' Asks for the customer number and licence key, stores them and loads the registration from the
''' registration service. OK closes the dialog only when the service granted the registration.
''' </summary>
Public Class frmRegistrierung
    Inherits Form

    Private ReadOnly txtKdNr As New TextBox With {.Location = New Point(120, 12), .Width = 80}
    Private ReadOnly txtKey(4) As TextBox
    Private WithEvents btnOK As New Button With {.Text = "OK", .Location = New Point(120, 80)}
    Private ReadOnly btnAbbrechen As New Button With {.Text = "Abbrechen", .Location = New Point(210, 80), .DialogResult = DialogResult.Cancel}

    Public Sub New()
        Text = "Registrierung"
        ClientSize = New Size(440, 120)
        CancelButton = btnAbbrechen
        Controls.AddRange({New Label With {.Text = "Kundennummer", .Location = New Point(12, 15)}, txtKdNr,
                           New Label With {.Text = "Lizenzschlüssel", .Location = New Point(12, 47)}, btnOK, btnAbbrechen})
        Dim key As New RegistrierungOnline.KdKey
        key.LoadKeyElemente()
        Dim teile = {key.KdKeyElement1, key.KdKeyElement2, key.KdKeyElement3, key.KdKeyElement4, key.KdKeyElement5}
        For i = 0 To 4
            ' Boxes sit 62 pixels apart from x 120, so the fifth starts at 368 and ends at 424,
            ' inside the 440-wide client area.
            txtKey(i) = New TextBox With {.Location = New Point(120 + i * 62, 44), .Width = 56, .MaxLength = 5, .Text = teile(i)}
            Controls.Add(txtKey(i))
        Next
        Dim kdNr = Vorgaben.VorgabeInt.GetVorgabewert("EvrovanRegService_KdNr", 0)
        ' A stored 0 leaves the box empty.
        If kdNr > 0 Then txtKdNr.Text = CStr(kdNr)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Saved before the service call, so the entered values stay stored even when registration
        ' fails or throws.
        Vorgaben.VorgabeInt.SaveVorgabewert("EvrovanRegService_KdNr", Datentypen.UtilInt.NZ(txtKdNr.Text))
        Dim key As New RegistrierungOnline.KdKey With {.KdKeyElement1 = txtKey(0).Text, .KdKeyElement2 = txtKey(1).Text,
            .KdKeyElement3 = txtKey(2).Text, .KdKeyElement4 = txtKey(3).Text, .KdKeyElement5 = txtKey(4).Text}
        key.SaveKeyElemente()
        Cursor = Cursors.WaitCursor
        Try
            ' Setting DialogResult closes the modal dialog; a False result keeps it open for
            ' another try.
            If New RegServiceProvider().LoadRegistrierung() Then DialogResult = DialogResult.OK
        Catch ex As Exception
            ' A failure is shown and the dialog stays open; Finally resets the cursor in both
            ' cases.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Fehler beim Zugriff auf Webserver.")
        Finally
            Cursor = Cursors.Default
        End Try
    End Sub
End Class
