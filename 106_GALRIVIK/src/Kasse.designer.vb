<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Kasse
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Kasse))
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.grdKunden = New Quatero.Controls.EvrovanDataGridView
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.tc_Kasse = New System.Windows.Forms.TabControl
        Me.tab_KasseMenü = New System.Windows.Forms.TabPage
        Me.dtp_CurTime = New System.Windows.Forms.DateTimePicker
        Me.cmd_KasseAuf = New System.Windows.Forms.Button
        Me.cmd_Auszahlung = New System.Windows.Forms.Button
        Me.cmd_Einzahlung = New System.Windows.Forms.Button
        Me.cmd_Ausparken = New System.Windows.Forms.Button
        Me.cmd_print_LetzterBon = New System.Windows.Forms.Button
        Me.cmd_NeuerKassenvorgang = New System.Windows.Forms.Button
        Me.tab_KassenVorgang = New System.Windows.Forms.TabPage
        Me.Button1 = New System.Windows.Forms.Button
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.cmd_ISBNEintragen = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.txt_ISBN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cmd_MengeMinus = New System.Windows.Forms.Button
        Me.cmd_MengePlus = New System.Windows.Forms.Button
        Me.txt_Menge = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tab_Drucken = New System.Windows.Forms.TabPage
        Me.tab_Gutscheine = New System.Windows.Forms.TabPage
        Me.tab_Einstellungen = New System.Windows.Forms.TabPage
        Me.timer_CurTime = New System.Windows.Forms.Timer(Me.components)
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.tc_Kasse.SuspendLayout()
        Me.tab_KasseMenü.SuspendLayout()
        Me.tab_KassenVorgang.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdKunden
        '
        Me.grdKunden.AllowDrop = True
        Me.grdKunden.AllowUserToAddRows = False
        Me.grdKunden.AllowUserToDeleteRows = False
        Me.grdKunden.AllowUserToOrderColumns = True
        Me.grdKunden.AllowUserToResizeRows = False
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.grdKunden.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.grdKunden.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKunden.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdKunden.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdKunden.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.grdKunden.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdKunden.DefaultCellStyle = DataGridViewCellStyle12
        Me.grdKunden.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKunden.Location = New System.Drawing.Point(4, 65)
        Me.grdKunden.MultiSelect = False
        Me.grdKunden.Name = "grdKunden"
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdKunden.RowHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.grdKunden.RowHeadersVisible = False
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdKunden.RowsDefaultCellStyle = DataGridViewCellStyle14
        Me.grdKunden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKunden.ShowCellToolTips = False
        Me.grdKunden.Size = New System.Drawing.Size(633, 321)
        Me.grdKunden.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "lfdNr"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn21.Width = 25
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Menge"
        EvrovanDataGridViewDefaultColumn22.Width = 25
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Titel"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "ISBN"
        EvrovanDataGridViewDefaultColumn24.Width = 50
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "Preis"
        EvrovanDataGridViewDefaultColumn25.Width = 35
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "markiert"
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdKunden.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdKunden.EvrovanDGVEditColumns = Nothing
        Me.grdKunden.EvrovanDGVRegistryKey = "EvrovanForm_grdWarenkorb"
        Me.grdKunden.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdKunden.EvrovanDGVStyle = True
        Me.grdKunden.TabIndex = 60
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(794, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(129, 55)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Gesamtpreis"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 23)
        Me.Label1.TabIndex = 62
        Me.Label1.Text = "0.00"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tc_Kasse
        '
        Me.tc_Kasse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tc_Kasse.Controls.Add(Me.tab_KasseMenü)
        Me.tc_Kasse.Controls.Add(Me.tab_KassenVorgang)
        Me.tc_Kasse.Controls.Add(Me.tab_Drucken)
        Me.tc_Kasse.Controls.Add(Me.tab_Gutscheine)
        Me.tc_Kasse.Controls.Add(Me.tab_Einstellungen)
        Me.tc_Kasse.Location = New System.Drawing.Point(0, 1)
        Me.tc_Kasse.Name = "tc_Kasse"
        Me.tc_Kasse.SelectedIndex = 0
        Me.tc_Kasse.Size = New System.Drawing.Size(935, 419)
        Me.tc_Kasse.TabIndex = 62
        '
        'tab_KasseMenü
        '
        Me.tab_KasseMenü.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tab_KasseMenü.Controls.Add(Me.dtp_CurTime)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_KasseAuf)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_Auszahlung)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_Einzahlung)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_Ausparken)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_print_LetzterBon)
        Me.tab_KasseMenü.Controls.Add(Me.cmd_NeuerKassenvorgang)
        Me.tab_KasseMenü.Cursor = System.Windows.Forms.Cursors.Default
        Me.tab_KasseMenü.Location = New System.Drawing.Point(4, 22)
        Me.tab_KasseMenü.Name = "tab_KasseMenü"
        Me.tab_KasseMenü.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_KasseMenü.Size = New System.Drawing.Size(927, 393)
        Me.tab_KasseMenü.TabIndex = 1
        Me.tab_KasseMenü.Text = "Kasse Menü"
        '
        'dtp_CurTime
        '
        Me.dtp_CurTime.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dtp_CurTime.CalendarTitleBackColor = System.Drawing.SystemColors.ControlText
        Me.dtp_CurTime.CustomFormat = "dddd dd. MMMM yyyy - HH:mm:ss"
        Me.dtp_CurTime.Enabled = False
        Me.dtp_CurTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtp_CurTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtp_CurTime.Location = New System.Drawing.Point(480, 6)
        Me.dtp_CurTime.Name = "dtp_CurTime"
        Me.dtp_CurTime.Size = New System.Drawing.Size(301, 22)
        Me.dtp_CurTime.TabIndex = 1
        '
        'cmd_KasseAuf
        '
        Me.cmd_KasseAuf.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_KasseAuf.BackColor = System.Drawing.Color.Transparent
        Me.cmd_KasseAuf.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_KasseAuf.Location = New System.Drawing.Point(535, 331)
        Me.cmd_KasseAuf.Name = "cmd_KasseAuf"
        Me.cmd_KasseAuf.Size = New System.Drawing.Size(127, 59)
        Me.cmd_KasseAuf.TabIndex = 0
        Me.cmd_KasseAuf.Text = "Kasse Auf"
        Me.cmd_KasseAuf.UseVisualStyleBackColor = False
        '
        'cmd_Auszahlung
        '
        Me.cmd_Auszahlung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_Auszahlung.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Auszahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Auszahlung.Location = New System.Drawing.Point(402, 331)
        Me.cmd_Auszahlung.Name = "cmd_Auszahlung"
        Me.cmd_Auszahlung.Size = New System.Drawing.Size(127, 59)
        Me.cmd_Auszahlung.TabIndex = 0
        Me.cmd_Auszahlung.Text = "Auszahlung"
        Me.cmd_Auszahlung.UseVisualStyleBackColor = False
        '
        'cmd_Einzahlung
        '
        Me.cmd_Einzahlung.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_Einzahlung.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Einzahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Einzahlung.Location = New System.Drawing.Point(269, 331)
        Me.cmd_Einzahlung.Name = "cmd_Einzahlung"
        Me.cmd_Einzahlung.Size = New System.Drawing.Size(127, 59)
        Me.cmd_Einzahlung.TabIndex = 0
        Me.cmd_Einzahlung.Text = "Einzahlung"
        Me.cmd_Einzahlung.UseVisualStyleBackColor = False
        '
        'cmd_Ausparken
        '
        Me.cmd_Ausparken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_Ausparken.BackColor = System.Drawing.Color.Transparent
        Me.cmd_Ausparken.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Ausparken.Location = New System.Drawing.Point(136, 331)
        Me.cmd_Ausparken.Name = "cmd_Ausparken"
        Me.cmd_Ausparken.Size = New System.Drawing.Size(127, 59)
        Me.cmd_Ausparken.TabIndex = 0
        Me.cmd_Ausparken.Text = "Ausparken"
        Me.cmd_Ausparken.UseVisualStyleBackColor = False
        '
        'cmd_print_LetzterBon
        '
        Me.cmd_print_LetzterBon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_print_LetzterBon.BackColor = System.Drawing.Color.Transparent
        Me.cmd_print_LetzterBon.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_print_LetzterBon.Location = New System.Drawing.Point(3, 331)
        Me.cmd_print_LetzterBon.Name = "cmd_print_LetzterBon"
        Me.cmd_print_LetzterBon.Size = New System.Drawing.Size(127, 59)
        Me.cmd_print_LetzterBon.TabIndex = 0
        Me.cmd_print_LetzterBon.Text = "letzten Bon drucken"
        Me.cmd_print_LetzterBon.UseVisualStyleBackColor = False
        '
        'cmd_NeuerKassenvorgang
        '
        Me.cmd_NeuerKassenvorgang.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_NeuerKassenvorgang.BackColor = System.Drawing.Color.Transparent
        Me.cmd_NeuerKassenvorgang.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_NeuerKassenvorgang.Location = New System.Drawing.Point(136, 104)
        Me.cmd_NeuerKassenvorgang.Name = "cmd_NeuerKassenvorgang"
        Me.cmd_NeuerKassenvorgang.Size = New System.Drawing.Size(393, 133)
        Me.cmd_NeuerKassenvorgang.TabIndex = 0
        Me.cmd_NeuerKassenvorgang.Text = "Neue Kassenvorgang"
        Me.cmd_NeuerKassenvorgang.UseVisualStyleBackColor = False
        '
        'tab_KassenVorgang
        '
        Me.tab_KassenVorgang.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.tab_KassenVorgang.Controls.Add(Me.Button1)
        Me.tab_KassenVorgang.Controls.Add(Me.GroupBox6)
        Me.tab_KassenVorgang.Controls.Add(Me.Label5)
        Me.tab_KassenVorgang.Controls.Add(Me.Label4)
        Me.tab_KassenVorgang.Controls.Add(Me.grdKunden)
        Me.tab_KassenVorgang.Controls.Add(Me.GroupBox2)
        Me.tab_KassenVorgang.Controls.Add(Me.GroupBox3)
        Me.tab_KassenVorgang.Controls.Add(Me.GroupBox4)
        Me.tab_KassenVorgang.Controls.Add(Me.GroupBox1)
        Me.tab_KassenVorgang.Location = New System.Drawing.Point(4, 22)
        Me.tab_KassenVorgang.Name = "tab_KassenVorgang"
        Me.tab_KassenVorgang.Padding = New System.Windows.Forms.Padding(3)
        Me.tab_KassenVorgang.Size = New System.Drawing.Size(927, 393)
        Me.tab_KassenVorgang.TabIndex = 0
        Me.tab_KassenVorgang.Text = "Kasse"
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.ec
        Me.Button1.Location = New System.Drawing.Point(656, 322)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 64)
        Me.Button1.TabIndex = 0
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.cmd_ISBNEintragen)
        Me.GroupBox6.Controls.Add(Me.Label6)
        Me.GroupBox6.Controls.Add(Me.txt_ISBN)
        Me.GroupBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox6.Location = New System.Drawing.Point(656, 56)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(267, 98)
        Me.GroupBox6.TabIndex = 63
        Me.GroupBox6.TabStop = False
        '
        'cmd_ISBNEintragen
        '
        Me.cmd_ISBNEintragen.Image = My.Resources.Resources.Search
        Me.cmd_ISBNEintragen.Location = New System.Drawing.Point(230, 58)
        Me.cmd_ISBNEintragen.Name = "cmd_ISBNEintragen"
        Me.cmd_ISBNEintragen.Size = New System.Drawing.Size(30, 30)
        Me.cmd_ISBNEintragen.TabIndex = 66
        Me.cmd_ISBNEintragen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(6, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(254, 43)
        Me.Label6.TabIndex = 65
        Me.Label6.Text = "ISBN / EAN / ArtNr. eingeben und ENTER-Taste betätigen"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'txt_ISBN
        '
        Me.txt_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_ISBN.Location = New System.Drawing.Point(9, 59)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(221, 29)
        Me.txt_ISBN.TabIndex = 64
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(776, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 18)
        Me.Label5.TabIndex = 62
        Me.Label5.Text = "="
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(638, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(18, 18)
        Me.Label4.TabIndex = 62
        Me.Label4.Text = "X"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.cmd_MengeMinus)
        Me.GroupBox2.Controls.Add(Me.cmd_MengePlus)
        Me.GroupBox2.Controls.Add(Me.txt_Menge)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(544, 2)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(93, 55)
        Me.GroupBox2.TabIndex = 61
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Menge"
        '
        'cmd_MengeMinus
        '
        Me.cmd_MengeMinus.Image = My.Resources.Resources.minus
        Me.cmd_MengeMinus.Location = New System.Drawing.Point(67, 32)
        Me.cmd_MengeMinus.Name = "cmd_MengeMinus"
        Me.cmd_MengeMinus.Size = New System.Drawing.Size(18, 18)
        Me.cmd_MengeMinus.TabIndex = 62
        Me.cmd_MengeMinus.UseVisualStyleBackColor = True
        '
        'cmd_MengePlus
        '
        Me.cmd_MengePlus.Image = My.Resources.Resources.plus
        Me.cmd_MengePlus.Location = New System.Drawing.Point(67, 14)
        Me.cmd_MengePlus.Name = "cmd_MengePlus"
        Me.cmd_MengePlus.Size = New System.Drawing.Size(18, 18)
        Me.cmd_MengePlus.TabIndex = 62
        Me.cmd_MengePlus.UseVisualStyleBackColor = True
        '
        'txt_Menge
        '
        Me.txt_Menge.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Menge.Location = New System.Drawing.Point(6, 21)
        Me.txt_Menge.Name = "txt_Menge"
        Me.txt_Menge.Size = New System.Drawing.Size(59, 24)
        Me.txt_Menge.TabIndex = 62
        Me.txt_Menge.Text = "1"
        Me.txt_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(4, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(536, 55)
        Me.GroupBox3.TabIndex = 61
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Artikelbezeichnung"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(524, 23)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Tonpapier Schwarz"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(656, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(118, 54)
        Me.GroupBox4.TabIndex = 61
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Einzelpreis"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 23)
        Me.Label3.TabIndex = 62
        Me.Label3.Text = "0.00"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tab_Drucken
        '
        Me.tab_Drucken.Location = New System.Drawing.Point(4, 22)
        Me.tab_Drucken.Name = "tab_Drucken"
        Me.tab_Drucken.Size = New System.Drawing.Size(927, 393)
        Me.tab_Drucken.TabIndex = 3
        Me.tab_Drucken.Text = "Drucken"
        Me.tab_Drucken.UseVisualStyleBackColor = True
        '
        'tab_Gutscheine
        '
        Me.tab_Gutscheine.Location = New System.Drawing.Point(4, 22)
        Me.tab_Gutscheine.Name = "tab_Gutscheine"
        Me.tab_Gutscheine.Size = New System.Drawing.Size(927, 393)
        Me.tab_Gutscheine.TabIndex = 4
        Me.tab_Gutscheine.Text = "Gutscheine"
        Me.tab_Gutscheine.UseVisualStyleBackColor = True
        '
        'tab_Einstellungen
        '
        Me.tab_Einstellungen.Location = New System.Drawing.Point(4, 22)
        Me.tab_Einstellungen.Name = "tab_Einstellungen"
        Me.tab_Einstellungen.Size = New System.Drawing.Size(927, 393)
        Me.tab_Einstellungen.TabIndex = 2
        Me.tab_Einstellungen.Text = "Einstellungen"
        Me.tab_Einstellungen.UseVisualStyleBackColor = True
        '
        'timer_CurTime
        '
        Me.timer_CurTime.Interval = 1000
        '
        'Kasse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(936, 421)
        Me.Controls.Add(Me.tc_Kasse)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Kasse"
        Me.Text = "GALRIVIK Schnellkasse"
        CType(Me.grdKunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.tc_Kasse.ResumeLayout(False)
        Me.tab_KasseMenü.ResumeLayout(False)
        Me.tab_KassenVorgang.ResumeLayout(False)
        Me.tab_KassenVorgang.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdKunden As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tc_Kasse As System.Windows.Forms.TabControl
    Friend WithEvents tab_KasseMenü As System.Windows.Forms.TabPage
    Friend WithEvents cmd_KasseAuf As System.Windows.Forms.Button
    Friend WithEvents cmd_Auszahlung As System.Windows.Forms.Button
    Friend WithEvents cmd_Einzahlung As System.Windows.Forms.Button
    Friend WithEvents cmd_Ausparken As System.Windows.Forms.Button
    Friend WithEvents cmd_print_LetzterBon As System.Windows.Forms.Button
    Friend WithEvents cmd_NeuerKassenvorgang As System.Windows.Forms.Button
    Friend WithEvents tab_KassenVorgang As System.Windows.Forms.TabPage
    Friend WithEvents dtp_CurTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents timer_CurTime As System.Windows.Forms.Timer
    Friend WithEvents tab_Drucken As System.Windows.Forms.TabPage
    Friend WithEvents tab_Gutscheine As System.Windows.Forms.TabPage
    Friend WithEvents tab_Einstellungen As System.Windows.Forms.TabPage
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_MengeMinus As System.Windows.Forms.Button
    Friend WithEvents cmd_MengePlus As System.Windows.Forms.Button
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents cmd_ISBNEintragen As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button

End Class
