<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfExportFeldAusw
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
		Me.grbFelderausw = New Quatero.Controls.EvrovanGroupBox()
		Me.grdvFelder = New Quatero.Controls.EvrovanDataGridView()
		Me.grbFelderausw.SuspendLayout()
		CType(Me.grdvFelder, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'grbFelderausw
		'
		Me.grbFelderausw.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grbFelderausw.Controls.Add(Me.grdvFelder)
		Me.grbFelderausw.Location = New System.Drawing.Point(12, 12)
		Me.grbFelderausw.Name = "grbFelderausw"
		Me.grbFelderausw.Size = New System.Drawing.Size(342, 370)
		Me.grbFelderausw.EvrovanScalingEnabled = True
		Me.grbFelderausw.TabIndex = 0
		Me.grbFelderausw.TabStop = False
		Me.grbFelderausw.Text = "Felderauswahl"
		'
		'grdvFelder
		'
		Me.grdvFelder.AllowUserToAddRows = False
		Me.grdvFelder.AllowUserToDeleteRows = False
		Me.grdvFelder.AllowUserToOrderColumns = True
		Me.grdvFelder.AllowUserToResizeRows = False
		Me.grdvFelder.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdvFelder.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.grdvFelder.Location = New System.Drawing.Point(3, 16)
		Me.grdvFelder.Name = "grdvFelder"
		Me.grdvFelder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdvFelder.Size = New System.Drawing.Size(336, 351)
		Me.grdvFelder.EvrovanDGVColsNotInvisible = Nothing
		Me.grdvFelder.EvrovanDGVEditColumns = Nothing
		Me.grdvFelder.EvrovanDGVRegistryKey = ""
		Me.grdvFelder.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
		Me.grdvFelder.TabIndex = 0
		'
		'ZeitErfExportFeldAusw
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.Transparent
		Me.ClientSize = New System.Drawing.Size(366, 394)
		Me.Controls.Add(Me.grbFelderausw)
		Me.Name = "ZeitErfExportFeldAusw"
		Me.EvrovanFormAutoBackColorEnabled = False
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 15
		Me.Text = "ZeitErfExportFeldAusw"
		Me.grbFelderausw.ResumeLayout(False)
		CType(Me.grdvFelder, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents grbFelderausw As Quatero.Controls.EvrovanGroupBox
	Friend WithEvents grdvFelder As Quatero.Controls.EvrovanDataGridView
End Class
