<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PushInfo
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
        Me.components = New System.ComponentModel.Container
        Me.timer_Close = New System.Windows.Forms.Timer(Me.components)
        Me.lbl_Info = New System.Windows.Forms.Label
        Me.cmd_DoAction = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'timer_Close
        '
        Me.timer_Close.Interval = 3000
        '
        'lbl_Info
        '
        Me.lbl_Info.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Info.BackColor = System.Drawing.Color.White
        Me.lbl_Info.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Info.MaximumSize = New System.Drawing.Size(250, 1000)
        Me.lbl_Info.MinimumSize = New System.Drawing.Size(250, 100)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(250, 100)
        Me.lbl_Info.TabIndex = 14
        Me.lbl_Info.Text = "Label1"
        '
        'cmd_DoAction
        '
        Me.cmd_DoAction.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_DoAction.AutoSize = True
        Me.cmd_DoAction.BackColor = System.Drawing.Color.White
        Me.cmd_DoAction.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_DoAction.Location = New System.Drawing.Point(12, 112)
        Me.cmd_DoAction.MaximumSize = New System.Drawing.Size(250, 23)
        Me.cmd_DoAction.MinimumSize = New System.Drawing.Size(250, 23)
        Me.cmd_DoAction.Name = "cmd_DoAction"
        Me.cmd_DoAction.Size = New System.Drawing.Size(250, 23)
        Me.cmd_DoAction.TabIndex = 15
        Me.cmd_DoAction.Text = "Button1"
        Me.cmd_DoAction.UseVisualStyleBackColor = False
        '
        'PushInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(274, 143)
        Me.Controls.Add(Me.cmd_DoAction)
        Me.Controls.Add(Me.lbl_Info)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "PushInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "GALRIVIK informiert"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents timer_Close As System.Windows.Forms.Timer
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents cmd_DoAction As System.Windows.Forms.Button

End Class
