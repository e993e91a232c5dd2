<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwZahlungsausgang
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KrediVerwZahlungsausgang))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdAuswahlFooter = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.btnExcel = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnZahlDatAnsichtAkt = New Quatero.Controls.EvrovanButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtBankName = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankKontoInhaber = New Quatero.Controls.EvrovanTextBox()
        Me.txtBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankkontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtBankLimit = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankGegenkonto = New Quatero.Controls.EvrovanTextBox()
        Me.btnBankverbindung = New System.Windows.Forms.Button()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtBIC = New Quatero.Controls.EvrovanTextBox()
        Me.txtIBAN = New Quatero.Controls.EvrovanTextBox()
        Me.txtZahlDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbmcSkontokonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.cmbmcMindkonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdAuswahlFooter)
        Me.GroupBox1.Controls.Add(Me.bNavAuswahl)
        Me.GroupBox1.Controls.Add(Me.grdAuswahl)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 180)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 253)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kreditorenauswahl"
        '
        'grdAuswahlFooter
        '
        Me.grdAuswahlFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahlFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswahlFooter.Location = New System.Drawing.Point(6, 196)
        Me.grdAuswahlFooter.Name = "grdAuswahlFooter"
        Me.grdAuswahlFooter.ReferedDataGridView = Me.grdAuswahl
        Me.grdAuswahlFooter.Size = New System.Drawing.Size(716, 25)
        Me.grdAuswahlFooter.SummenLabelText = "Summe"
        Me.grdAuswahlFooter.SummenLabelVisible = False
        Me.grdAuswahlFooter.SummenLabelWidht = 44
        Me.grdAuswahlFooter.TabIndex = 21
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAuswahl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 19)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(716, 178)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"Id", "OPBetragOhneSkontoV"}
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn20.Width = 64
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn21.Width = 72
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Zahlbetrag"
        EvrovanDataGridViewDefaultColumn22.Width = 78
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Minderung"
        EvrovanDataGridViewDefaultColumn23.Width = 77
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Skonto"
        EvrovanDataGridViewDefaultColumn24.Width = 79
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "SkontoZiel"
        EvrovanDataGridViewDefaultColumn25.Width = 63
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "ZahlungsZiel"
        EvrovanDataGridViewDefaultColumn26.Width = 74
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn27.Width = 68
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn28.Width = 67
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "LiefName"
        EvrovanDataGridViewDefaultColumn29.Width = 116
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "BelegNr"
        EvrovanDataGridViewDefaultColumn30.Width = 56
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn31.Visible = False
        EvrovanDataGridViewDefaultColumn31.Width = 71
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "ValutaDatum"
        EvrovanDataGridViewDefaultColumn32.Visible = False
        EvrovanDataGridViewDefaultColumn32.Width = 76
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "DrkWährung"
        EvrovanDataGridViewDefaultColumn33.Width = 70
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "Bankeinzug"
        EvrovanDataGridViewDefaultColumn34.Visible = False
        EvrovanDataGridViewDefaultColumn34.Width = 67
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "RechBetrag"
        EvrovanDataGridViewDefaultColumn35.Visible = False
        EvrovanDataGridViewDefaultColumn35.Width = 77
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "ZahlungGebucht"
        EvrovanDataGridViewDefaultColumn36.Visible = False
        EvrovanDataGridViewDefaultColumn36.Width = 90
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "ZahlDatum"
        EvrovanDataGridViewDefaultColumn37.Visible = False
        EvrovanDataGridViewDefaultColumn37.Width = 73
        EvrovanDataGridViewDefaultColumn38.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn38.Name = "MinderungGebucht"
        EvrovanDataGridViewDefaultColumn38.Visible = False
        EvrovanDataGridViewDefaultColumn39.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn39.Name = "SkontoGebucht"
        EvrovanDataGridViewDefaultColumn39.Visible = False
        EvrovanDataGridViewDefaultColumn39.Width = 96
        EvrovanDataGridViewDefaultColumn40.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn40.Name = "GutschriftGebucht"
        EvrovanDataGridViewDefaultColumn40.Width = 99
        EvrovanDataGridViewDefaultColumn41.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn41.Name = "OffeneGutschrift"
        EvrovanDataGridViewDefaultColumn41.Visible = False
        EvrovanDataGridViewDefaultColumn41.Width = 99
        EvrovanDataGridViewDefaultColumn42.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn42.Name = "OPBetragOhneSkontoV"
        EvrovanDataGridViewDefaultColumn42.Visible = False
        EvrovanDataGridViewDefaultColumn43.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn43.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn43.Visible = False
        EvrovanDataGridViewDefaultColumn44.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn44.Name = "ZahlungGesperrt"
        EvrovanDataGridViewDefaultColumn44.Visible = False
        EvrovanDataGridViewDefaultColumn44.Width = 80
        EvrovanDataGridViewDefaultColumn45.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn45.Name = "Kommission"
        EvrovanDataGridViewDefaultColumn45.Visible = False
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn30)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn31)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn32)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn33)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn34)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn35)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn36)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn37)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn38)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn39)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn40)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn41)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn42)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn43)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn44)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn45)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "KrediVerwZA_grdKrediauswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.EvrovanEnableSystemContextMenu = False
        Me.grdAuswahl.TabIndex = 0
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
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnSpeichern, Me.btnExcel})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 222)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(719, 25)
        Me.bNavAuswahl.TabIndex = 20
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
        'btnSpeichern
        '
        Me.btnSpeichern.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSpeichern.Image = My.Resources.Resources.Speichern
        Me.btnSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(23, 22)
        Me.btnSpeichern.Text = "Aktuelle Auswahl speichern"
        '
        'btnExcel
        '
        Me.btnExcel.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcel.Image = CType(resources.GetObject("btnExcel.Image"), System.Drawing.Image)
        Me.btnExcel.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(23, 22)
        Me.btnExcel.EvrovanImageKey = "Excel"
        Me.btnExcel.Text = "Aktuelle Auswahl speichern"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.BackColor = System.Drawing.Color.SkyBlue
        Me.Label6.Location = New System.Drawing.Point(27, 445)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 12)
        Me.Label6.TabIndex = 4
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.Location = New System.Drawing.Point(66, 444)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(106, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "bearbeitbare Felder"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.Location = New System.Drawing.Point(235, 444)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 13)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Gutschrift bei Lieferant verfügbar"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.LightGreen
        Me.Label9.Location = New System.Drawing.Point(196, 445)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 12)
        Me.Label9.TabIndex = 6
        '
        'btnZahlDatAnsichtAkt
        '
        Me.btnZahlDatAnsichtAkt.Image = CType(resources.GetObject("btnZahlDatAnsichtAkt.Image"), System.Drawing.Image)
        Me.btnZahlDatAnsichtAkt.Location = New System.Drawing.Point(195, 16)
        Me.btnZahlDatAnsichtAkt.Name = "btnZahlDatAnsichtAkt"
        Me.btnZahlDatAnsichtAkt.Size = New System.Drawing.Size(26, 24)
        Me.btnZahlDatAnsichtAkt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZahlDatAnsichtAkt.EvrovanClickOnEnter = False
        Me.btnZahlDatAnsichtAkt.EvrovanImageKey = "Refresh"
        Me.btnZahlDatAnsichtAkt.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnZahlDatAnsichtAkt, "Auswahl neu laden mit angegebenem Zahldatum")
        Me.btnZahlDatAnsichtAkt.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label14.Location = New System.Drawing.Point(463, 444)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 10
        Me.Label14.Text = "Gutschrift"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.LightPink
        Me.Label15.Location = New System.Drawing.Point(424, 445)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(33, 12)
        Me.Label15.TabIndex = 9
        '
        'txtBankName
        '
        Me.txtBankName.Location = New System.Drawing.Point(90, 19)
        Me.txtBankName.Name = "txtBankName"
        Me.txtBankName.ReadOnly = True
        Me.txtBankName.Size = New System.Drawing.Size(146, 20)
        Me.txtBankName.EvrovanDataBoundProzentBox = False
        Me.txtBankName.EvrovanFormatEnabled = False
        Me.txtBankName.EvrovanFormatString = "#,##0.00"
        Me.txtBankName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankName.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankName.EvrovanOnFocusTextSelected = False
        Me.txtBankName.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankName.EvrovanProzentText = "0,00000"
        Me.txtBankName.EvrovanSetDefaultValue = True
        Me.txtBankName.EvrovanWinContextMenuEnabled = True
        Me.txtBankName.TabIndex = 0
        Me.txtBankName.TabStop = False
        '
        'txtBankKontoInhaber
        '
        Me.txtBankKontoInhaber.Location = New System.Drawing.Point(90, 45)
        Me.txtBankKontoInhaber.Name = "txtBankKontoInhaber"
        Me.txtBankKontoInhaber.ReadOnly = True
        Me.txtBankKontoInhaber.Size = New System.Drawing.Size(146, 20)
        Me.txtBankKontoInhaber.EvrovanDataBoundProzentBox = False
        Me.txtBankKontoInhaber.EvrovanFormatEnabled = False
        Me.txtBankKontoInhaber.EvrovanFormatString = "#,##0.00"
        Me.txtBankKontoInhaber.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankKontoInhaber.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankKontoInhaber.EvrovanOnFocusTextSelected = False
        Me.txtBankKontoInhaber.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankKontoInhaber.EvrovanProzentText = "0,00000"
        Me.txtBankKontoInhaber.EvrovanSetDefaultValue = True
        Me.txtBankKontoInhaber.EvrovanWinContextMenuEnabled = True
        Me.txtBankKontoInhaber.TabIndex = 1
        Me.txtBankKontoInhaber.TabStop = False
        '
        'txtBLZ
        '
        Me.txtBLZ.Location = New System.Drawing.Point(90, 73)
        Me.txtBLZ.Name = "txtBLZ"
        Me.txtBLZ.ReadOnly = True
        Me.txtBLZ.Size = New System.Drawing.Size(146, 20)
        Me.txtBLZ.EvrovanDataBoundProzentBox = False
        Me.txtBLZ.EvrovanFormatEnabled = False
        Me.txtBLZ.EvrovanFormatString = "#,##0.00"
        Me.txtBLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBLZ.EvrovanOnFocusTextSelected = False
        Me.txtBLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtBLZ.EvrovanProzentText = "0,00000"
        Me.txtBLZ.EvrovanSetDefaultValue = True
        Me.txtBLZ.EvrovanWinContextMenuEnabled = True
        Me.txtBLZ.TabIndex = 2
        Me.txtBLZ.TabStop = False
        '
        'txtBankkontoNr
        '
        Me.txtBankkontoNr.Location = New System.Drawing.Point(90, 100)
        Me.txtBankkontoNr.Name = "txtBankkontoNr"
        Me.txtBankkontoNr.ReadOnly = True
        Me.txtBankkontoNr.Size = New System.Drawing.Size(146, 20)
        Me.txtBankkontoNr.EvrovanDataBoundProzentBox = False
        Me.txtBankkontoNr.EvrovanFormatEnabled = False
        Me.txtBankkontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtBankkontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankkontoNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankkontoNr.EvrovanOnFocusTextSelected = False
        Me.txtBankkontoNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankkontoNr.EvrovanProzentText = "0,00000"
        Me.txtBankkontoNr.EvrovanSetDefaultValue = True
        Me.txtBankkontoNr.EvrovanWinContextMenuEnabled = True
        Me.txtBankkontoNr.TabIndex = 3
        Me.txtBankkontoNr.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Bankname"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Kontoinhaber"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(78, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Bankleitzahl"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(9, 103)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "KontoNr"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 130)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Limit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBankLimit
        '
        Me.txtBankLimit.Location = New System.Drawing.Point(90, 127)
        Me.txtBankLimit.Name = "txtBankLimit"
        Me.txtBankLimit.ReadOnly = True
        Me.txtBankLimit.Size = New System.Drawing.Size(146, 20)
        Me.txtBankLimit.EvrovanDataBoundProzentBox = False
        Me.txtBankLimit.EvrovanFormatEnabled = False
        Me.txtBankLimit.EvrovanFormatString = "#,##0.00"
        Me.txtBankLimit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankLimit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankLimit.EvrovanOnFocusTextSelected = False
        Me.txtBankLimit.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankLimit.EvrovanProzentText = "0,00000"
        Me.txtBankLimit.EvrovanSetDefaultValue = True
        Me.txtBankLimit.EvrovanWinContextMenuEnabled = True
        Me.txtBankLimit.TabIndex = 9
        Me.txtBankLimit.TabStop = False
        '
        'txtBankGegenkonto
        '
        Me.txtBankGegenkonto.Location = New System.Drawing.Point(310, 73)
        Me.txtBankGegenkonto.Name = "txtBankGegenkonto"
        Me.txtBankGegenkonto.Size = New System.Drawing.Size(146, 20)
        Me.txtBankGegenkonto.EvrovanDataBoundProzentBox = False
        Me.txtBankGegenkonto.EvrovanFormatEnabled = False
        Me.txtBankGegenkonto.EvrovanFormatString = "#,##0.00"
        Me.txtBankGegenkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankGegenkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankGegenkonto.EvrovanOnFocusTextSelected = False
        Me.txtBankGegenkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankGegenkonto.EvrovanProzentText = "0,00000"
        Me.txtBankGegenkonto.EvrovanSetDefaultValue = True
        Me.txtBankGegenkonto.EvrovanWinContextMenuEnabled = True
        Me.txtBankGegenkonto.TabIndex = 2
        '
        'btnBankverbindung
        '
        Me.btnBankverbindung.Location = New System.Drawing.Point(263, 99)
        Me.btnBankverbindung.Name = "btnBankverbindung"
        Me.btnBankverbindung.Size = New System.Drawing.Size(193, 27)
        Me.btnBankverbindung.TabIndex = 10
        Me.btnBankverbindung.Text = "Bankverbindung auswählen..."
        Me.btnBankverbindung.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(242, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "FiBu-Konto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label19)
        Me.GroupBox2.Controls.Add(Me.txtBIC)
        Me.GroupBox2.Controls.Add(Me.txtIBAN)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.btnBankverbindung)
        Me.GroupBox2.Controls.Add(Me.txtBankGegenkonto)
        Me.GroupBox2.Controls.Add(Me.txtBankLimit)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtBankkontoNr)
        Me.GroupBox2.Controls.Add(Me.txtBLZ)
        Me.GroupBox2.Controls.Add(Me.txtBankKontoInhaber)
        Me.GroupBox2.Controls.Add(Me.txtBankName)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(485, 161)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bankverbindung"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(256, 49)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Text = "BIC"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(253, 22)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(51, 13)
        Me.Label19.TabIndex = 13
        Me.Label19.Text = "IBAN"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBIC
        '
        Me.txtBIC.Location = New System.Drawing.Point(310, 46)
        Me.txtBIC.Name = "txtBIC"
        Me.txtBIC.ReadOnly = True
        Me.txtBIC.Size = New System.Drawing.Size(146, 20)
        Me.txtBIC.EvrovanDataBoundProzentBox = False
        Me.txtBIC.EvrovanFormatEnabled = False
        Me.txtBIC.EvrovanFormatString = "#,##0.00"
        Me.txtBIC.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBIC.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBIC.EvrovanOnFocusTextSelected = False
        Me.txtBIC.EvrovanProzentAusgabeAktivieren = False
        Me.txtBIC.EvrovanProzentText = "0,00000"
        Me.txtBIC.EvrovanSetDefaultValue = True
        Me.txtBIC.EvrovanWinContextMenuEnabled = True
        Me.txtBIC.TabIndex = 12
        Me.txtBIC.TabStop = False
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(310, 19)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.ReadOnly = True
        Me.txtIBAN.Size = New System.Drawing.Size(146, 20)
        Me.txtIBAN.EvrovanDataBoundProzentBox = False
        Me.txtIBAN.EvrovanFormatEnabled = False
        Me.txtIBAN.EvrovanFormatString = "#,##0.00"
        Me.txtIBAN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIBAN.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIBAN.EvrovanOnFocusTextSelected = False
        Me.txtIBAN.EvrovanProzentAusgabeAktivieren = False
        Me.txtIBAN.EvrovanProzentText = "0,00000"
        Me.txtIBAN.EvrovanSetDefaultValue = True
        Me.txtIBAN.EvrovanWinContextMenuEnabled = True
        Me.txtIBAN.TabIndex = 11
        Me.txtIBAN.TabStop = False
        '
        'txtZahlDatum
        '
        Me.txtZahlDatum.Location = New System.Drawing.Point(100, 19)
        Me.txtZahlDatum.Mask = "00/00/0000"
        Me.txtZahlDatum.Name = "txtZahlDatum"
        Me.txtZahlDatum.Size = New System.Drawing.Size(86, 20)
        Me.txtZahlDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtZahlDatum.TabIndex = 0
        Me.txtZahlDatum.ValidatingType = GetType(Date)
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(13, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(81, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Zahldatum"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbmcSkontokonto
        '
        Me.cmbmcSkontokonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSkontokonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcSkontokonto.BindedControl = Nothing
        Me.cmbmcSkontokonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.style1
        Me.cmbmcSkontokonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcSkontokonto.ColumnNum = 1
        Me.cmbmcSkontokonto.ColumnWidth = "121"
        Me.cmbmcSkontokonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSkontokonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcSkontokonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcSkontokonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcSkontokonto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcSkontokonto.DisplayMember = "Text"
        Me.cmbmcSkontokonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcSkontokonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcSkontokonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcSkontokonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbmcSkontokonto.DropDownWidth = 400
        Me.cmbmcSkontokonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcSkontokonto.GridLineHorizontal = False
        Me.cmbmcSkontokonto.GridLineVertical = False
        Me.cmbmcSkontokonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.cmbmcSkontokonto.Location = New System.Drawing.Point(100, 48)
        Me.cmbmcSkontokonto.ManagingFastMouseMoving = True
        Me.cmbmcSkontokonto.ManagingFastMouseMovingInterval = 30
        Me.cmbmcSkontokonto.Name = "cmbmcSkontokonto"
        Me.cmbmcSkontokonto.SelectedItem = Nothing
        Me.cmbmcSkontokonto.SelectedValue = Nothing
        Me.cmbmcSkontokonto.Size = New System.Drawing.Size(121, 21)
        Me.cmbmcSkontokonto.TabIndex = 2
        '
        'cmbmcMindkonto
        '
        Me.cmbmcMindkonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcMindkonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcMindkonto.BindedControl = Nothing
        Me.cmbmcMindkonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.style1
        Me.cmbmcMindkonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcMindkonto.ColumnNum = 1
        Me.cmbmcMindkonto.ColumnWidth = "121"
        Me.cmbmcMindkonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcMindkonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcMindkonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcMindkonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcMindkonto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcMindkonto.DisplayMember = "Text"
        Me.cmbmcMindkonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcMindkonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcMindkonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcMindkonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Classic
        Me.cmbmcMindkonto.DropDownWidth = 141
        Me.cmbmcMindkonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcMindkonto.GridLineHorizontal = False
        Me.cmbmcMindkonto.GridLineVertical = False
        Me.cmbmcMindkonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.cmbmcMindkonto.Location = New System.Drawing.Point(100, 75)
        Me.cmbmcMindkonto.ManagingFastMouseMoving = True
        Me.cmbmcMindkonto.ManagingFastMouseMovingInterval = 30
        Me.cmbmcMindkonto.Name = "cmbmcMindkonto"
        Me.cmbmcMindkonto.SelectedItem = Nothing
        Me.cmbmcMindkonto.SelectedValue = Nothing
        Me.cmbmcMindkonto.Size = New System.Drawing.Size(121, 21)
        Me.cmbmcMindkonto.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(6, 52)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(88, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "Skontokonto"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 80)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 5
        Me.Label13.Text = "Minderungkonto"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.btnZahlDatAnsichtAkt)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbmcMindkonto)
        Me.GroupBox3.Controls.Add(Me.cmbmcSkontokonto)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtZahlDatum)
        Me.GroupBox3.Location = New System.Drawing.Point(505, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(236, 161)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zahldaten"
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.Location = New System.Drawing.Point(581, 444)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 13)
        Me.Label16.TabIndex = 12
        Me.Label16.Text = "Zahlung gesperrt"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Coral
        Me.Label17.Location = New System.Drawing.Point(542, 445)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(33, 12)
        Me.Label17.TabIndex = 11
        '
        'KrediVerwZahlungsausgang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(753, 468)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KrediVerwZahlungsausgang"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormMouseDownEnabled = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents grdAuswahlFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents txtBankName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBankKontoInhaber As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBankkontoNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBankLimit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBankGegenkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnBankverbindung As System.Windows.Forms.Button
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtZahlDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbmcSkontokonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbmcMindkonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnZahlDatAnsichtAkt As Quatero.Controls.EvrovanButton
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIBAN As Quatero.Controls.EvrovanTextBox
End Class
