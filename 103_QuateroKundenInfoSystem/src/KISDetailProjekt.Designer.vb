<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailProjekt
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
    'Das Bearbeiten ist nur mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailProjekt))
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInfo = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDatum = New Quatero.Controls.EvrovanTextBox()
        Me.btnDatenBilder = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel3 = New System.Windows.Forms.ToolStripLabel()
        Me.lblGesamtBrutto = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel4 = New System.Windows.Forms.ToolStripLabel()
        Me.lblGesamtNetto = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.grdPositionen = New Quatero.Controls.EvrovanDataGridView()
        Me.btnProjektAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdVorgangsarten = New Quatero.Controls.EvrovanDataGridView()
        Me.KisHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdVorgangsarten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtInfo)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDatum)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(775, 50)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(214, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Info"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(255, 19)
        Me.txtInfo.MaxLength = 250
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(163, 20)
        Me.txtInfo.EvrovanDataBoundProzentBox = False
        Me.txtInfo.EvrovanFormatEnabled = False
        Me.txtInfo.EvrovanFormatString = "#,##0.00"
        Me.txtInfo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtInfo.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtInfo.EvrovanOnFocusTextSelected = False
        Me.txtInfo.EvrovanProzentAusgabeAktivieren = False
        Me.txtInfo.EvrovanProzentText = "0,00000"
        Me.txtInfo.EvrovanSetDefaultValue = True
        Me.txtInfo.EvrovanWinContextMenuEnabled = True
        Me.txtInfo.TabIndex = 46
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Datum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(61, 19)
        Me.txtDatum.MaxLength = 250
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(122, 20)
        Me.txtDatum.EvrovanDataBoundProzentBox = False
        Me.txtDatum.EvrovanFormatEnabled = False
        Me.txtDatum.EvrovanFormatString = "#,##0.00"
        Me.txtDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDatum.EvrovanOnFocusTextSelected = False
        Me.txtDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtDatum.EvrovanProzentText = "0,00000"
        Me.txtDatum.EvrovanSetDefaultValue = True
        Me.txtDatum.EvrovanWinContextMenuEnabled = True
        Me.txtDatum.TabIndex = 42
        '
        'btnDatenBilder
        '
        Me.btnDatenBilder.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDatenBilder.Image = CType(resources.GetObject("btnDatenBilder.Image"), System.Drawing.Image)
        Me.btnDatenBilder.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDatenBilder.Location = New System.Drawing.Point(141, 554)
        Me.btnDatenBilder.Name = "btnDatenBilder"
        Me.btnDatenBilder.Size = New System.Drawing.Size(123, 32)
        Me.btnDatenBilder.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDatenBilder.EvrovanClickOnEnter = False
        Me.btnDatenBilder.EvrovanImageKey = "Dokumente"
        Me.btnDatenBilder.TabIndex = 46
        Me.btnDatenBilder.Text = "Daten / Bilder"
        Me.btnDatenBilder.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDatenBilder.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.bNavPositionen)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdPositionen)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 92)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(775, 394)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 43
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Positionen"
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
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.ToolStripLabel3, Me.lblGesamtBrutto, Me.ToolStripLabel2, Me.ToolStripSeparator1, Me.ToolStripLabel4, Me.lblGesamtNetto, Me.ToolStripLabel1})
        Me.bNavPositionen.Location = New System.Drawing.Point(6, 360)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(765, 25)
        Me.bNavPositionen.TabIndex = 6
        Me.bNavPositionen.Text = "Terminarten"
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
        'ToolStripLabel3
        '
        Me.ToolStripLabel3.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel3.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel3.Name = "ToolStripLabel3"
        Me.ToolStripLabel3.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel3.Text = " "
        '
        'lblGesamtBrutto
        '
        Me.lblGesamtBrutto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblGesamtBrutto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblGesamtBrutto.Name = "lblGesamtBrutto"
        Me.lblGesamtBrutto.Size = New System.Drawing.Size(31, 22)
        Me.lblGesamtBrutto.Text = "0,00"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel2.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(89, 22)
        Me.ToolStripLabel2.Text = "Gesamt brutto: "
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripLabel4
        '
        Me.ToolStripLabel4.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel4.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel4.Name = "ToolStripLabel4"
        Me.ToolStripLabel4.Size = New System.Drawing.Size(10, 22)
        Me.ToolStripLabel4.Text = " "
        '
        'lblGesamtNetto
        '
        Me.lblGesamtNetto.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblGesamtNetto.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblGesamtNetto.Name = "lblGesamtNetto"
        Me.lblGesamtNetto.Size = New System.Drawing.Size(31, 22)
        Me.lblGesamtNetto.Text = "0,00"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(84, 22)
        Me.ToolStripLabel1.Text = "Gesamt netto: "
        '
        'grdPositionen
        '
        Me.grdPositionen.AllowUserToAddRows = False
        Me.grdPositionen.AllowUserToDeleteRows = False
        Me.grdPositionen.AllowUserToOrderColumns = True
        Me.grdPositionen.AllowUserToResizeRows = False
        Me.grdPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdPositionen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdPositionen.Location = New System.Drawing.Point(6, 19)
        Me.grdPositionen.MultiSelect = False
        Me.grdPositionen.Name = "grdPositionen"
        Me.grdPositionen.RowHeadersVisible = False
        Me.grdPositionen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdPositionen.ShowCellToolTips = False
        Me.grdPositionen.Size = New System.Drawing.Size(765, 340)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "Nr."
        DataGridViewDefaultColumn1.Width = 80
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "PosNr."
        DataGridViewDefaultColumn2.Width = 80
        DataGridViewDefaultColumn3.DisplayIndex = 0
        DataGridViewDefaultColumn3.Name = "HKZ"
        DataGridViewDefaultColumn3.Visible = False
        DataGridViewDefaultColumn3.Width = 51
        DataGridViewDefaultColumn4.DisplayIndex = 0
        DataGridViewDefaultColumn4.Name = "Bestellnummer"
        DataGridViewDefaultColumn4.Width = 99
        DataGridViewDefaultColumn5.DisplayIndex = 0
        DataGridViewDefaultColumn5.Name = "Kurztext1"
        DataGridViewDefaultColumn5.Width = 212
        DataGridViewDefaultColumn6.DisplayIndex = 0
        DataGridViewDefaultColumn6.Name = "Kurztext2"
        DataGridViewDefaultColumn6.Visible = False
        DataGridViewDefaultColumn7.DisplayIndex = 0
        DataGridViewDefaultColumn7.Name = "Kurztext3"
        DataGridViewDefaultColumn7.Visible = False
        DataGridViewDefaultColumn8.DisplayIndex = 0
        DataGridViewDefaultColumn8.Name = "Menge"
        DataGridViewDefaultColumn8.Width = 67
        DataGridViewDefaultColumn9.DisplayIndex = 0
        DataGridViewDefaultColumn9.Name = "Multi"
        DataGridViewDefaultColumn9.Visible = False
        DataGridViewDefaultColumn10.DisplayIndex = 0
        DataGridViewDefaultColumn10.Name = "EK"
        DataGridViewDefaultColumn10.Width = 90
        DataGridViewDefaultColumn11.DisplayIndex = 0
        DataGridViewDefaultColumn11.Name = "VK"
        DataGridViewDefaultColumn11.Width = 77
        DataGridViewDefaultColumn12.DisplayIndex = 0
        DataGridViewDefaultColumn12.Name = "Einheit"
        DataGridViewDefaultColumn12.Width = 59
        DataGridViewDefaultColumn13.DisplayIndex = 0
        DataGridViewDefaultColumn13.Name = "Artikelnummer"
        DataGridViewDefaultColumn13.Visible = False
        DataGridViewDefaultColumn14.DisplayIndex = 0
        DataGridViewDefaultColumn14.Name = "Rabatt"
        DataGridViewDefaultColumn14.Visible = False
        DataGridViewDefaultColumn14.Width = 80
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn3)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn4)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn5)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn6)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn7)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn8)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn9)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn10)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn11)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn12)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "KISDetailProjekt_grdPositionen"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdPositionen.EvrovanDGVStyle = True
        Me.grdPositionen.TabIndex = 3
        '
        'btnProjektAnzeigen
        '
        Me.btnProjektAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProjektAnzeigen.Image = CType(resources.GetObject("btnProjektAnzeigen.Image"), System.Drawing.Image)
        Me.btnProjektAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProjektAnzeigen.Location = New System.Drawing.Point(9, 554)
        Me.btnProjektAnzeigen.Name = "btnProjektAnzeigen"
        Me.btnProjektAnzeigen.Size = New System.Drawing.Size(126, 32)
        Me.btnProjektAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnProjektAnzeigen.EvrovanClickOnEnter = False
        Me.btnProjektAnzeigen.EvrovanImageKey = "Projektauftrag"
        Me.btnProjektAnzeigen.TabIndex = 40
        Me.btnProjektAnzeigen.Text = "Projekt anzeigen"
        Me.btnProjektAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProjektAnzeigen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdVorgangsarten)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(438, 492)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(342, 94)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 48
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Vorgangsarten"
        '
        'grdVorgangsarten
        '
        Me.grdVorgangsarten.AllowUserToAddRows = False
        Me.grdVorgangsarten.AllowUserToDeleteRows = False
        Me.grdVorgangsarten.AllowUserToOrderColumns = True
        Me.grdVorgangsarten.AllowUserToResizeRows = False
        Me.grdVorgangsarten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorgangsarten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVorgangsarten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVorgangsarten.ColumnHeadersVisible = False
        Me.grdVorgangsarten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorgangsarten.Location = New System.Drawing.Point(6, 19)
        Me.grdVorgangsarten.MultiSelect = False
        Me.grdVorgangsarten.Name = "grdVorgangsarten"
        Me.grdVorgangsarten.RowHeadersVisible = False
        Me.grdVorgangsarten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        Me.grdVorgangsarten.RowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdVorgangsarten.ShowCellToolTips = False
        Me.grdVorgangsarten.Size = New System.Drawing.Size(332, 69)
        Me.grdVorgangsarten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorgangsarten.EvrovanDGVEditColumns = Nothing
        Me.grdVorgangsarten.EvrovanDGVRegistryKey = "KISDetailProjekt_grdVorgangsarten"
        Me.grdVorgangsarten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdVorgangsarten.EvrovanDGVStyle = True
        Me.grdVorgangsarten.TabIndex = 3
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = My.Resources.Resources.Maennle_MitGabel_oRand_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(798, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Projekt"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailProjekt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(796, 596)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnDatenBilder)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnProjektAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailProjekt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Vorgang"
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.grdVorgangsarten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents btnProjektAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripLabel3 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblGesamtBrutto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdPositionen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDatenBilder As Quatero.Controls.EvrovanButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInfo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblGesamtNetto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdVorgangsarten As Quatero.Controls.EvrovanDataGridView
End Class
