<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lager_KalkualtionVK
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Forms Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Forms Designer
    'It can be modified using the Forms Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label()
        Me.cbxHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnBerechnen = New Quatero.Controls.EvrovanButton()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Von = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Aufschlag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PreisArt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Bezeichnung, Me.Von, Me.Bis, Me.Aufschlag, Me.PreisArt, Me.ID})
        Me.grdArtikel.Location = New System.Drawing.Point(10, 110)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.Size = New System.Drawing.Size(489, 294)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = ""
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdArtikel.TabIndex = 0
        '
        'lblUGS_VonHKZ
        '
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(46, 34)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 117
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxHKZ
        '
        Me.cbxHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.BindedControl = Nothing
        Me.cbxHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fisso3D
        Me.cbxHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ.ColumnNum = CType(4, Short)
        Me.cbxHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbxHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ.DisplayMember = "Text"
        Me.cbxHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cbxHKZ.DropDownWidth = 400
        Me.cbxHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.GridLineHorizontal = False
        Me.cbxHKZ.GridLineVertical = False
        Me.cbxHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.CaricaSubito
        Me.cbxHKZ.Location = New System.Drawing.Point(132, 30)
        Me.cbxHKZ.ManagingFastMouseMoving = True
        Me.cbxHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ.Name = "cbxHKZ"
        Me.cbxHKZ.SelectedItem = Nothing
        Me.cbxHKZ.SelectedValue = Nothing
        Me.cbxHKZ.Size = New System.Drawing.Size(107, 21)
        Me.cbxHKZ.TabIndex = 116
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnBerechnen)
        Me.GroupBox1.Controls.Add(Me.cbxHKZ)
        Me.GroupBox1.Controls.Add(Me.lblUGS_VonHKZ)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(486, 65)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        '
        'btnBerechnen
        '
        Me.btnBerechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBerechnen.Location = New System.Drawing.Point(245, 19)
        Me.btnBerechnen.Name = "btnBerechnen"
        Me.btnBerechnen.Size = New System.Drawing.Size(105, 32)
        Me.btnBerechnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnBerechnen.EvrovanClickOnEnter = False
        Me.btnBerechnen.EvrovanImageKey = Nothing
        Me.btnBerechnen.TabIndex = 120
        Me.btnBerechnen.Text = "Berechnen"
        Me.btnBerechnen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBerechnen.UseVisualStyleBackColor = True
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 200
        '
        'Von
        '
        Me.Von.DataPropertyName = "Von"
        Me.Von.HeaderText = "Von"
        Me.Von.Name = "Von"
        Me.Von.Width = 75
        '
        'Bis
        '
        Me.Bis.DataPropertyName = "Bis"
        Me.Bis.HeaderText = "Bis"
        Me.Bis.Name = "Bis"
        Me.Bis.Width = 75
        '
        'Aufschlag
        '
        Me.Aufschlag.DataPropertyName = "Aufschlag"
        Me.Aufschlag.HeaderText = "Aufschlag %"
        Me.Aufschlag.Name = "Aufschlag"
        Me.Aufschlag.Width = 75
        '
        'PreisArt
        '
        Me.PreisArt.DataPropertyName = "PreisArt"
        Me.PreisArt.HeaderText = "PreisArt"
        Me.PreisArt.Name = "PreisArt"
        Me.PreisArt.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'Lager_KalkualtionVK
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(510, 416)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.grdArtikel)
        Me.Name = "Lager_KalkualtionVK"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Artikel VK Check"
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lblUGS_VonHKZ As System.Windows.Forms.Label
    Friend WithEvents cbxHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnBerechnen As Quatero.Controls.EvrovanButton
    Friend WithEvents Bezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents Von As DataGridViewTextBoxColumn
    Friend WithEvents Bis As DataGridViewTextBoxColumn
    Friend WithEvents Aufschlag As DataGridViewTextBoxColumn
    Friend WithEvents PreisArt As DataGridViewTextBoxColumn
    Friend WithEvents ID As DataGridViewTextBoxColumn
End Class
