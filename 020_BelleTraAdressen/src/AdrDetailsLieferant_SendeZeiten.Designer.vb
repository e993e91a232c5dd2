<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsLieferant_SendeZeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsLieferant_SendeZeiten))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnMinus = New Quatero.Controls.EvrovanButton()
        Me.grdZeiten = New Quatero.Controls.EvrovanDataGridView()
        Me.clmZeit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmSamstag = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmPrüfen = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.chkSamstag = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnZuweisen = New Quatero.Controls.EvrovanButton()
        Me.dtp_Zeit = New System.Windows.Forms.DateTimePicker()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblPruefenNach2 = New System.Windows.Forms.Label()
        Me.txtPruefenMinuten = New Quatero.Controls.EvrovanTextBox()
        Me.lblPruefenNach1 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnMinus)
        Me.GroupBox1.Controls.Add(Me.grdZeiten)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 126)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(526, 244)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Definierte Zeiten für diesen Lieferanten"
        '
        'btnMinus
        '
        Me.btnMinus.BackColor = System.Drawing.Color.White
        Me.btnMinus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnMinus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnMinus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMinus.ForeColor = System.Drawing.Color.Black
        Me.btnMinus.Image = CType(resources.GetObject("btnMinus.Image"), System.Drawing.Image)
        Me.btnMinus.Location = New System.Drawing.Point(6, 179)
        Me.btnMinus.Name = "btnMinus"
        Me.btnMinus.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnMinus.Size = New System.Drawing.Size(24, 22)
        Me.btnMinus.TabIndex = 4
        Me.btnMinus.TextColor = System.Drawing.Color.Black
        Me.btnMinus.UseVisualStyleBackColor = False
        Me.btnMinus.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnMinus.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnMinus.Belletra_BorderRadius = 3
        Me.btnMinus.Belletra_BorderSize = 1
        Me.btnMinus.Belletra_UseCustomFlatDesign = False
        Me.btnMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnMinus.EvrovanClickOnEnter = False
        Me.btnMinus.EvrovanImageKey = "Minus"
        '
        'grdZeiten
        '
        Me.grdZeiten.AllowUserToAddRows = False
        Me.grdZeiten.AllowUserToDeleteRows = False
        Me.grdZeiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmZeit, Me.clmSamstag, Me.clmPrüfen, Me.clmID})
        Me.grdZeiten.Location = New System.Drawing.Point(6, 19)
        Me.grdZeiten.MultiSelect = False
        Me.grdZeiten.Name = "grdZeiten"
        Me.grdZeiten.ReadOnly = True
        Me.grdZeiten.RowHeadersVisible = False
        Me.grdZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZeiten.Size = New System.Drawing.Size(387, 154)
        Me.grdZeiten.TabIndex = 1
        Me.grdZeiten.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "Vorgang"
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "Vorgangsart"
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "Rechnung"
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "Erfasst"
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "Bearbeitet"
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "Gesamtbetrag"
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "LS_Betrag"
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "Bezahlt"
        BelletraDataGridViewDefaultColumn8.Width = 50
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "öffnen"
        BelletraDataGridViewDefaultColumn9.Width = 30
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdZeiten.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdZeiten.EvrovanDGVEditColumns = Nothing
        Me.grdZeiten.EvrovanDGVRegistryKey = "ADR_Details_Rg_KopfDaten"
        Me.grdZeiten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        '
        'clmZeit
        '
        Me.clmZeit.DataPropertyName = "Zeit"
        Me.clmZeit.HeaderText = "Zeit"
        Me.clmZeit.Name = "clmZeit"
        Me.clmZeit.ReadOnly = True
        '
        'clmSamstag
        '
        Me.clmSamstag.DataPropertyName = "Samstag"
        Me.clmSamstag.HeaderText = "Samstag"
        Me.clmSamstag.Name = "clmSamstag"
        Me.clmSamstag.ReadOnly = True
        '
        'clmPrüfen
        '
        Me.clmPrüfen.DataPropertyName = "PrüfenVerzögerung"
        Me.clmPrüfen.HeaderText = "Prüfen nach Minuten"
        Me.clmPrüfen.Name = "clmPrüfen"
        Me.clmPrüfen.ReadOnly = True
        Me.clmPrüfen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmPrüfen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmID
        '
        Me.clmID.DataPropertyName = "ID"
        Me.clmID.HeaderText = "ID"
        Me.clmID.Name = "clmID"
        Me.clmID.ReadOnly = True
        Me.clmID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmID.Visible = False
        '
        'chkSamstag
        '
        Me.chkSamstag.AutoSize = True
        Me.chkSamstag.Location = New System.Drawing.Point(152, 62)
        Me.chkSamstag.Name = "chkSamstag"
        Me.chkSamstag.Size = New System.Drawing.Size(15, 14)
        Me.chkSamstag.TabIndex = 8
        Me.chkSamstag.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(29, 35)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Neue Zeit"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(96, 63)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Samstag"
        '
        'btnZuweisen
        '
        Me.btnZuweisen.BackColor = System.Drawing.Color.White
        Me.btnZuweisen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnZuweisen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnZuweisen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZuweisen.ForeColor = System.Drawing.Color.Black
        Me.btnZuweisen.Image = CType(resources.GetObject("btnZuweisen.Image"), System.Drawing.Image)
        Me.btnZuweisen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZuweisen.Location = New System.Drawing.Point(400, 22)
        Me.btnZuweisen.Name = "btnZuweisen"
        Me.btnZuweisen.Size = New System.Drawing.Size(96, 32)
        Me.btnZuweisen.TabIndex = 3
        Me.btnZuweisen.Text = "Eintragen"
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
        'dtp_Zeit
        '
        Me.dtp_Zeit.CustomFormat = "HH:mm"
        Me.dtp_Zeit.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_Zeit.Location = New System.Drawing.Point(89, 31)
        Me.dtp_Zeit.Name = "dtp_Zeit"
        Me.dtp_Zeit.ShowUpDown = True
        Me.dtp_Zeit.Size = New System.Drawing.Size(78, 20)
        Me.dtp_Zeit.TabIndex = 9
        Me.dtp_Zeit.UseWaitCursor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblPruefenNach2)
        Me.GroupBox3.Controls.Add(Me.txtPruefenMinuten)
        Me.GroupBox3.Controls.Add(Me.lblPruefenNach1)
        Me.GroupBox3.Controls.Add(Me.dtp_Zeit)
        Me.GroupBox3.Controls.Add(Me.btnZuweisen)
        Me.GroupBox3.Controls.Add(Me.chkSamstag)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox3.MinimumSize = New System.Drawing.Size(365, 93)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(526, 93)
        Me.GroupBox3.TabIndex = 10
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Neue Zeiten definieren - automatisches Bestellen"
        '
        'lblPruefenNach2
        '
        Me.lblPruefenNach2.AutoSize = True
        Me.lblPruefenNach2.Location = New System.Drawing.Point(297, 35)
        Me.lblPruefenNach2.Name = "lblPruefenNach2"
        Me.lblPruefenNach2.Size = New System.Drawing.Size(45, 13)
        Me.lblPruefenNach2.TabIndex = 12
        Me.lblPruefenNach2.Text = "Minuten"
        '
        'txtPruefenMinuten
        '
        Me.txtPruefenMinuten.Location = New System.Drawing.Point(263, 31)
        Me.txtPruefenMinuten.MaxLength = 40
        Me.txtPruefenMinuten.Name = "txtPruefenMinuten"
        Me.txtPruefenMinuten.Size = New System.Drawing.Size(26, 20)
        Me.txtPruefenMinuten.TabIndex = 11
        Me.txtPruefenMinuten.EvrovanDataBoundProzentBox = False
        Me.txtPruefenMinuten.EvrovanFormatEnabled = False
        Me.txtPruefenMinuten.EvrovanFormatString = "#,##0,00"
        Me.txtPruefenMinuten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPruefenMinuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPruefenMinuten.EvrovanOnFocusTextSelected = False
        Me.txtPruefenMinuten.EvrovanProzentAusgabeAktivieren = False
        Me.txtPruefenMinuten.EvrovanProzentText = "0,00000"
        Me.txtPruefenMinuten.EvrovanSetDefaultValue = True
        Me.txtPruefenMinuten.EvrovanWinContextMenuEnabled = True
        '
        'lblPruefenNach1
        '
        Me.lblPruefenNach1.AutoSize = True
        Me.lblPruefenNach1.Location = New System.Drawing.Point(194, 35)
        Me.lblPruefenNach1.Name = "lblPruefenNach1"
        Me.lblPruefenNach1.Size = New System.Drawing.Size(65, 13)
        Me.lblPruefenNach1.TabIndex = 10
        Me.lblPruefenNach1.Text = "Prüfen nach"
        '
        'AdrDetailsLieferant_SendeZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(550, 379)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsLieferant_SendeZeiten"
        Me.Text = "Zeiten für das automatische Senden setzen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnZuweisen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkSamstag As System.Windows.Forms.CheckBox
    Friend WithEvents dtp_Zeit As System.Windows.Forms.DateTimePicker
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdZeiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents clmZeit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmSamstag As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmPrüfen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents lblPruefenNach1 As System.Windows.Forms.Label
    Friend WithEvents lblPruefenNach2 As System.Windows.Forms.Label
    Friend WithEvents txtPruefenMinuten As Quatero.Controls.EvrovanTextBox
End Class
