<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelSerienbrief
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelSerienbrief))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnVorgabewerte_Vorlagen = New Quatero.Controls.EvrovanButton
        Me.btnDrucken = New Quatero.Controls.EvrovanButton
        Me.cmbSerienbriefVorlage = New Quatero.Controls.EvrovanComboBoxJustInTime
        Me.Label1 = New System.Windows.Forms.Label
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
        Me.btnDrucken.Location = New System.Drawing.Point(412, 19)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Word"
        Me.btnDrucken.TabIndex = 13
        Me.btnDrucken.Text = "&Word"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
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
        Me.cmbSerienbriefVorlage.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbSerienbriefVorlage.EvrovanJITDataTable = Nothing
        Me.cmbSerienbriefVorlage.EvrovanJITSelectedText = Nothing
        Me.cmbSerienbriefVorlage.EvrovanJITSelectedValue = Nothing
        Me.cmbSerienbriefVorlage.TabIndex = 12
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
        'KDStapelSerienbrief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelSerienbrief"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbSerienbriefVorlage As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVorgabewerte_Vorlagen As Quatero.Controls.EvrovanButton
End Class
