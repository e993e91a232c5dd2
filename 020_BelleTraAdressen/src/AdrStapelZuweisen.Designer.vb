<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelZuweisen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelZuweisen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnNummernÄndernStapel = New Quatero.Controls.EvrovanButton()
        Me.dtpZuweisen = New Quatero.Controls.EvrovanDateTimePicker()
        Me.chkZuweisen = New System.Windows.Forms.CheckBox()
        Me.txtZuweisen = New Quatero.Controls.EvrovanTextBox()
        Me.cmbFeld = New Quatero.Controls.EvrovanComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnZuweisen = New Quatero.Controls.EvrovanButton()
        Me.BelletraButton1 = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.BelletraButton1)
        Me.GroupBox1.Controls.Add(Me.btnNummernÄndernStapel)
        Me.GroupBox1.Controls.Add(Me.dtpZuweisen)
        Me.GroupBox1.Controls.Add(Me.chkZuweisen)
        Me.GroupBox1.Controls.Add(Me.txtZuweisen)
        Me.GroupBox1.Controls.Add(Me.cmbFeld)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.btnZuweisen)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(532, 155)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Zuweisen"
        '
        'btnNummernÄndernStapel
        '
        Me.btnNummernÄndernStapel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNummernÄndernStapel.BackColor = System.Drawing.Color.White
        Me.btnNummernÄndernStapel.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNummernÄndernStapel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNummernÄndernStapel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNummernÄndernStapel.ForeColor = System.Drawing.Color.Black
        Me.btnNummernÄndernStapel.Image = CType(resources.GetObject("btnNummernÄndernStapel.Image"), System.Drawing.Image)
        Me.btnNummernÄndernStapel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNummernÄndernStapel.Location = New System.Drawing.Point(344, 56)
        Me.btnNummernÄndernStapel.Name = "btnNummernÄndernStapel"
        Me.btnNummernÄndernStapel.Size = New System.Drawing.Size(182, 30)
        Me.btnNummernÄndernStapel.TabIndex = 10
        Me.btnNummernÄndernStapel.Text = "Nummern im Stapel ändern"
        Me.btnNummernÄndernStapel.TextColor = System.Drawing.Color.Black
        Me.btnNummernÄndernStapel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNummernÄndernStapel.UseVisualStyleBackColor = False
        Me.btnNummernÄndernStapel.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNummernÄndernStapel.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNummernÄndernStapel.Belletra_BorderRadius = 0
        Me.btnNummernÄndernStapel.Belletra_BorderSize = 1
        Me.btnNummernÄndernStapel.Belletra_UseCustomFlatDesign = False
        Me.btnNummernÄndernStapel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNummernÄndernStapel.EvrovanClickOnEnter = False
        Me.btnNummernÄndernStapel.EvrovanImageKey = "Zuweisen"
        '
        'dtpZuweisen
        '
        Me.dtpZuweisen.CustomFormat = "dd.MM.yyyy HH:mm:ss"
        Me.dtpZuweisen.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpZuweisen.Location = New System.Drawing.Point(75, 50)
        Me.dtpZuweisen.Name = "dtpZuweisen"
        Me.dtpZuweisen.Size = New System.Drawing.Size(151, 20)
        Me.dtpZuweisen.TabIndex = 9
        Me.dtpZuweisen.ValueChangedCallback = Nothing
        Me.dtpZuweisen.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpZuweisen.Visible = False
        '
        'chkZuweisen
        '
        Me.chkZuweisen.AutoSize = True
        Me.chkZuweisen.Location = New System.Drawing.Point(75, 55)
        Me.chkZuweisen.Name = "chkZuweisen"
        Me.chkZuweisen.Size = New System.Drawing.Size(15, 14)
        Me.chkZuweisen.TabIndex = 8
        Me.chkZuweisen.UseVisualStyleBackColor = True
        Me.chkZuweisen.Visible = False
        '
        'txtZuweisen
        '
        Me.txtZuweisen.Location = New System.Drawing.Point(75, 53)
        Me.txtZuweisen.MaxLength = 240
        Me.txtZuweisen.Name = "txtZuweisen"
        Me.txtZuweisen.Size = New System.Drawing.Size(150, 20)
        Me.txtZuweisen.TabIndex = 7
        Me.txtZuweisen.EvrovanDataBoundProzentBox = False
        Me.txtZuweisen.EvrovanFormatEnabled = False
        Me.txtZuweisen.EvrovanFormatString = "#,##0.00"
        Me.txtZuweisen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZuweisen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZuweisen.EvrovanOnFocusTextSelected = False
        Me.txtZuweisen.EvrovanProzentAusgabeAktivieren = False
        Me.txtZuweisen.EvrovanProzentText = "0,00000"
        Me.txtZuweisen.EvrovanSetDefaultValue = True
        Me.txtZuweisen.EvrovanWinContextMenuEnabled = True
        '
        'cmbFeld
        '
        Me.cmbFeld.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFeld.FormattingEnabled = True
        Me.cmbFeld.Location = New System.Drawing.Point(74, 25)
        Me.cmbFeld.Name = "cmbFeld"
        Me.cmbFeld.Size = New System.Drawing.Size(151, 21)
        Me.cmbFeld.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(38, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Wert"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Feld"
        '
        'btnZuweisen
        '
        Me.btnZuweisen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnZuweisen.BackColor = System.Drawing.Color.White
        Me.btnZuweisen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnZuweisen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZuweisen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZuweisen.ForeColor = System.Drawing.Color.Black
        Me.btnZuweisen.Image = CType(resources.GetObject("btnZuweisen.Image"), System.Drawing.Image)
        Me.btnZuweisen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZuweisen.Location = New System.Drawing.Point(430, 19)
        Me.btnZuweisen.Name = "btnZuweisen"
        Me.btnZuweisen.Size = New System.Drawing.Size(96, 30)
        Me.btnZuweisen.TabIndex = 3
        Me.btnZuweisen.Text = "Zuweisen"
        Me.btnZuweisen.TextColor = System.Drawing.Color.Black
        Me.btnZuweisen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnZuweisen.UseVisualStyleBackColor = False
        Me.btnZuweisen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnZuweisen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnZuweisen.Belletra_BorderRadius = 0
        Me.btnZuweisen.Belletra_BorderSize = 1
        Me.btnZuweisen.Belletra_UseCustomFlatDesign = False
        Me.btnZuweisen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnZuweisen.EvrovanClickOnEnter = False
        Me.btnZuweisen.EvrovanImageKey = "Zuweisen"
        '
        'BelletraButton1
        '
        Me.BelletraButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BelletraButton1.BackColor = System.Drawing.Color.White
        Me.BelletraButton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.BelletraButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.BelletraButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BelletraButton1.ForeColor = System.Drawing.Color.Black
        Me.BelletraButton1.Image = CType(resources.GetObject("BelletraButton1.Image"), System.Drawing.Image)
        Me.BelletraButton1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.BelletraButton1.Location = New System.Drawing.Point(344, 92)
        Me.BelletraButton1.Name = "BelletraButton1"
        Me.BelletraButton1.Size = New System.Drawing.Size(182, 30)
        Me.BelletraButton1.TabIndex = 11
        Me.BelletraButton1.Text = "Nummern im Stapel addieren"
        Me.BelletraButton1.TextColor = System.Drawing.Color.Black
        Me.BelletraButton1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.BelletraButton1.UseVisualStyleBackColor = False
        Me.BelletraButton1.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.BelletraButton1.Belletra_BorderColor = System.Drawing.Color.Black
        Me.BelletraButton1.Belletra_BorderRadius = 0
        Me.BelletraButton1.Belletra_BorderSize = 1
        Me.BelletraButton1.Belletra_UseCustomFlatDesign = False
        Me.BelletraButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.BelletraButton1.EvrovanClickOnEnter = False
        Me.BelletraButton1.EvrovanImageKey = "Zuweisen"
        '
        'AdrStapelZuweisen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(556, 166)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrStapelZuweisen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZuweisen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbFeld As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnZuweisen As Quatero.Controls.EvrovanButton
    Friend WithEvents dtpZuweisen As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents chkZuweisen As System.Windows.Forms.CheckBox
    Friend WithEvents btnNummernÄndernStapel As Quatero.Controls.EvrovanButton
    Friend WithEvents BelletraButton1 As Quatero.Controls.EvrovanButton
End Class
