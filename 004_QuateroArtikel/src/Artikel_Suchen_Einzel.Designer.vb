<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Einzel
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DefaultCol1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DefaultCol20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DefaultCol25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RevNummer = New Quatero.Controls.EvrovanTextBox()
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.bezHKZName = New System.Windows.Forms.Label()
        Me.cboHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.Text3 = New Quatero.Controls.EvrovanTextBox()
        Me.Text2 = New Quatero.Controls.EvrovanTextBox()
        Me.Text1 = New Quatero.Controls.EvrovanTextBox()
        Me.MatchCode = New Quatero.Controls.EvrovanTextBox()
        Me.Artikelnummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.BestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Tabs = New System.Windows.Forms.TabControl()
        Me.TabLangtext = New System.Windows.Forms.TabPage()
        Me.Langtext = New Quatero.Controls.Evrovan_RichTextBox()
        Me.TabStatistik = New System.Windows.Forms.TabPage()
        Me.grdVkHistory = New Quatero.Controls.EvrovanDataGridView()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabBilder = New System.Windows.Forms.TabPage()
        Me.hldArtikel_Bilder = New Quatero.Controls.SubFormHolder()
        Me.TabUnterartikel = New System.Windows.Forms.TabPage()
        Me.grdUnterArtikel = New System.Windows.Forms.DataGridView()
        Me.Lfdnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnterHKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.UnterBestellnr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Kurztext = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPreise = New System.Windows.Forms.TabPage()
        Me.Brutto = New Quatero.Controls.EvrovanTextBox()
        Me.lblWerks = New System.Windows.Forms.Label()
        Me.Netto = New Quatero.Controls.EvrovanTextBox()
        Me.lblNetto = New System.Windows.Forms.Label()
        Me.lblBrutto = New System.Windows.Forms.Label()
        Me.Werks = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.VkListeFest = New System.Windows.Forms.CheckBox()
        Me.RabattGr = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblEkfest = New System.Windows.Forms.Label()
        Me.ekfest = New System.Windows.Forms.CheckBox()
        Me.bezRabatt = New System.Windows.Forms.Label()
        Me.bezRabattGruppenBezeichnung = New System.Windows.Forms.Label()
        Me.EKMulti = New Quatero.Controls.EvrovanTextBox()
        Me.EK = New Quatero.Controls.EvrovanTextBox()
        Me.ListenVk = New Quatero.Controls.EvrovanTextBox()
        Me.lblRabattGruppe = New System.Windows.Forms.Label()
        Me.lblEkMulti = New System.Windows.Forms.Label()
        Me.lblEK = New System.Windows.Forms.Label()
        Me.lblVkListe = New System.Windows.Forms.Label()
        Me.TabReferenzen = New System.Windows.Forms.TabPage()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.grdReferenzen = New System.Windows.Forms.DataGridView()
        Me.cntHaupt = New Quatero.Controls.EvrovanSplitContainer()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TopSummen = New Quatero.Controls.DataGridViewFooter()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.Tabs.SuspendLayout()
        Me.TabLangtext.SuspendLayout()
        Me.TabStatistik.SuspendLayout()
        CType(Me.grdVkHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabBilder.SuspendLayout()
        Me.TabUnterartikel.SuspendLayout()
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPreise.SuspendLayout()
        Me.TabReferenzen.SuspendLayout()
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cntHaupt.Panel1.SuspendLayout()
        Me.cntHaupt.Panel2.SuspendLayout()
        Me.cntHaupt.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdArtikel.Location = New System.Drawing.Point(3, 3)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = True
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(919, 222)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = New String() {"ID", "OK", "Ebene", "Zeile", "ProgID"}
        DefaultCol1.DisplayIndex = 0
        DefaultCol1.Name = "HKZ"
        DefaultCol1.Width = 50
        DefaultCol2 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol3 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol4 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol5 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol6 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol8 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol9 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol10 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol11 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol12 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol13 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol2.DisplayIndex = 0
        DefaultCol2.Name = "Händlerbez"
        DefaultCol3.DisplayIndex = 0
        DefaultCol3.Name = "Bestellnr"
        DefaultCol4.DisplayIndex = 0
        DefaultCol4.Name = "Kurztext"
        DefaultCol4.Width = 250
        DefaultCol5.DisplayIndex = 0
        DefaultCol5.Name = "ListenVK"
        DefaultCol5.Width = 60
        DefaultCol6.DisplayIndex = 0
        DefaultCol6.Name = "Ek"
        DefaultCol6.Width = 60
        DefaultCol8.DisplayIndex = 0
        DefaultCol8.Name = "Matchcode"
        DefaultCol8.Visible = False
        DefaultCol9.DisplayIndex = 0
        DefaultCol9.Name = "EuroArtikelNr"
        DefaultCol9.Visible = False
        DefaultCol10.DisplayIndex = 0
        DefaultCol10.Name = "AlternativeArtikelNr"
        DefaultCol10.Visible = False
        DefaultCol11.DisplayIndex = 0
        DefaultCol11.Name = "HerstellerNr"
        DefaultCol11.Visible = False
        DefaultCol12.DisplayIndex = 0
        DefaultCol12.Name = "Nummer"
        DefaultCol12.Visible = False
        DefaultCol13.DisplayIndex = 0
        DefaultCol13.Name = "Lager"
        DefaultCol13.Visible = False
        DefaultCol13.Width = 30
        DefaultCol14.DisplayIndex = 0
        DefaultCol14.Name = "Lagerbestand"
        DefaultCol14.Visible = False
        DefaultCol14.Width = 30
        DefaultCol15.DisplayIndex = 0
        DefaultCol15.Name = "Zeile"
        DefaultCol15.Visible = False
        DefaultCol16.DisplayIndex = 0
        DefaultCol16.Name = "AnlageDatum"
        DefaultCol16.Visible = False
        DefaultCol17.DisplayIndex = 0
        DefaultCol17.Name = "AenderungsDatum"
        DefaultCol17.Visible = False
        DefaultCol18.DisplayIndex = 0
        DefaultCol18.Name = "Preisaenderungsdatum"
        DefaultCol18.Visible = False
        DefaultCol19.DisplayIndex = 0
        DefaultCol19.Name = "ID"
        DefaultCol19.Visible = False
        DefaultCol20 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol21 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol22 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol23 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol20.DisplayIndex = 0
        DefaultCol20.Name = "ProgID"
        DefaultCol20.Visible = False
        DefaultCol21.DisplayIndex = 0
        DefaultCol21.Name = "Ebene"
        DefaultCol21.Visible = False
        DefaultCol22.DisplayIndex = 0
        DefaultCol22.Name = "Artikelnummer"
        DefaultCol22.Visible = False
        DefaultCol23.DisplayIndex = 0
        DefaultCol23.Name = "Ok"
        DefaultCol23.Visible = False
        DefaultCol24 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol25 = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        DefaultCol24.DisplayIndex = 0
        DefaultCol24.Name = "Menge"
        DefaultCol24.Visible = False
        DefaultCol25.DisplayIndex = 0
        DefaultCol25.Name = "AnzahlVerkauft"
        DefaultCol25.Visible = False
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol13)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol14)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol15)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol16)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol17)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol18)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol19)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol20)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol21)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol22)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol23)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol24)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DefaultCol25)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "grdArtikelGrosseSuche_Einzel"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(3, 228)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(917, 30)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 27)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'RevNummer
        '
        Me.RevNummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RevNummer.Location = New System.Drawing.Point(293, 147)
        Me.RevNummer.Name = "RevNummer"
        Me.RevNummer.ReadOnly = True
        Me.RevNummer.Size = New System.Drawing.Size(140, 20)
        Me.RevNummer.EvrovanDataBoundProzentBox = False
        Me.RevNummer.EvrovanFormatEnabled = False
        Me.RevNummer.EvrovanFormatString = "#,##0.00"
        Me.RevNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.RevNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.RevNummer.EvrovanProzentAusgabeAktivieren = False
        Me.RevNummer.EvrovanProzentText = "0,00000"
        Me.RevNummer.TabIndex = 33
        Me.ToolTip1.SetToolTip(Me.RevNummer, "Wird automatisch vergeben. Sie können diesen Vorschlag aber überschreiben. Die R" & _
                "eferenznummer verbindet die Artikel")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.bezHKZName)
        Me.GroupBox1.Controls.Add(Me.cboHKZ)
        Me.GroupBox1.Controls.Add(Me.Text3)
        Me.GroupBox1.Controls.Add(Me.Text2)
        Me.GroupBox1.Controls.Add(Me.Text1)
        Me.GroupBox1.Controls.Add(Me.MatchCode)
        Me.GroupBox1.Controls.Add(Me.Artikelnummer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.BestellNr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Tabs)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(917, 253)
        Me.GroupBox1.TabIndex = 58
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Details"
        '
        'bezHKZName
        '
        Me.bezHKZName.Location = New System.Drawing.Point(220, 25)
        Me.bezHKZName.Name = "bezHKZName"
        Me.bezHKZName.Size = New System.Drawing.Size(150, 13)
        Me.bezHKZName.TabIndex = 48
        Me.bezHKZName.Text = "HKZName"
        Me.bezHKZName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboHKZ
        '
        Me.cboHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cboHKZ.BindedControl = Nothing
        Me.cboHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cboHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboHKZ.ColumnNum = 4
        Me.cboHKZ.ColumnWidth = "120; 40;100;120"
        Me.cboHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboHKZ.DisplayMember = "Text"
        Me.cboHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cboHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboHKZ.DropDownWidth = 400
        Me.cboHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cboHKZ.GridLineHorizontal = False
        Me.cboHKZ.GridLineVertical = False
        Me.cboHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.PerDemand
        Me.cboHKZ.Location = New System.Drawing.Point(131, 20)
        Me.cboHKZ.ManagingFastMouseMoving = True
        Me.cboHKZ.ManagingFastMouseMovingInterval = 30
        Me.cboHKZ.Name = "cboHKZ"
        Me.cboHKZ.SelectedItem = Nothing
        Me.cboHKZ.SelectedValue = Nothing
        Me.cboHKZ.Size = New System.Drawing.Size(83, 21)
        Me.cboHKZ.TabIndex = 37
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text3.Location = New System.Drawing.Point(131, 177)
        Me.Text3.MaxLength = 40
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(239, 20)
        Me.Text3.EvrovanDataBoundProzentBox = False
        Me.Text3.EvrovanFormatEnabled = False
        Me.Text3.EvrovanFormatString = "#,##0.00"
        Me.Text3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text3.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text3.EvrovanProzentAusgabeAktivieren = False
        Me.Text3.EvrovanProzentText = "0,00000"
        Me.Text3.TabIndex = 47
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text2.Location = New System.Drawing.Point(131, 151)
        Me.Text2.MaxLength = 40
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(239, 20)
        Me.Text2.EvrovanDataBoundProzentBox = False
        Me.Text2.EvrovanFormatEnabled = False
        Me.Text2.EvrovanFormatString = "#,##0.00"
        Me.Text2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text2.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text2.EvrovanProzentAusgabeAktivieren = False
        Me.Text2.EvrovanProzentText = "0,00000"
        Me.Text2.TabIndex = 45
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text1.Location = New System.Drawing.Point(131, 125)
        Me.Text1.MaxLength = 40
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(239, 20)
        Me.Text1.EvrovanDataBoundProzentBox = False
        Me.Text1.EvrovanFormatEnabled = False
        Me.Text1.EvrovanFormatString = "#,##0.00"
        Me.Text1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text1.EvrovanOnFocusCursorOnTextEnd = False
        Me.Text1.EvrovanProzentAusgabeAktivieren = False
        Me.Text1.EvrovanProzentText = "0,00000"
        Me.Text1.TabIndex = 43
        '
        'MatchCode
        '
        Me.MatchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MatchCode.Location = New System.Drawing.Point(131, 99)
        Me.MatchCode.MaxLength = 15
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        Me.MatchCode.Size = New System.Drawing.Size(146, 20)
        Me.MatchCode.EvrovanDataBoundProzentBox = False
        Me.MatchCode.EvrovanFormatEnabled = False
        Me.MatchCode.EvrovanFormatString = "#,##0.00"
        Me.MatchCode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.MatchCode.EvrovanOnFocusCursorOnTextEnd = False
        Me.MatchCode.EvrovanProzentAusgabeAktivieren = False
        Me.MatchCode.EvrovanProzentText = "0,00000"
        Me.MatchCode.TabIndex = 42
        '
        'Artikelnummer
        '
        Me.Artikelnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Artikelnummer.Location = New System.Drawing.Point(131, 73)
        Me.Artikelnummer.MaxLength = 15
        Me.Artikelnummer.Name = "Artikelnummer"
        Me.Artikelnummer.ReadOnly = True
        Me.Artikelnummer.Size = New System.Drawing.Size(146, 20)
        Me.Artikelnummer.EvrovanDataBoundProzentBox = False
        Me.Artikelnummer.EvrovanFormatEnabled = False
        Me.Artikelnummer.EvrovanFormatString = "#,##0.00"
        Me.Artikelnummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Artikelnummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.Artikelnummer.EvrovanProzentAusgabeAktivieren = False
        Me.Artikelnummer.EvrovanProzentText = "0,00000"
        Me.Artikelnummer.TabIndex = 40
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(46, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 13)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Händler"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BestellNr
        '
        Me.BestellNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BestellNr.Location = New System.Drawing.Point(131, 47)
        Me.BestellNr.MaxLength = 15
        Me.BestellNr.Name = "BestellNr"
        Me.BestellNr.ReadOnly = True
        Me.BestellNr.Size = New System.Drawing.Size(146, 20)
        Me.BestellNr.EvrovanDataBoundProzentBox = False
        Me.BestellNr.EvrovanFormatEnabled = False
        Me.BestellNr.EvrovanFormatString = "#,##0.00"
        Me.BestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.BestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.BestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.BestellNr.EvrovanProzentText = "0,00000"
        Me.BestellNr.TabIndex = 38
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 39
        Me.Label2.Text = "Bestellnummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(17, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(105, 13)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Artikelnummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(29, 108)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 13)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Matchcode"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(45, 131)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 46
        Me.Label5.Text = "Kurztext"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Tabs
        '
        Me.Tabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tabs.Controls.Add(Me.TabLangtext)
        Me.Tabs.Controls.Add(Me.TabStatistik)
        Me.Tabs.Controls.Add(Me.TabBilder)
        Me.Tabs.Controls.Add(Me.TabUnterartikel)
        Me.Tabs.Controls.Add(Me.TabPreise)
        Me.Tabs.Controls.Add(Me.TabReferenzen)
        Me.Tabs.Location = New System.Drawing.Point(376, 19)
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(531, 228)
        Me.Tabs.TabIndex = 35
        '
        'TabLangtext
        '
        Me.TabLangtext.Controls.Add(Me.Langtext)
        Me.TabLangtext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.TabLangtext.Location = New System.Drawing.Point(4, 22)
        Me.TabLangtext.Name = "TabLangtext"
        Me.TabLangtext.Padding = New System.Windows.Forms.Padding(3)
        Me.TabLangtext.Size = New System.Drawing.Size(523, 202)
        Me.TabLangtext.TabIndex = 0
        Me.TabLangtext.Text = "Langtext"
        Me.TabLangtext.UseVisualStyleBackColor = True
        '
        'Langtext
        '
        Me.Langtext.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Langtext.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\deflang1031{\fonttbl{\f0\fnil\fcharset0 Microsoft Sa" & _
            "ns Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Langtext.Location = New System.Drawing.Point(3, 6)
        Me.Langtext.Name = "Langtext"
        Me.Langtext.ReadOnly = True
        Me.Langtext.Size = New System.Drawing.Size(430, 158)
        Me.Langtext.TabIndex = 32
        Me.Langtext.Text = ""
        Me.Langtext.TextGeändert = False
        '
        'TabStatistik
        '
        Me.TabStatistik.Controls.Add(Me.TopSummen)
        Me.TabStatistik.Controls.Add(Me.grdVkHistory)
        Me.TabStatistik.Controls.Add(Me.Label8)
        Me.TabStatistik.Location = New System.Drawing.Point(4, 22)
        Me.TabStatistik.Name = "TabStatistik"
        Me.TabStatistik.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStatistik.Size = New System.Drawing.Size(523, 202)
        Me.TabStatistik.TabIndex = 1
        Me.TabStatistik.Text = "Statistik"
        Me.TabStatistik.UseVisualStyleBackColor = True
        '
        'grdVkHistory
        '
        Me.grdVkHistory.AllowUserToAddRows = False
        Me.grdVkHistory.AllowUserToDeleteRows = False
        Me.grdVkHistory.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdVkHistory.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grdVkHistory.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdVkHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVkHistory.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle5
        Me.grdVkHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdVkHistory.DefaultCellStyle = DataGridViewCellStyle6
        Me.grdVkHistory.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVkHistory.Location = New System.Drawing.Point(6, 6)
        Me.grdVkHistory.MultiSelect = False
        Me.grdVkHistory.Name = "grdVkHistory"
        Me.grdVkHistory.ReadOnly = True
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle7.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdVkHistory.RowHeadersDefaultCellStyle = DataGridViewCellStyle7
        Me.grdVkHistory.RowHeadersVisible = False
        Me.grdVkHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVkHistory.Size = New System.Drawing.Size(511, 161)
        Me.grdVkHistory.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVkHistory.EvrovanDGVEditColumns = Nothing
        Me.grdVkHistory.EvrovanDGVRegistryKey = ""
        Me.grdVkHistory.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdVkHistory.TabIndex = 38
        Me.grdVkHistory.TabStop = False
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(248, 152)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(0, 13)
        Me.Label8.TabIndex = 37
        '
        'TabBilder
        '
        Me.TabBilder.Controls.Add(Me.hldArtikel_Bilder)
        Me.TabBilder.Location = New System.Drawing.Point(4, 22)
        Me.TabBilder.Name = "TabBilder"
        Me.TabBilder.Size = New System.Drawing.Size(523, 202)
        Me.TabBilder.TabIndex = 2
        Me.TabBilder.Text = "Bilder"
        Me.TabBilder.UseVisualStyleBackColor = True
        '
        'hldArtikel_Bilder
        '
        Me.hldArtikel_Bilder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.hldArtikel_Bilder.Location = New System.Drawing.Point(3, 3)
        Me.hldArtikel_Bilder.Name = "hldArtikel_Bilder"
        Me.hldArtikel_Bilder.Size = New System.Drawing.Size(517, 196)
        Me.hldArtikel_Bilder.SubForm = Nothing
        Me.hldArtikel_Bilder.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.hldArtikel_Bilder.SubFormOhneClose = Nothing
        Me.hldArtikel_Bilder.TabIndex = 1
        '
        'TabUnterartikel
        '
        Me.TabUnterartikel.Controls.Add(Me.grdUnterArtikel)
        Me.TabUnterartikel.Location = New System.Drawing.Point(4, 22)
        Me.TabUnterartikel.Name = "TabUnterartikel"
        Me.TabUnterartikel.Size = New System.Drawing.Size(523, 202)
        Me.TabUnterartikel.TabIndex = 3
        Me.TabUnterartikel.Text = "Unterartikel"
        Me.TabUnterartikel.UseVisualStyleBackColor = True
        '
        'grdUnterArtikel
        '
        Me.grdUnterArtikel.AllowDrop = True
        Me.grdUnterArtikel.AllowUserToAddRows = False
        Me.grdUnterArtikel.AllowUserToOrderColumns = True
        Me.grdUnterArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdUnterArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.grdUnterArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdUnterArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle9.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle9.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle9.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdUnterArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle9
        Me.grdUnterArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUnterArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lfdnr, Me.UnterHKZ, Me.UnterBestellnr, Me.Kurztext, Me.Menge, Me.ID})
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle10.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdUnterArtikel.DefaultCellStyle = DataGridViewCellStyle10
        Me.grdUnterArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdUnterArtikel.Location = New System.Drawing.Point(3, 3)
        Me.grdUnterArtikel.MultiSelect = False
        Me.grdUnterArtikel.Name = "grdUnterArtikel"
        Me.grdUnterArtikel.ReadOnly = True
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdUnterArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdUnterArtikel.RowHeadersVisible = False
        Me.grdUnterArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUnterArtikel.Size = New System.Drawing.Size(433, 164)
        Me.grdUnterArtikel.TabIndex = 6
        Me.grdUnterArtikel.TabStop = False
        '
        'Lfdnr
        '
        Me.Lfdnr.DataPropertyName = "Lfdnr"
        Me.Lfdnr.HeaderText = "Lfdnr"
        Me.Lfdnr.Name = "Lfdnr"
        Me.Lfdnr.ReadOnly = True
        Me.Lfdnr.Visible = False
        '
        'UnterHKZ
        '
        Me.UnterHKZ.DataPropertyName = "UnterHKZ"
        Me.UnterHKZ.HeaderText = "HKZ"
        Me.UnterHKZ.Name = "UnterHKZ"
        Me.UnterHKZ.ReadOnly = True
        '
        'UnterBestellnr
        '
        Me.UnterBestellnr.DataPropertyName = "UnterBestellnr"
        Me.UnterBestellnr.HeaderText = "Bestellnummer"
        Me.UnterBestellnr.Name = "UnterBestellnr"
        Me.UnterBestellnr.ReadOnly = True
        '
        'Kurztext
        '
        Me.Kurztext.DataPropertyName = "Kurztext"
        Me.Kurztext.HeaderText = "Kurztext"
        Me.Kurztext.Name = "Kurztext"
        Me.Kurztext.ReadOnly = True
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.HeaderText = "Menge"
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'TabPreise
        '
        Me.TabPreise.Controls.Add(Me.Brutto)
        Me.TabPreise.Controls.Add(Me.lblWerks)
        Me.TabPreise.Controls.Add(Me.Netto)
        Me.TabPreise.Controls.Add(Me.lblNetto)
        Me.TabPreise.Controls.Add(Me.lblBrutto)
        Me.TabPreise.Controls.Add(Me.Werks)
        Me.TabPreise.Controls.Add(Me.Label17)
        Me.TabPreise.Controls.Add(Me.VkListeFest)
        Me.TabPreise.Controls.Add(Me.RabattGr)
        Me.TabPreise.Controls.Add(Me.lblEkfest)
        Me.TabPreise.Controls.Add(Me.ekfest)
        Me.TabPreise.Controls.Add(Me.bezRabatt)
        Me.TabPreise.Controls.Add(Me.bezRabattGruppenBezeichnung)
        Me.TabPreise.Controls.Add(Me.EKMulti)
        Me.TabPreise.Controls.Add(Me.EK)
        Me.TabPreise.Controls.Add(Me.ListenVk)
        Me.TabPreise.Controls.Add(Me.lblRabattGruppe)
        Me.TabPreise.Controls.Add(Me.lblEkMulti)
        Me.TabPreise.Controls.Add(Me.lblEK)
        Me.TabPreise.Controls.Add(Me.lblVkListe)
        Me.TabPreise.Location = New System.Drawing.Point(4, 22)
        Me.TabPreise.Name = "TabPreise"
        Me.TabPreise.Size = New System.Drawing.Size(523, 202)
        Me.TabPreise.TabIndex = 4
        Me.TabPreise.Text = "Preise"
        Me.TabPreise.UseVisualStyleBackColor = True
        '
        'Brutto
        '
        Me.Brutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Brutto.ForeColor = System.Drawing.Color.Black
        Me.Brutto.Location = New System.Drawing.Point(175, 29)
        Me.Brutto.Name = "Brutto"
        Me.Brutto.ReadOnly = True
        Me.Brutto.Size = New System.Drawing.Size(84, 20)
        Me.Brutto.EvrovanDataBoundProzentBox = False
        Me.Brutto.EvrovanFormatEnabled = True
        Me.Brutto.EvrovanFormatString = "#,##0.00"
        Me.Brutto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Brutto.EvrovanOnFocusCursorOnTextEnd = False
        Me.Brutto.EvrovanProzentAusgabeAktivieren = False
        Me.Brutto.EvrovanProzentText = "0,00000"
        Me.Brutto.TabIndex = 37
        Me.Brutto.Visible = False
        '
        'lblWerks
        '
        Me.lblWerks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWerks.Location = New System.Drawing.Point(265, 13)
        Me.lblWerks.Name = "lblWerks"
        Me.lblWerks.Size = New System.Drawing.Size(84, 13)
        Me.lblWerks.TabIndex = 53
        Me.lblWerks.Text = "Werkspreis"
        Me.lblWerks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Netto
        '
        Me.Netto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Netto.Location = New System.Drawing.Point(85, 29)
        Me.Netto.Name = "Netto"
        Me.Netto.ReadOnly = True
        Me.Netto.Size = New System.Drawing.Size(81, 20)
        Me.Netto.EvrovanDataBoundProzentBox = False
        Me.Netto.EvrovanFormatEnabled = True
        Me.Netto.EvrovanFormatString = "#,##0.00"
        Me.Netto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Netto.EvrovanOnFocusCursorOnTextEnd = False
        Me.Netto.EvrovanProzentAusgabeAktivieren = False
        Me.Netto.EvrovanProzentText = "0,00000"
        Me.Netto.TabIndex = 34
        Me.Netto.Text = "0,00"
        '
        'lblNetto
        '
        Me.lblNetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetto.Location = New System.Drawing.Point(82, 13)
        Me.lblNetto.Name = "lblNetto"
        Me.lblNetto.Size = New System.Drawing.Size(84, 13)
        Me.lblNetto.TabIndex = 52
        Me.lblNetto.Text = "Nettopreis"
        Me.lblNetto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBrutto
        '
        Me.lblBrutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrutto.Location = New System.Drawing.Point(172, 13)
        Me.lblBrutto.Name = "lblBrutto"
        Me.lblBrutto.Size = New System.Drawing.Size(85, 13)
        Me.lblBrutto.TabIndex = 51
        Me.lblBrutto.Text = "Bruttopreis"
        Me.lblBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBrutto.Visible = False
        '
        'Werks
        '
        Me.Werks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Werks.Location = New System.Drawing.Point(268, 29)
        Me.Werks.Name = "Werks"
        Me.Werks.ReadOnly = True
        Me.Werks.Size = New System.Drawing.Size(84, 20)
        Me.Werks.EvrovanDataBoundProzentBox = False
        Me.Werks.EvrovanFormatEnabled = True
        Me.Werks.EvrovanFormatString = "#,##0.00"
        Me.Werks.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Werks.EvrovanOnFocusCursorOnTextEnd = False
        Me.Werks.EvrovanProzentAusgabeAktivieren = False
        Me.Werks.EvrovanProzentText = "0,00000"
        Me.Werks.TabIndex = 38
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(265, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 50
        Me.Label17.Text = "fest"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VkListeFest
        '
        Me.VkListeFest.AutoSize = True
        Me.VkListeFest.Location = New System.Drawing.Point(295, 58)
        Me.VkListeFest.Name = "VkListeFest"
        Me.VkListeFest.Size = New System.Drawing.Size(15, 14)
        Me.VkListeFest.TabIndex = 49
        Me.VkListeFest.UseVisualStyleBackColor = True
        '
        'RabattGr
        '
        Me.RabattGr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr.BindedControl = Nothing
        Me.RabattGr.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.RabattGr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr.ColumnNum = 4
        Me.RabattGr.ColumnWidth = "120; 40;100;120"
        Me.RabattGr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr.DisplayMember = "Text"
        Me.RabattGr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.RabattGr.DropDownWidth = 400
        Me.RabattGr.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr.GridLineHorizontal = False
        Me.RabattGr.GridLineVertical = False
        Me.RabattGr.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.PerDemand
        Me.RabattGr.Location = New System.Drawing.Point(174, 81)
        Me.RabattGr.ManagingFastMouseMoving = True
        Me.RabattGr.ManagingFastMouseMovingInterval = 30
        Me.RabattGr.Name = "RabattGr"
        Me.RabattGr.SelectedItem = Nothing
        Me.RabattGr.SelectedValue = Nothing
        Me.RabattGr.Size = New System.Drawing.Size(83, 21)
        Me.RabattGr.TabIndex = 42
        '
        'lblEkfest
        '
        Me.lblEkfest.AutoSize = True
        Me.lblEkfest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEkfest.Location = New System.Drawing.Point(265, 134)
        Me.lblEkfest.Name = "lblEkfest"
        Me.lblEkfest.Size = New System.Drawing.Size(24, 13)
        Me.lblEkfest.TabIndex = 48
        Me.lblEkfest.Text = "fest"
        Me.lblEkfest.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ekfest
        '
        Me.ekfest.AutoSize = True
        Me.ekfest.Location = New System.Drawing.Point(295, 134)
        Me.ekfest.Name = "ekfest"
        Me.ekfest.Size = New System.Drawing.Size(15, 14)
        Me.ekfest.TabIndex = 47
        Me.ekfest.UseVisualStyleBackColor = True
        '
        'bezRabatt
        '
        Me.bezRabatt.Location = New System.Drawing.Point(357, 89)
        Me.bezRabatt.Name = "bezRabatt"
        Me.bezRabatt.Size = New System.Drawing.Size(39, 13)
        Me.bezRabatt.TabIndex = 46
        Me.bezRabatt.Text = "Rabatt"
        Me.bezRabatt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bezRabattGruppenBezeichnung
        '
        Me.bezRabattGruppenBezeichnung.Location = New System.Drawing.Point(263, 89)
        Me.bezRabattGruppenBezeichnung.Name = "bezRabattGruppenBezeichnung"
        Me.bezRabattGruppenBezeichnung.Size = New System.Drawing.Size(86, 13)
        Me.bezRabattGruppenBezeichnung.TabIndex = 45
        Me.bezRabattGruppenBezeichnung.Text = "bez"
        '
        'EKMulti
        '
        Me.EKMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.EKMulti.Location = New System.Drawing.Point(175, 108)
        Me.EKMulti.Name = "EKMulti"
        Me.EKMulti.ReadOnly = True
        Me.EKMulti.Size = New System.Drawing.Size(83, 20)
        Me.EKMulti.EvrovanDataBoundProzentBox = False
        Me.EKMulti.EvrovanFormatEnabled = True
        Me.EKMulti.EvrovanFormatString = "#,##0.00"
        Me.EKMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EKMulti.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKMulti.EvrovanProzentAusgabeAktivieren = False
        Me.EKMulti.EvrovanProzentText = "0,00000"
        Me.EKMulti.TabIndex = 43
        '
        'EK
        '
        Me.EK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.EK.Location = New System.Drawing.Point(175, 134)
        Me.EK.Name = "EK"
        Me.EK.ReadOnly = True
        Me.EK.Size = New System.Drawing.Size(83, 20)
        Me.EK.EvrovanDataBoundProzentBox = False
        Me.EK.EvrovanFormatEnabled = True
        Me.EK.EvrovanFormatString = "#,##0.00"
        Me.EK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EK.EvrovanOnFocusCursorOnTextEnd = False
        Me.EK.EvrovanProzentAusgabeAktivieren = False
        Me.EK.EvrovanProzentText = "0,00000"
        Me.EK.TabIndex = 44
        '
        'ListenVk
        '
        Me.ListenVk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ListenVk.Location = New System.Drawing.Point(175, 55)
        Me.ListenVk.Name = "ListenVk"
        Me.ListenVk.ReadOnly = True
        Me.ListenVk.Size = New System.Drawing.Size(83, 20)
        Me.ListenVk.EvrovanDataBoundProzentBox = False
        Me.ListenVk.EvrovanFormatEnabled = True
        Me.ListenVk.EvrovanFormatString = "#,##0.00"
        Me.ListenVk.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenVk.EvrovanProzentAusgabeAktivieren = False
        Me.ListenVk.EvrovanProzentText = "0,00000"
        Me.ListenVk.TabIndex = 41
        '
        'lblRabattGruppe
        '
        Me.lblRabattGruppe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattGruppe.Location = New System.Drawing.Point(23, 85)
        Me.lblRabattGruppe.Name = "lblRabattGruppe"
        Me.lblRabattGruppe.Size = New System.Drawing.Size(144, 13)
        Me.lblRabattGruppe.TabIndex = 35
        Me.lblRabattGruppe.Text = "Rabattgruppen"
        Me.lblRabattGruppe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEkMulti
        '
        Me.lblEkMulti.AutoSize = True
        Me.lblEkMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEkMulti.Location = New System.Drawing.Point(124, 111)
        Me.lblEkMulti.Name = "lblEkMulti"
        Me.lblEkMulti.Size = New System.Drawing.Size(45, 13)
        Me.lblEkMulti.TabIndex = 36
        Me.lblEkMulti.Text = "Ek-Multi"
        Me.lblEkMulti.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEK
        '
        Me.lblEK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEK.Location = New System.Drawing.Point(58, 137)
        Me.lblEK.Name = "lblEK"
        Me.lblEK.Size = New System.Drawing.Size(111, 13)
        Me.lblEK.TabIndex = 39
        Me.lblEK.Text = "EK über"
        Me.lblEK.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVkListe
        '
        Me.lblVkListe.AutoSize = True
        Me.lblVkListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVkListe.Location = New System.Drawing.Point(116, 61)
        Me.lblVkListe.Name = "lblVkListe"
        Me.lblVkListe.Size = New System.Drawing.Size(51, 13)
        Me.lblVkListe.TabIndex = 40
        Me.lblVkListe.Text = "Listen Vk"
        Me.lblVkListe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TabReferenzen
        '
        Me.TabReferenzen.Controls.Add(Me.Label7)
        Me.TabReferenzen.Controls.Add(Me.RevNummer)
        Me.TabReferenzen.Controls.Add(Me.grdReferenzen)
        Me.TabReferenzen.Location = New System.Drawing.Point(4, 22)
        Me.TabReferenzen.Name = "TabReferenzen"
        Me.TabReferenzen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabReferenzen.Size = New System.Drawing.Size(523, 202)
        Me.TabReferenzen.TabIndex = 5
        Me.TabReferenzen.Text = "Referenzen"
        Me.TabReferenzen.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(173, 154)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(114, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "Referenznummer"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'grdReferenzen
        '
        Me.grdReferenzen.AllowDrop = True
        Me.grdReferenzen.AllowUserToAddRows = False
        Me.grdReferenzen.AllowUserToDeleteRows = False
        Me.grdReferenzen.AllowUserToResizeRows = False
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdReferenzen.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.grdReferenzen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdReferenzen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdReferenzen.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdReferenzen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle14.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdReferenzen.DefaultCellStyle = DataGridViewCellStyle14
        Me.grdReferenzen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdReferenzen.Location = New System.Drawing.Point(6, 3)
        Me.grdReferenzen.MultiSelect = False
        Me.grdReferenzen.Name = "grdReferenzen"
        Me.grdReferenzen.ReadOnly = True
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle15.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle15.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle15.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdReferenzen.RowHeadersDefaultCellStyle = DataGridViewCellStyle15
        Me.grdReferenzen.RowHeadersVisible = False
        Me.grdReferenzen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdReferenzen.Size = New System.Drawing.Size(427, 138)
        Me.grdReferenzen.TabIndex = 7
        Me.grdReferenzen.TabStop = False
        '
        'cntHaupt
        '
        Me.cntHaupt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cntHaupt.Location = New System.Drawing.Point(1, 2)
        Me.cntHaupt.Name = "cntHaupt"
        Me.cntHaupt.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'cntHaupt.Panel1
        '
        Me.cntHaupt.Panel1.Controls.Add(Me.grdArtikel)
        Me.cntHaupt.Panel1.Controls.Add(Me.bNavArtikel)
        '
        'cntHaupt.Panel2
        '
        Me.cntHaupt.Panel2.Controls.Add(Me.GroupBox1)
        Me.cntHaupt.Size = New System.Drawing.Size(925, 530)
        Me.cntHaupt.SplitterDistance = 258
        Me.cntHaupt.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntHaupt.EvrovanSCPanel2MinSize = 25
        Me.cntHaupt.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_EinzelAnsicht_Splitter"
        Me.cntHaupt.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntHaupt.EvrovanSplitterLineEnabled = True
        Me.cntHaupt.TabIndex = 59
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Lfdnr"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Lfdnr"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "UnterHKZ"
        Me.DataGridViewTextBoxColumn2.HeaderText = "HKZ"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.ReadOnly = True
        Me.DataGridViewTextBoxColumn2.Width = 108
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "UnterBestellnr"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Bestellnummer"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.ReadOnly = True
        Me.DataGridViewTextBoxColumn3.Width = 107
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Kurztext"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Kurztext"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.Width = 108
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Menge"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Menge"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.Width = 107
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn6.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.Visible = False
        '
        'TopSummen
        '
        Me.TopSummen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TopSummen.BackColor = System.Drawing.Color.Transparent
        Me.TopSummen.Location = New System.Drawing.Point(6, 168)
        Me.TopSummen.Name = "TopSummen"
        Me.TopSummen.ReferedDataGridView = Me.grdVkHistory
        Me.TopSummen.Size = New System.Drawing.Size(511, 25)
        Me.TopSummen.SummenLabelText = "Summe"
        Me.TopSummen.SummenLabelVisible = False
        Me.TopSummen.SummenLabelWidht = 44
        Me.TopSummen.TabIndex = 39
        '
        'Artikel_Suchen_Einzel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(930, 532)
        Me.Controls.Add(Me.cntHaupt)
        Me.Name = "Artikel_Suchen_Einzel"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -236
        Me.EvrovanFormContorlsEnabledOption.ControlsEnabled = False
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Tabs.ResumeLayout(False)
        Me.TabLangtext.ResumeLayout(False)
        Me.TabStatistik.ResumeLayout(False)
        Me.TabStatistik.PerformLayout()
        CType(Me.grdVkHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabBilder.ResumeLayout(False)
        Me.TabUnterartikel.ResumeLayout(False)
        CType(Me.grdUnterArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPreise.ResumeLayout(False)
        Me.TabPreise.PerformLayout()
        Me.TabReferenzen.ResumeLayout(False)
        Me.TabReferenzen.PerformLayout()
        CType(Me.grdReferenzen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cntHaupt.Panel1.ResumeLayout(False)
        Me.cntHaupt.Panel2.ResumeLayout(False)
        Me.cntHaupt.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents TabLangtext As System.Windows.Forms.TabPage
    Friend WithEvents TabStatistik As System.Windows.Forms.TabPage
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TabBilder As System.Windows.Forms.TabPage
    Friend WithEvents TabUnterartikel As System.Windows.Forms.TabPage
    Friend WithEvents Langtext As Quatero.Controls.Evrovan_RichTextBox
    Friend WithEvents TabPreise As System.Windows.Forms.TabPage
    Friend WithEvents grdVkHistory As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents hldArtikel_Bilder As Quatero.Controls.SubFormHolder
    Friend WithEvents grdUnterArtikel As System.Windows.Forms.DataGridView
    Friend WithEvents Lfdnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnterHKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UnterBestellnr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Kurztext As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Brutto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblWerks As System.Windows.Forms.Label
    Friend WithEvents Netto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblNetto As System.Windows.Forms.Label
    Friend WithEvents lblBrutto As System.Windows.Forms.Label
    Friend WithEvents Werks As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VkListeFest As System.Windows.Forms.CheckBox
    Friend WithEvents RabattGr As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblEkfest As System.Windows.Forms.Label
    Friend WithEvents ekfest As System.Windows.Forms.CheckBox
    Friend WithEvents bezRabatt As System.Windows.Forms.Label
    Friend WithEvents bezRabattGruppenBezeichnung As System.Windows.Forms.Label
    Friend WithEvents EKMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EK As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ListenVk As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblRabattGruppe As System.Windows.Forms.Label
    Friend WithEvents lblEkMulti As System.Windows.Forms.Label
    Friend WithEvents lblEK As System.Windows.Forms.Label
    Friend WithEvents lblVkListe As System.Windows.Forms.Label
    Friend WithEvents bezHKZName As System.Windows.Forms.Label
    Friend WithEvents cboHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Text3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Text2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Text1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents MatchCode As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Artikelnummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TabReferenzen As System.Windows.Forms.TabPage
    Friend WithEvents grdReferenzen As System.Windows.Forms.DataGridView
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents RevNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cntHaupt As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TopSummen As Quatero.Controls.DataGridViewFooter
End Class
