<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelRegie
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnRegieÜbergabe As Quatero.Controls.EvrovanButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelRegie))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRegieÜbergabe = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnRegieÜbergabe)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Regie"
        '
        'btnRegieÜbergabe
        '
        Me.btnRegieÜbergabe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRegieÜbergabe.Image = CType(resources.GetObject("btnRegieÜbergabe.Image"), System.Drawing.Image)
        Me.btnRegieÜbergabe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnRegieÜbergabe.Location = New System.Drawing.Point(337, 19)
        Me.btnRegieÜbergabe.Name = "btnRegieÜbergabe"
        Me.btnRegieÜbergabe.Size = New System.Drawing.Size(179, 32)
        Me.btnRegieÜbergabe.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRegieÜbergabe.EvrovanClickOnEnter = False
        Me.btnRegieÜbergabe.EvrovanImageKey = "Regie"
        Me.btnRegieÜbergabe.TabIndex = 7
        Me.btnRegieÜbergabe.Text = "Stapel an Regie übergeben"
        Me.btnRegieÜbergabe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegieÜbergabe.UseVisualStyleBackColor = True
        '
        'KDStapelRegie
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelRegie"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
