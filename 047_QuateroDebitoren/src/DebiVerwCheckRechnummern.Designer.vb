<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwCheckRechnummern
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form überschreibt den Löschvorgang der Basisklasse.
    'Wird vom Windows Form-Designer benötigt.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwCheckRechnummern))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAuswahlAnzeigen = New System.Windows.Forms.Button()
        Me.txtMuster = New Quatero.Controls.EvrovanTextBox()
        Me.cmbArtRechGutschrift = New Quatero.Controls.EvrovanComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.upDownZeichenanzahl = New System.Windows.Forms.DomainUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grdErgebnisseAuswahl = New System.Windows.Forms.DataGridView()
        Me.bNavErgebnisseAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelExportAuswahl = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.bsErgebnisseAuswahl = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.grdErgebnisseFehlendeNummern = New System.Windows.Forms.DataGridView()
        Me.bNavErgebnisseFehlendeNummern = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelExportFehlendeNummern = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grpFehlendeNummern = New System.Windows.Forms.GroupBox()
        Me.chkNurFehlende = New System.Windows.Forms.CheckBox()
        Me.btnStop = New System.Windows.Forms.Button()
        Me.btnFehlendeNummernAnzeigen = New System.Windows.Forms.Button()
        Me.upDownAnzahlWeitersuchen = New System.Windows.Forms.DomainUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bsErgebnisseFehlendeNummern = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.grdErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnisseAuswahl.SuspendLayout()
        CType(Me.bsErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavErgebnisseFehlendeNummern.SuspendLayout()
        Me.grpFehlendeNummern.SuspendLayout()
        CType(Me.bsErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.btnAuswahlAnzeigen)
        Me.GroupBox2.Controls.Add(Me.txtMuster)
        Me.GroupBox2.Controls.Add(Me.cmbArtRechGutschrift)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.upDownZeichenanzahl)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(282, 173)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rechnungsnummern Filter"
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Label3.Location = New System.Drawing.Point(163, 57)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 19)
        Me.Label3.TabIndex = 64
        Me.Label3.Text = "-1 = ignorieren"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAuswahlAnzeigen
        '
        Me.btnAuswahlAnzeigen.Location = New System.Drawing.Point(23, 123)
        Me.btnAuswahlAnzeigen.Name = "btnAuswahlAnzeigen"
        Me.btnAuswahlAnzeigen.Size = New System.Drawing.Size(215, 37)
        Me.btnAuswahlAnzeigen.TabIndex = 63
        Me.btnAuswahlAnzeigen.Text = "Auswahl anzeigen"
        Me.btnAuswahlAnzeigen.UseVisualStyleBackColor = True
        '
        'txtMuster
        '
        Me.txtMuster.Location = New System.Drawing.Point(113, 31)
        Me.txtMuster.MaxLength = 10
        Me.txtMuster.Name = "txtMuster"
        Me.txtMuster.Size = New System.Drawing.Size(125, 20)
        Me.txtMuster.EvrovanDataBoundProzentBox = False
        Me.txtMuster.EvrovanFormatEnabled = False
        Me.txtMuster.EvrovanFormatString = "#,#0.0"
        Me.txtMuster.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMuster.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMuster.EvrovanOnFocusTextSelected = False
        Me.txtMuster.EvrovanProzentAusgabeAktivieren = False
        Me.txtMuster.EvrovanProzentText = "0,00000"
        Me.txtMuster.EvrovanSetDefaultValue = True
        Me.txtMuster.EvrovanWinContextMenuEnabled = True
        Me.txtMuster.TabIndex = 62
        '
        'cmbArtRechGutschrift
        '
        Me.cmbArtRechGutschrift.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArtRechGutschrift.DropDownWidth = 175
        Me.cmbArtRechGutschrift.FormattingEnabled = True
        Me.cmbArtRechGutschrift.Location = New System.Drawing.Point(113, 83)
        Me.cmbArtRechGutschrift.Name = "cmbArtRechGutschrift"
        Me.cmbArtRechGutschrift.Size = New System.Drawing.Size(125, 21)
        Me.cmbArtRechGutschrift.TabIndex = 61
        Me.cmbArtRechGutschrift.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(20, 85)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(87, 14)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "Art"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'upDownZeichenanzahl
        '
        Me.upDownZeichenanzahl.Location = New System.Drawing.Point(113, 57)
        Me.upDownZeichenanzahl.Name = "upDownZeichenanzahl"
        Me.upDownZeichenanzahl.Size = New System.Drawing.Size(44, 20)
        Me.upDownZeichenanzahl.TabIndex = 11
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 19)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Zeichenanzahl"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(101, 19)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Muster"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grdErgebnisseAuswahl)
        Me.GroupBox3.Controls.Add(Me.bNavErgebnisseAuswahl)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 191)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(282, 307)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ergebnisse - Bereich Auswahl"
        '
        'grdErgebnisseAuswahl
        '
        Me.grdErgebnisseAuswahl.AllowUserToAddRows = False
        Me.grdErgebnisseAuswahl.AllowUserToDeleteRows = False
        Me.grdErgebnisseAuswahl.AllowUserToResizeRows = False
        Me.grdErgebnisseAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdErgebnisseAuswahl.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdErgebnisseAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdErgebnisseAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdErgebnisseAuswahl.Location = New System.Drawing.Point(3, 19)
        Me.grdErgebnisseAuswahl.MultiSelect = False
        Me.grdErgebnisseAuswahl.Name = "grdErgebnisseAuswahl"
        Me.grdErgebnisseAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdErgebnisseAuswahl.Size = New System.Drawing.Size(276, 257)
        Me.grdErgebnisseAuswahl.TabIndex = 15
        '
        'bNavErgebnisseAuswahl
        '
        Me.bNavErgebnisseAuswahl.AddNewItem = Nothing
        Me.bNavErgebnisseAuswahl.AutoSize = False
        Me.bNavErgebnisseAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavErgebnisseAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnisseAuswahl.DeleteItem = Nothing
        Me.bNavErgebnisseAuswahl.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavErgebnisseAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnisseAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnExcelExportAuswahl})
        Me.bNavErgebnisseAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavErgebnisseAuswahl.Location = New System.Drawing.Point(3, 279)
        Me.bNavErgebnisseAuswahl.MoveFirstItem = Nothing
        Me.bNavErgebnisseAuswahl.MoveLastItem = Nothing
        Me.bNavErgebnisseAuswahl.MoveNextItem = Nothing
        Me.bNavErgebnisseAuswahl.MovePreviousItem = Nothing
        Me.bNavErgebnisseAuswahl.Name = "bNavErgebnisseAuswahl"
        Me.bNavErgebnisseAuswahl.PositionItem = Nothing
        Me.bNavErgebnisseAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavErgebnisseAuswahl.Size = New System.Drawing.Size(276, 25)
        Me.bNavErgebnisseAuswahl.TabIndex = 16
        Me.bNavErgebnisseAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcelExportAuswahl
        '
        Me.btnExcelExportAuswahl.Image = CType(resources.GetObject("btnExcelExportAuswahl.Image"), System.Drawing.Image)
        Me.btnExcelExportAuswahl.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelExportAuswahl.Name = "btnExcelExportAuswahl"
        Me.btnExcelExportAuswahl.Size = New System.Drawing.Size(53, 22)
        Me.btnExcelExportAuswahl.EvrovanImageKey = "Excel"
        Me.btnExcelExportAuswahl.Text = "Excel"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(23, 79)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 35)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Nur fehlende anzeigen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.grdErgebnisseFehlendeNummern)
        Me.GroupBox4.Controls.Add(Me.bNavErgebnisseFehlendeNummern)
        Me.GroupBox4.Location = New System.Drawing.Point(300, 191)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(282, 307)
        Me.GroupBox4.TabIndex = 4
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Ergebnisse - Fehlende Nummern"
        '
        'grdErgebnisseFehlendeNummern
        '
        Me.grdErgebnisseFehlendeNummern.AllowUserToAddRows = False
        Me.grdErgebnisseFehlendeNummern.AllowUserToDeleteRows = False
        Me.grdErgebnisseFehlendeNummern.AllowUserToResizeRows = False
        Me.grdErgebnisseFehlendeNummern.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdErgebnisseFehlendeNummern.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.DisplayedCells
        Me.grdErgebnisseFehlendeNummern.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdErgebnisseFehlendeNummern.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdErgebnisseFehlendeNummern.Location = New System.Drawing.Point(3, 19)
        Me.grdErgebnisseFehlendeNummern.MultiSelect = False
        Me.grdErgebnisseFehlendeNummern.Name = "grdErgebnisseFehlendeNummern"
        Me.grdErgebnisseFehlendeNummern.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdErgebnisseFehlendeNummern.Size = New System.Drawing.Size(276, 257)
        Me.grdErgebnisseFehlendeNummern.TabIndex = 15
        '
        'bNavErgebnisseFehlendeNummern
        '
        Me.bNavErgebnisseFehlendeNummern.AddNewItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.AutoSize = False
        Me.bNavErgebnisseFehlendeNummern.CountItem = Me.ToolStripLabel1
        Me.bNavErgebnisseFehlendeNummern.CountItemFormat = "{0} Sätze"
        Me.bNavErgebnisseFehlendeNummern.DeleteItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavErgebnisseFehlendeNummern.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavErgebnisseFehlendeNummern.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.btnExcelExportFehlendeNummern})
        Me.bNavErgebnisseFehlendeNummern.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavErgebnisseFehlendeNummern.Location = New System.Drawing.Point(3, 279)
        Me.bNavErgebnisseFehlendeNummern.MoveFirstItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.MoveLastItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.MoveNextItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.MovePreviousItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.Name = "bNavErgebnisseFehlendeNummern"
        Me.bNavErgebnisseFehlendeNummern.PositionItem = Nothing
        Me.bNavErgebnisseFehlendeNummern.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavErgebnisseFehlendeNummern.Size = New System.Drawing.Size(276, 25)
        Me.bNavErgebnisseFehlendeNummern.TabIndex = 16
        Me.bNavErgebnisseFehlendeNummern.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcelExportFehlendeNummern
        '
        Me.btnExcelExportFehlendeNummern.Image = CType(resources.GetObject("btnExcelExportFehlendeNummern.Image"), System.Drawing.Image)
        Me.btnExcelExportFehlendeNummern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelExportFehlendeNummern.Name = "btnExcelExportFehlendeNummern"
        Me.btnExcelExportFehlendeNummern.Size = New System.Drawing.Size(53, 22)
        Me.btnExcelExportFehlendeNummern.EvrovanImageKey = "Excel"
        Me.btnExcelExportFehlendeNummern.Text = "Excel"
        '
        'grpFehlendeNummern
        '
        Me.grpFehlendeNummern.Controls.Add(Me.chkNurFehlende)
        Me.grpFehlendeNummern.Controls.Add(Me.btnStop)
        Me.grpFehlendeNummern.Controls.Add(Me.btnFehlendeNummernAnzeigen)
        Me.grpFehlendeNummern.Controls.Add(Me.upDownAnzahlWeitersuchen)
        Me.grpFehlendeNummern.Controls.Add(Me.Label4)
        Me.grpFehlendeNummern.Controls.Add(Me.Label9)
        Me.grpFehlendeNummern.Enabled = False
        Me.grpFehlendeNummern.Location = New System.Drawing.Point(300, 12)
        Me.grpFehlendeNummern.Name = "grpFehlendeNummern"
        Me.grpFehlendeNummern.Size = New System.Drawing.Size(282, 173)
        Me.grpFehlendeNummern.TabIndex = 14
        Me.grpFehlendeNummern.TabStop = False
        Me.grpFehlendeNummern.Text = "Anzeige Einstellungen"
        '
        'chkNurFehlende
        '
        Me.chkNurFehlende.AutoSize = True
        Me.chkNurFehlende.Location = New System.Drawing.Point(116, 86)
        Me.chkNurFehlende.Name = "chkNurFehlende"
        Me.chkNurFehlende.Size = New System.Drawing.Size(15, 14)
        Me.chkNurFehlende.TabIndex = 65
        Me.chkNurFehlende.UseVisualStyleBackColor = True
        '
        'btnStop
        '
        Me.btnStop.Location = New System.Drawing.Point(201, 123)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(64, 37)
        Me.btnStop.TabIndex = 64
        Me.btnStop.Text = "Stop"
        Me.btnStop.UseVisualStyleBackColor = True
        Me.btnStop.Visible = False
        '
        'btnFehlendeNummernAnzeigen
        '
        Me.btnFehlendeNummernAnzeigen.Location = New System.Drawing.Point(23, 123)
        Me.btnFehlendeNummernAnzeigen.Name = "btnFehlendeNummernAnzeigen"
        Me.btnFehlendeNummernAnzeigen.Size = New System.Drawing.Size(172, 37)
        Me.btnFehlendeNummernAnzeigen.TabIndex = 63
        Me.btnFehlendeNummernAnzeigen.Text = "Fehlende Nummern anzeigen"
        Me.btnFehlendeNummernAnzeigen.UseVisualStyleBackColor = True
        '
        'upDownAnzahlWeitersuchen
        '
        Me.upDownAnzahlWeitersuchen.Location = New System.Drawing.Point(113, 39)
        Me.upDownAnzahlWeitersuchen.Name = "upDownAnzahlWeitersuchen"
        Me.upDownAnzahlWeitersuchen.Size = New System.Drawing.Size(44, 20)
        Me.upDownAnzahlWeitersuchen.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 19)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 57)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Anzahl bei fehlender Nummer weitersuchen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DebiVerwCheckRechnummern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(621, 510)
        Me.Controls.Add(Me.grpFehlendeNummern)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "DebiVerwCheckRechnummern"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.grdErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnisseAuswahl.ResumeLayout(False)
        Me.bNavErgebnisseAuswahl.PerformLayout()
        CType(Me.bsErgebnisseAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.grdErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavErgebnisseFehlendeNummern.ResumeLayout(False)
        Me.bNavErgebnisseFehlendeNummern.PerformLayout()
        Me.grpFehlendeNummern.ResumeLayout(False)
        Me.grpFehlendeNummern.PerformLayout()
        CType(Me.bsErgebnisseFehlendeNummern, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdErgebnisseAuswahl As System.Windows.Forms.DataGridView
    Friend WithEvents bNavErgebnisseAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelExportAuswahl As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsErgebnisseAuswahl As System.Windows.Forms.BindingSource
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents upDownZeichenanzahl As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbArtRechGutschrift As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtMuster As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAuswahlAnzeigen As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents grdErgebnisseFehlendeNummern As System.Windows.Forms.DataGridView
    Friend WithEvents bNavErgebnisseFehlendeNummern As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelExportFehlendeNummern As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grpFehlendeNummern As System.Windows.Forms.GroupBox
    Friend WithEvents btnFehlendeNummernAnzeigen As System.Windows.Forms.Button
    Friend WithEvents upDownAnzahlWeitersuchen As System.Windows.Forms.DomainUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bsErgebnisseFehlendeNummern As System.Windows.Forms.BindingSource
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnStop As System.Windows.Forms.Button
    Friend WithEvents chkNurFehlende As System.Windows.Forms.CheckBox
End Class
