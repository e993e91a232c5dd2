<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRTF
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.RTF2 = New System.Windows.Forms.RichTextBox
        Me.RTF = New System.Windows.Forms.RichTextBox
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
