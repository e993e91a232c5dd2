<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelEingrVorschau
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelEingrVorschau))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn30 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn31 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn32 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn33 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn34 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn36 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn44 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn45 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn46 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.tabCtl = New System.Windows.Forms.TabControl()
        Me.TabEingrenzung = New System.Windows.Forms.TabPage()
        Me.grpOptionen = New System.Windows.Forms.GroupBox()
        Me.btnDeleteFilter = New Quatero.Controls.EvrovanButton()
        Me.btnErweitert = New Quatero.Controls.EvrovanButton()
        Me.grpDruck = New System.Windows.Forms.GroupBox()
        Me.cmbSortierrichtung = New Quatero.Controls.EvrovanComboBox()
        Me.cmbSortiertNach = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder()
        Me.TabDetailAuswahl = New System.Windows.Forms.TabPage()
        Me.grdAuswahlFooter = New Quatero.Controls.DataGridViewFooter()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabCtl.SuspendLayout()
        Me.TabEingrenzung.SuspendLayout()
        Me.grpOptionen.SuspendLayout()
        Me.grpDruck.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabDetailAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabCtl
        '
        Me.tabCtl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabCtl.Controls.Add(Me.TabEingrenzung)
        Me.tabCtl.Controls.Add(Me.TabDetailAuswahl)
        Me.tabCtl.Location = New System.Drawing.Point(12, 4)
        Me.tabCtl.Name = "tabCtl"
        Me.tabCtl.SelectedIndex = 0
        Me.tabCtl.Size = New System.Drawing.Size(597, 456)
        Me.tabCtl.TabIndex = 29
        '
        'TabEingrenzung
        '
        Me.TabEingrenzung.Controls.Add(Me.grpOptionen)
        Me.TabEingrenzung.Controls.Add(Me.grpDruck)
        Me.TabEingrenzung.Controls.Add(Me.GroupBox1)
        Me.TabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.TabEingrenzung.Name = "TabEingrenzung"
        Me.TabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEingrenzung.Size = New System.Drawing.Size(589, 430)
        Me.TabEingrenzung.TabIndex = 0
        Me.TabEingrenzung.Text = "Eingrenzung"
        Me.TabEingrenzung.UseVisualStyleBackColor = True
        '
        'grpOptionen
        '
        Me.grpOptionen.Controls.Add(Me.btnDeleteFilter)
        Me.grpOptionen.Controls.Add(Me.btnErweitert)
        Me.grpOptionen.Location = New System.Drawing.Point(419, 138)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(158, 83)
        Me.grpOptionen.TabIndex = 5
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Optionen"
        '
        'btnDeleteFilter
        '
        Me.btnDeleteFilter.BackColor = System.Drawing.Color.White
        Me.btnDeleteFilter.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnDeleteFilter.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnDeleteFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeleteFilter.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteFilter.Image = CType(resources.GetObject("btnDeleteFilter.Image"), System.Drawing.Image)
        Me.btnDeleteFilter.Location = New System.Drawing.Point(125, 19)
        Me.btnDeleteFilter.Name = "btnDeleteFilter"
        Me.btnDeleteFilter.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnDeleteFilter.Size = New System.Drawing.Size(24, 22)
        Me.btnDeleteFilter.TabIndex = 22
        Me.btnDeleteFilter.TabStop = False
        Me.btnDeleteFilter.TextColor = System.Drawing.Color.Black
        Me.btnDeleteFilter.UseVisualStyleBackColor = False
        Me.btnDeleteFilter.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnDeleteFilter.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnDeleteFilter.Belletra_BorderRadius = 0
        Me.btnDeleteFilter.Belletra_BorderSize = 1
        Me.btnDeleteFilter.Belletra_UseCustomFlatDesign = False
        Me.btnDeleteFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDeleteFilter.EvrovanClickOnEnter = False
        Me.btnDeleteFilter.EvrovanImageKey = "FilterLoeschen"
        Me.btnDeleteFilter.Visible = False
        '
        'btnErweitert
        '
        Me.btnErweitert.BackColor = System.Drawing.Color.White
        Me.btnErweitert.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnErweitert.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnErweitert.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnErweitert.ForeColor = System.Drawing.Color.Black
        Me.btnErweitert.Location = New System.Drawing.Point(19, 19)
        Me.btnErweitert.Name = "btnErweitert"
        Me.btnErweitert.Size = New System.Drawing.Size(100, 22)
        Me.btnErweitert.TabIndex = 21
        Me.btnErweitert.TabStop = False
        Me.btnErweitert.Text = "&Erweitert..."
        Me.btnErweitert.TextColor = System.Drawing.Color.Black
        Me.btnErweitert.UseVisualStyleBackColor = False
        Me.btnErweitert.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnErweitert.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnErweitert.Belletra_BorderRadius = 0
        Me.btnErweitert.Belletra_BorderSize = 1
        Me.btnErweitert.Belletra_UseCustomFlatDesign = False
        Me.btnErweitert.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnErweitert.EvrovanClickOnEnter = False
        Me.btnErweitert.EvrovanImageKey = Nothing
        '
        'grpDruck
        '
        Me.grpDruck.Controls.Add(Me.cmbSortierrichtung)
        Me.grpDruck.Controls.Add(Me.cmbSortiertNach)
        Me.grpDruck.Controls.Add(Me.Label3)
        Me.grpDruck.Controls.Add(Me.Label4)
        Me.grpDruck.Location = New System.Drawing.Point(419, 6)
        Me.grpDruck.Name = "grpDruck"
        Me.grpDruck.Size = New System.Drawing.Size(158, 125)
        Me.grpDruck.TabIndex = 4
        Me.grpDruck.TabStop = False
        Me.grpDruck.Text = "Druck Optionen"
        '
        'cmbSortierrichtung
        '
        Me.cmbSortierrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierrichtung.FormattingEnabled = True
        Me.cmbSortierrichtung.Location = New System.Drawing.Point(19, 88)
        Me.cmbSortierrichtung.Name = "cmbSortierrichtung"
        Me.cmbSortierrichtung.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortierrichtung.TabIndex = 5
        '
        'cmbSortiertNach
        '
        Me.cmbSortiertNach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortiertNach.FormattingEnabled = True
        Me.cmbSortiertNach.Location = New System.Drawing.Point(19, 37)
        Me.cmbSortiertNach.Name = "cmbSortiertNach"
        Me.cmbSortiertNach.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortiertNach.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sortiert nach"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Sortierrichtung"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(405, 406)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(6, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(393, 377)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'TabDetailAuswahl
        '
        Me.TabDetailAuswahl.Controls.Add(Me.grdAuswahlFooter)
        Me.TabDetailAuswahl.Controls.Add(Me.bNavAuswahl)
        Me.TabDetailAuswahl.Controls.Add(Me.grdAuswahl)
        Me.TabDetailAuswahl.Location = New System.Drawing.Point(4, 22)
        Me.TabDetailAuswahl.Name = "TabDetailAuswahl"
        Me.TabDetailAuswahl.Padding = New System.Windows.Forms.Padding(3)
        Me.TabDetailAuswahl.Size = New System.Drawing.Size(589, 430)
        Me.TabDetailAuswahl.TabIndex = 1
        Me.TabDetailAuswahl.Text = "Datenvorschau"
        Me.TabDetailAuswahl.UseVisualStyleBackColor = True
        '
        'grdAuswahlFooter
        '
        Me.grdAuswahlFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahlFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdAuswahlFooter.Location = New System.Drawing.Point(6, 371)
        Me.grdAuswahlFooter.Name = "grdAuswahlFooter"
        Me.grdAuswahlFooter.ReferedDataGridView = Me.grdAuswahl
        Me.grdAuswahlFooter.Size = New System.Drawing.Size(577, 25)
        Me.grdAuswahlFooter.SummenLabelText = "Summe"
        Me.grdAuswahlFooter.SummenLabelVisible = False
        Me.grdAuswahlFooter.SummenLabelWidht = 44
        Me.grdAuswahlFooter.TabIndex = 12
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 6)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(577, 366)
        Me.grdAuswahl.TabIndex = 0
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "ID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn1.Width = 60
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "Auswahl"
        BelletraDataGridViewDefaultColumn2.Width = 55
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "Markiert"
        BelletraDataGridViewDefaultColumn3.Width = 52
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "Gruppe"
        BelletraDataGridViewDefaultColumn4.Visible = False
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "Nummer"
        BelletraDataGridViewDefaultColumn5.Width = 73
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "SuchName"
        BelletraDataGridViewDefaultColumn6.Width = 133
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "Anrede"
        BelletraDataGridViewDefaultColumn7.Visible = False
        BelletraDataGridViewDefaultColumn7.Width = 50
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "Name1"
        BelletraDataGridViewDefaultColumn8.Width = 160
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "Name2"
        BelletraDataGridViewDefaultColumn9.Visible = False
        BelletraDataGridViewDefaultColumn9.Width = 170
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "Straße"
        BelletraDataGridViewDefaultColumn10.Visible = False
        BelletraDataGridViewDefaultColumn10.Width = 147
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "Land"
        BelletraDataGridViewDefaultColumn11.Visible = False
        BelletraDataGridViewDefaultColumn11.Width = 36
        BelletraDataGridViewDefaultColumn12.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn12.Name = "PLZ"
        BelletraDataGridViewDefaultColumn12.Width = 44
        BelletraDataGridViewDefaultColumn13.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn13.Name = "Ort"
        BelletraDataGridViewDefaultColumn13.Width = 135
        BelletraDataGridViewDefaultColumn14.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn14.Name = "Telefon"
        BelletraDataGridViewDefaultColumn14.Visible = False
        BelletraDataGridViewDefaultColumn14.Width = 98
        BelletraDataGridViewDefaultColumn15.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn15.Name = "Fax"
        BelletraDataGridViewDefaultColumn15.Visible = False
        BelletraDataGridViewDefaultColumn15.Width = 97
        BelletraDataGridViewDefaultColumn16.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn16.Name = "eMail"
        BelletraDataGridViewDefaultColumn16.Visible = False
        BelletraDataGridViewDefaultColumn16.Width = 155
        BelletraDataGridViewDefaultColumn17.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn17.Name = "Handy"
        BelletraDataGridViewDefaultColumn17.Visible = False
        BelletraDataGridViewDefaultColumn17.Width = 104
        BelletraDataGridViewDefaultColumn18.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn18.Name = "Anlagedatum"
        BelletraDataGridViewDefaultColumn18.Visible = False
        BelletraDataGridViewDefaultColumn18.Width = 85
        BelletraDataGridViewDefaultColumn19.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn19.Name = "BankName"
        BelletraDataGridViewDefaultColumn19.Visible = False
        BelletraDataGridViewDefaultColumn19.Width = 154
        BelletraDataGridViewDefaultColumn20.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn20.Name = "BLZ"
        BelletraDataGridViewDefaultColumn20.Visible = False
        BelletraDataGridViewDefaultColumn20.Width = 69
        BelletraDataGridViewDefaultColumn21.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn21.Name = "BankKontoNummer"
        BelletraDataGridViewDefaultColumn21.Visible = False
        BelletraDataGridViewDefaultColumn21.Width = 106
        BelletraDataGridViewDefaultColumn22.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn22.Name = "KontoInhaber"
        BelletraDataGridViewDefaultColumn22.Visible = False
        BelletraDataGridViewDefaultColumn22.Width = 96
        BelletraDataGridViewDefaultColumn23.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn23.Name = "Bankeinzug"
        BelletraDataGridViewDefaultColumn23.Visible = False
        BelletraDataGridViewDefaultColumn23.Width = 72
        BelletraDataGridViewDefaultColumn24.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn24.Name = "Zahlungsfrist"
        BelletraDataGridViewDefaultColumn24.Visible = False
        BelletraDataGridViewDefaultColumn24.Width = 134
        BelletraDataGridViewDefaultColumn25.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn25.Name = "Skontofrist"
        BelletraDataGridViewDefaultColumn25.Visible = False
        BelletraDataGridViewDefaultColumn25.Width = 114
        BelletraDataGridViewDefaultColumn26.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn26.Name = "Skonto"
        BelletraDataGridViewDefaultColumn26.Visible = False
        BelletraDataGridViewDefaultColumn26.Width = 122
        BelletraDataGridViewDefaultColumn27.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn27.Name = "Rabatt"
        BelletraDataGridViewDefaultColumn27.Visible = False
        BelletraDataGridViewDefaultColumn27.Width = 96
        BelletraDataGridViewDefaultColumn28.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn28.Name = "Briefanrede"
        BelletraDataGridViewDefaultColumn28.Visible = False
        BelletraDataGridViewDefaultColumn28.Width = 181
        BelletraDataGridViewDefaultColumn29.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn29.Name = "zuHänden"
        BelletraDataGridViewDefaultColumn29.Visible = False
        BelletraDataGridViewDefaultColumn29.Width = 132
        BelletraDataGridViewDefaultColumn30.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn30.Name = "Bonität"
        BelletraDataGridViewDefaultColumn30.Visible = False
        BelletraDataGridViewDefaultColumn30.Width = 74
        BelletraDataGridViewDefaultColumn31.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn31.Name = "FiBuKontonummer"
        BelletraDataGridViewDefaultColumn31.Visible = False
        BelletraDataGridViewDefaultColumn31.Width = 103
        BelletraDataGridViewDefaultColumn32.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn32.Name = "Bemerkung"
        BelletraDataGridViewDefaultColumn32.Visible = False
        BelletraDataGridViewDefaultColumn33.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn33.Name = "UserDef1"
        BelletraDataGridViewDefaultColumn33.Visible = False
        BelletraDataGridViewDefaultColumn34.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn34.Name = "UserDef2"
        BelletraDataGridViewDefaultColumn34.Visible = False
        BelletraDataGridViewDefaultColumn35.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn35.Name = "UserDef3"
        BelletraDataGridViewDefaultColumn35.Visible = False
        BelletraDataGridViewDefaultColumn36.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn36.Name = "UserDef4"
        BelletraDataGridViewDefaultColumn36.Visible = False
        BelletraDataGridViewDefaultColumn37.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn37.Name = "UserDef5"
        BelletraDataGridViewDefaultColumn37.Visible = False
        BelletraDataGridViewDefaultColumn38.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn38.Name = "UserDef6"
        BelletraDataGridViewDefaultColumn38.Visible = False
        BelletraDataGridViewDefaultColumn39.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn39.Name = "UserDef7"
        BelletraDataGridViewDefaultColumn39.Visible = False
        BelletraDataGridViewDefaultColumn40.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn40.Name = "UserDef8"
        BelletraDataGridViewDefaultColumn40.Visible = False
        BelletraDataGridViewDefaultColumn41.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn41.Name = "UserDef9"
        BelletraDataGridViewDefaultColumn41.Visible = False
        BelletraDataGridViewDefaultColumn42.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn42.Name = "UserDef10"
        BelletraDataGridViewDefaultColumn42.Visible = False
        BelletraDataGridViewDefaultColumn43.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn43.Name = "UserDef11"
        BelletraDataGridViewDefaultColumn43.Visible = False
        BelletraDataGridViewDefaultColumn44.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn44.Name = "UserDef12"
        BelletraDataGridViewDefaultColumn44.Visible = False
        BelletraDataGridViewDefaultColumn45.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn45.Name = "SumUmsatzNetto"
        BelletraDataGridViewDefaultColumn45.Visible = False
        BelletraDataGridViewDefaultColumn46.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn46.Name = "AnzahlDebitoren"
        BelletraDataGridViewDefaultColumn46.Visible = False
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn13)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn18)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn19)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn20)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn21)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn22)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn26)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn27)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn28)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn29)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn30)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn31)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn32)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn33)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn34)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn35)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn36)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn37)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn38)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn39)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn40)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn41)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn42)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn43)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn44)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn45)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn46)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "AdrLibrasStapelverarbeitung_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswahl.EvrovanDGVStyle = True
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
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 398)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(577, 25)
        Me.bNavAuswahl.TabIndex = 11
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
        'AdrStapelEingrVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(621, 472)
        Me.Controls.Add(Me.tabCtl)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrStapelEingrVorschau"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.tabCtl.ResumeLayout(False)
        Me.TabEingrenzung.ResumeLayout(False)
        Me.grpOptionen.ResumeLayout(False)
        Me.grpDruck.ResumeLayout(False)
        Me.grpDruck.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabDetailAuswahl.ResumeLayout(False)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents grpDruck As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSortierrichtung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbSortiertNach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents TabDetailAuswahl As System.Windows.Forms.TabPage
    Friend WithEvents grdAuswahlFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteFilter As Quatero.Controls.EvrovanButton
    Friend WithEvents btnErweitert As Quatero.Controls.EvrovanButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource

End Class
