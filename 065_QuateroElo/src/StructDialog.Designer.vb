<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StructDialog
    Inherits Quatero.Basis.Forms.EvrovanForm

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

Private components As System.ComponentModel.IContainer

' Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
' Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
' Das Bearbeiten mit dem Code-Editor ist nicht möglich.
<System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponent()
Me.Label1 = New System.Windows.Forms.Label
Me.btnAbbruch = New System.Windows.Forms.Button
Me.txtMeldung = New System.Windows.Forms.TextBox
Me.SuspendLayout()
'
'Label1
'
Me.Label1.AutoSize = True
Me.Label1.Location = New System.Drawing.Point(362, 361)
Me.Label1.Name = "Label1"
Me.Label1.Size = New System.Drawing.Size(76, 13)
Me.Label1.TabIndex = 6
Me.Label1.Text = "Version 7 Prof."
'
'btnAbbruch
'
Me.btnAbbruch.Location = New System.Drawing.Point(12, 322)
Me.btnAbbruch.Name = "btnAbbruch"
Me.btnAbbruch.Size = New System.Drawing.Size(408, 32)
Me.btnAbbruch.TabIndex = 5
Me.btnAbbruch.Text = "Abbruch"
'
'txtMeldung
'
Me.txtMeldung.Location = New System.Drawing.Point(12, 12)
Me.txtMeldung.Multiline = True
Me.txtMeldung.Name = "txtMeldung"
Me.txtMeldung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
Me.txtMeldung.Size = New System.Drawing.Size(408, 304)
Me.txtMeldung.TabIndex = 4
'
'StructDialog
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.ClientSize = New System.Drawing.Size(439, 383)
Me.Controls.Add(Me.Label1)
Me.Controls.Add(Me.btnAbbruch)
Me.Controls.Add(Me.txtMeldung)
Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
Me.MaximizeBox = False
Me.MinimizeBox = False
Me.Name = "StructDialog"
Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
Me.EvrovanFormBackupLeft = 15
Me.EvrovanFormBackupTop = 15
Me.Text = "Die Ablagestrukturen Ihrer Dokumentenablage werden überarbeitet."
Me.ResumeLayout(False)
Me.PerformLayout()

End Sub
Friend WithEvents Label1 As System.Windows.Forms.Label
Friend WithEvents btnAbbruch As System.Windows.Forms.Button
Friend WithEvents txtMeldung As System.Windows.Forms.TextBox
End Class
