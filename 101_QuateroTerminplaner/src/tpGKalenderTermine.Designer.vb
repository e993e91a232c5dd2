<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpGKalenderTermine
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
            Me.components = New System.ComponentModel.Container()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpGKalenderTermine))
            Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
            Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
            Me.cmbTpRessourceId = New Quatero.Controls.EvrovanComboBox()
            Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
            Me.PictureBox1 = New System.Windows.Forms.PictureBox()
            Me.btnErstübernahme = New Quatero.Controls.EvrovanButton()
            Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
            Me.dtpTermineVon = New Quatero.Controls.EvrovanDateTimePicker()
            Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
            Me.btnTerminplanerLaden = New Quatero.Controls.EvrovanButton()
            Me.grdTpTermine = New Quatero.Controls.EvrovanDataGridView()
            Me.bNavTpTermine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
            Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
            Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
            Me.lblDatumStatusTp = New System.Windows.Forms.ToolStripLabel()
            Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
            Me.PictureBox2 = New System.Windows.Forms.PictureBox()
            Me.btnGTermineImportieren = New Quatero.Controls.EvrovanButton()
            Me.grdGTermine = New Quatero.Controls.EvrovanDataGridView()
            Me.bNavGTermine = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
            Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
            Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
            Me.lblDatumStatusGKal = New System.Windows.Forms.ToolStripLabel()
            Me.btnGTermineAbrufen = New Quatero.Controls.EvrovanButton()
            Me.btnAlleAbgleichen = New Quatero.Controls.EvrovanButton()
            Me.bsTpTermine = New System.Windows.Forms.BindingSource(Me.components)
            Me.bsGTermine = New System.Windows.Forms.BindingSource(Me.components)
            Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
            Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
            Me.EvrovanSplitContainer1.SuspendLayout()
            Me.EvrovanGroupBox1.SuspendLayout()
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.grdTpTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.bNavTpTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.bNavTpTermine.SuspendLayout()
            Me.EvrovanGroupBox2.SuspendLayout()
            CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.grdGTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.bNavGTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.bNavGTermine.SuspendLayout()
            CType(Me.bsTpTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.bsGTermine, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'EvrovanSplitContainer1
            '
            Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 50)
            Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
            '
            'EvrovanSplitContainer1.Panel1
            '
            Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanGroupBox1)
            '
            'EvrovanSplitContainer1.Panel2
            '
            Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanGroupBox2)
            Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(854, 483)
            Me.EvrovanSplitContainer1.SplitterDistance = 422
            Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
            Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
            Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "tpGKalenderTermine_Splitter1"
            Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
            Me.EvrovanSplitContainer1.TabIndex = 1
            '
            'EvrovanGroupBox1
            '
            Me.EvrovanGroupBox1.Controls.Add(Me.cmbTpRessourceId)
            Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
            Me.EvrovanGroupBox1.Controls.Add(Me.PictureBox1)
            Me.EvrovanGroupBox1.Controls.Add(Me.btnErstübernahme)
            Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
            Me.EvrovanGroupBox1.Controls.Add(Me.dtpTermineVon)
            Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
            Me.EvrovanGroupBox1.Controls.Add(Me.btnTerminplanerLaden)
            Me.EvrovanGroupBox1.Controls.Add(Me.grdTpTermine)
            Me.EvrovanGroupBox1.Controls.Add(Me.bNavTpTermine)
            Me.EvrovanGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
            Me.EvrovanGroupBox1.Location = New System.Drawing.Point(0, 0)
            Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
            Me.EvrovanGroupBox1.Size = New System.Drawing.Size(422, 483)
            Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
            Me.EvrovanGroupBox1.TabIndex = 1
            Me.EvrovanGroupBox1.TabStop = False
            Me.EvrovanGroupBox1.Text = "Erstübernahme an Google"
            '
            'cmbTpRessourceId
            '
            Me.cmbTpRessourceId.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
            Me.cmbTpRessourceId.FormattingEnabled = True
            Me.cmbTpRessourceId.Location = New System.Drawing.Point(129, 18)
            Me.cmbTpRessourceId.Name = "cmbTpRessourceId"
            Me.cmbTpRessourceId.Size = New System.Drawing.Size(213, 21)
            Me.cmbTpRessourceId.TabIndex = 33
            '
            'EvrovanLabel1
            '
            Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 21)
            Me.EvrovanLabel1.Name = "EvrovanLabel1"
            Me.EvrovanLabel1.Size = New System.Drawing.Size(118, 17)
            Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
            Me.EvrovanLabel1.TabIndex = 32
            Me.EvrovanLabel1.Text = "Personal/Arbeitsmittel"
            '
            'PictureBox1
            '
            Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.PictureBox1.Image = Global.Quatero.Terminplaner.My.Resources.Resources.Terminplaner_24
            Me.PictureBox1.Location = New System.Drawing.Point(392, 12)
            Me.PictureBox1.Name = "PictureBox1"
            Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
            Me.PictureBox1.TabIndex = 31
            Me.PictureBox1.TabStop = False
            '
            'btnErstübernahme
            '
            Me.btnErstübernahme.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnErstübernahme.Enabled = False
            Me.btnErstübernahme.Location = New System.Drawing.Point(8, 441)
            Me.btnErstübernahme.Name = "btnErstübernahme"
            Me.btnErstübernahme.Size = New System.Drawing.Size(175, 32)
            Me.btnErstübernahme.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
            Me.btnErstübernahme.EvrovanClickOnEnter = False
            Me.btnErstübernahme.EvrovanImageKey = Nothing
            Me.btnErstübernahme.TabIndex = 28
            Me.btnErstübernahme.Text = "Termine an Google übertragen"
            Me.btnErstübernahme.UseVisualStyleBackColor = True
            '
            'EvrovanLabel2
            '
            Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 46)
            Me.EvrovanLabel2.Name = "EvrovanLabel2"
            Me.EvrovanLabel2.Size = New System.Drawing.Size(163, 23)
            Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
            Me.EvrovanLabel2.TabIndex = 28
            Me.EvrovanLabel2.Text = "Terminplaner Termine ab den"
            '
            'dtpTermineVon
            '
            Me.dtpTermineVon.Checked = False
            Me.dtpTermineVon.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
            Me.dtpTermineVon.Location = New System.Drawing.Point(181, 43)
            Me.dtpTermineVon.MaxDate = New Date(2999, 12, 31, 0, 0, 0, 0)
            Me.dtpTermineVon.MinDate = New Date(1900, 1, 1, 0, 0, 0, 0)
            Me.dtpTermineVon.Name = "dtpTermineVon"
            Me.dtpTermineVon.ShowCheckBox = True
            Me.dtpTermineVon.Size = New System.Drawing.Size(113, 20)
            Me.dtpTermineVon.TabIndex = 30
            Me.dtpTermineVon.ValueChangedCallback = Nothing
            '
            'EvrovanLabel3
            '
            Me.EvrovanLabel3.Location = New System.Drawing.Point(300, 46)
            Me.EvrovanLabel3.Name = "EvrovanLabel3"
            Me.EvrovanLabel3.Size = New System.Drawing.Size(65, 23)
            Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
            Me.EvrovanLabel3.TabIndex = 29
            Me.EvrovanLabel3.Text = "übertragen."
            '
            'btnTerminplanerLaden
            '
            Me.btnTerminplanerLaden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnTerminplanerLaden.Location = New System.Drawing.Point(8, 72)
            Me.btnTerminplanerLaden.Name = "btnTerminplanerLaden"
            Me.btnTerminplanerLaden.Size = New System.Drawing.Size(411, 23)
            Me.btnTerminplanerLaden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
            Me.btnTerminplanerLaden.EvrovanClickOnEnter = False
            Me.btnTerminplanerLaden.EvrovanImageKey = Nothing
            Me.btnTerminplanerLaden.TabIndex = 27
            Me.btnTerminplanerLaden.Text = "Terminplaner Änderungen laden"
            Me.btnTerminplanerLaden.UseVisualStyleBackColor = True
            '
            'grdTpTermine
            '
            Me.grdTpTermine.AllowUserToAddRows = False
            Me.grdTpTermine.AllowUserToDeleteRows = False
            Me.grdTpTermine.AllowUserToResizeRows = False
            Me.grdTpTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.grdTpTermine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Me.grdTpTermine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
            Me.grdTpTermine.Location = New System.Drawing.Point(8, 101)
            Me.grdTpTermine.MultiSelect = False
            Me.grdTpTermine.Name = "grdTpTermine"
            Me.grdTpTermine.RowHeadersVisible = False
            Me.grdTpTermine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.grdTpTermine.ShowCellToolTips = False
            Me.grdTpTermine.Size = New System.Drawing.Size(411, 309)
            Me.grdTpTermine.EvrovanDGVColsNotInvisible = Nothing
            Me.grdTpTermine.EvrovanDGVEditColumns = Nothing
            Me.grdTpTermine.EvrovanDGVRegistryKey = "tpGKalenderTermine_grdTpTermine"
            Me.grdTpTermine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
            Me.grdTpTermine.EvrovanDGVStyle = True
            Me.grdTpTermine.TabIndex = 26
            '
            'bNavTpTermine
            '
            Me.bNavTpTermine.AddNewItem = Nothing
            Me.bNavTpTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bNavTpTermine.AutoSize = False
            Me.bNavTpTermine.CountItem = Me.ToolStripLabel1
            Me.bNavTpTermine.CountItemFormat = "{0} Sätze"
            Me.bNavTpTermine.DeleteItem = Nothing
            Me.bNavTpTermine.Dock = System.Windows.Forms.DockStyle.None
            Me.bNavTpTermine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.bNavTpTermine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.lblDatumStatusTp})
            Me.bNavTpTermine.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
            Me.bNavTpTermine.Location = New System.Drawing.Point(8, 412)
            Me.bNavTpTermine.MoveFirstItem = Nothing
            Me.bNavTpTermine.MoveLastItem = Nothing
            Me.bNavTpTermine.MoveNextItem = Nothing
            Me.bNavTpTermine.MovePreviousItem = Nothing
            Me.bNavTpTermine.Name = "bNavTpTermine"
            Me.bNavTpTermine.PositionItem = Nothing
            Me.bNavTpTermine.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
            Me.bNavTpTermine.Size = New System.Drawing.Size(411, 25)
            Me.bNavTpTermine.TabIndex = 25
            Me.bNavTpTermine.Text = "Terminarten"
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
            'lblDatumStatusTp
            '
            Me.lblDatumStatusTp.Name = "lblDatumStatusTp"
            Me.lblDatumStatusTp.Size = New System.Drawing.Size(95, 22)
            Me.lblDatumStatusTp.Text = "Letzter Abgleich:"
            '
            'EvrovanGroupBox2
            '
            Me.EvrovanGroupBox2.Controls.Add(Me.PictureBox2)
            Me.EvrovanGroupBox2.Controls.Add(Me.btnGTermineImportieren)
            Me.EvrovanGroupBox2.Controls.Add(Me.grdGTermine)
            Me.EvrovanGroupBox2.Controls.Add(Me.bNavGTermine)
            Me.EvrovanGroupBox2.Controls.Add(Me.btnGTermineAbrufen)
            Me.EvrovanGroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
            Me.EvrovanGroupBox2.Location = New System.Drawing.Point(0, 0)
            Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
            Me.EvrovanGroupBox2.Size = New System.Drawing.Size(428, 483)
            Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
            Me.EvrovanGroupBox2.TabIndex = 2
            Me.EvrovanGroupBox2.TabStop = False
            Me.EvrovanGroupBox2.Text = "Google Termine"
            '
            'PictureBox2
            '
            Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.PictureBox2.Image = Global.Quatero.Terminplaner.My.Resources.Resources.Google24
            Me.PictureBox2.Location = New System.Drawing.Point(393, 12)
            Me.PictureBox2.Name = "PictureBox2"
            Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
            Me.PictureBox2.TabIndex = 32
            Me.PictureBox2.TabStop = False
            '
            'btnGTermineImportieren
            '
            Me.btnGTermineImportieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
            Me.btnGTermineImportieren.Enabled = False
            Me.btnGTermineImportieren.Location = New System.Drawing.Point(6, 441)
            Me.btnGTermineImportieren.Name = "btnGTermineImportieren"
            Me.btnGTermineImportieren.Size = New System.Drawing.Size(175, 32)
            Me.btnGTermineImportieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
            Me.btnGTermineImportieren.EvrovanClickOnEnter = False
            Me.btnGTermineImportieren.EvrovanImageKey = Nothing
            Me.btnGTermineImportieren.TabIndex = 29
            Me.btnGTermineImportieren.Text = "Google Termine importieren"
            Me.btnGTermineImportieren.UseVisualStyleBackColor = True
            '
            'grdGTermine
            '
            Me.grdGTermine.AllowUserToAddRows = False
            Me.grdGTermine.AllowUserToDeleteRows = False
            Me.grdGTermine.AllowUserToResizeRows = False
            Me.grdGTermine.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.grdGTermine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
            Me.grdGTermine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
            Me.grdGTermine.Location = New System.Drawing.Point(6, 101)
            Me.grdGTermine.MultiSelect = False
            Me.grdGTermine.Name = "grdGTermine"
            Me.grdGTermine.RowHeadersVisible = False
            Me.grdGTermine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
            Me.grdGTermine.ShowCellToolTips = False
            Me.grdGTermine.Size = New System.Drawing.Size(416, 309)
            Me.grdGTermine.EvrovanDGVColsNotInvisible = Nothing
            Me.grdGTermine.EvrovanDGVEditColumns = Nothing
            Me.grdGTermine.EvrovanDGVRegistryKey = "tpGKalenderTermine_grdGTermine"
            Me.grdGTermine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
            Me.grdGTermine.EvrovanDGVStyle = True
            Me.grdGTermine.TabIndex = 24
            '
            'bNavGTermine
            '
            Me.bNavGTermine.AddNewItem = Nothing
            Me.bNavGTermine.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.bNavGTermine.AutoSize = False
            Me.bNavGTermine.CountItem = Me.BindingNavigatorCountItem
            Me.bNavGTermine.CountItemFormat = "{0} Sätze"
            Me.bNavGTermine.DeleteItem = Nothing
            Me.bNavGTermine.Dock = System.Windows.Forms.DockStyle.None
            Me.bNavGTermine.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
            Me.bNavGTermine.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.lblDatumStatusGKal})
            Me.bNavGTermine.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
            Me.bNavGTermine.Location = New System.Drawing.Point(6, 412)
            Me.bNavGTermine.MoveFirstItem = Nothing
            Me.bNavGTermine.MoveLastItem = Nothing
            Me.bNavGTermine.MoveNextItem = Nothing
            Me.bNavGTermine.MovePreviousItem = Nothing
            Me.bNavGTermine.Name = "bNavGTermine"
            Me.bNavGTermine.PositionItem = Nothing
            Me.bNavGTermine.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
            Me.bNavGTermine.Size = New System.Drawing.Size(416, 25)
            Me.bNavGTermine.TabIndex = 23
            Me.bNavGTermine.Text = "Terminarten"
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
            'lblDatumStatusGKal
            '
            Me.lblDatumStatusGKal.Name = "lblDatumStatusGKal"
            Me.lblDatumStatusGKal.Size = New System.Drawing.Size(95, 22)
            Me.lblDatumStatusGKal.Text = "Letzter Abgleich:"
            '
            'btnGTermineAbrufen
            '
            Me.btnGTermineAbrufen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnGTermineAbrufen.Location = New System.Drawing.Point(6, 72)
            Me.btnGTermineAbrufen.Name = "btnGTermineAbrufen"
            Me.btnGTermineAbrufen.Size = New System.Drawing.Size(416, 23)
            Me.btnGTermineAbrufen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
            Me.btnGTermineAbrufen.EvrovanClickOnEnter = False
            Me.btnGTermineAbrufen.EvrovanImageKey = Nothing
            Me.btnGTermineAbrufen.TabIndex = 0
            Me.btnGTermineAbrufen.Text = "Google Termine abrufen"
            Me.btnGTermineAbrufen.UseVisualStyleBackColor = True
            '
            'btnAlleAbgleichen
            '
            Me.btnAlleAbgleichen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
            Me.btnAlleAbgleichen.Image = CType(resources.GetObject("btnAlleAbgleichen.Image"), System.Drawing.Image)
            Me.btnAlleAbgleichen.Location = New System.Drawing.Point(8, 12)
            Me.btnAlleAbgleichen.Name = "btnAlleAbgleichen"
            Me.btnAlleAbgleichen.Size = New System.Drawing.Size(840, 32)
            Me.btnAlleAbgleichen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
            Me.btnAlleAbgleichen.EvrovanClickOnEnter = False
            Me.btnAlleAbgleichen.EvrovanImageKey = "Abgleich"
            Me.btnAlleAbgleichen.TabIndex = 2
            Me.btnAlleAbgleichen.Text = "Alle Termine abgleichen"
            Me.btnAlleAbgleichen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
            Me.btnAlleAbgleichen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
            Me.btnAlleAbgleichen.UseVisualStyleBackColor = True
            '
            'tpGKalenderTermine
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(855, 535)
            Me.Controls.Add(Me.btnAlleAbgleichen)
            Me.Controls.Add(Me.EvrovanSplitContainer1)
            Me.MinimumSize = New System.Drawing.Size(730, 459)
            Me.Name = "tpGKalenderTermine"
            Me.EvrovanFormBackupLeft = 15
            Me.EvrovanFormBackupTop = 15
            Me.Text = "tpGKalenderTermine"
            Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
            Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
            Me.EvrovanSplitContainer1.ResumeLayout(False)
            Me.EvrovanGroupBox1.ResumeLayout(False)
            CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.grdTpTermine, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.bNavTpTermine, System.ComponentModel.ISupportInitialize).EndInit()
            Me.bNavTpTermine.ResumeLayout(False)
            Me.bNavTpTermine.PerformLayout()
            Me.EvrovanGroupBox2.ResumeLayout(False)
            CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.grdGTermine, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.bNavGTermine, System.ComponentModel.ISupportInitialize).EndInit()
            Me.bNavGTermine.ResumeLayout(False)
            Me.bNavGTermine.PerformLayout()
            CType(Me.bsTpTermine, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.bsGTermine, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)

        End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnGTermineAbrufen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAlleAbgleichen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTerminplanerLaden As Quatero.Controls.EvrovanButton
    Friend WithEvents grdTpTermine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavTpTermine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdGTermine As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavGTermine As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsTpTermine As System.Windows.Forms.BindingSource
    Friend WithEvents bsGTermine As System.Windows.Forms.BindingSource
    Friend WithEvents lblDatumStatusTp As ToolStripLabel
    Friend WithEvents lblDatumStatusGKal As ToolStripLabel
    Friend WithEvents btnErstübernahme As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents dtpTermineVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnGTermineImportieren As Quatero.Controls.EvrovanButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents cmbTpRessourceId As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
End Class
