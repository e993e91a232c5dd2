<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailAnlage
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailAnlage))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bsAnlagen = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bNavAnlagen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCopyItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorInsertItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelExport = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.cmbEingabeMenüAuswahl = New System.Windows.Forms.ToolStripComboBox()
        Me.grdAnlagen = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.chkGesperrt = New System.Windows.Forms.CheckBox()
        Me.chkMarkiert = New System.Windows.Forms.CheckBox()
        Me.txtAnlageBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.KdHeaderLabel1 = New KDHeaderLabel()
        CType(Me.bsAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAnlagen.SuspendLayout()
        CType(Me.grdAnlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Location = New System.Drawing.Point(127, 5)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 23)
        Me.btnEnabledStatus.TabIndex = 23
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = True
        Me.btnEnabledStatus.Visible = False
        '
        'bNavAnlagen
        '
        Me.bNavAnlagen.AddNewItem = Nothing
        Me.bNavAnlagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAnlagen.AutoSize = False
        Me.bNavAnlagen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAnlagen.CountItemFormat = "{0} Sätze"
        Me.bNavAnlagen.DeleteItem = Nothing
        Me.bNavAnlagen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAnlagen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAnlagen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem, Me.BindingNavigatorCopyItem, Me.BindingNavigatorInsertItem, Me.ToolStripSeparator2, Me.btnExcelExport, Me.ToolStripSeparator1, Me.ToolStripLabel1, Me.cmbEingabeMenüAuswahl})
        Me.bNavAnlagen.Location = New System.Drawing.Point(12, 560)
        Me.bNavAnlagen.MoveFirstItem = Nothing
        Me.bNavAnlagen.MoveLastItem = Nothing
        Me.bNavAnlagen.MoveNextItem = Nothing
        Me.bNavAnlagen.MovePreviousItem = Nothing
        Me.bNavAnlagen.Name = "bNavAnlagen"
        Me.bNavAnlagen.PositionItem = Nothing
        Me.bNavAnlagen.Size = New System.Drawing.Size(713, 25)
        Me.bNavAnlagen.TabIndex = 5
        Me.bNavAnlagen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'BindingNavigatorCopyItem
        '
        Me.BindingNavigatorCopyItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorCopyItem.Image = CType(resources.GetObject("BindingNavigatorCopyItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorCopyItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorCopyItem.Name = "BindingNavigatorCopyItem"
        Me.BindingNavigatorCopyItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorCopyItem.EvrovanImageKey = "Kopieren"
        Me.BindingNavigatorCopyItem.Text = "Kopieren"
        '
        'BindingNavigatorInsertItem
        '
        Me.BindingNavigatorInsertItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorInsertItem.Enabled = False
        Me.BindingNavigatorInsertItem.Image = CType(resources.GetObject("BindingNavigatorInsertItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorInsertItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorInsertItem.Name = "BindingNavigatorInsertItem"
        Me.BindingNavigatorInsertItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorInsertItem.EvrovanImageKey = "Einfuegen"
        Me.BindingNavigatorInsertItem.Text = "Einfügen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnExcelExport
        '
        Me.btnExcelExport.Image = CType(resources.GetObject("btnExcelExport.Image"), System.Drawing.Image)
        Me.btnExcelExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(61, 22)
        Me.btnExcelExport.EvrovanImageKey = "Excel"
        Me.btnExcelExport.Text = "Export"
        Me.btnExcelExport.ToolTipText = "Anlage nach Excel exportieren"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(85, 22)
        Me.ToolStripLabel1.Text = "  Kontextmenü"
        Me.ToolStripLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbEingabeMenüAuswahl
        '
        Me.cmbEingabeMenüAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbEingabeMenüAuswahl.FlatStyle = System.Windows.Forms.FlatStyle.Standard
        Me.cmbEingabeMenüAuswahl.Name = "cmbEingabeMenüAuswahl"
        Me.cmbEingabeMenüAuswahl.Size = New System.Drawing.Size(121, 25)
        '
        'grdAnlagen
        '
        Me.grdAnlagen.AllowUserToDeleteRows = False
        Me.grdAnlagen.AllowUserToResizeRows = False
        Me.grdAnlagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAnlagen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAnlagen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAnlagen.Location = New System.Drawing.Point(12, 98)
        Me.grdAnlagen.MultiSelect = False
        Me.grdAnlagen.Name = "grdAnlagen"
        Me.grdAnlagen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAnlagen.ShowCellToolTips = False
        Me.grdAnlagen.Size = New System.Drawing.Size(713, 459)
        Me.grdAnlagen.EvrovanDGVColsNotInvisible = New String() {"ID", "AnlageID"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "AnlageID"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ZeilenNr"
        EvrovanDataGridViewDefaultColumn3.Width = 80
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Bezeichnung"
        Me.grdAnlagen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAnlagen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAnlagen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAnlagen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAnlagen.EvrovanDGVEditColumns = Nothing
        Me.grdAnlagen.EvrovanDGVFlackerfreiZeichnen = True
        Me.grdAnlagen.EvrovanDGVMoveNextFirstCellOnEnter = True
        Me.grdAnlagen.EvrovanDGVRegistryKey = "KdDetailAnlage_grdAnlagen"
        Me.grdAnlagen.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdAnlagen.EvrovanDGVStyle = True
        Me.grdAnlagen.EvrovanEnableSystemContextMenu = False
        Me.grdAnlagen.TabIndex = 2
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkGesperrt)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkMarkiert)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtAnlageBezeichnung)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 36)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(713, 56)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        '
        'chkGesperrt
        '
        Me.chkGesperrt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGesperrt.Location = New System.Drawing.Point(426, 17)
        Me.chkGesperrt.Name = "chkGesperrt"
        Me.chkGesperrt.Size = New System.Drawing.Size(80, 24)
        Me.chkGesperrt.TabIndex = 34
        Me.chkGesperrt.Text = "Gesperrt"
        Me.chkGesperrt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGesperrt.UseVisualStyleBackColor = True
        '
        'chkMarkiert
        '
        Me.chkMarkiert.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMarkiert.Location = New System.Drawing.Point(318, 17)
        Me.chkMarkiert.Name = "chkMarkiert"
        Me.chkMarkiert.Size = New System.Drawing.Size(80, 24)
        Me.chkMarkiert.TabIndex = 33
        Me.chkMarkiert.Text = "Markiert"
        Me.chkMarkiert.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkMarkiert.UseVisualStyleBackColor = True
        '
        'txtAnlageBezeichnung
        '
        Me.txtAnlageBezeichnung.Location = New System.Drawing.Point(79, 19)
        Me.txtAnlageBezeichnung.MaxLength = 50
        Me.txtAnlageBezeichnung.Name = "txtAnlageBezeichnung"
        Me.txtAnlageBezeichnung.Size = New System.Drawing.Size(233, 20)
        Me.txtAnlageBezeichnung.EvrovanDataBoundProzentBox = False
        Me.txtAnlageBezeichnung.EvrovanFormatEnabled = False
        Me.txtAnlageBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.txtAnlageBezeichnung.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.txtAnlageBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnlageBezeichnung.EvrovanOnFocusTextSelected = False
        Me.txtAnlageBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnlageBezeichnung.EvrovanProzentText = "0,00000"
        Me.txtAnlageBezeichnung.EvrovanSetDefaultValue = True
        Me.txtAnlageBezeichnung.EvrovanWinContextMenuEnabled = True
        Me.txtAnlageBezeichnung.TabIndex = 32
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Anlage"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Heizkörper_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(739, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Anlage"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KDDetailAnlage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(737, 593)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.bNavAnlagen)
        Me.Controls.Add(Me.grdAnlagen)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailAnlage"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = CType(3120, Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs)
        Me.Text = "Anlage"
        CType(Me.bsAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAnlagen.ResumeLayout(False)
        Me.bNavAnlagen.PerformLayout()
        CType(Me.grdAnlagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As KDHeaderLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdAnlagen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents txtAnlageBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkMarkiert As System.Windows.Forms.CheckBox
    Friend WithEvents bNavAnlagen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents bsAnlagen As System.Windows.Forms.BindingSource
    Friend WithEvents cmbEingabeMenüAuswahl As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents chkGesperrt As System.Windows.Forms.CheckBox
    Friend WithEvents BindingNavigatorCopyItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorInsertItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelExport As Quatero.Controls.EvrovanSmallToolStripButton
End Class
