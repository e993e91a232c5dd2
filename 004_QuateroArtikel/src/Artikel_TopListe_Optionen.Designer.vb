<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_TopListe_Optionen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_TopListe_Optionen))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.tbxHandelUrsprung = New Quatero.Controls.EvrovanTextBox()
        Me.tbxPraefUrsprung = New Quatero.Controls.EvrovanTextBox()
        Me.tbxeCI = New Quatero.Controls.EvrovanTextBox()
        Me.chkNachLand = New System.Windows.Forms.CheckBox()
        Me.chkNachGewicht = New System.Windows.Forms.CheckBox()
        Me.btnStartTopListe = New Quatero.Controls.EvrovanButton()
        Me.grpMerkmale = New Quatero.Controls.EvrovanGroupBox()
        Me.DatenPlus = New Quatero.Controls.EvrovanButton()
        Me.btnAlleMerkmaleLöschen = New Quatero.Controls.EvrovanButton()
        Me.bNavMerkmale = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdMerkmale = New Quatero.Controls.EvrovanDataGridView()
        Me.colMerkmale_Bezeichnung = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.DatenMinus = New Quatero.Controls.EvrovanButton()
        Me.BS_Merkmale = New System.Windows.Forms.BindingSource(Me.components)
        Me.colMerkmale_ProgID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.grpMerkmale.SuspendLayout()
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavMerkmale.SuspendLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Merkmale, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxHandelUrsprung)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPraefUrsprung)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxeCI)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkNachLand)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(358, 119)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zusammenfassen nach"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(21, 92)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(160, 20)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 78
        Me.EvrovanLabel3.Text = "Handelsrechtlicher Ursprung"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(21, 68)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(160, 20)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 77
        Me.EvrovanLabel2.Text = "Präferenzieller Ursprung"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(81, 42)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(100, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 76
        Me.EvrovanLabel1.Text = "eCI@ss"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxHandelUrsprung
        '
        Me.tbxHandelUrsprung.Location = New System.Drawing.Point(187, 93)
        Me.tbxHandelUrsprung.Name = "tbxHandelUrsprung"
        Me.tbxHandelUrsprung.Size = New System.Drawing.Size(100, 20)
        Me.tbxHandelUrsprung.EvrovanDataBoundProzentBox = False
        Me.tbxHandelUrsprung.EvrovanFormatEnabled = False
        Me.tbxHandelUrsprung.EvrovanFormatString = "#,##0.00"
        Me.tbxHandelUrsprung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHandelUrsprung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHandelUrsprung.EvrovanOnFocusTextSelected = False
        Me.tbxHandelUrsprung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHandelUrsprung.EvrovanProzentText = "0,00000"
        Me.tbxHandelUrsprung.EvrovanWinContextMenuEnabled = True
        Me.tbxHandelUrsprung.TabIndex = 75
        '
        'tbxPraefUrsprung
        '
        Me.tbxPraefUrsprung.Location = New System.Drawing.Point(187, 68)
        Me.tbxPraefUrsprung.Name = "tbxPraefUrsprung"
        Me.tbxPraefUrsprung.Size = New System.Drawing.Size(100, 20)
        Me.tbxPraefUrsprung.EvrovanDataBoundProzentBox = False
        Me.tbxPraefUrsprung.EvrovanFormatEnabled = False
        Me.tbxPraefUrsprung.EvrovanFormatString = "#,##0.00"
        Me.tbxPraefUrsprung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPraefUrsprung.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPraefUrsprung.EvrovanOnFocusTextSelected = False
        Me.tbxPraefUrsprung.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPraefUrsprung.EvrovanProzentText = "0,00000"
        Me.tbxPraefUrsprung.EvrovanWinContextMenuEnabled = True
        Me.tbxPraefUrsprung.TabIndex = 74
        '
        'tbxeCI
        '
        Me.tbxeCI.Location = New System.Drawing.Point(187, 42)
        Me.tbxeCI.Name = "tbxeCI"
        Me.tbxeCI.Size = New System.Drawing.Size(100, 20)
        Me.tbxeCI.EvrovanDataBoundProzentBox = False
        Me.tbxeCI.EvrovanFormatEnabled = False
        Me.tbxeCI.EvrovanFormatString = "#,##0.00"
        Me.tbxeCI.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxeCI.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxeCI.EvrovanOnFocusTextSelected = False
        Me.tbxeCI.EvrovanProzentAusgabeAktivieren = False
        Me.tbxeCI.EvrovanProzentText = "0,00000"
        Me.tbxeCI.EvrovanWinContextMenuEnabled = True
        Me.tbxeCI.TabIndex = 73
        '
        'chkNachLand
        '
        Me.chkNachLand.AutoSize = True
        Me.chkNachLand.BackColor = System.Drawing.Color.Transparent
        Me.chkNachLand.Location = New System.Drawing.Point(126, 19)
        Me.chkNachLand.Name = "chkNachLand"
        Me.chkNachLand.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNachLand.Size = New System.Drawing.Size(77, 17)
        Me.chkNachLand.TabIndex = 71
        Me.chkNachLand.Text = "nach Land"
        Me.chkNachLand.UseVisualStyleBackColor = False
        '
        'chkNachGewicht
        '
        Me.chkNachGewicht.AutoSize = True
        Me.chkNachGewicht.BackColor = System.Drawing.Color.Transparent
        Me.chkNachGewicht.Location = New System.Drawing.Point(96, 137)
        Me.chkNachGewicht.Name = "chkNachGewicht"
        Me.chkNachGewicht.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkNachGewicht.Size = New System.Drawing.Size(119, 17)
        Me.chkNachGewicht.TabIndex = 72
        Me.chkNachGewicht.Text = "Gewicht berechnen"
        Me.chkNachGewicht.UseVisualStyleBackColor = False
        '
        'btnStartTopListe
        '
        Me.btnStartTopListe.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStartTopListe.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStartTopListe.Location = New System.Drawing.Point(265, 451)
        Me.btnStartTopListe.Name = "btnStartTopListe"
        Me.btnStartTopListe.Size = New System.Drawing.Size(105, 32)
        Me.btnStartTopListe.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStartTopListe.EvrovanClickOnEnter = False
        Me.btnStartTopListe.EvrovanImageKey = ""
        Me.btnStartTopListe.TabIndex = 20
        Me.btnStartTopListe.Text = "Start"
        Me.btnStartTopListe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStartTopListe.UseVisualStyleBackColor = True
        '
        'grpMerkmale
        '
        Me.grpMerkmale.Controls.Add(Me.DatenPlus)
        Me.grpMerkmale.Controls.Add(Me.btnAlleMerkmaleLöschen)
        Me.grpMerkmale.Controls.Add(Me.bNavMerkmale)
        Me.grpMerkmale.Controls.Add(Me.grdMerkmale)
        Me.grpMerkmale.Controls.Add(Me.DatenMinus)
        Me.grpMerkmale.Location = New System.Drawing.Point(12, 160)
        Me.grpMerkmale.Name = "grpMerkmale"
        Me.grpMerkmale.Size = New System.Drawing.Size(358, 285)
        Me.grpMerkmale.EvrovanScalingEnabled = True
        Me.grpMerkmale.TabIndex = 73
        Me.grpMerkmale.TabStop = False
        Me.grpMerkmale.Text = "Merkmale"
        '
        'DatenPlus
        '
        Me.DatenPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenPlus.Image = CType(resources.GetObject("DatenPlus.Image"), System.Drawing.Image)
        Me.DatenPlus.Location = New System.Drawing.Point(8, 255)
        Me.DatenPlus.Name = "DatenPlus"
        Me.DatenPlus.Size = New System.Drawing.Size(26, 24)
        Me.DatenPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.DatenPlus.EvrovanClickOnEnter = False
        Me.DatenPlus.EvrovanImageKey = "Plus"
        Me.DatenPlus.TabIndex = 79
        Me.DatenPlus.UseVisualStyleBackColor = True
        '
        'btnAlleMerkmaleLöschen
        '
        Me.btnAlleMerkmaleLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlleMerkmaleLöschen.Image = CType(resources.GetObject("btnAlleMerkmaleLöschen.Image"), System.Drawing.Image)
        Me.btnAlleMerkmaleLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlleMerkmaleLöschen.Location = New System.Drawing.Point(247, 247)
        Me.btnAlleMerkmaleLöschen.Name = "btnAlleMerkmaleLöschen"
        Me.btnAlleMerkmaleLöschen.Size = New System.Drawing.Size(105, 32)
        Me.btnAlleMerkmaleLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleMerkmaleLöschen.EvrovanClickOnEnter = False
        Me.btnAlleMerkmaleLöschen.EvrovanImageKey = "Minus"
        Me.btnAlleMerkmaleLöschen.TabIndex = 78
        Me.btnAlleMerkmaleLöschen.Text = "Alle löschen"
        Me.btnAlleMerkmaleLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAlleMerkmaleLöschen.UseVisualStyleBackColor = True
        '
        'bNavMerkmale
        '
        Me.bNavMerkmale.AddNewItem = Nothing
        Me.bNavMerkmale.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavMerkmale.AutoSize = False
        Me.bNavMerkmale.CountItem = Me.BindingNavigatorCountItem
        Me.bNavMerkmale.CountItemFormat = "{0} Sätze"
        Me.bNavMerkmale.DeleteItem = Nothing
        Me.bNavMerkmale.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavMerkmale.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavMerkmale.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavMerkmale.Location = New System.Drawing.Point(8, 222)
        Me.bNavMerkmale.MoveFirstItem = Nothing
        Me.bNavMerkmale.MoveLastItem = Nothing
        Me.bNavMerkmale.MoveNextItem = Nothing
        Me.bNavMerkmale.MovePreviousItem = Nothing
        Me.bNavMerkmale.Name = "bNavMerkmale"
        Me.bNavMerkmale.PositionItem = Nothing
        Me.bNavMerkmale.Size = New System.Drawing.Size(344, 24)
        Me.bNavMerkmale.TabIndex = 77
        Me.bNavMerkmale.Text = "Merkmale"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 21)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 24)
        '
        'grdMerkmale
        '
        Me.grdMerkmale.AllowUserToDeleteRows = False
        Me.grdMerkmale.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMerkmale.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colMerkmale_Bezeichnung, Me.colMerkmale_ProgID})
        Me.grdMerkmale.Location = New System.Drawing.Point(6, 18)
        Me.grdMerkmale.MultiSelect = False
        Me.grdMerkmale.Name = "grdMerkmale"
        Me.grdMerkmale.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMerkmale.Size = New System.Drawing.Size(346, 201)
        Me.grdMerkmale.EvrovanAllowUsersToSortColumns = False
        Me.grdMerkmale.EvrovanDGVByteArrayFelderVisible = False
        Me.grdMerkmale.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "colMerkmale_Bezeichnung"
        EvrovanDataGridViewDefaultColumn1.Width = 300
        Me.grdMerkmale.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdMerkmale.EvrovanDGVEditColumns = Nothing
        Me.grdMerkmale.EvrovanDGVNoCellMoveInEditModeOnEnter = True
        Me.grdMerkmale.EvrovanDGVRegistryKey = "Artikel_Top_Merkmale"
        Me.grdMerkmale.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.KeinSpeichern
        Me.grdMerkmale.TabIndex = 76
        '
        'colMerkmale_Bezeichnung
        '
        Me.colMerkmale_Bezeichnung.DataPropertyName = "KopfID"
        Me.colMerkmale_Bezeichnung.HeaderText = "Merkmal"
        Me.colMerkmale_Bezeichnung.Name = "colMerkmale_Bezeichnung"
        '
        'DatenMinus
        '
        Me.DatenMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DatenMinus.Image = CType(resources.GetObject("DatenMinus.Image"), System.Drawing.Image)
        Me.DatenMinus.Location = New System.Drawing.Point(40, 255)
        Me.DatenMinus.Name = "DatenMinus"
        Me.DatenMinus.Size = New System.Drawing.Size(26, 24)
        Me.DatenMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.DatenMinus.EvrovanClickOnEnter = False
        Me.DatenMinus.EvrovanImageKey = "Minus"
        Me.DatenMinus.TabIndex = 75
        Me.DatenMinus.UseVisualStyleBackColor = True
        '
        'colMerkmale_ProgID
        '
        Me.colMerkmale_ProgID.DataPropertyName = "ProgID"
        Me.colMerkmale_ProgID.HeaderText = "ProgID"
        Me.colMerkmale_ProgID.Name = "colMerkmale_ProgID"
        Me.colMerkmale_ProgID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMerkmale_ProgID.Visible = False
        '
        'Artikel_TopListe_Optionen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(382, 495)
        Me.Controls.Add(Me.grpMerkmale)
        Me.Controls.Add(Me.btnStartTopListe)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.chkNachGewicht)
        Me.Name = "Artikel_TopListe_Optionen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -127
        Me.Text = "Optionen Topliste"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.grpMerkmale.ResumeLayout(False)
        CType(Me.bNavMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavMerkmale.ResumeLayout(False)
        Me.bNavMerkmale.PerformLayout()
        CType(Me.grdMerkmale, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Merkmale, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkNachGewicht As System.Windows.Forms.CheckBox
    Friend WithEvents chkNachLand As System.Windows.Forms.CheckBox
    Friend WithEvents btnStartTopListe As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxHandelUrsprung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPraefUrsprung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxeCI As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpMerkmale As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents DatenMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents grdMerkmale As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavMerkmale As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BS_Merkmale As System.Windows.Forms.BindingSource
    Friend WithEvents btnAlleMerkmaleLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents DatenPlus As Quatero.Controls.EvrovanButton
    Friend WithEvents colMerkmale_Bezeichnung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colMerkmale_ProgID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
