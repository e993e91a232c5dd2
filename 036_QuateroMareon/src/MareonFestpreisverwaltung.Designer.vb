<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonFestpreisverwaltung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonFestpreisverwaltung))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAbZuVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnAbZuschlägeAbholen = New Quatero.Controls.EvrovanButton()
        Me.btnUnternehmenAkt = New Quatero.Controls.EvrovanButton()
        Me.btnAlleFestpreiseHolen = New Quatero.Controls.EvrovanButton()
        Me.cmbUNR = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblWartenInfo = New System.Windows.Forms.Label()
        Me.btnFestpreiseAbholen = New Quatero.Controls.EvrovanButton()
        Me.grdFestpreis = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.progBarArtikel = New System.Windows.Forms.ProgressBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMareonHändler = New Quatero.Controls.EvrovanTextBox()
        Me.btnArtikelÜbernehmen = New Quatero.Controls.EvrovanButton()
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnArtikelVorschau = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdFestpreis, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnAbZuVorschau)
        Me.GroupBox1.Controls.Add(Me.btnAbZuschlägeAbholen)
        Me.GroupBox1.Controls.Add(Me.btnUnternehmenAkt)
        Me.GroupBox1.Controls.Add(Me.btnAlleFestpreiseHolen)
        Me.GroupBox1.Controls.Add(Me.cmbUNR)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(667, 72)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Unternehmen"
        '
        'btnAbZuVorschau
        '
        Me.btnAbZuVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbZuVorschau.Location = New System.Drawing.Point(530, 19)
        Me.btnAbZuVorschau.Name = "btnAbZuVorschau"
        Me.btnAbZuVorschau.Size = New System.Drawing.Size(26, 42)
        Me.btnAbZuVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbZuVorschau.EvrovanClickOnEnter = False
        Me.btnAbZuVorschau.EvrovanImageKey = "Vorschau"
        Me.btnAbZuVorschau.TabIndex = 5
        Me.btnAbZuVorschau.Text = "..."
        Me.btnAbZuVorschau.UseVisualStyleBackColor = True
        '
        'btnAbZuschlägeAbholen
        '
        Me.btnAbZuschlägeAbholen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbZuschlägeAbholen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbZuschlägeAbholen.Location = New System.Drawing.Point(416, 19)
        Me.btnAbZuschlägeAbholen.Name = "btnAbZuschlägeAbholen"
        Me.btnAbZuschlägeAbholen.Size = New System.Drawing.Size(115, 42)
        Me.btnAbZuschlägeAbholen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbZuschlägeAbholen.EvrovanClickOnEnter = False
        Me.btnAbZuschlägeAbholen.EvrovanImageKey = Nothing
        Me.btnAbZuschlägeAbholen.TabIndex = 4
        Me.btnAbZuschlägeAbholen.Text = "Alle Abschläge Zuschläge abholen"
        Me.btnAbZuschlägeAbholen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbZuschlägeAbholen.UseVisualStyleBackColor = True
        '
        'btnUnternehmenAkt
        '
        Me.btnUnternehmenAkt.Image = CType(resources.GetObject("btnUnternehmenAkt.Image"), System.Drawing.Image)
        Me.btnUnternehmenAkt.Location = New System.Drawing.Point(256, 27)
        Me.btnUnternehmenAkt.Name = "btnUnternehmenAkt"
        Me.btnUnternehmenAkt.Size = New System.Drawing.Size(26, 24)
        Me.btnUnternehmenAkt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnUnternehmenAkt.EvrovanClickOnEnter = False
        Me.btnUnternehmenAkt.EvrovanImageKey = "Refresh"
        Me.btnUnternehmenAkt.TabIndex = 3
        Me.btnUnternehmenAkt.UseVisualStyleBackColor = True
        '
        'btnAlleFestpreiseHolen
        '
        Me.btnAlleFestpreiseHolen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAlleFestpreiseHolen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAlleFestpreiseHolen.Location = New System.Drawing.Point(568, 19)
        Me.btnAlleFestpreiseHolen.Name = "btnAlleFestpreiseHolen"
        Me.btnAlleFestpreiseHolen.Size = New System.Drawing.Size(91, 42)
        Me.btnAlleFestpreiseHolen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleFestpreiseHolen.EvrovanClickOnEnter = False
        Me.btnAlleFestpreiseHolen.EvrovanImageKey = Nothing
        Me.btnAlleFestpreiseHolen.TabIndex = 2
        Me.btnAlleFestpreiseHolen.Text = "Alle Festpreise abholen"
        Me.btnAlleFestpreiseHolen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAlleFestpreiseHolen.UseVisualStyleBackColor = True
        '
        'cmbUNR
        '
        Me.cmbUNR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUNR.FormattingEnabled = True
        Me.cmbUNR.Location = New System.Drawing.Point(115, 29)
        Me.cmbUNR.Name = "cmbUNR"
        Me.cmbUNR.Size = New System.Drawing.Size(141, 21)
        Me.cmbUNR.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "UnternehmensNr"
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(3, 84)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.GroupBox2)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.GroupBox3)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(684, 426)
        Me.EvrovanSplitContainer1.SplitterDistance = 185
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "MareonFestpreisSplitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 2
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.lblWartenInfo)
        Me.GroupBox2.Controls.Add(Me.btnFestpreiseAbholen)
        Me.GroupBox2.Controls.Add(Me.grdFestpreis)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(667, 167)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Festpreisabkommen"
        '
        'lblWartenInfo
        '
        Me.lblWartenInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWartenInfo.BackColor = System.Drawing.SystemColors.AppWorkspace
        Me.lblWartenInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWartenInfo.Location = New System.Drawing.Point(17, 20)
        Me.lblWartenInfo.Name = "lblWartenInfo"
        Me.lblWartenInfo.Size = New System.Drawing.Size(539, 131)
        Me.lblWartenInfo.TabIndex = 2
        Me.lblWartenInfo.Text = "Das Abholen der Festpreise kann je nach Datenmenge und Internetverbindung mehrere " & _
            "Minuten dauern."
        Me.lblWartenInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblWartenInfo.Visible = False
        '
        'btnFestpreiseAbholen
        '
        Me.btnFestpreiseAbholen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFestpreiseAbholen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFestpreiseAbholen.Location = New System.Drawing.Point(568, 19)
        Me.btnFestpreiseAbholen.Name = "btnFestpreiseAbholen"
        Me.btnFestpreiseAbholen.Size = New System.Drawing.Size(91, 42)
        Me.btnFestpreiseAbholen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFestpreiseAbholen.EvrovanClickOnEnter = False
        Me.btnFestpreiseAbholen.EvrovanImageKey = Nothing
        Me.btnFestpreiseAbholen.TabIndex = 1
        Me.btnFestpreiseAbholen.Text = "Festpreise abholen"
        Me.btnFestpreiseAbholen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnFestpreiseAbholen.UseVisualStyleBackColor = True
        '
        'grdFestpreis
        '
        Me.grdFestpreis.AllowUserToAddRows = False
        Me.grdFestpreis.AllowUserToDeleteRows = False
        Me.grdFestpreis.AllowUserToResizeRows = False
        Me.grdFestpreis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdFestpreis.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdFestpreis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdFestpreis.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdFestpreis.Location = New System.Drawing.Point(16, 19)
        Me.grdFestpreis.MultiSelect = False
        Me.grdFestpreis.Name = "grdFestpreis"
        Me.grdFestpreis.RowHeadersWidth = 31
        Me.grdFestpreis.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdFestpreis.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFestpreis.ShowCellToolTips = False
        Me.grdFestpreis.Size = New System.Drawing.Size(541, 133)
        Me.grdFestpreis.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFestpreis.EvrovanDGVEditColumns = Nothing
        Me.grdFestpreis.EvrovanDGVRegistryKey = ""
        Me.grdFestpreis.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFestpreis.EvrovanDGVStyle = True
        Me.grdFestpreis.TabIndex = 0
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnArtikelVorschau)
        Me.GroupBox3.Controls.Add(Me.progBarArtikel)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtMareonHändler)
        Me.GroupBox3.Controls.Add(Me.btnArtikelÜbernehmen)
        Me.GroupBox3.Controls.Add(Me.bNavPositionen)
        Me.GroupBox3.Controls.Add(Me.grdPositionen)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 11)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(667, 215)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Positionen"
        '
        'progBarArtikel
        '
        Me.progBarArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.progBarArtikel.Location = New System.Drawing.Point(16, 180)
        Me.progBarArtikel.Name = "progBarArtikel"
        Me.progBarArtikel.Size = New System.Drawing.Size(541, 23)
        Me.progBarArtikel.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(565, 138)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Mareon Händler"
        '
        'txtMareonHändler
        '
        Me.txtMareonHändler.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMareonHändler.Location = New System.Drawing.Point(568, 154)
        Me.txtMareonHändler.Name = "txtMareonHändler"
        Me.txtMareonHändler.ReadOnly = True
        Me.txtMareonHändler.Size = New System.Drawing.Size(80, 20)
        Me.txtMareonHändler.EvrovanDataBoundProzentBox = False
        Me.txtMareonHändler.EvrovanFormatEnabled = False
        Me.txtMareonHändler.EvrovanFormatString = "#,##0.00"
        Me.txtMareonHändler.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMareonHändler.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMareonHändler.TabIndex = 4
        '
        'btnArtikelÜbernehmen
        '
        Me.btnArtikelÜbernehmen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelÜbernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArtikelÜbernehmen.Location = New System.Drawing.Point(568, 19)
        Me.btnArtikelÜbernehmen.Name = "btnArtikelÜbernehmen"
        Me.btnArtikelÜbernehmen.Size = New System.Drawing.Size(91, 42)
        Me.btnArtikelÜbernehmen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArtikelÜbernehmen.EvrovanClickOnEnter = False
        Me.btnArtikelÜbernehmen.EvrovanImageKey = Nothing
        Me.btnArtikelÜbernehmen.TabIndex = 3
        Me.btnArtikelÜbernehmen.Text = "Artikel übernehmen"
        Me.btnArtikelÜbernehmen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnArtikelÜbernehmen.UseVisualStyleBackColor = True
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavPositionen.Location = New System.Drawing.Point(16, 153)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(541, 25)
        Me.bNavPositionen.TabIndex = 2
        Me.bNavPositionen.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.AllowUserToResizeRows = False
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdPositionen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPositionen.Location = New System.Drawing.Point(16, 19)
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdPositionen.ShowCellToolTips = False
        Me.grdPositionen.Size = New System.Drawing.Size(540, 132)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = ""
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPositionen.EvrovanDGVStyle = True
        Me.grdPositionen.TabIndex = 1
        '
        'btnArtikelVorschau
        '
        Me.btnArtikelVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArtikelVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArtikelVorschau.Location = New System.Drawing.Point(568, 67)
        Me.btnArtikelVorschau.Name = "btnArtikelVorschau"
        Me.btnArtikelVorschau.Size = New System.Drawing.Size(91, 42)
        Me.btnArtikelVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArtikelVorschau.EvrovanClickOnEnter = False
        Me.btnArtikelVorschau.EvrovanImageKey = Nothing
        Me.btnArtikelVorschau.TabIndex = 7
        Me.btnArtikelVorschau.Text = "Artikel- vorschau"
        Me.btnArtikelVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnArtikelVorschau.UseVisualStyleBackColor = True
        '
        'MareonFestpreisverwaltung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(691, 511)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "MareonFestpreisverwaltung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.mareon
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdFestpreis, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbUNR As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdFestpreis As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnFestpreiseAbholen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnArtikelÜbernehmen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents lblWartenInfo As System.Windows.Forms.Label
    Friend WithEvents txtMareonHändler As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnAlleFestpreiseHolen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnUnternehmenAkt As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbZuschlägeAbholen As Quatero.Controls.EvrovanButton
    Friend WithEvents progBarArtikel As System.Windows.Forms.ProgressBar
    Friend WithEvents btnAbZuVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnArtikelVorschau As Quatero.Controls.EvrovanButton

End Class
