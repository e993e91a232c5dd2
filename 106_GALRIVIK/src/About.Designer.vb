<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class About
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(About))
        Me.lblCopyright = New System.Windows.Forms.Label()
        Me.lbl_RegOrDem = New System.Windows.Forms.Label()
        Me.lblCompany = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pic_dorderel = New System.Windows.Forms.PictureBox()
        Me.pic_GALRIVIK = New System.Windows.Forms.PictureBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.cmd_Exit = New System.Windows.Forms.Button()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.lbl_Username = New System.Windows.Forms.Label()
        Me.lbl_KundenID = New System.Windows.Forms.Label()
        CType(Me.pic_dorderel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic_GALRIVIK, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCopyright
        '
        Me.lblCopyright.AutoSize = True
        Me.lblCopyright.Location = New System.Drawing.Point(12, 117)
        Me.lblCopyright.Name = "lblCopyright"
        Me.lblCopyright.Size = New System.Drawing.Size(101, 13)
        Me.lblCopyright.TabIndex = 23
        Me.lblCopyright.Text = "Assembly_Copyright"
        '
        'lbl_RegOrDem
        '
        Me.lbl_RegOrDem.AutoSize = True
        Me.lbl_RegOrDem.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_RegOrDem.Location = New System.Drawing.Point(12, 134)
        Me.lbl_RegOrDem.Name = "lbl_RegOrDem"
        Me.lbl_RegOrDem.Size = New System.Drawing.Size(66, 13)
        Me.lbl_RegOrDem.TabIndex = 6
        Me.lbl_RegOrDem.Text = "Version_Info"
        '
        'lblCompany
        '
        Me.lblCompany.AutoSize = True
        Me.lblCompany.Location = New System.Drawing.Point(12, 87)
        Me.lblCompany.Name = "lblCompany"
        Me.lblCompany.Size = New System.Drawing.Size(101, 13)
        Me.lblCompany.TabIndex = 22
        Me.lblCompany.Text = "Assembly_Company"
        '
        'pic_dorderel
        '
        Me.pic_dorderel.Image = CType(resources.GetObject("picbelletra.Image"), System.Drawing.Image)
        Me.pic_dorderel.Location = New System.Drawing.Point(254, 165)
        Me.pic_dorderel.Name = "pic_dorderel"
        Me.pic_dorderel.Size = New System.Drawing.Size(103, 29)
        Me.pic_dorderel.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_dorderel.TabIndex = 20
        Me.pic_dorderel.TabStop = False
        '
        'pic_GALRIVIK
        '
        Me.pic_GALRIVIK.Image = My.Resources.Resources.GALRIVIK_LOGO
        Me.pic_GALRIVIK.Location = New System.Drawing.Point(11, 7)
        Me.pic_GALRIVIK.Name = "pic_GALRIVIK"
        Me.pic_GALRIVIK.Size = New System.Drawing.Size(216, 77)
        Me.pic_GALRIVIK.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.pic_GALRIVIK.TabIndex = 19
        Me.pic_GALRIVIK.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.White
        Me.lblVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.lblVersion.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblVersion.Location = New System.Drawing.Point(12, 102)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblVersion.Size = New System.Drawing.Size(169, 15)
        Me.lblVersion.TabIndex = 18
        Me.lblVersion.Text = "Assembly_Version"
        '
        'cmd_Exit
        '
        Me.cmd_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Exit.ForeColor = System.Drawing.Color.White
        Me.cmd_Exit.Image = My.Resources.Resources.close
        Me.cmd_Exit.Location = New System.Drawing.Point(330, 3)
        Me.cmd_Exit.Name = "cmd_Exit"
        Me.cmd_Exit.Size = New System.Drawing.Size(25, 23)
        Me.cmd_Exit.TabIndex = 24
        Me.cmd_Exit.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(359, 196)
        Me.PictureBox3.TabIndex = 25
        Me.PictureBox3.TabStop = False
        '
        'lbl_Username
        '
        Me.lbl_Username.AutoSize = True
        Me.lbl_Username.Location = New System.Drawing.Point(12, 149)
        Me.lbl_Username.Name = "lbl_Username"
        Me.lbl_Username.Size = New System.Drawing.Size(72, 13)
        Me.lbl_Username.TabIndex = 26
        Me.lbl_Username.Text = "Registriert auf"
        '
        'lbl_KundenID
        '
        Me.lbl_KundenID.AutoSize = True
        Me.lbl_KundenID.Location = New System.Drawing.Point(12, 165)
        Me.lbl_KundenID.Name = "lbl_KundenID"
        Me.lbl_KundenID.Size = New System.Drawing.Size(58, 13)
        Me.lbl_KundenID.TabIndex = 27
        Me.lbl_KundenID.Text = "Kunden ID"
        Me.lbl_KundenID.Visible = False
        '
        'About
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.ClientSize = New System.Drawing.Size(362, 197)
        Me.Controls.Add(Me.lbl_KundenID)
        Me.Controls.Add(Me.lbl_Username)
        Me.Controls.Add(Me.lbl_RegOrDem)
        Me.Controls.Add(Me.cmd_Exit)
        Me.Controls.Add(Me.lblCopyright)
        Me.Controls.Add(Me.lblCompany)
        Me.Controls.Add(Me.pic_dorderel)
        Me.Controls.Add(Me.pic_GALRIVIK)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.PictureBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "About"
        Me.Text = "About"
        CType(Me.pic_dorderel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic_GALRIVIK, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblCopyright As System.Windows.Forms.Label
    Friend WithEvents lbl_RegOrDem As System.Windows.Forms.Label
    Friend WithEvents lblCompany As System.Windows.Forms.Label
    Public WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents pic_dorderel As System.Windows.Forms.PictureBox
    Friend WithEvents pic_GALRIVIK As System.Windows.Forms.PictureBox
    Public WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents cmd_Exit As System.Windows.Forms.Button
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Username As System.Windows.Forms.Label
    Friend WithEvents lbl_KundenID As System.Windows.Forms.Label

End Class
