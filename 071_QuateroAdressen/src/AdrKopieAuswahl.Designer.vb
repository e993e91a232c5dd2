<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrKopieAuswahl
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
	Me.GroupBox1 = New System.Windows.Forms.GroupBox
	Me.chkHyperlinks = New System.Windows.Forms.CheckBox
	Me.chkInteressen = New System.Windows.Forms.CheckBox
	Me.chkNotizen = New System.Windows.Forms.CheckBox
	Me.chkSelektion = New System.Windows.Forms.CheckBox
	Me.chkKontakte = New System.Windows.Forms.CheckBox
	Me.btnKopieren = New Quatero.Controls.EvrovanButton
	Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
	Me.grpKD = New System.Windows.Forms.GroupBox
	Me.chkKundendienstAnlage = New System.Windows.Forms.CheckBox
	Me.chkDokumente = New System.Windows.Forms.CheckBox
	Me.GroupBox1.SuspendLayout()
	Me.grpKD.SuspendLayout()
	Me.SuspendLayout()
	'
	'GroupBox1
	'
	Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
				Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
	Me.GroupBox1.Controls.Add(Me.chkDokumente)
	Me.GroupBox1.Controls.Add(Me.chkHyperlinks)
	Me.GroupBox1.Controls.Add(Me.chkInteressen)
	Me.GroupBox1.Controls.Add(Me.chkNotizen)
	Me.GroupBox1.Controls.Add(Me.chkSelektion)
	Me.GroupBox1.Controls.Add(Me.chkKontakte)
	Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
	Me.GroupBox1.Name = "GroupBox1"
	Me.GroupBox1.Size = New System.Drawing.Size(266, 184)
	Me.GroupBox1.TabIndex = 0
	Me.GroupBox1.TabStop = false
	Me.GroupBox1.Text = "Adresse"
	'
	'chkHyperlinks
	'
	Me.chkHyperlinks.AutoSize = true
	Me.chkHyperlinks.Location = New System.Drawing.Point(26, 121)
	Me.chkHyperlinks.Name = "chkHyperlinks"
	Me.chkHyperlinks.Size = New System.Drawing.Size(75, 17)
	Me.chkHyperlinks.TabIndex = 5
	Me.chkHyperlinks.Text = "Hyperlinks"
	Me.chkHyperlinks.UseVisualStyleBackColor = true
	'
	'chkInteressen
	'
	Me.chkInteressen.AutoSize = true
	Me.chkInteressen.Location = New System.Drawing.Point(26, 98)
	Me.chkInteressen.Name = "chkInteressen"
	Me.chkInteressen.Size = New System.Drawing.Size(75, 17)
	Me.chkInteressen.TabIndex = 4
	Me.chkInteressen.Text = "Interessen"
	Me.chkInteressen.UseVisualStyleBackColor = true
	'
	'chkNotizen
	'
	Me.chkNotizen.AutoSize = true
	Me.chkNotizen.Location = New System.Drawing.Point(26, 52)
	Me.chkNotizen.Name = "chkNotizen"
	Me.chkNotizen.Size = New System.Drawing.Size(62, 17)
	Me.chkNotizen.TabIndex = 3
	Me.chkNotizen.Text = "Notizen"
	Me.chkNotizen.UseVisualStyleBackColor = true
	'
	'chkSelektion
	'
	Me.chkSelektion.AutoSize = true
	Me.chkSelektion.Location = New System.Drawing.Point(26, 75)
	Me.chkSelektion.Name = "chkSelektion"
	Me.chkSelektion.Size = New System.Drawing.Size(70, 17)
	Me.chkSelektion.TabIndex = 2
	Me.chkSelektion.Text = "Selektion"
	Me.chkSelektion.UseVisualStyleBackColor = true
	'
	'chkKontakte
	'
	Me.chkKontakte.AutoSize = true
	Me.chkKontakte.Location = New System.Drawing.Point(26, 29)
	Me.chkKontakte.Name = "chkKontakte"
	Me.chkKontakte.Size = New System.Drawing.Size(69, 17)
	Me.chkKontakte.TabIndex = 1
	Me.chkKontakte.Text = "Kontakte"
	Me.chkKontakte.UseVisualStyleBackColor = true
	'
	'btnKopieren
	'
	Me.btnKopieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	Me.btnKopieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
	Me.btnKopieren.Location = New System.Drawing.Point(72, 292)
	Me.btnKopieren.Name = "btnKopieren"
	Me.btnKopieren.Size = New System.Drawing.Size(100, 23)
	Me.btnKopieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
	Me.btnKopieren.EvrovanClickOnEnter = false
	Me.btnKopieren.EvrovanImageKey = ""
	Me.btnKopieren.TabIndex = 19
	Me.btnKopieren.Text = "&Kopieren"
	Me.btnKopieren.UseVisualStyleBackColor = true
	'
	'btnAbbrechen
	'
	Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
	Me.btnAbbrechen.Location = New System.Drawing.Point(178, 292)
	Me.btnAbbrechen.Name = "btnAbbrechen"
	Me.btnAbbrechen.Size = New System.Drawing.Size(100, 23)
	Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
	Me.btnAbbrechen.EvrovanClickOnEnter = false
	Me.btnAbbrechen.EvrovanImageKey = ""
	Me.btnAbbrechen.TabIndex = 20
	Me.btnAbbrechen.Text = "&Abbrechen"
	Me.btnAbbrechen.UseVisualStyleBackColor = true
	'
	'grpKD
	'
	Me.grpKD.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
				Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
	Me.grpKD.Controls.Add(Me.chkKundendienstAnlage)
	Me.grpKD.Location = New System.Drawing.Point(12, 202)
	Me.grpKD.Name = "grpKD"
	Me.grpKD.Size = New System.Drawing.Size(266, 84)
	Me.grpKD.TabIndex = 21
	Me.grpKD.TabStop = false
	Me.grpKD.Text = "Kundendienst"
	'
	'chkKundendienstAnlage
	'
	Me.chkKundendienstAnlage.Location = New System.Drawing.Point(26, 19)
	Me.chkKundendienstAnlage.Name = "chkKundendienstAnlage"
	Me.chkKundendienstAnlage.Size = New System.Drawing.Size(207, 48)
	Me.chkKundendienstAnlage.TabIndex = 0
	Me.chkKundendienstAnlage.Text = "Kundendienst Ausstattung, Fälligkeiten und Messwerte"
	Me.chkKundendienstAnlage.UseVisualStyleBackColor = true
	'
	'chkDokumente
	'
	Me.chkDokumente.AutoSize = true
	Me.chkDokumente.Location = New System.Drawing.Point(26, 144)
	Me.chkDokumente.Name = "chkDokumente"
	Me.chkDokumente.Size = New System.Drawing.Size(81, 17)
	Me.chkDokumente.TabIndex = 6
	Me.chkDokumente.Text = "Dokumente"
	Me.chkDokumente.UseVisualStyleBackColor = true
	'
	'AdrKopieAuswahl
	'
	Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
	Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
	Me.ClientSize = New System.Drawing.Size(290, 325)
	Me.Controls.Add(Me.grpKD)
	Me.Controls.Add(Me.btnAbbrechen)
	Me.Controls.Add(Me.btnKopieren)
	Me.Controls.Add(Me.GroupBox1)
	Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
	Me.MaximizeBox = false
	Me.MinimizeBox = false
	Me.Name = "AdrKopieAuswahl"
	Me.EvrovanFormBackupLeft = 15
	Me.EvrovanFormBackupTop = 15
	Me.Text = "Adresse kopieren"
	Me.GroupBox1.ResumeLayout(false)
	Me.GroupBox1.PerformLayout
	Me.grpKD.ResumeLayout(false)
	Me.ResumeLayout(false)

End Sub
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
	Friend WithEvents btnKopieren As Quatero.Controls.EvrovanButton
	Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
	Friend WithEvents chkKundendienstAnlage As System.Windows.Forms.CheckBox
	Friend WithEvents grpKD As System.Windows.Forms.GroupBox
	Friend WithEvents chkHyperlinks As System.Windows.Forms.CheckBox
	Friend WithEvents chkInteressen As System.Windows.Forms.CheckBox
	Friend WithEvents chkNotizen As System.Windows.Forms.CheckBox
	Friend WithEvents chkSelektion As System.Windows.Forms.CheckBox
	Friend WithEvents chkKontakte As System.Windows.Forms.CheckBox
	Friend WithEvents chkDokumente As System.Windows.Forms.CheckBox
End Class
