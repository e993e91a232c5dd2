<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelExport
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
		Me.components = New System.ComponentModel.Container()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelExport))
		Me.grpCFGExport = New System.Windows.Forms.GroupBox()
		Me.btnCFGFolder = New Quatero.Controls.EvrovanButton()
		Me.cmbCFG = New Quatero.Controls.EvrovanComboBox()
		Me.btnExport = New Quatero.Controls.EvrovanButton()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
		Me.btnExcelExport = New Quatero.Controls.EvrovanButton()
		Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
		Me.grpCFGExport.SuspendLayout()
		Me.EvrovanGroupBox1.SuspendLayout()
		Me.SuspendLayout()
		'
		'grpCFGExport
		'
		Me.grpCFGExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grpCFGExport.Controls.Add(Me.btnCFGFolder)
		Me.grpCFGExport.Controls.Add(Me.cmbCFG)
		Me.grpCFGExport.Controls.Add(Me.btnExport)
		Me.grpCFGExport.Controls.Add(Me.Label1)
		Me.grpCFGExport.Location = New System.Drawing.Point(293, 3)
		Me.grpCFGExport.Name = "grpCFGExport"
		Me.grpCFGExport.Size = New System.Drawing.Size(319, 100)
		Me.grpCFGExport.TabIndex = 0
		Me.grpCFGExport.TabStop = False
		Me.grpCFGExport.Text = "CFG Export"
		'
		'btnCFGFolder
		'
		Me.btnCFGFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnCFGFolder.Image = CType(resources.GetObject("btnCFGFolder.Image"), System.Drawing.Image)
		Me.btnCFGFolder.Location = New System.Drawing.Point(277, 26)
		Me.btnCFGFolder.Name = "btnCFGFolder"
		Me.btnCFGFolder.Size = New System.Drawing.Size(26, 24)
		Me.btnCFGFolder.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
		Me.btnCFGFolder.EvrovanClickOnEnter = False
		Me.btnCFGFolder.EvrovanImageKey = "OpenFolder"
		Me.btnCFGFolder.TabIndex = 15
		Me.ToolTip1.SetToolTip(Me.btnCFGFolder, "Verzeichnis öffnen")
		Me.btnCFGFolder.UseVisualStyleBackColor = True
		'
		'cmbCFG
		'
		Me.cmbCFG.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.cmbCFG.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.cmbCFG.FormattingEnabled = True
		Me.cmbCFG.Location = New System.Drawing.Point(116, 27)
		Me.cmbCFG.Name = "cmbCFG"
		Me.cmbCFG.Size = New System.Drawing.Size(161, 21)
		Me.cmbCFG.TabIndex = 14
		'
		'btnExport
		'
		Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnExport.Image = CType(resources.GetObject("btnExport.Image"), System.Drawing.Image)
		Me.btnExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnExport.Location = New System.Drawing.Point(198, 54)
		Me.btnExport.Name = "btnExport"
		Me.btnExport.Size = New System.Drawing.Size(105, 32)
		Me.btnExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
		Me.btnExport.EvrovanClickOnEnter = False
		Me.btnExport.EvrovanImageKey = "OK"
		Me.btnExport.TabIndex = 13
		Me.btnExport.Text = "&Exportieren"
		Me.btnExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnExport.UseVisualStyleBackColor = True
		'
		'Label1
		'
		Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(13, 30)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(97, 13)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Konfigurationsdatei"
		'
		'EvrovanGroupBox1
		'
		Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
			Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.EvrovanGroupBox1.Controls.Add(Me.btnExcelExport)
		Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 3)
		Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
		Me.EvrovanGroupBox1.Size = New System.Drawing.Size(275, 100)
		Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
		Me.EvrovanGroupBox1.TabIndex = 1
		Me.EvrovanGroupBox1.TabStop = False
		Me.EvrovanGroupBox1.Text = "Office Export"
		'
		'btnExcelExport
		'
		Me.btnExcelExport.Image = CType(resources.GetObject("btnExcelExport.Image"), System.Drawing.Image)
		Me.btnExcelExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.btnExcelExport.Location = New System.Drawing.Point(12, 19)
		Me.btnExcelExport.Name = "btnExcelExport"
		Me.btnExcelExport.Size = New System.Drawing.Size(105, 32)
		Me.btnExcelExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
		Me.btnExcelExport.EvrovanClickOnEnter = False
		Me.btnExcelExport.EvrovanImageKey = "Excel"
		Me.btnExcelExport.TabIndex = 14
		Me.btnExcelExport.Text = "&Excel"
		Me.btnExcelExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
		Me.btnExcelExport.UseVisualStyleBackColor = True
		'
		'KDStapelExport
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.BackColor = System.Drawing.Color.Transparent
		Me.ClientSize = New System.Drawing.Size(624, 113)
		Me.Controls.Add(Me.EvrovanGroupBox1)
		Me.Controls.Add(Me.grpCFGExport)
		Me.Name = "KDStapelExport"
		Me.EvrovanFormAutoBackColorEnabled = False
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 15
		Me.grpCFGExport.ResumeLayout(False)
		Me.grpCFGExport.PerformLayout()
		Me.EvrovanGroupBox1.ResumeLayout(False)
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grpCFGExport As System.Windows.Forms.GroupBox
    Friend WithEvents btnExport As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnExcelExport As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbCFG As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnCFGFolder As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
