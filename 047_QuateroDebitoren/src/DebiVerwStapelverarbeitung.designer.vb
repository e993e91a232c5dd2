Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwStapelverarbeitung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(DebiVerwStapelverarbeitung))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdAuswahlFooter = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnSpeichern = New System.Windows.Forms.ToolStripButton()
        Me.btnExcel = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtIBAN = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.btnBankverbindung = New System.Windows.Forms.Button()
        Me.txtBankGegenkonto = New Quatero.Controls.EvrovanTextBox()
        Me.txtBIC = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBankkontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankKontoInhaber = New Quatero.Controls.EvrovanTextBox()
        Me.txtBankName = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmbmcSichkonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbmcMindkonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.cmbmcSkontokonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtZahlDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdAuswahlFooter)
        Me.GroupBox1.Controls.Add(Me.bNavAuswahl)
        Me.GroupBox1.Controls.Add(Me.grdAuswahl)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 267)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Debitorenauswahl"
        '
        'grdAuswahlFooter
        '
        Me.grdAuswahlFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahlFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswahlFooter.Location = New System.Drawing.Point(6, 210)
        Me.grdAuswahlFooter.Name = "grdAuswahlFooter"
        Me.grdAuswahlFooter.ReferedDataGridView = Me.grdAuswahl
        Me.grdAuswahlFooter.Size = New System.Drawing.Size(716, 25)
        Me.grdAuswahlFooter.SummenLabelText = "Summe"
        Me.grdAuswahlFooter.SummenLabelVisible = False
        Me.grdAuswahlFooter.SummenLabelWidht = 44
        Me.grdAuswahlFooter.TabIndex = 22
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAuswahl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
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
        Me.grdAuswahl.Size = New System.Drawing.Size(716, 192)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"Id", "SkontoEingabe", "MinderungEingabe", "SicherheitEingabe", "VertragBeginn", "VertragEnde"}
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn14.Width = 64
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn15.Width = 72
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Zahlbetrag"
        EvrovanDataGridViewDefaultColumn16.Width = 78
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "SkontoEingabe"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn17.Width = 90
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "MinderungEingabe"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "SicherheitEingabe"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn20.Width = 68
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn21.Width = 67
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "KdName"
        EvrovanDataGridViewDefaultColumn22.Width = 116
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn23.Width = 66
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn24.Width = 71
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "ZahlZiel"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn25.Width = 68
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "RechBetrag"
        EvrovanDataGridViewDefaultColumn26.Width = 77
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "ZahlungBisher"
        EvrovanDataGridViewDefaultColumn27.Width = 90
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "ZahlDatum"
        EvrovanDataGridViewDefaultColumn28.Visible = False
        EvrovanDataGridViewDefaultColumn28.Width = 73
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Mahngebühr"
        EvrovanDataGridViewDefaultColumn29.Width = 72
        EvrovanDataGridViewDefaultColumn30.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn30.Name = "Mahnstufe"
        EvrovanDataGridViewDefaultColumn30.Width = 68
        EvrovanDataGridViewDefaultColumn31.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn31.Name = "Mahndatum"
        EvrovanDataGridViewDefaultColumn31.Visible = False
        EvrovanDataGridViewDefaultColumn31.Width = 73
        EvrovanDataGridViewDefaultColumn32.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn32.Name = "Mahnen"
        EvrovanDataGridViewDefaultColumn32.Visible = False
        EvrovanDataGridViewDefaultColumn32.Width = 50
        EvrovanDataGridViewDefaultColumn33.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn33.Name = "FälligAm"
        EvrovanDataGridViewDefaultColumn33.Width = 68
        EvrovanDataGridViewDefaultColumn34.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn34.Name = "VertragBeginn"
        EvrovanDataGridViewDefaultColumn34.Visible = False
        EvrovanDataGridViewDefaultColumn35.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn35.Name = "VertragEnde"
        EvrovanDataGridViewDefaultColumn35.Visible = False
        EvrovanDataGridViewDefaultColumn36.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn36.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn36.Visible = False
        EvrovanDataGridViewDefaultColumn37.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn37.Name = "ExtBemerkung"
        EvrovanDataGridViewDefaultColumn37.Visible = False
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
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
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "DebiVerwStapel_grdauswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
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
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 238)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(716, 25)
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
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtIBAN)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.btnBankverbindung)
        Me.GroupBox2.Controls.Add(Me.txtBankGegenkonto)
        Me.GroupBox2.Controls.Add(Me.txtBIC)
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
        Me.GroupBox2.Size = New System.Drawing.Size(485, 147)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Bankverbindung"
        '
        'txtIBAN
        '
        Me.txtIBAN.Location = New System.Drawing.Point(316, 19)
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
        Me.txtIBAN.EvrovanWinContextMenuEnabled = True
        Me.txtIBAN.TabIndex = 12
        Me.txtIBAN.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(254, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(56, 13)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "IBAN"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(242, 76)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 3
        Me.Label11.Text = "FiBu-Konto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnBankverbindung
        '
        Me.btnBankverbindung.Location = New System.Drawing.Point(269, 103)
        Me.btnBankverbindung.Name = "btnBankverbindung"
        Me.btnBankverbindung.Size = New System.Drawing.Size(193, 27)
        Me.btnBankverbindung.TabIndex = 10
        Me.btnBankverbindung.Text = "Bankverbindung auswählen..."
        Me.btnBankverbindung.UseVisualStyleBackColor = True
        '
        'txtBankGegenkonto
        '
        Me.txtBankGegenkonto.Location = New System.Drawing.Point(316, 73)
        Me.txtBankGegenkonto.Name = "txtBankGegenkonto"
        Me.txtBankGegenkonto.Size = New System.Drawing.Size(86, 20)
        Me.txtBankGegenkonto.EvrovanDataBoundProzentBox = False
        Me.txtBankGegenkonto.EvrovanFormatEnabled = False
        Me.txtBankGegenkonto.EvrovanFormatString = "#,##0.00"
        Me.txtBankGegenkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBankGegenkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBankGegenkonto.EvrovanOnFocusTextSelected = False
        Me.txtBankGegenkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtBankGegenkonto.EvrovanProzentText = "0,00000"
        Me.txtBankGegenkonto.EvrovanWinContextMenuEnabled = True
        Me.txtBankGegenkonto.TabIndex = 2
        '
        'txtBIC
        '
        Me.txtBIC.Location = New System.Drawing.Point(316, 46)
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
        Me.txtBIC.EvrovanWinContextMenuEnabled = True
        Me.txtBIC.TabIndex = 9
        Me.txtBIC.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(254, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "BIC"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "KontoNr"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 76)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Bankleitzahl"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Bankname"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBankkontoNr
        '
        Me.txtBankkontoNr.Location = New System.Drawing.Point(90, 99)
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
        Me.txtBankkontoNr.EvrovanWinContextMenuEnabled = True
        Me.txtBankkontoNr.TabIndex = 3
        Me.txtBankkontoNr.TabStop = False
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
        Me.txtBLZ.EvrovanWinContextMenuEnabled = True
        Me.txtBLZ.TabIndex = 2
        Me.txtBLZ.TabStop = False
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
        Me.txtBankKontoInhaber.EvrovanWinContextMenuEnabled = True
        Me.txtBankKontoInhaber.TabIndex = 1
        Me.txtBankKontoInhaber.TabStop = False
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
        Me.txtBankName.EvrovanWinContextMenuEnabled = True
        Me.txtBankName.TabIndex = 0
        Me.txtBankName.TabStop = False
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
        Me.Label7.Size = New System.Drawing.Size(111, 13)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "bearbeitbare Felder"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.cmbmcSichkonto)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.cmbmcMindkonto)
        Me.GroupBox3.Controls.Add(Me.cmbmcSkontokonto)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtZahlDatum)
        Me.GroupBox3.Location = New System.Drawing.Point(505, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(236, 147)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zahldaten"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(6, 103)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(88, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Sicherheitkonto"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbmcSichkonto
        '
        Me.cmbmcSichkonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSichkonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcSichkonto.BindedControl = Nothing
        Me.cmbmcSichkonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatIntero
        Me.cmbmcSichkonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbmcSichkonto.ColumnNum = 1
        Me.cmbmcSichkonto.ColumnWidth = "121"
        Me.cmbmcSichkonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSichkonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbmcSichkonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbmcSichkonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbmcSichkonto.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cmbmcSichkonto.DisplayMember = "Text"
        Me.cmbmcSichkonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbmcSichkonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbmcSichkonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbmcSichkonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcSichkonto.DropDownWidth = 141
        Me.cmbmcSichkonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcSichkonto.GridLineHorizontal = False
        Me.cmbmcSichkonto.GridLineVertical = False
        Me.cmbmcSichkonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcSichkonto.Location = New System.Drawing.Point(100, 99)
        Me.cmbmcSichkonto.ManagingFastMouseMoving = True
        Me.cmbmcSichkonto.ManagingFastMouseMovingInterval = 30
        Me.cmbmcSichkonto.Name = "cmbmcSichkonto"
        Me.cmbmcSichkonto.SelectedItem = Nothing
        Me.cmbmcSichkonto.SelectedValue = Nothing
        Me.cmbmcSichkonto.Size = New System.Drawing.Size(121, 21)
        Me.cmbmcSichkonto.TabIndex = 10
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(6, 76)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(88, 13)
        Me.Label13.TabIndex = 9
        Me.Label13.Text = "Minderungkonto"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(13, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(81, 13)
        Me.Label12.TabIndex = 8
        Me.Label12.Text = "Skontokonto"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbmcMindkonto
        '
        Me.cmbmcMindkonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcMindkonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcMindkonto.BindedControl = Nothing
        Me.cmbmcMindkonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatIntero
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
        Me.cmbmcMindkonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcMindkonto.DropDownWidth = 141
        Me.cmbmcMindkonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcMindkonto.GridLineHorizontal = False
        Me.cmbmcMindkonto.GridLineVertical = False
        Me.cmbmcMindkonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcMindkonto.Location = New System.Drawing.Point(100, 72)
        Me.cmbmcMindkonto.ManagingFastMouseMoving = True
        Me.cmbmcMindkonto.ManagingFastMouseMovingInterval = 30
        Me.cmbmcMindkonto.Name = "cmbmcMindkonto"
        Me.cmbmcMindkonto.SelectedItem = Nothing
        Me.cmbmcMindkonto.SelectedValue = Nothing
        Me.cmbmcMindkonto.Size = New System.Drawing.Size(121, 21)
        Me.cmbmcMindkonto.TabIndex = 7
        '
        'cmbmcSkontokonto
        '
        Me.cmbmcSkontokonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbmcSkontokonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbmcSkontokonto.BindedControl = Nothing
        Me.cmbmcSkontokonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FlatIntero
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
        Me.cmbmcSkontokonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cmbmcSkontokonto.DropDownWidth = 400
        Me.cmbmcSkontokonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbmcSkontokonto.GridLineHorizontal = False
        Me.cmbmcSkontokonto.GridLineVertical = False
        Me.cmbmcSkontokonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbmcSkontokonto.Location = New System.Drawing.Point(100, 45)
        Me.cmbmcSkontokonto.ManagingFastMouseMoving = True
        Me.cmbmcSkontokonto.ManagingFastMouseMovingInterval = 30
        Me.cmbmcSkontokonto.Name = "cmbmcSkontokonto"
        Me.cmbmcSkontokonto.SelectedItem = Nothing
        Me.cmbmcSkontokonto.SelectedValue = Nothing
        Me.cmbmcSkontokonto.Size = New System.Drawing.Size(121, 21)
        Me.cmbmcSkontokonto.TabIndex = 6
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(16, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Zahldatum"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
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
        'DebiVerwStapelverarbeitung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(753, 468)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "DebiVerwStapelverarbeitung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormMouseDownEnabled = True
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBankkontoNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBankKontoInhaber As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBankName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnBankverbindung As System.Windows.Forms.Button
    Friend WithEvents txtBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtZahlDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtBankGegenkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnSpeichern As System.Windows.Forms.ToolStripButton
    Friend WithEvents grdAuswahlFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbmcSichkonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbmcMindkonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents cmbmcSkontokonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents btnExcel As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents txtIBAN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
End Class
