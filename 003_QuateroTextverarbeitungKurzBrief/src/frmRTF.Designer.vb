<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTF
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RTF2 = New System.Windows.Forms.RichTextBox()
        Me.RTF = New System.Windows.Forms.RichTextBox()
        Me.SuspendLayout()
        '
        'RTF2
        '
        Me.RTF2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTF2.Location = New System.Drawing.Point(-5, 126)
        Me.RTF2.Name = "RTF2"
        Me.RTF2.Size = New System.Drawing.Size(292, 117)
        Me.RTF2.TabIndex = 3
        Me.RTF2.Text = ""
        '
        'RTF
        '
        Me.RTF.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RTF.Location = New System.Drawing.Point(-5, 3)
        Me.RTF.Name = "RTF"
        Me.RTF.Size = New System.Drawing.Size(292, 117)
        Me.RTF.TabIndex = 2
        Me.RTF.Text = ""
        '
        'frmRTF
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(283, 245)
        Me.Controls.Add(Me.RTF2)
        Me.Controls.Add(Me.RTF)
        Me.Name = "frmRTF"
        Me.Text = "frmRTF"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RTF2 As System.Windows.Forms.RichTextBox
    Friend WithEvents RTF As System.Windows.Forms.RichTextBox
End Class
