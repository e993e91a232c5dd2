<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ELODokumentAuswahl
	Inherits Quatero.Basis.Forms.EvrovanForm

	'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

	'Wird vom Windows Form-Designer benötigt.
	Private components As System.ComponentModel.IContainer

	'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
	'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
	'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ELODokumentAuswahl))
		Me.btnDokumentVorschau = New System.Windows.Forms.Button()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.btnKopieErstellen = New System.Windows.Forms.Button()
		Me.btnDokÜberschreiben = New System.Windows.Forms.Button()
		Me.grdDokumente = New System.Windows.Forms.DataGridView()
		Me.GroupBox1.SuspendLayout()
		CType(Me.grdDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'btnDokumentVorschau
		'
		Me.btnDokumentVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnDokumentVorschau.Location = New System.Drawing.Point(371, 19)
		Me.btnDokumentVorschau.Name = "btnDokumentVorschau"
		Me.btnDokumentVorschau.Size = New System.Drawing.Size(109, 44)
		Me.btnDokumentVorschau.TabIndex = 5
		Me.btnDokumentVorschau.TabStop = False
		Me.btnDokumentVorschau.Text = "Dokument Vorschau"
		Me.btnDokumentVorschau.UseVisualStyleBackColor = True
		'
		'GroupBox1
		'
		Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.GroupBox1.Controls.Add(Me.btnKopieErstellen)
		Me.GroupBox1.Controls.Add(Me.btnDokÜberschreiben)
		Me.GroupBox1.Controls.Add(Me.grdDokumente)
		Me.GroupBox1.Controls.Add(Me.btnDokumentVorschau)
		Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(496, 234)
		Me.GroupBox1.TabIndex = 2
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Dokument wählen"
		'
		'btnKopieErstellen
		'
		Me.btnKopieErstellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnKopieErstellen.Location = New System.Drawing.Point(371, 171)
		Me.btnKopieErstellen.Name = "btnKopieErstellen"
		Me.btnKopieErstellen.Size = New System.Drawing.Size(109, 44)
		Me.btnKopieErstellen.TabIndex = 2
		Me.btnKopieErstellen.Text = "&Neues Dokument"
		Me.btnKopieErstellen.UseVisualStyleBackColor = True
		'
		'btnDokÜberschreiben
		'
		Me.btnDokÜberschreiben.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnDokÜberschreiben.Location = New System.Drawing.Point(371, 121)
		Me.btnDokÜberschreiben.Name = "btnDokÜberschreiben"
		Me.btnDokÜberschreiben.Size = New System.Drawing.Size(109, 44)
		Me.btnDokÜberschreiben.TabIndex = 1
		Me.btnDokÜberschreiben.Text = "&Dokument überschreiben"
		Me.btnDokÜberschreiben.UseVisualStyleBackColor = True
		'
		'grdDokumente
		'
		Me.grdDokumente.AllowUserToAddRows = False
		Me.grdDokumente.AllowUserToDeleteRows = False
		Me.grdDokumente.AllowUserToResizeColumns = False
		Me.grdDokumente.AllowUserToResizeRows = False
		Me.grdDokumente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.grdDokumente.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
		Me.grdDokumente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.grdDokumente.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.grdDokumente.Location = New System.Drawing.Point(6, 19)
		Me.grdDokumente.MultiSelect = False
		Me.grdDokumente.Name = "grdDokumente"
		Me.grdDokumente.RowHeadersVisible = False
		Me.grdDokumente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdDokumente.Size = New System.Drawing.Size(359, 195)
		Me.grdDokumente.TabIndex = 0
		'
		'ELODokumentAuswahl
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(520, 258)
		Me.Controls.Add(Me.GroupBox1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(536, 296)
		Me.Name = "ELODokumentAuswahl"
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 15
		Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
		Me.Text = "ELO Dokumente zur Verschlagwortung gefunden..."
		Me.TopMost = True
		Me.GroupBox1.ResumeLayout(False)
		CType(Me.grdDokumente, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents btnDokumentVorschau As System.Windows.Forms.Button
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents grdDokumente As System.Windows.Forms.DataGridView
	Friend WithEvents btnKopieErstellen As System.Windows.Forms.Button
	Friend WithEvents btnDokÜberschreiben As System.Windows.Forms.Button
End Class
