<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiBuUmstellung
    Inherits VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FiBuUmstellung))
        Me.btnDebitorenUmstellen = New Quatero.Controls.EvrovanButton()
        Me.btnKreditorenUmstellen = New Quatero.Controls.EvrovanButton()
        Me.grpFunktionen = New System.Windows.Forms.GroupBox()
        Me.lblAchtung = New System.Windows.Forms.Label()
        Me.btnFreischaltung = New Quatero.Controls.EvrovanButton()
        Me.btnKrediZurück = New Quatero.Controls.EvrovanButton()
        Me.btnDebiZurück = New Quatero.Controls.EvrovanButton()
        Me.btnDebiKrediZurück = New Quatero.Controls.EvrovanButton()
        Me.btnDebiKrediUmstellen = New Quatero.Controls.EvrovanButton()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.TabCtl = New System.Windows.Forms.TabControl()
        Me.TabEreignisse = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnExportEditor = New Quatero.Controls.EvrovanButton()
        Me.liAusgabe = New System.Windows.Forms.ListBox()
        Me.TabPrüfen = New System.Windows.Forms.TabPage()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.grdScriptAusgabe = New Quatero.Controls.EvrovanDataGridView()
        Me.cmbScriptAuswahl = New Quatero.Controls.EvrovanComboBox()
        Me.TabSatzBearbeiten = New System.Windows.Forms.TabPage()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.grdRech = New Quatero.Controls.EvrovanDataGridView()
        Me.grdBuch = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKrediRechNr = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDebiRechNr = New System.Windows.Forms.TextBox()
        Me.TabSQL = New System.Windows.Forms.TabPage()
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.btnAbfrage = New System.Windows.Forms.Button()
        Me.txtSQLCode = New System.Windows.Forms.TextBox()
        Me.txtSqlErg = New System.Windows.Forms.TextBox()
        Me.bNavSqlErg = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton()
        Me.grdSqlErg = New Quatero.Controls.EvrovanDataGridView()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsSqlErg = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpFunktionen.SuspendLayout()
        Me.TabCtl.SuspendLayout()
        Me.TabEreignisse.SuspendLayout()
        Me.TabPrüfen.SuspendLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdScriptAusgabe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSatzBearbeiten.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.grdRech, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdBuch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabSQL.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        CType(Me.bNavSqlErg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavSqlErg.SuspendLayout()
        CType(Me.grdSqlErg, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsSqlErg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnDebitorenUmstellen
        '
        Me.btnDebitorenUmstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebitorenUmstellen.Location = New System.Drawing.Point(16, 53)
        Me.btnDebitorenUmstellen.Name = "btnDebitorenUmstellen"
        Me.btnDebitorenUmstellen.Size = New System.Drawing.Size(151, 32)
        Me.btnDebitorenUmstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDebitorenUmstellen.EvrovanClickOnEnter = False
        Me.btnDebitorenUmstellen.EvrovanImageKey = Nothing
        Me.btnDebitorenUmstellen.TabIndex = 0
        Me.btnDebitorenUmstellen.TabStop = False
        Me.btnDebitorenUmstellen.Tag = "FunktionButtons2"
        Me.btnDebitorenUmstellen.Text = "Debitoren umstellen"
        Me.btnDebitorenUmstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebitorenUmstellen.UseVisualStyleBackColor = True
        Me.btnDebitorenUmstellen.Visible = False
        '
        'btnKreditorenUmstellen
        '
        Me.btnKreditorenUmstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKreditorenUmstellen.Location = New System.Drawing.Point(16, 91)
        Me.btnKreditorenUmstellen.Name = "btnKreditorenUmstellen"
        Me.btnKreditorenUmstellen.Size = New System.Drawing.Size(151, 32)
        Me.btnKreditorenUmstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKreditorenUmstellen.EvrovanClickOnEnter = False
        Me.btnKreditorenUmstellen.EvrovanImageKey = Nothing
        Me.btnKreditorenUmstellen.TabIndex = 1
        Me.btnKreditorenUmstellen.TabStop = False
        Me.btnKreditorenUmstellen.Tag = "FunktionButtons2"
        Me.btnKreditorenUmstellen.Text = "Kreditoren umstellen"
        Me.btnKreditorenUmstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKreditorenUmstellen.UseVisualStyleBackColor = True
        Me.btnKreditorenUmstellen.Visible = False
        '
        'grpFunktionen
        '
        Me.grpFunktionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpFunktionen.Controls.Add(Me.lblAchtung)
        Me.grpFunktionen.Controls.Add(Me.btnFreischaltung)
        Me.grpFunktionen.Controls.Add(Me.btnKrediZurück)
        Me.grpFunktionen.Controls.Add(Me.btnDebiZurück)
        Me.grpFunktionen.Controls.Add(Me.btnDebiKrediZurück)
        Me.grpFunktionen.Controls.Add(Me.btnDebiKrediUmstellen)
        Me.grpFunktionen.Controls.Add(Me.btnDebitorenUmstellen)
        Me.grpFunktionen.Controls.Add(Me.btnKreditorenUmstellen)
        Me.grpFunktionen.Location = New System.Drawing.Point(12, 46)
        Me.grpFunktionen.Name = "grpFunktionen"
        Me.grpFunktionen.Size = New System.Drawing.Size(581, 129)
        Me.grpFunktionen.TabIndex = 2
        Me.grpFunktionen.TabStop = False
        Me.grpFunktionen.Text = "Funktionalitäten"
        '
        'lblAchtung
        '
        Me.lblAchtung.ForeColor = System.Drawing.Color.Blue
        Me.lblAchtung.Location = New System.Drawing.Point(355, 53)
        Me.lblAchtung.Name = "lblAchtung"
        Me.lblAchtung.Size = New System.Drawing.Size(151, 61)
        Me.lblAchtung.TabIndex = 7
        Me.lblAchtung.Text = "ACHTUNG: Die Datenbank ist bereits auf die neuen Finanzmodule umgestellt!"
        Me.lblAchtung.Visible = False
        '
        'btnFreischaltung
        '
        Me.btnFreischaltung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFreischaltung.Location = New System.Drawing.Point(355, 15)
        Me.btnFreischaltung.Name = "btnFreischaltung"
        Me.btnFreischaltung.Size = New System.Drawing.Size(151, 32)
        Me.btnFreischaltung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFreischaltung.EvrovanClickOnEnter = False
        Me.btnFreischaltung.EvrovanImageKey = Nothing
        Me.btnFreischaltung.TabIndex = 6
        Me.btnFreischaltung.TabStop = False
        Me.btnFreischaltung.Tag = ""
        Me.btnFreischaltung.Text = "Freischaltung"
        Me.btnFreischaltung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFreischaltung.UseVisualStyleBackColor = True
        '
        'btnKrediZurück
        '
        Me.btnKrediZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKrediZurück.Location = New System.Drawing.Point(186, 91)
        Me.btnKrediZurück.Name = "btnKrediZurück"
        Me.btnKrediZurück.Size = New System.Drawing.Size(151, 32)
        Me.btnKrediZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKrediZurück.EvrovanClickOnEnter = False
        Me.btnKrediZurück.EvrovanImageKey = Nothing
        Me.btnKrediZurück.TabIndex = 5
        Me.btnKrediZurück.TabStop = False
        Me.btnKrediZurück.Tag = "FunktionButtons2"
        Me.btnKrediZurück.Text = "Kreditoren zurücksetzen"
        Me.btnKrediZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKrediZurück.UseVisualStyleBackColor = True
        Me.btnKrediZurück.Visible = False
        '
        'btnDebiZurück
        '
        Me.btnDebiZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebiZurück.Location = New System.Drawing.Point(186, 53)
        Me.btnDebiZurück.Name = "btnDebiZurück"
        Me.btnDebiZurück.Size = New System.Drawing.Size(151, 32)
        Me.btnDebiZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDebiZurück.EvrovanClickOnEnter = False
        Me.btnDebiZurück.EvrovanImageKey = Nothing
        Me.btnDebiZurück.TabIndex = 4
        Me.btnDebiZurück.TabStop = False
        Me.btnDebiZurück.Tag = "FunktionButtons2"
        Me.btnDebiZurück.Text = "Debitoren zurücksetzen"
        Me.btnDebiZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebiZurück.UseVisualStyleBackColor = True
        Me.btnDebiZurück.Visible = False
        '
        'btnDebiKrediZurück
        '
        Me.btnDebiKrediZurück.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebiKrediZurück.Location = New System.Drawing.Point(186, 15)
        Me.btnDebiKrediZurück.Name = "btnDebiKrediZurück"
        Me.btnDebiKrediZurück.Size = New System.Drawing.Size(151, 32)
        Me.btnDebiKrediZurück.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDebiKrediZurück.EvrovanClickOnEnter = False
        Me.btnDebiKrediZurück.EvrovanImageKey = Nothing
        Me.btnDebiKrediZurück.TabIndex = 3
        Me.btnDebiKrediZurück.TabStop = False
        Me.btnDebiKrediZurück.Tag = "FunktionButtons2"
        Me.btnDebiKrediZurück.Text = "Debi und Kredi zurücksetzen"
        Me.btnDebiKrediZurück.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebiKrediZurück.UseVisualStyleBackColor = True
        Me.btnDebiKrediZurück.Visible = False
        '
        'btnDebiKrediUmstellen
        '
        Me.btnDebiKrediUmstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebiKrediUmstellen.Location = New System.Drawing.Point(16, 15)
        Me.btnDebiKrediUmstellen.Name = "btnDebiKrediUmstellen"
        Me.btnDebiKrediUmstellen.Size = New System.Drawing.Size(151, 32)
        Me.btnDebiKrediUmstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDebiKrediUmstellen.EvrovanClickOnEnter = False
        Me.btnDebiKrediUmstellen.EvrovanImageKey = Nothing
        Me.btnDebiKrediUmstellen.TabIndex = 2
        Me.btnDebiKrediUmstellen.TabStop = False
        Me.btnDebiKrediUmstellen.Tag = "FunktionButtons"
        Me.btnDebiKrediUmstellen.Text = "Debi und Kredi umstellen"
        Me.btnDebiKrediUmstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebiKrediUmstellen.UseVisualStyleBackColor = True
        Me.btnDebiKrediUmstellen.Visible = False
        '
        'lblInfo
        '
        Me.lblInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblInfo.Location = New System.Drawing.Point(13, 2)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(573, 41)
        Me.lblInfo.TabIndex = 3
        Me.lblInfo.Text = resources.GetString("lblInfo.Text")
        '
        'TabCtl
        '
        Me.TabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabCtl.Controls.Add(Me.TabEreignisse)
        Me.TabCtl.Controls.Add(Me.TabPrüfen)
        Me.TabCtl.Controls.Add(Me.TabSatzBearbeiten)
        Me.TabCtl.Controls.Add(Me.TabSQL)
        Me.TabCtl.Location = New System.Drawing.Point(12, 181)
        Me.TabCtl.Name = "TabCtl"
        Me.TabCtl.SelectedIndex = 0
        Me.TabCtl.Size = New System.Drawing.Size(581, 300)
        Me.TabCtl.TabIndex = 4
        '
        'TabEreignisse
        '
        Me.TabEreignisse.Controls.Add(Me.Label1)
        Me.TabEreignisse.Controls.Add(Me.btnExportEditor)
        Me.TabEreignisse.Controls.Add(Me.liAusgabe)
        Me.TabEreignisse.Location = New System.Drawing.Point(4, 22)
        Me.TabEreignisse.Name = "TabEreignisse"
        Me.TabEreignisse.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEreignisse.Size = New System.Drawing.Size(573, 274)
        Me.TabEreignisse.TabIndex = 0
        Me.TabEreignisse.Text = "Ereignisse"
        Me.TabEreignisse.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(361, 252)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(171, 19)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Ereignisse in Editor kopieren =>"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnExportEditor
        '
        Me.btnExportEditor.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExportEditor.Image = CType(resources.GetObject("btnExportEditor.Image"), System.Drawing.Image)
        Me.btnExportEditor.Location = New System.Drawing.Point(541, 247)
        Me.btnExportEditor.Name = "btnExportEditor"
        Me.btnExportEditor.Size = New System.Drawing.Size(26, 24)
        Me.btnExportEditor.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnExportEditor.EvrovanClickOnEnter = False
        Me.btnExportEditor.EvrovanImageKey = "Zuweisen"
        Me.btnExportEditor.TabIndex = 3
        Me.btnExportEditor.UseVisualStyleBackColor = True
        '
        'liAusgabe
        '
        Me.liAusgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.liAusgabe.FormattingEnabled = True
        Me.liAusgabe.HorizontalScrollbar = True
        Me.liAusgabe.Location = New System.Drawing.Point(7, 5)
        Me.liAusgabe.Name = "liAusgabe"
        Me.liAusgabe.Size = New System.Drawing.Size(560, 225)
        Me.liAusgabe.TabIndex = 2
        '
        'TabPrüfen
        '
        Me.TabPrüfen.Controls.Add(Me.bNavAuswahl)
        Me.TabPrüfen.Controls.Add(Me.grdScriptAusgabe)
        Me.TabPrüfen.Controls.Add(Me.cmbScriptAuswahl)
        Me.TabPrüfen.Location = New System.Drawing.Point(4, 22)
        Me.TabPrüfen.Name = "TabPrüfen"
        Me.TabPrüfen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPrüfen.Size = New System.Drawing.Size(573, 274)
        Me.TabPrüfen.TabIndex = 1
        Me.TabPrüfen.Text = "Prüfabfragen"
        Me.TabPrüfen.UseVisualStyleBackColor = True
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(12, 243)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(555, 25)
        Me.bNavAuswahl.TabIndex = 15
        Me.bNavAuswahl.Text = "Terminarten"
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
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'grdScriptAusgabe
        '
        Me.grdScriptAusgabe.AllowUserToAddRows = False
        Me.grdScriptAusgabe.AllowUserToDeleteRows = False
        Me.grdScriptAusgabe.AllowUserToResizeRows = False
        Me.grdScriptAusgabe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdScriptAusgabe.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdScriptAusgabe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdScriptAusgabe.Location = New System.Drawing.Point(12, 35)
        Me.grdScriptAusgabe.Name = "grdScriptAusgabe"
        Me.grdScriptAusgabe.RowHeadersVisible = False
        Me.grdScriptAusgabe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdScriptAusgabe.ShowCellToolTips = False
        Me.grdScriptAusgabe.Size = New System.Drawing.Size(555, 205)
        Me.grdScriptAusgabe.EvrovanDGVColsNotInvisible = Nothing
        Me.grdScriptAusgabe.EvrovanDGVEditColumns = Nothing
        Me.grdScriptAusgabe.EvrovanDGVRegistryKey = ""
        Me.grdScriptAusgabe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdScriptAusgabe.EvrovanDGVStyle = True
        Me.grdScriptAusgabe.TabIndex = 1
        '
        'cmbScriptAuswahl
        '
        Me.cmbScriptAuswahl.DropDownHeight = 156
        Me.cmbScriptAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScriptAuswahl.FormattingEnabled = True
        Me.cmbScriptAuswahl.IntegralHeight = False
        Me.cmbScriptAuswahl.Location = New System.Drawing.Point(12, 7)
        Me.cmbScriptAuswahl.Name = "cmbScriptAuswahl"
        Me.cmbScriptAuswahl.Size = New System.Drawing.Size(343, 21)
        Me.cmbScriptAuswahl.TabIndex = 0
        '
        'TabSatzBearbeiten
        '
        Me.TabSatzBearbeiten.Controls.Add(Me.EvrovanSplitContainer1)
        Me.TabSatzBearbeiten.Controls.Add(Me.btnSpeichern)
        Me.TabSatzBearbeiten.Controls.Add(Me.Label3)
        Me.TabSatzBearbeiten.Controls.Add(Me.txtKrediRechNr)
        Me.TabSatzBearbeiten.Controls.Add(Me.Label2)
        Me.TabSatzBearbeiten.Controls.Add(Me.txtDebiRechNr)
        Me.TabSatzBearbeiten.Location = New System.Drawing.Point(4, 22)
        Me.TabSatzBearbeiten.Name = "TabSatzBearbeiten"
        Me.TabSatzBearbeiten.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSatzBearbeiten.Size = New System.Drawing.Size(573, 274)
        Me.TabSatzBearbeiten.TabIndex = 2
        Me.TabSatzBearbeiten.Text = "Satz bearbeiten"
        Me.TabSatzBearbeiten.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(3, 32)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.grdRech)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.grdBuch)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(565, 238)
        Me.EvrovanSplitContainer1.SplitterDistance = 91
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 7
        '
        'grdRech
        '
        Me.grdRech.AllowUserToAddRows = False
        Me.grdRech.AllowUserToDeleteRows = False
        Me.grdRech.AllowUserToResizeRows = False
        Me.grdRech.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRech.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdRech.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRech.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdRech.Location = New System.Drawing.Point(3, 3)
        Me.grdRech.Name = "grdRech"
        Me.grdRech.RowHeadersVisible = False
        Me.grdRech.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRech.ShowCellToolTips = False
        Me.grdRech.Size = New System.Drawing.Size(559, 85)
        Me.grdRech.EvrovanDGVColsNotInvisible = Nothing
        Me.grdRech.EvrovanDGVEditColumns = Nothing
        Me.grdRech.EvrovanDGVRegistryKey = ""
        Me.grdRech.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdRech.EvrovanDGVStyle = True
        Me.grdRech.TabIndex = 6
        '
        'grdBuch
        '
        Me.grdBuch.AllowUserToAddRows = False
        Me.grdBuch.AllowUserToDeleteRows = False
        Me.grdBuch.AllowUserToResizeRows = False
        Me.grdBuch.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBuch.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdBuch.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBuch.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdBuch.Location = New System.Drawing.Point(3, 3)
        Me.grdBuch.Name = "grdBuch"
        Me.grdBuch.RowHeadersVisible = False
        Me.grdBuch.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBuch.ShowCellToolTips = False
        Me.grdBuch.Size = New System.Drawing.Size(559, 137)
        Me.grdBuch.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBuch.EvrovanDGVEditColumns = Nothing
        Me.grdBuch.EvrovanDGVRegistryKey = ""
        Me.grdBuch.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdBuch.EvrovanDGVStyle = True
        Me.grdBuch.TabIndex = 7
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(463, 4)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(104, 23)
        Me.btnSpeichern.TabIndex = 6
        Me.btnSpeichern.Text = "Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(233, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 23)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Kreditor-RechNr"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKrediRechNr
        '
        Me.txtKrediRechNr.Location = New System.Drawing.Point(325, 6)
        Me.txtKrediRechNr.Name = "txtKrediRechNr"
        Me.txtKrediRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtKrediRechNr.TabIndex = 4
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Debitor-RechNr"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDebiRechNr
        '
        Me.txtDebiRechNr.Location = New System.Drawing.Point(97, 6)
        Me.txtDebiRechNr.Name = "txtDebiRechNr"
        Me.txtDebiRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtDebiRechNr.TabIndex = 0
        '
        'TabSQL
        '
        Me.TabSQL.Controls.Add(Me.EvrovanSplitContainer2)
        Me.TabSQL.Location = New System.Drawing.Point(4, 22)
        Me.TabSQL.Name = "TabSQL"
        Me.TabSQL.Padding = New System.Windows.Forms.Padding(3)
        Me.TabSQL.Size = New System.Drawing.Size(573, 274)
        Me.TabSQL.TabIndex = 3
        Me.TabSQL.Text = "SQL ausführen"
        Me.TabSQL.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(4, 6)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        Me.EvrovanSplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.btnExecute)
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.btnAbfrage)
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.txtSQLCode)
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.txtSqlErg)
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.bNavSqlErg)
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.grdSqlErg)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(565, 261)
        Me.EvrovanSplitContainer2.SplitterDistance = 127
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer2.TabIndex = 8
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(459, 100)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(104, 23)
        Me.btnExecute.TabIndex = 10
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'btnAbfrage
        '
        Me.btnAbfrage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbfrage.Location = New System.Drawing.Point(350, 100)
        Me.btnAbfrage.Name = "btnAbfrage"
        Me.btnAbfrage.Size = New System.Drawing.Size(104, 23)
        Me.btnAbfrage.TabIndex = 9
        Me.btnAbfrage.Text = "Abfrage"
        Me.btnAbfrage.UseVisualStyleBackColor = True
        '
        'txtSQLCode
        '
        Me.txtSQLCode.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSQLCode.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSQLCode.Location = New System.Drawing.Point(4, 4)
        Me.txtSQLCode.Multiline = True
        Me.txtSQLCode.Name = "txtSQLCode"
        Me.txtSQLCode.Size = New System.Drawing.Size(558, 90)
        Me.txtSQLCode.TabIndex = 0
        '
        'txtSqlErg
        '
        Me.txtSqlErg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSqlErg.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSqlErg.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtSqlErg.Location = New System.Drawing.Point(3, 3)
        Me.txtSqlErg.Multiline = True
        Me.txtSqlErg.Name = "txtSqlErg"
        Me.txtSqlErg.Size = New System.Drawing.Size(559, 122)
        Me.txtSqlErg.TabIndex = 17
        '
        'bNavSqlErg
        '
        Me.bNavSqlErg.AddNewItem = Nothing
        Me.bNavSqlErg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavSqlErg.AutoSize = False
        Me.bNavSqlErg.CountItem = Me.ToolStripLabel1
        Me.bNavSqlErg.CountItemFormat = "{0} Sätze"
        Me.bNavSqlErg.DeleteItem = Nothing
        Me.bNavSqlErg.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavSqlErg.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavSqlErg.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2, Me.ToolStripButton1})
        Me.bNavSqlErg.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavSqlErg.Location = New System.Drawing.Point(3, 100)
        Me.bNavSqlErg.MoveFirstItem = Nothing
        Me.bNavSqlErg.MoveLastItem = Nothing
        Me.bNavSqlErg.MoveNextItem = Nothing
        Me.bNavSqlErg.MovePreviousItem = Nothing
        Me.bNavSqlErg.Name = "bNavSqlErg"
        Me.bNavSqlErg.PositionItem = Nothing
        Me.bNavSqlErg.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavSqlErg.Size = New System.Drawing.Size(559, 25)
        Me.bNavSqlErg.TabIndex = 16
        Me.bNavSqlErg.Text = "Terminarten"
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
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "Ansicht aktualisieren"
        '
        'grdSqlErg
        '
        Me.grdSqlErg.AllowUserToAddRows = False
        Me.grdSqlErg.AllowUserToDeleteRows = False
        Me.grdSqlErg.AllowUserToResizeRows = False
        Me.grdSqlErg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdSqlErg.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdSqlErg.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdSqlErg.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.grdSqlErg.Location = New System.Drawing.Point(3, 3)
        Me.grdSqlErg.Name = "grdSqlErg"
        Me.grdSqlErg.RowHeadersVisible = False
        Me.grdSqlErg.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSqlErg.ShowCellToolTips = False
        Me.grdSqlErg.Size = New System.Drawing.Size(559, 94)
        Me.grdSqlErg.EvrovanDGVColsNotInvisible = Nothing
        Me.grdSqlErg.EvrovanDGVEditColumns = Nothing
        Me.grdSqlErg.EvrovanDGVRegistryKey = ""
        Me.grdSqlErg.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSqlErg.EvrovanDGVStyle = True
        Me.grdSqlErg.TabIndex = 7
        '
        'FiBuUmstellung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(607, 493)
        Me.Controls.Add(Me.TabCtl)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.grpFunktionen)
        Me.Name = "FiBuUmstellung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = CType(15, Long)
        Me.EvrovanFormBackupTop = CType(15, Long)
        Me.Text = "Finanzmodule Umstellung"
        Me.grpFunktionen.ResumeLayout(False)
        Me.TabCtl.ResumeLayout(False)
        Me.TabEreignisse.ResumeLayout(False)
        Me.TabPrüfen.ResumeLayout(False)
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdScriptAusgabe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSatzBearbeiten.ResumeLayout(False)
        Me.TabSatzBearbeiten.PerformLayout()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.grdRech, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdBuch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabSQL.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.PerformLayout()
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.PerformLayout()
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        CType(Me.bNavSqlErg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavSqlErg.ResumeLayout(False)
        Me.bNavSqlErg.PerformLayout()
        CType(Me.grdSqlErg, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsSqlErg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnDebitorenUmstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnKreditorenUmstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpFunktionen As System.Windows.Forms.GroupBox
    Friend WithEvents btnDebiKrediUmstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents btnKrediZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDebiZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDebiKrediZurück As Quatero.Controls.EvrovanButton
    Friend WithEvents btnFreischaltung As Quatero.Controls.EvrovanButton
    Friend WithEvents TabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabEreignisse As System.Windows.Forms.TabPage
    Friend WithEvents TabPrüfen As System.Windows.Forms.TabPage
    Friend WithEvents cmbScriptAuswahl As Quatero.Controls.EvrovanComboBox
    Friend WithEvents liAusgabe As System.Windows.Forms.ListBox
    Friend WithEvents btnExportEditor As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdScriptAusgabe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents TabSatzBearbeiten As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDebiRechNr As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKrediRechNr As System.Windows.Forms.TextBox
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdRech As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdBuch As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents TabSQL As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdSqlErg As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents txtSQLCode As System.Windows.Forms.TextBox
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents btnAbfrage As System.Windows.Forms.Button
    Friend WithEvents bNavSqlErg As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents bsSqlErg As System.Windows.Forms.BindingSource
    Friend WithEvents txtSqlErg As System.Windows.Forms.TextBox
    Friend WithEvents lblAchtung As System.Windows.Forms.Label
End Class
