<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelSerienbrief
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelSerienbrief))
      Me.GroupBox1 = New System.Windows.Forms.GroupBox()
      Me.btnVorgabewerte_Vorlagen = New Quatero.Controls.EvrovanButton()
      Me.btnDrucken = New Quatero.Controls.EvrovanButton()
      Me.cmbSerienbriefVorlage = New Quatero.Controls.EvrovanComboBoxJustInTime()
      Me.Label1 = New System.Windows.Forms.Label()
      Me.GroupBox1.SuspendLayout()
      Me.SuspendLayout()
      '
      'GroupBox1
      '
      Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
      Me.GroupBox1.Controls.Add(Me.btnVorgabewerte_Vorlagen)
      Me.GroupBox1.Controls.Add(Me.btnDrucken)
      Me.GroupBox1.Controls.Add(Me.cmbSerienbriefVorlage)
      Me.GroupBox1.Controls.Add(Me.Label1)
      Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
      Me.GroupBox1.Name = "GroupBox1"
      Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
      Me.GroupBox1.TabIndex = 0
      Me.GroupBox1.TabStop = False
      Me.GroupBox1.Text = "Serienbrief"
      '
      'btnVorgabewerte_Vorlagen
      '
      Me.btnVorgabewerte_Vorlagen.BackColor = System.Drawing.Color.White
      Me.btnVorgabewerte_Vorlagen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
      Me.btnVorgabewerte_Vorlagen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
      Me.btnVorgabewerte_Vorlagen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnVorgabewerte_Vorlagen.ForeColor = System.Drawing.Color.Black
      Me.btnVorgabewerte_Vorlagen.Location = New System.Drawing.Point(254, 27)
      Me.btnVorgabewerte_Vorlagen.Name = "btnVorgabewerte_Vorlagen"
      Me.btnVorgabewerte_Vorlagen.Size = New System.Drawing.Size(23, 21)
      Me.btnVorgabewerte_Vorlagen.TabIndex = 16
      Me.btnVorgabewerte_Vorlagen.Text = "..."
      Me.btnVorgabewerte_Vorlagen.TextColor = System.Drawing.Color.Black
      Me.btnVorgabewerte_Vorlagen.UseVisualStyleBackColor = False
      Me.btnVorgabewerte_Vorlagen.Belletra_BackgroundColor = System.Drawing.Color.White
      Me.btnVorgabewerte_Vorlagen.Belletra_BorderColor = System.Drawing.Color.Black
      Me.btnVorgabewerte_Vorlagen.Belletra_BorderRadius = 0
      Me.btnVorgabewerte_Vorlagen.Belletra_BorderSize = 1
      Me.btnVorgabewerte_Vorlagen.Belletra_UseCustomFlatDesign = False
      Me.btnVorgabewerte_Vorlagen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
      Me.btnVorgabewerte_Vorlagen.EvrovanClickOnEnter = False
      Me.btnVorgabewerte_Vorlagen.EvrovanImageKey = ""
      '
      'btnDrucken
      '
      Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
      Me.btnDrucken.BackColor = System.Drawing.Color.White
      Me.btnDrucken.FlatAppearance.BorderColor = System.Drawing.Color.Gray
      Me.btnDrucken.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
      Me.btnDrucken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btnDrucken.ForeColor = System.Drawing.Color.Black
      Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
      Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
      Me.btnDrucken.Location = New System.Drawing.Point(421, 16)
      Me.btnDrucken.Name = "btnDrucken"
      Me.btnDrucken.Padding = New System.Windows.Forms.Padding(15, 0, 0, 0)
      Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
      Me.btnDrucken.TabIndex = 15
      Me.btnDrucken.Text = "&Word"
      Me.btnDrucken.TextColor = System.Drawing.Color.Black
      Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
      Me.btnDrucken.UseVisualStyleBackColor = False
      Me.btnDrucken.Belletra_BackgroundColor = System.Drawing.Color.White
      Me.btnDrucken.Belletra_BorderColor = System.Drawing.Color.Black
      Me.btnDrucken.Belletra_BorderRadius = 0
      Me.btnDrucken.Belletra_BorderSize = 1
      Me.btnDrucken.Belletra_UseCustomFlatDesign = False
      Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
      Me.btnDrucken.EvrovanClickOnEnter = False
      Me.btnDrucken.EvrovanImageKey = "Word"
      '
      'cmbSerienbriefVorlage
      '
      Me.cmbSerienbriefVorlage.DisplayMember = "Text"
      Me.cmbSerienbriefVorlage.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
      Me.cmbSerienbriefVorlage.DropDownHeight = 200
      Me.cmbSerienbriefVorlage.DropDownWidth = 400
      Me.cmbSerienbriefVorlage.IntegralHeight = False
      Me.cmbSerienbriefVorlage.Location = New System.Drawing.Point(68, 27)
      Me.cmbSerienbriefVorlage.Name = "cmbSerienbriefVorlage"
      Me.cmbSerienbriefVorlage.Size = New System.Drawing.Size(180, 21)
      Me.cmbSerienbriefVorlage.TabIndex = 14
      Me.cmbSerienbriefVorlage.EvrovanJITAutoCompleteReloadOption = Nothing
      Me.cmbSerienbriefVorlage.EvrovanJITDataTable = Nothing
      Me.cmbSerienbriefVorlage.EvrovanJITOneClickClose = False
      Me.cmbSerienbriefVorlage.EvrovanJITSelectedText = ""
      Me.cmbSerienbriefVorlage.EvrovanJITSelectedValue = Nothing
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
      'AdrStapelSerienbrief
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.BackColor = System.Drawing.Color.Transparent
      Me.ClientSize = New System.Drawing.Size(556, 111)
      Me.Controls.Add(Me.GroupBox1)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "AdrStapelSerienbrief"
      Me.EvrovanFormAutoBackColorEnabled = False
      Me.EvrovanFormBackupLeft = 15
      Me.EvrovanFormBackupTop = 15
      Me.GroupBox1.ResumeLayout(False)
      Me.GroupBox1.PerformLayout()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
   Friend WithEvents cmbSerienbriefVorlage As Quatero.Controls.EvrovanComboBoxJustInTime
   Friend WithEvents btnVorgabewerte_Vorlagen As Quatero.Controls.EvrovanButton
End Class
