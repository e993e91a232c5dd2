<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfExportVorschau
	Inherits Quatero.Basis.Forms.EvrovanForm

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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfExportVorschau))
		Me.grbVorschau = New Quatero.Controls.EvrovanGroupBox()
		Me.SBNVorschau = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
		Me.txtCountRows = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.cmdAktualisieren = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.TSPBVorschau = New System.Windows.Forms.ToolStripProgressBar()
		Me.rtbVorschau = New Quatero.Controls.Evrovan_RichTextBox()
		Me.btnAlleO10Anzeigen = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.grbVorschau.SuspendLayout()
		CType(Me.SBNVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SBNVorschau.SuspendLayout()
		Me.SuspendLayout()
		'
		'grbVorschau
		'
		Me.grbVorschau.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grbVorschau.Controls.Add(Me.SBNVorschau)
		Me.grbVorschau.Controls.Add(Me.rtbVorschau)
		Me.grbVorschau.Location = New System.Drawing.Point(12, 12)
		Me.grbVorschau.Name = "grbVorschau"
		Me.grbVorschau.Size = New System.Drawing.Size(661, 469)
		Me.grbVorschau.EvrovanScalingEnabled = True
		Me.grbVorschau.TabIndex = 0
		Me.grbVorschau.TabStop = False
		Me.grbVorschau.Text = "Vorschau"
		'
		'SBNVorschau
		'
		Me.SBNVorschau.AddNewItem = Nothing
		Me.SBNVorschau.AutoSize = False
		Me.SBNVorschau.CountItem = Nothing
		Me.SBNVorschau.CountItemFormat = "{0} Zeilen"
		Me.SBNVorschau.DeleteItem = Nothing
		Me.SBNVorschau.Dock = System.Windows.Forms.DockStyle.Bottom
		Me.SBNVorschau.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.SBNVorschau.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.txtCountRows, Me.BindingNavigatorSeparator1, Me.cmdAktualisieren, Me.TSPBVorschau, Me.btnAlleO10Anzeigen})
		Me.SBNVorschau.Location = New System.Drawing.Point(3, 443)
		Me.SBNVorschau.MoveFirstItem = Nothing
		Me.SBNVorschau.MoveLastItem = Nothing
		Me.SBNVorschau.MoveNextItem = Nothing
		Me.SBNVorschau.MovePreviousItem = Nothing
		Me.SBNVorschau.Name = "SBNVorschau"
		Me.SBNVorschau.PositionItem = Nothing
		Me.SBNVorschau.Size = New System.Drawing.Size(655, 23)
		Me.SBNVorschau.TabIndex = 2
		Me.SBNVorschau.Text = "EvrovanBindingNavigator2"
		'
		'txtCountRows
		'
		Me.txtCountRows.Name = "txtCountRows"
		Me.txtCountRows.Size = New System.Drawing.Size(0, 20)
		'
		'BindingNavigatorSeparator1
		'
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 23)
		'
		'cmdAktualisieren
		'
		Me.cmdAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.cmdAktualisieren.Image = CType(resources.GetObject("cmdAktualisieren.Image"), System.Drawing.Image)
		Me.cmdAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.cmdAktualisieren.Name = "cmdAktualisieren"
		Me.cmdAktualisieren.Size = New System.Drawing.Size(23, 20)
		Me.cmdAktualisieren.EvrovanImageKey = "Abgleich"
		Me.cmdAktualisieren.Text = "Buchungen neu laden"
		'
		'TSPBVorschau
		'
		Me.TSPBVorschau.Name = "TSPBVorschau"
		Me.TSPBVorschau.Size = New System.Drawing.Size(100, 20)
		Me.TSPBVorschau.Visible = False
		'
		'rtbVorschau
		'
		Me.rtbVorschau.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.rtbVorschau.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Microsoft S" & _
    "ans Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
		Me.rtbVorschau.IsRTFText = False
		Me.rtbVorschau.Location = New System.Drawing.Point(3, 16)
		Me.rtbVorschau.Name = "rtbVorschau"
		Me.rtbVorschau.ReadOnly = True
		Me.rtbVorschau.Size = New System.Drawing.Size(655, 424)
		Me.rtbVorschau.TabIndex = 0
		Me.rtbVorschau.Text = ""
		Me.rtbVorschau.TextGeändert = True
		'
		'btnAlleO10Anzeigen
		'
		Me.btnAlleO10Anzeigen.Image = CType(resources.GetObject("btnAlleO10Anzeigen.Image"), System.Drawing.Image)
		Me.btnAlleO10Anzeigen.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnAlleO10Anzeigen.Name = "btnAlleO10Anzeigen"
		Me.btnAlleO10Anzeigen.Size = New System.Drawing.Size(97, 20)
		Me.btnAlleO10Anzeigen.EvrovanImageKey = Nothing
		Me.btnAlleO10Anzeigen.Text = "Alle anzeigen"
		Me.btnAlleO10Anzeigen.ToolTipText = "Alle Datensätze anzeigen oder nur die ersten 10 Datenätze"
		'
		'ZeitErfExportVorschau
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Transparent
		Me.ClientSize = New System.Drawing.Size(685, 493)
		Me.Controls.Add(Me.grbVorschau)
		Me.Name = "ZeitErfExportVorschau"
		Me.EvrovanFormAutoBackColorEnabled = False
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 4
		Me.Text = "ZeitErfExportVorschau"
		Me.grbVorschau.ResumeLayout(False)
		CType(Me.SBNVorschau, System.ComponentModel.ISupportInitialize).EndInit()
		Me.SBNVorschau.ResumeLayout(False)
		Me.SBNVorschau.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grbVorschau As Quatero.Controls.EvrovanGroupBox
	Friend WithEvents rtbVorschau As Quatero.Controls.Evrovan_RichTextBox
	Friend WithEvents SBNVorschau As Quatero.Controls.EvrovanBindingNavigator
	Friend WithEvents cmdAktualisieren As Quatero.Controls.EvrovanSmallToolStripButton
	Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents txtCountRows As System.Windows.Forms.ToolStripLabel
	Friend WithEvents TSPBVorschau As System.Windows.Forms.ToolStripProgressBar
	Friend WithEvents btnAlleO10Anzeigen As Quatero.Controls.EvrovanSmallToolStripButton
End Class
