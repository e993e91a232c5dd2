<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LightForm
    Inherits System.Windows.Forms.Form

    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents cmd_MiniMaxi As System.Windows.Forms.Button
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LightForm))
        Me.btn_close = New System.Windows.Forms.Button
        Me.cmd_MiniMaxi = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btn_close
        '
        Me.btn_close.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_close.AutoSize = True
        Me.btn_close.BackColor = System.Drawing.Color.White
        Me.btn_close.BackgroundImage = Global.GALRIVIK.My.Resources.Resources.close
        Me.btn_close.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_close.ForeColor = System.Drawing.Color.White
        Me.btn_close.Location = New System.Drawing.Point(435, 1)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(25, 25)
        Me.btn_close.TabIndex = 1
        Me.btn_close.TabStop = False
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'cmd_MiniMaxi
        '
        Me.cmd_MiniMaxi.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_MiniMaxi.AutoSize = True
        Me.cmd_MiniMaxi.BackColor = System.Drawing.Color.White
        Me.cmd_MiniMaxi.BackgroundImage = Global.GALRIVIK.My.Resources.Resources.maximize
        Me.cmd_MiniMaxi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.cmd_MiniMaxi.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_MiniMaxi.ForeColor = System.Drawing.Color.White
        Me.cmd_MiniMaxi.Location = New System.Drawing.Point(412, 1)
        Me.cmd_MiniMaxi.Name = "cmd_MiniMaxi"
        Me.cmd_MiniMaxi.Size = New System.Drawing.Size(25, 25)
        Me.cmd_MiniMaxi.TabIndex = 2
        Me.cmd_MiniMaxi.TabStop = False
        Me.cmd_MiniMaxi.UseVisualStyleBackColor = False
        '
        'LightForm
        '
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(461, 294)
        Me.Controls.Add(Me.cmd_MiniMaxi)
        Me.Controls.Add(Me.btn_close)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LightForm"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
