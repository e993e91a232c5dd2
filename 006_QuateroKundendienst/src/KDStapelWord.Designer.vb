<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelWord
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelWord))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.chkELOÜbergabe = New System.Windows.Forms.CheckBox()
        Me.btnVorgabewerte_Vorlagen = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.cmbWordVorlage = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnVorschau)
        Me.GroupBox1.Controls.Add(Me.chkELOÜbergabe)
        Me.GroupBox1.Controls.Add(Me.btnVorgabewerte_Vorlagen)
        Me.GroupBox1.Controls.Add(Me.btnDrucken)
        Me.GroupBox1.Controls.Add(Me.cmbWordVorlage)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(581, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Word"
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(350, 19)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 16
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'chkELOÜbergabe
        '
        Me.chkELOÜbergabe.AutoSize = True
        Me.chkELOÜbergabe.Location = New System.Drawing.Point(22, 60)
        Me.chkELOÜbergabe.Name = "chkELOÜbergabe"
        Me.chkELOÜbergabe.Size = New System.Drawing.Size(97, 17)
        Me.chkELOÜbergabe.TabIndex = 15
        Me.chkELOÜbergabe.Text = "ELO Übergabe"
        Me.chkELOÜbergabe.UseVisualStyleBackColor = True
        '
        'btnVorgabewerte_Vorlagen
        '
        Me.btnVorgabewerte_Vorlagen.Location = New System.Drawing.Point(250, 25)
        Me.btnVorgabewerte_Vorlagen.Name = "btnVorgabewerte_Vorlagen"
        Me.btnVorgabewerte_Vorlagen.Size = New System.Drawing.Size(26, 24)
        Me.btnVorgabewerte_Vorlagen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnVorgabewerte_Vorlagen.EvrovanClickOnEnter = False
        Me.btnVorgabewerte_Vorlagen.EvrovanImageKey = ""
        Me.btnVorgabewerte_Vorlagen.TabIndex = 14
        Me.btnVorgabewerte_Vorlagen.Text = "..."
        Me.btnVorgabewerte_Vorlagen.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(461, 19)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Word"
        Me.btnDrucken.TabIndex = 13
        Me.btnDrucken.Text = "&Word"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'cmbWordVorlage
        '
        Me.cmbWordVorlage.DisplayMember = "Text"
        Me.cmbWordVorlage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbWordVorlage.DropDownHeight = 200
        Me.cmbWordVorlage.DropDownWidth = 400
        Me.cmbWordVorlage.IntegralHeight = False
        Me.cmbWordVorlage.Location = New System.Drawing.Point(68, 27)
        Me.cmbWordVorlage.Name = "cmbWordVorlage"
        Me.cmbWordVorlage.Size = New System.Drawing.Size(180, 21)
        Me.cmbWordVorlage.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbWordVorlage.EvrovanJITDataTable = Nothing
        Me.cmbWordVorlage.EvrovanJITSelectedText = Nothing
        Me.cmbWordVorlage.EvrovanJITSelectedValue = Nothing
        Me.cmbWordVorlage.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Vorlage"
        '
        'KDStapelWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(605, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelWord"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbWordVorlage As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVorgabewerte_Vorlagen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkELOÜbergabe As System.Windows.Forms.CheckBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
End Class
