''' <summary>
''' Changes the password of one program user: the old one, the new one and its confirmation go to
''' ProgBenutzer.ChangePasswort, whose message is shown. The dialog closes with OK on success.
''' </summary>
Public Class frmPasswortÄndern
    Inherits Quatero.Basis.Forms.EvrovanForm

    ''' <summary>
    ''' Nachlesen is called on this user before the title reads Bezeichnung.
    ''' </summary>
    Private ReadOnly m_Benutzer As ProgBenutzer
    Private ReadOnly txtAlt As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Fill}
    Private ReadOnly txtNeu As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Fill}
    Private ReadOnly txtBestätigung As New TextBox With {.UseSystemPasswordChar = True, .Dock = DockStyle.Fill}
    Private WithEvents btnOK As New Button With {.Text = "&OK"}
    ''' <summary>
    ''' With DialogResult Cancel the button closes the modal dialog without a handler. btnOK has no
    ''' DialogResult, so it closes the dialog only through btnOK_Click.
    ''' </summary>
    Private WithEvents btnAbbrechen As New Button With {.Text = "&Abbrechen", .DialogResult = DialogResult.Cancel}

    Public Sub New(ByVal nBenutzer As ProgBenutzer)
        m_Benutzer = nBenutzer
        m_Benutzer.Nachlesen()

        Dim layout As New TableLayoutPanel With {.Dock = DockStyle.Fill, .ColumnCount = 2, .RowCount = 4, .Padding = New Padding(8)}
        layout.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 150))
        layout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100))
        ' Each pair fills one row, with the label in column 0 and the box in column 1, taking rows
        ' 0 to 2 in order; row 3 is left for the buttons.
        For Each z In {("Altes Passwort", txtAlt), ("Neues Passwort", txtNeu), ("Passwort bestätigen", txtBestätigung)}
            layout.Controls.Add(New Label With {.Text = z.Item1, .AutoSize = True, .Anchor = AnchorStyles.Left})
            layout.Controls.Add(z.Item2)
        Next
        Dim buttons As New FlowLayoutPanel With {.FlowDirection = FlowDirection.RightToLeft, .Dock = DockStyle.Fill}
        ' With right-to-left flow, Abbrechen, added first, sits at the right and OK sits to its
        ' left.
        buttons.Controls.AddRange({btnAbbrechen, btnOK})
        layout.Controls.Add(buttons, 0, 3)
        layout.SetColumnSpan(buttons, 2)
        Controls.Add(layout)

        Text = "Passwort ändern - " & m_Benutzer.Bezeichnung
        ClientSize = New Size(400, 150)
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ' Enter runs btnOK_Click and Escape cancels.
        AcceptButton = btnOK
        CancelButton = btnAbbrechen
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The texts are passed untrimmed; all checking happens in ChangePasswort.
        Dim result = m_Benutzer.ChangePasswort(txtAlt.Text, txtNeu.Text, txtBestätigung.Text)
        MsgBox(result.Meldungstext, If(result.Erfolgreich, MsgBoxStyle.Information, MsgBoxStyle.Exclamation), "Passwort ändern")
        ' On failure the dialog stays open, so the user can correct the entries and try again.
        If result.Erfolgreich Then
            DialogResult = DialogResult.OK
            Close()
        End If
    End Sub

End Class
