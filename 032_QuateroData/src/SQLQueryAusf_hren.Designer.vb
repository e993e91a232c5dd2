<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SQLQueryAusführen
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SQLQueryAusführen))
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.trvQuerys = New System.Windows.Forms.TreeView
        Me.TabCtl = New System.Windows.Forms.TabControl
        Me.TabAbfrage = New System.Windows.Forms.TabPage
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.txtBezeichnung = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtErstelldatum = New Quatero.Controls.EvrovanTextBox
        Me.lblErstelldatum = New System.Windows.Forms.Label
        Me.txtErsteller = New Quatero.Controls.EvrovanTextBox
        Me.lblErsteller = New System.Windows.Forms.Label
        Me.chkGlobal = New System.Windows.Forms.CheckBox
        Me.btnAusführen = New Quatero.Controls.EvrovanButton
        Me.TabCtlAusgabe = New System.Windows.Forms.TabControl
        Me.TabErgebnis = New System.Windows.Forms.TabPage
        Me.bNavErgebnis = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnErgebnisExcel = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.btnVorschau = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.btnDrucken = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.grdErgebnis = New Quatero.Controls.EvrovanDataGridView
        Me.TabMeldungen = New System.Windows.Forms.TabPage
        Me.txtMeldungen = New Quatero.Controls.EvrovanTextBox
        Me.TabSQL = New System.Windows.Forms.TabPage
        Me.txtSQL = New Quatero.Controls.EvrovanTextBox
        Me.bsErgebnis = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.TabCtl.SuspendLayout()
        Me.TabAbfrage.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabCtlAusgabe.SuspendLayout()
        Me.TabErgebnis.SuspendLayout()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnis.SuspendLayout()
        CType(Me.grdErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabMeldungen.SuspendLayout()
        Me.TabSQL.SuspendLayout()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.trvQuerys)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.TabCtl)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(880, 523)
        Me.EvrovanSplitContainer1.SplitterDistance = 278
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "SQLQueryAusführen_Splitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'trvQuerys
        '
        Me.trvQuerys.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvQuerys.Location = New System.Drawing.Point(0, 0)
        Me.trvQuerys.Name = "trvQuerys"
        Me.trvQuerys.Size = New System.Drawing.Size(278, 523)
        Me.trvQuerys.TabIndex = 0
        '
        'TabCtl
        '
        Me.TabCtl.Controls.Add(Me.TabAbfrage)
        Me.TabCtl.Controls.Add(Me.TabSQL)
        Me.TabCtl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabCtl.Location = New System.Drawing.Point(0, 0)
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SelectedIndex = 0
        Me.TabCtl.Size = New System.Drawing.Size(598, 523)
        Me.TabCtl.TabIndex = 0
        '
        'TabAbfrage
        '
        Me.TabAbfrage.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabAbfrage.Controls.Add(Me.btnAusführen)
        Me.TabAbfrage.Controls.Add(Me.TabCtlAusgabe)
        Me.TabAbfrage.Location = New System.Drawing.Point(4, 22)
        Me.TabAbfrage.Name = "TabAbfrage"
        Me.TabAbfrage.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAbfrage.Size = New System.Drawing.Size(590, 497)
        Me.TabAbfrage.TabIndex = 0
        Me.TabAbfrage.Text = "Abfrage"
        Me.TabAbfrage.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.txtBezeichnung)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtErstelldatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblErstelldatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtErsteller)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblErsteller)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkGlobal)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(7, 1)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(575, 80)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 16
        Me.EvrovanGroupBox1.TabStop = False
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBezeichnung.Location = New System.Drawing.Point(86, 19)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.ReadOnly = True
        Me.txtBezeichnung.Size = New System.Drawing.Size(375, 20)
        Me.txtBezeichnung.EvrovanDataBoundProzentBox = False
        Me.txtBezeichnung.EvrovanFormatEnabled = False
        Me.txtBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.txtBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBezeichnung.EvrovanOnFocusTextSelected = False
        Me.txtBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBezeichnung.EvrovanProzentText = "0,00000"
        Me.txtBezeichnung.EvrovanWinContextMenuEnabled = True
        Me.txtBezeichnung.TabIndex = 1
        Me.txtBezeichnung.TabStop = False
        Me.txtBezeichnung.Tag = "ErstellerFelder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 19
        Me.Label1.Tag = "ErstellerFelder"
        Me.Label1.Text = "Bezeichnung"
        '
        'txtErstelldatum
        '
        Me.txtErstelldatum.Location = New System.Drawing.Point(349, 45)
        Me.txtErstelldatum.Name = "txtErstelldatum"
        Me.txtErstelldatum.ReadOnly = True
        Me.txtErstelldatum.Size = New System.Drawing.Size(112, 20)
        Me.txtErstelldatum.EvrovanDataBoundProzentBox = False
        Me.txtErstelldatum.EvrovanFormatEnabled = False
        Me.txtErstelldatum.EvrovanFormatString = "#,##0.00"
        Me.txtErstelldatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtErstelldatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtErstelldatum.EvrovanOnFocusTextSelected = False
        Me.txtErstelldatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtErstelldatum.EvrovanProzentText = "0,00000"
        Me.txtErstelldatum.EvrovanWinContextMenuEnabled = True
        Me.txtErstelldatum.TabIndex = 2
        Me.txtErstelldatum.TabStop = False
        Me.txtErstelldatum.Tag = "ErstellerFelder"
        '
        'lblErstelldatum
        '
        Me.lblErstelldatum.AutoSize = True
        Me.lblErstelldatum.Location = New System.Drawing.Point(279, 48)
        Me.lblErstelldatum.Name = "lblErstelldatum"
        Me.lblErstelldatum.Size = New System.Drawing.Size(64, 13)
        Me.lblErstelldatum.TabIndex = 17
        Me.lblErstelldatum.Tag = "ErstellerFelder"
        Me.lblErstelldatum.Text = "Erstelldatum"
        '
        'txtErsteller
        '
        Me.txtErsteller.Location = New System.Drawing.Point(86, 45)
        Me.txtErsteller.Name = "txtErsteller"
        Me.txtErsteller.ReadOnly = True
        Me.txtErsteller.Size = New System.Drawing.Size(187, 20)
        Me.txtErsteller.EvrovanDataBoundProzentBox = False
        Me.txtErsteller.EvrovanFormatEnabled = False
        Me.txtErsteller.EvrovanFormatString = "#,##0.00"
        Me.txtErsteller.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtErsteller.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtErsteller.EvrovanOnFocusTextSelected = False
        Me.txtErsteller.EvrovanProzentAusgabeAktivieren = False
        Me.txtErsteller.EvrovanProzentText = "0,00000"
        Me.txtErsteller.EvrovanWinContextMenuEnabled = True
        Me.txtErsteller.TabIndex = 1
        Me.txtErsteller.TabStop = False
        Me.txtErsteller.Tag = "ErstellerFelder"
        '
        'lblErsteller
        '
        Me.lblErsteller.AutoSize = True
        Me.lblErsteller.Location = New System.Drawing.Point(36, 48)
        Me.lblErsteller.Name = "lblErsteller"
        Me.lblErsteller.Size = New System.Drawing.Size(44, 13)
        Me.lblErsteller.TabIndex = 15
        Me.lblErsteller.Tag = "ErstellerFelder"
        Me.lblErsteller.Text = "Ersteller"
        '
        'chkGlobal
        '
        Me.chkGlobal.AutoSize = True
        Me.chkGlobal.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGlobal.Checked = True
        Me.chkGlobal.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkGlobal.Enabled = False
        Me.chkGlobal.Location = New System.Drawing.Point(478, 47)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.Size = New System.Drawing.Size(56, 17)
        Me.chkGlobal.TabIndex = 3
        Me.chkGlobal.TabStop = False
        Me.chkGlobal.Text = "Global"
        Me.chkGlobal.UseVisualStyleBackColor = True
        '
        'btnAusführen
        '
        Me.btnAusführen.Image = CType(resources.GetObject("btnAusführen.Image"), System.Drawing.Image)
        Me.btnAusführen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAusführen.Location = New System.Drawing.Point(7, 87)
        Me.btnAusführen.Name = "btnAusführen"
        Me.btnAusführen.Size = New System.Drawing.Size(132, 32)
        Me.btnAusführen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAusführen.EvrovanClickOnEnter = False
        Me.btnAusführen.EvrovanImageKey = "AusrufeZeichenRot"
        Me.btnAusführen.TabIndex = 15
        Me.btnAusführen.TabStop = False
        Me.btnAusführen.Text = "Ausführen"
        Me.btnAusführen.UseVisualStyleBackColor = True
        '
        'TabCtlAusgabe
        '
        Me.TabCtlAusgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCtlAusgabe.Controls.Add(Me.TabErgebnis)
        Me.TabCtlAusgabe.Controls.Add(Me.TabMeldungen)
        Me.TabCtlAusgabe.Location = New System.Drawing.Point(0, 125)
        Me.TabCtlAusgabe.Name = "TabCtlAusgabe"
        Me.TabCtlAusgabe.SelectedIndex = 0
        Me.TabCtlAusgabe.Size = New System.Drawing.Size(591, 373)
        Me.TabCtlAusgabe.TabIndex = 14
        '
        'TabErgebnis
        '
        Me.TabErgebnis.Controls.Add(Me.bNavErgebnis)
        Me.TabErgebnis.Controls.Add(Me.grdErgebnis)
        Me.TabErgebnis.Location = New System.Drawing.Point(4, 22)
        Me.TabErgebnis.Name = "TabErgebnis"
        Me.TabErgebnis.Padding = New System.Windows.Forms.Padding(3)
        Me.TabErgebnis.Size = New System.Drawing.Size(583, 347)
        Me.TabErgebnis.TabIndex = 0
        Me.TabErgebnis.Text = "Ergebnis"
        Me.TabErgebnis.UseVisualStyleBackColor = True
        '
        'bNavErgebnis
        '
        Me.bNavErgebnis.AddNewItem = Nothing
        Me.bNavErgebnis.CountItem = Me.BindingNavigatorCountItem
        Me.bNavErgebnis.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnis.DeleteItem = Nothing
        Me.bNavErgebnis.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavErgebnis.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnis.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnErgebnisExcel, Me.btnVorschau, Me.btnDrucken})
        Me.bNavErgebnis.Location = New System.Drawing.Point(3, 319)
        Me.bNavErgebnis.MoveFirstItem = Nothing
        Me.bNavErgebnis.MoveLastItem = Nothing
        Me.bNavErgebnis.MoveNextItem = Nothing
        Me.bNavErgebnis.MovePreviousItem = Nothing
        Me.bNavErgebnis.Name = "bNavErgebnis"
        Me.bNavErgebnis.PositionItem = Nothing
        Me.bNavErgebnis.Size = New System.Drawing.Size(577, 25)
        Me.bNavErgebnis.TabIndex = 3
        Me.bNavErgebnis.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnErgebnisExcel
        '
        Me.btnErgebnisExcel.Image = CType(resources.GetObject("btnErgebnisExcel.Image"), System.Drawing.Image)
        Me.btnErgebnisExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnErgebnisExcel.Name = "btnErgebnisExcel"
        Me.btnErgebnisExcel.Size = New System.Drawing.Size(53, 22)
        Me.btnErgebnisExcel.EvrovanImageKey = "Excel"
        Me.btnErgebnisExcel.Text = "Excel"
        '
        'btnVorschau
        '
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(76, 22)
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.Text = "Vorschau"
        '
        'btnDrucken
        '
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(71, 22)
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.Text = "Drucken"
        '
        'grdErgebnis
        '
        Me.grdErgebnis.AllowUserToAddRows = False
        Me.grdErgebnis.AllowUserToDeleteRows = False
        Me.grdErgebnis.AllowUserToResizeRows = False
        Me.grdErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdErgebnis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdErgebnis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdErgebnis.Location = New System.Drawing.Point(3, 3)
        Me.grdErgebnis.Name = "grdErgebnis"
        Me.grdErgebnis.RowHeadersWidth = 30
        Me.grdErgebnis.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdErgebnis.RowTemplate.Height = 18
        Me.grdErgebnis.ShowCellToolTips = False
        Me.grdErgebnis.Size = New System.Drawing.Size(577, 313)
        Me.grdErgebnis.EvrovanDGVByteArrayFelderVisible = False
        Me.grdErgebnis.EvrovanDGVColsNotInvisible = Nothing
        Me.grdErgebnis.EvrovanDGVEditColumns = Nothing
        Me.grdErgebnis.EvrovanDGVRegistryKey = ""
        Me.grdErgebnis.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdErgebnis.EvrovanDGVShowColumnsMenue = False
        Me.grdErgebnis.EvrovanDGVStyle = True
        Me.grdErgebnis.TabIndex = 16
        '
        'TabMeldungen
        '
        Me.TabMeldungen.Controls.Add(Me.txtMeldungen)
        Me.TabMeldungen.Location = New System.Drawing.Point(4, 22)
        Me.TabMeldungen.Name = "TabMeldungen"
        Me.TabMeldungen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabMeldungen.Size = New System.Drawing.Size(583, 347)
        Me.TabMeldungen.TabIndex = 1
        Me.TabMeldungen.Text = "Meldungen"
        Me.TabMeldungen.UseVisualStyleBackColor = True
        '
        'txtMeldungen
        '
        Me.txtMeldungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtMeldungen.Location = New System.Drawing.Point(3, 3)
        Me.txtMeldungen.Multiline = True
        Me.txtMeldungen.Name = "txtMeldungen"
        Me.txtMeldungen.Size = New System.Drawing.Size(577, 341)
        Me.txtMeldungen.EvrovanDataBoundProzentBox = False
        Me.txtMeldungen.EvrovanFormatEnabled = False
        Me.txtMeldungen.EvrovanFormatString = "#,##0.00"
        Me.txtMeldungen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMeldungen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMeldungen.EvrovanOnFocusTextSelected = False
        Me.txtMeldungen.EvrovanProzentAusgabeAktivieren = False
        Me.txtMeldungen.EvrovanProzentText = "0,00000"
        Me.txtMeldungen.EvrovanWinContextMenuEnabled = True
        Me.txtMeldungen.TabIndex = 111
        Me.txtMeldungen.TabStop = False
        '
        'TabSQL
        '
        Me.TabSQL.Controls.Add(Me.txtSQL)
        Me.TabSQL.Location = New System.Drawing.Point(4, 22)
        Me.TabSQL.Name = "TabSQL"
        Me.TabSQL.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSQL.Size = New System.Drawing.Size(590, 497)
        Me.TabSQL.TabIndex = 1
        Me.TabSQL.Text = "SQL"
        Me.TabSQL.UseVisualStyleBackColor = True
        '
        'txtSQL
        '
        Me.txtSQL.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtSQL.Font = New System.Drawing.Font("Courier New", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSQL.Location = New System.Drawing.Point(3, 3)
        Me.txtSQL.Multiline = True
        Me.txtSQL.Name = "txtSQL"
        Me.txtSQL.ReadOnly = True
        Me.txtSQL.Size = New System.Drawing.Size(584, 491)
        Me.txtSQL.EvrovanDataBoundProzentBox = False
        Me.txtSQL.EvrovanFormatEnabled = False
        Me.txtSQL.EvrovanFormatString = "#,##0.00"
        Me.txtSQL.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSQL.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSQL.EvrovanOnFocusTextSelected = False
        Me.txtSQL.EvrovanProzentAusgabeAktivieren = False
        Me.txtSQL.EvrovanProzentText = "0,00000"
        Me.txtSQL.EvrovanWinContextMenuEnabled = True
        Me.txtSQL.TabIndex = 0
        '
        'SQLQueryAusführen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(880, 523)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.MinimumSize = New System.Drawing.Size(845, 392)
        Me.Name = "SQLQueryAusführen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Abfragen ausführen"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.TabCtl.ResumeLayout(False)
        Me.TabAbfrage.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.TabCtlAusgabe.ResumeLayout(False)
        Me.TabErgebnis.ResumeLayout(False)
        Me.TabErgebnis.PerformLayout()
        CType(Me.bNavErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnis.ResumeLayout(False)
        Me.bNavErgebnis.PerformLayout()
        CType(Me.grdErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabMeldungen.ResumeLayout(False)
        Me.TabMeldungen.PerformLayout()
        Me.TabSQL.ResumeLayout(False)
        Me.TabSQL.PerformLayout()
        CType(Me.bsErgebnis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents trvQuerys As System.Windows.Forms.TreeView
    Friend WithEvents TabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabAbfrage As System.Windows.Forms.TabPage
    Friend WithEvents TabSQL As System.Windows.Forms.TabPage
    Friend WithEvents txtSQL As Quatero.Controls.EvrovanTextBox
    Friend WithEvents TabCtlAusgabe As System.Windows.Forms.TabControl
    Friend WithEvents TabErgebnis As System.Windows.Forms.TabPage
    Friend WithEvents bNavErgebnis As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnErgebnisExcel As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdErgebnis As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents TabMeldungen As System.Windows.Forms.TabPage
    Friend WithEvents txtMeldungen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtErstelldatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblErstelldatum As System.Windows.Forms.Label
    Friend WithEvents txtErsteller As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblErsteller As System.Windows.Forms.Label
    Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents btnAusführen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsErgebnis As System.Windows.Forms.BindingSource
End Class
