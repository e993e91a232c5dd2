<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelWord
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelWord))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkELOÜbergabe = New System.Windows.Forms.CheckBox()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.cmbDokument = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkELOÜbergabe)
        Me.GroupBox1.Controls.Add(Me.btnVorschau)
        Me.GroupBox1.Controls.Add(Me.btnDrucken)
        Me.GroupBox1.Controls.Add(Me.cmbDokument)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Word"
        '
        'chkELOÜbergabe
        '
        Me.chkELOÜbergabe.AutoSize = True
        Me.chkELOÜbergabe.Checked = True
        Me.chkELOÜbergabe.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkELOÜbergabe.Location = New System.Drawing.Point(22, 63)
        Me.chkELOÜbergabe.Name = "chkELOÜbergabe"
        Me.chkELOÜbergabe.Size = New System.Drawing.Size(97, 17)
        Me.chkELOÜbergabe.TabIndex = 16
        Me.chkELOÜbergabe.Text = "ELO Übergabe"
        Me.chkELOÜbergabe.UseVisualStyleBackColor = True
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.BackColor = System.Drawing.Color.White
        Me.btnVorschau.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnVorschau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnVorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVorschau.ForeColor = System.Drawing.Color.Black
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(314, 19)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.TabIndex = 14
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextColor = System.Drawing.Color.Black
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = False
        Me.btnVorschau.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnVorschau.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnVorschau.Belletra_BorderRadius = 0
        Me.btnVorschau.Belletra_BorderSize = 1
        Me.btnVorschau.Belletra_UseCustomFlatDesign = False
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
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
        Me.btnDrucken.Location = New System.Drawing.Point(421, 19)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.TabIndex = 13
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextColor = System.Drawing.Color.Black
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = False
        Me.btnDrucken.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnDrucken.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnDrucken.Belletra_BorderRadius = 0
        Me.btnDrucken.Belletra_BorderSize = 1
        Me.btnDrucken.Belletra_UseCustomFlatDesign = False
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        '
        'cmbDokument
        '
        Me.cmbDokument.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbDokument.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbDokument.ArrowColor = System.Drawing.Color.Black
        Me.cmbDokument.BindedControl = Nothing
        Me.cmbDokument.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.SINGOLO
        Me.cmbDokument.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbDokument.ColumnNum = 4
        Me.cmbDokument.ColumnWidth = "120; 40;100;120"
        Me.cmbDokument.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbDokument.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbDokument.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbDokument.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbDokument.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbDokument.DisplayMember = "Text"
        Me.cmbDokument.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbDokument.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbDokument.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbDokument.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DROPDOWNLIST
        Me.cmbDokument.DropDownWidth = 400
        Me.cmbDokument.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbDokument.GridLineHorizontal = True
        Me.cmbDokument.GridLineVertical = True
        Me.cmbDokument.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.ST_LISTA
        Me.cmbDokument.Location = New System.Drawing.Point(77, 27)
        Me.cmbDokument.ManagingFastMouseMoving = True
        Me.cmbDokument.ManagingFastMouseMovingInterval = 30
        Me.cmbDokument.Name = "cmbDokument"
        Me.cmbDokument.SelectedItem = Nothing
        Me.cmbDokument.SelectedValue = Nothing
        Me.cmbDokument.Size = New System.Drawing.Size(202, 21)
        Me.cmbDokument.TabIndex = 12
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(56, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Dokument"
        '
        'AdrStapelWord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrStapelWord"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbDokument As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents chkELOÜbergabe As System.Windows.Forms.CheckBox
End Class
