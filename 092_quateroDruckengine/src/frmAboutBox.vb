''' <summary>
''' The form designer's Info box: the program's name and version.
''' </summary>
Public Class frmAboutBox
    Inherits Form

    Public Sub New()
        Text = "Info"
        FormBorderStyle = FormBorderStyle.FixedDialog
        StartPosition = FormStartPosition.CenterParent
        ClientSize = New Size(300, 90)
        ' The version shown is that of the assembly that contains this form.
        Dim lbl As New Label With {.AutoSize = True, .Location = New Point(12, 12),
            .Text = "quatero Druckengine" & vbNewLine & "Version " & GetType(frmAboutBox).Assembly.GetName().Version.ToString()}
        Dim cmdOK As New Button With {.Text = "OK", .DialogResult = DialogResult.OK, .Location = New Point(210, 56)}
        Controls.AddRange(New Control() {lbl, cmdOK})
        ' Enter closes the box with OK.
        AcceptButton = cmdOK
    End Sub

End Class
