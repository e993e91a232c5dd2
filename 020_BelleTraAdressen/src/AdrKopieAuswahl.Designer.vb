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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrKopieAuswahl))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkDokumente = New System.Windows.Forms.CheckBox()
        Me.chkHyperlinks = New System.Windows.Forms.CheckBox()
        Me.chkInteressen = New System.Windows.Forms.CheckBox()
        Me.chkNotizen = New System.Windows.Forms.CheckBox()
        Me.chkSelektion = New System.Windows.Forms.CheckBox()
        Me.chkKontakte = New System.Windows.Forms.CheckBox()
        Me.btnKopieren = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkDokumente)
        Me.GroupBox1.Controls.Add(Me.chkHyperlinks)
        Me.GroupBox1.Controls.Add(Me.chkInteressen)
        Me.GroupBox1.Controls.Add(Me.chkNotizen)
        Me.GroupBox1.Controls.Add(Me.chkSelektion)
        Me.GroupBox1.Controls.Add(Me.chkKontakte)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(266, 179)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adresse"
        '
        'chkDokumente
        '
        Me.chkDokumente.AutoSize = True
        Me.chkDokumente.Location = New System.Drawing.Point(26, 144)
        Me.chkDokumente.Name = "chkDokumente"
        Me.chkDokumente.Size = New System.Drawing.Size(81, 17)
        Me.chkDokumente.TabIndex = 6
        Me.chkDokumente.Text = "Dokumente"
        Me.chkDokumente.UseVisualStyleBackColor = True
        '
        'chkHyperlinks
        '
        Me.chkHyperlinks.AutoSize = True
        Me.chkHyperlinks.Location = New System.Drawing.Point(26, 121)
        Me.chkHyperlinks.Name = "chkHyperlinks"
        Me.chkHyperlinks.Size = New System.Drawing.Size(75, 17)
        Me.chkHyperlinks.TabIndex = 5
        Me.chkHyperlinks.Text = "Hyperlinks"
        Me.chkHyperlinks.UseVisualStyleBackColor = True
        '
        'chkInteressen
        '
        Me.chkInteressen.AutoSize = True
        Me.chkInteressen.Location = New System.Drawing.Point(26, 98)
        Me.chkInteressen.Name = "chkInteressen"
        Me.chkInteressen.Size = New System.Drawing.Size(75, 17)
        Me.chkInteressen.TabIndex = 4
        Me.chkInteressen.Text = "Interessen"
        Me.chkInteressen.UseVisualStyleBackColor = True
        '
        'chkNotizen
        '
        Me.chkNotizen.AutoSize = True
        Me.chkNotizen.Location = New System.Drawing.Point(26, 52)
        Me.chkNotizen.Name = "chkNotizen"
        Me.chkNotizen.Size = New System.Drawing.Size(62, 17)
        Me.chkNotizen.TabIndex = 3
        Me.chkNotizen.Text = "Notizen"
        Me.chkNotizen.UseVisualStyleBackColor = True
        '
        'chkSelektion
        '
        Me.chkSelektion.AutoSize = True
        Me.chkSelektion.Location = New System.Drawing.Point(26, 75)
        Me.chkSelektion.Name = "chkSelektion"
        Me.chkSelektion.Size = New System.Drawing.Size(70, 17)
        Me.chkSelektion.TabIndex = 2
        Me.chkSelektion.Text = "Selektion"
        Me.chkSelektion.UseVisualStyleBackColor = True
        '
        'chkKontakte
        '
        Me.chkKontakte.AutoSize = True
        Me.chkKontakte.Location = New System.Drawing.Point(26, 29)
        Me.chkKontakte.Name = "chkKontakte"
        Me.chkKontakte.Size = New System.Drawing.Size(69, 17)
        Me.chkKontakte.TabIndex = 1
        Me.chkKontakte.Text = "Kontakte"
        Me.chkKontakte.UseVisualStyleBackColor = True
        '
        'btnKopieren
        '
        Me.btnKopieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKopieren.BackColor = System.Drawing.Color.White
        Me.btnKopieren.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnKopieren.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnKopieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnKopieren.ForeColor = System.Drawing.Color.Black
        Me.btnKopieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKopieren.Location = New System.Drawing.Point(72, 197)
        Me.btnKopieren.Name = "btnKopieren"
        Me.btnKopieren.Size = New System.Drawing.Size(100, 23)
        Me.btnKopieren.TabIndex = 19
        Me.btnKopieren.Text = "&Kopieren"
        Me.btnKopieren.TextColor = System.Drawing.Color.Black
        Me.btnKopieren.UseVisualStyleBackColor = True
        Me.btnKopieren.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnKopieren.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnKopieren.Belletra_BorderRadius = 3
        Me.btnKopieren.Belletra_BorderSize = 1
        Me.btnKopieren.Belletra_UseCustomFlatDesign = False
        Me.btnKopieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKopieren.EvrovanClickOnEnter = False
        Me.btnKopieren.EvrovanImageKey = ""
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(178, 197)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(100, 23)
        Me.btnAbbrechen.TabIndex = 20
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 0
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        '
        'AdrKopieAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(290, 230)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnKopieren)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrKopieAuswahl"
        Me.Text = "Adresse kopieren"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnKopieren As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkHyperlinks As CheckBox
    Friend WithEvents chkInteressen As CheckBox
    Friend WithEvents chkNotizen As CheckBox
    Friend WithEvents chkSelektion As CheckBox
    Friend WithEvents chkKontakte As CheckBox
    Friend WithEvents chkDokumente As CheckBox
End Class
