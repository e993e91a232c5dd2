<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailVorgang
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailVorgang))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtInfo = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtStatus = New Quatero.Controls.EvrovanTextBox()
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
        Me.btnVorgangAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtStatistikRohertragProStunde = New Quatero.Controls.EvrovanTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtStatistikRohertrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtStatistikMaterialzuschlag = New Quatero.Controls.EvrovanTextBox()
        Me.lblÜberschrift_Statistik = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtStatistikLohnzuschlag = New Quatero.Controls.EvrovanTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtVerkaufZuAbschlag = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVerkaufMaterial = New Quatero.Controls.EvrovanTextBox()
        Me.lblÜberschrift_Verkauf = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtVerkaufLohn = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtEinkaufMaterial = New Quatero.Controls.EvrovanTextBox()
        Me.lblÜberschrift_Einkauf = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtEinkaufLohn = New Quatero.Controls.EvrovanTextBox()
        Me.KisHeaderLabel1 = New KISHeaderLabel()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.grdPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtInfo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtStatus)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDatum)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(754, 50)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(440, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(35, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Info"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(481, 19)
        Me.txtInfo.MaxLength = 250
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(163, 20)
        Me.txtInfo.EvrovanDataBoundProzentBox = False
        Me.txtInfo.EvrovanFormatEnabled = False
        Me.txtInfo.EvrovanFormatString = "#,##0.00"
        Me.txtInfo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtInfo.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtInfo.EvrovanOnFocusTextSelected = False
        Me.txtInfo.EvrovanProzentAusgabeAktivieren = False
        Me.txtInfo.EvrovanProzentText = "0,00000"
        Me.txtInfo.EvrovanSetDefaultValue = True
        Me.txtInfo.EvrovanWinContextMenuEnabled = True
        Me.txtInfo.TabIndex = 46
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(201, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 45
        Me.Label1.Text = "Status"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStatus
        '
        Me.txtStatus.Location = New System.Drawing.Point(255, 19)
        Me.txtStatus.MaxLength = 250
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.ReadOnly = True
        Me.txtStatus.Size = New System.Drawing.Size(163, 20)
        Me.txtStatus.EvrovanDataBoundProzentBox = False
        Me.txtStatus.EvrovanFormatEnabled = False
        Me.txtStatus.EvrovanFormatString = "#,##0.00"
        Me.txtStatus.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStatus.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStatus.EvrovanOnFocusTextSelected = False
        Me.txtStatus.EvrovanProzentAusgabeAktivieren = False
        Me.txtStatus.EvrovanProzentText = "0,00000"
        Me.txtStatus.EvrovanSetDefaultValue = True
        Me.txtStatus.EvrovanWinContextMenuEnabled = True
        Me.txtStatus.TabIndex = 44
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
        Me.txtDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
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
        Me.btnDatenBilder.Location = New System.Drawing.Point(160, 556)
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
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(754, 281)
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
        Me.bNavPositionen.Location = New System.Drawing.Point(6, 247)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(744, 25)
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
        Me.grdPositionen.Size = New System.Drawing.Size(744, 227)
        Me.grdPositionen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nr."
        EvrovanDataGridViewDefaultColumn1.Width = 44
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn2.Width = 51
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnummer"
        EvrovanDataGridViewDefaultColumn3.Width = 99
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Kurztext1"
        EvrovanDataGridViewDefaultColumn4.Width = 212
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Kurztext2"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Kurztext3"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Menge"
        EvrovanDataGridViewDefaultColumn7.Width = 67
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Multi"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "EK"
        EvrovanDataGridViewDefaultColumn9.Width = 90
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "VK"
        EvrovanDataGridViewDefaultColumn10.Width = 77
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Einheit"
        EvrovanDataGridViewDefaultColumn11.Width = 59
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Artikelident"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Artikelnummer"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Rabatt"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 80
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdPositionen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdPositionen.EvrovanDGVEditColumns = Nothing
        Me.grdPositionen.EvrovanDGVRegistryKey = "KISDetailVorgang_grdPositionen"
        Me.grdPositionen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdPositionen.EvrovanDGVStyle = True
        Me.grdPositionen.TabIndex = 3
        '
        'btnVorgangAnzeigen
        '
        Me.btnVorgangAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnVorgangAnzeigen.Image = CType(resources.GetObject("btnVorgangAnzeigen.Image"), System.Drawing.Image)
        Me.btnVorgangAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorgangAnzeigen.Location = New System.Drawing.Point(9, 556)
        Me.btnVorgangAnzeigen.Name = "btnVorgangAnzeigen"
        Me.btnVorgangAnzeigen.Size = New System.Drawing.Size(145, 32)
        Me.btnVorgangAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorgangAnzeigen.EvrovanClickOnEnter = False
        Me.btnVorgangAnzeigen.EvrovanImageKey = "Regie"
        Me.btnVorgangAnzeigen.TabIndex = 40
        Me.btnVorgangAnzeigen.Text = "Vorgang anzeigen"
        Me.btnVorgangAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorgangAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.txtStatistikRohertragProStunde)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.txtStatistikRohertrag)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtStatistikMaterialzuschlag)
        Me.GroupBox2.Controls.Add(Me.lblÜberschrift_Statistik)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.txtStatistikLohnzuschlag)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtVerkaufZuAbschlag)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtVerkaufMaterial)
        Me.GroupBox2.Controls.Add(Me.lblÜberschrift_Verkauf)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtVerkaufLohn)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.txtEinkaufMaterial)
        Me.GroupBox2.Controls.Add(Me.lblÜberschrift_Einkauf)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.txtEinkaufLohn)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 379)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(754, 171)
        Me.GroupBox2.TabIndex = 47
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rohertrag"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(441, 123)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 13)
        Me.Label15.TabIndex = 65
        Me.Label15.Tag = "Rohertrag_EKFelder"
        Me.Label15.Text = "Rohertrag / h"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStatistikRohertragProStunde
        '
        Me.txtStatistikRohertragProStunde.Location = New System.Drawing.Point(545, 120)
        Me.txtStatistikRohertragProStunde.MaxLength = 250
        Me.txtStatistikRohertragProStunde.Name = "txtStatistikRohertragProStunde"
        Me.txtStatistikRohertragProStunde.ReadOnly = True
        Me.txtStatistikRohertragProStunde.Size = New System.Drawing.Size(122, 20)
        Me.txtStatistikRohertragProStunde.EvrovanDataBoundProzentBox = False
        Me.txtStatistikRohertragProStunde.EvrovanFormatEnabled = True
        Me.txtStatistikRohertragProStunde.EvrovanFormatString = "#,##0.00"
        Me.txtStatistikRohertragProStunde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStatistikRohertragProStunde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStatistikRohertragProStunde.EvrovanOnFocusTextSelected = False
        Me.txtStatistikRohertragProStunde.EvrovanProzentAusgabeAktivieren = False
        Me.txtStatistikRohertragProStunde.EvrovanProzentText = "0,00000"
        Me.txtStatistikRohertragProStunde.EvrovanSetDefaultValue = True
        Me.txtStatistikRohertragProStunde.EvrovanWinContextMenuEnabled = True
        Me.txtStatistikRohertragProStunde.TabIndex = 64
        Me.txtStatistikRohertragProStunde.Tag = "Rohertrag_EKFelder"
        Me.txtStatistikRohertragProStunde.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(441, 97)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(98, 13)
        Me.Label11.TabIndex = 63
        Me.Label11.Tag = "Rohertrag_EKFelder"
        Me.Label11.Text = "Rohertrag"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStatistikRohertrag
        '
        Me.txtStatistikRohertrag.Location = New System.Drawing.Point(545, 94)
        Me.txtStatistikRohertrag.MaxLength = 250
        Me.txtStatistikRohertrag.Name = "txtStatistikRohertrag"
        Me.txtStatistikRohertrag.ReadOnly = True
        Me.txtStatistikRohertrag.Size = New System.Drawing.Size(122, 20)
        Me.txtStatistikRohertrag.EvrovanDataBoundProzentBox = False
        Me.txtStatistikRohertrag.EvrovanFormatEnabled = True
        Me.txtStatistikRohertrag.EvrovanFormatString = "#,##0.00"
        Me.txtStatistikRohertrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStatistikRohertrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStatistikRohertrag.EvrovanOnFocusTextSelected = False
        Me.txtStatistikRohertrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtStatistikRohertrag.EvrovanProzentText = "0,00000"
        Me.txtStatistikRohertrag.EvrovanSetDefaultValue = True
        Me.txtStatistikRohertrag.EvrovanWinContextMenuEnabled = True
        Me.txtStatistikRohertrag.TabIndex = 62
        Me.txtStatistikRohertrag.Tag = "Rohertrag_EKFelder"
        Me.txtStatistikRohertrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(424, 71)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(115, 13)
        Me.Label12.TabIndex = 61
        Me.Label12.Tag = "Rohertrag_EKFelder"
        Me.Label12.Text = "Materialzuschlag"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStatistikMaterialzuschlag
        '
        Me.txtStatistikMaterialzuschlag.Location = New System.Drawing.Point(545, 68)
        Me.txtStatistikMaterialzuschlag.MaxLength = 250
        Me.txtStatistikMaterialzuschlag.Name = "txtStatistikMaterialzuschlag"
        Me.txtStatistikMaterialzuschlag.ReadOnly = True
        Me.txtStatistikMaterialzuschlag.Size = New System.Drawing.Size(122, 20)
        Me.txtStatistikMaterialzuschlag.EvrovanDataBoundProzentBox = False
        Me.txtStatistikMaterialzuschlag.EvrovanFormatEnabled = True
        Me.txtStatistikMaterialzuschlag.EvrovanFormatString = "#,##0.00"
        Me.txtStatistikMaterialzuschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStatistikMaterialzuschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStatistikMaterialzuschlag.EvrovanOnFocusTextSelected = False
        Me.txtStatistikMaterialzuschlag.EvrovanProzentAusgabeAktivieren = False
        Me.txtStatistikMaterialzuschlag.EvrovanProzentText = "0,00000"
        Me.txtStatistikMaterialzuschlag.EvrovanSetDefaultValue = True
        Me.txtStatistikMaterialzuschlag.EvrovanWinContextMenuEnabled = True
        Me.txtStatistikMaterialzuschlag.TabIndex = 60
        Me.txtStatistikMaterialzuschlag.Tag = "Rohertrag_EKFelder"
        Me.txtStatistikMaterialzuschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblÜberschrift_Statistik
        '
        Me.lblÜberschrift_Statistik.Location = New System.Drawing.Point(545, 22)
        Me.lblÜberschrift_Statistik.Name = "lblÜberschrift_Statistik"
        Me.lblÜberschrift_Statistik.Size = New System.Drawing.Size(122, 13)
        Me.lblÜberschrift_Statistik.TabIndex = 59
        Me.lblÜberschrift_Statistik.Tag = "Rohertrag_EKFelder"
        Me.lblÜberschrift_Statistik.Text = "Statistik"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(443, 45)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(96, 13)
        Me.Label14.TabIndex = 58
        Me.Label14.Tag = "Rohertrag_EKFelder"
        Me.Label14.Text = "Lohnzuschlag"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStatistikLohnzuschlag
        '
        Me.txtStatistikLohnzuschlag.Location = New System.Drawing.Point(545, 42)
        Me.txtStatistikLohnzuschlag.MaxLength = 250
        Me.txtStatistikLohnzuschlag.Name = "txtStatistikLohnzuschlag"
        Me.txtStatistikLohnzuschlag.ReadOnly = True
        Me.txtStatistikLohnzuschlag.Size = New System.Drawing.Size(122, 20)
        Me.txtStatistikLohnzuschlag.EvrovanDataBoundProzentBox = False
        Me.txtStatistikLohnzuschlag.EvrovanFormatEnabled = True
        Me.txtStatistikLohnzuschlag.EvrovanFormatString = "#,##0.00"
        Me.txtStatistikLohnzuschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStatistikLohnzuschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStatistikLohnzuschlag.EvrovanOnFocusTextSelected = False
        Me.txtStatistikLohnzuschlag.EvrovanProzentAusgabeAktivieren = False
        Me.txtStatistikLohnzuschlag.EvrovanProzentText = "0,00000"
        Me.txtStatistikLohnzuschlag.EvrovanSetDefaultValue = True
        Me.txtStatistikLohnzuschlag.EvrovanWinContextMenuEnabled = True
        Me.txtStatistikLohnzuschlag.TabIndex = 57
        Me.txtStatistikLohnzuschlag.Tag = "Rohertrag_EKFelder"
        Me.txtStatistikLohnzuschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(192, 97)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(98, 13)
        Me.Label10.TabIndex = 56
        Me.Label10.Tag = ""
        Me.Label10.Text = "Zu- / Abschlag"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVerkaufZuAbschlag
        '
        Me.txtVerkaufZuAbschlag.Location = New System.Drawing.Point(296, 94)
        Me.txtVerkaufZuAbschlag.MaxLength = 250
        Me.txtVerkaufZuAbschlag.Name = "txtVerkaufZuAbschlag"
        Me.txtVerkaufZuAbschlag.ReadOnly = True
        Me.txtVerkaufZuAbschlag.Size = New System.Drawing.Size(122, 20)
        Me.txtVerkaufZuAbschlag.EvrovanDataBoundProzentBox = False
        Me.txtVerkaufZuAbschlag.EvrovanFormatEnabled = True
        Me.txtVerkaufZuAbschlag.EvrovanFormatString = "#,##0.00"
        Me.txtVerkaufZuAbschlag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVerkaufZuAbschlag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVerkaufZuAbschlag.EvrovanOnFocusTextSelected = False
        Me.txtVerkaufZuAbschlag.EvrovanProzentAusgabeAktivieren = False
        Me.txtVerkaufZuAbschlag.EvrovanProzentText = "0,00000"
        Me.txtVerkaufZuAbschlag.EvrovanSetDefaultValue = True
        Me.txtVerkaufZuAbschlag.EvrovanWinContextMenuEnabled = True
        Me.txtVerkaufZuAbschlag.TabIndex = 55
        Me.txtVerkaufZuAbschlag.Tag = ""
        Me.txtVerkaufZuAbschlag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(241, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 54
        Me.Label4.Tag = ""
        Me.Label4.Text = "Material"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVerkaufMaterial
        '
        Me.txtVerkaufMaterial.Location = New System.Drawing.Point(296, 68)
        Me.txtVerkaufMaterial.MaxLength = 250
        Me.txtVerkaufMaterial.Name = "txtVerkaufMaterial"
        Me.txtVerkaufMaterial.ReadOnly = True
        Me.txtVerkaufMaterial.Size = New System.Drawing.Size(122, 20)
        Me.txtVerkaufMaterial.EvrovanDataBoundProzentBox = False
        Me.txtVerkaufMaterial.EvrovanFormatEnabled = True
        Me.txtVerkaufMaterial.EvrovanFormatString = "#,##0.00"
        Me.txtVerkaufMaterial.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVerkaufMaterial.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVerkaufMaterial.EvrovanOnFocusTextSelected = False
        Me.txtVerkaufMaterial.EvrovanProzentAusgabeAktivieren = False
        Me.txtVerkaufMaterial.EvrovanProzentText = "0,00000"
        Me.txtVerkaufMaterial.EvrovanSetDefaultValue = True
        Me.txtVerkaufMaterial.EvrovanWinContextMenuEnabled = True
        Me.txtVerkaufMaterial.TabIndex = 53
        Me.txtVerkaufMaterial.Tag = ""
        Me.txtVerkaufMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblÜberschrift_Verkauf
        '
        Me.lblÜberschrift_Verkauf.Location = New System.Drawing.Point(296, 22)
        Me.lblÜberschrift_Verkauf.Name = "lblÜberschrift_Verkauf"
        Me.lblÜberschrift_Verkauf.Size = New System.Drawing.Size(122, 13)
        Me.lblÜberschrift_Verkauf.TabIndex = 52
        Me.lblÜberschrift_Verkauf.Tag = ""
        Me.lblÜberschrift_Verkauf.Text = "Verkauf"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(241, 45)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 13)
        Me.Label9.TabIndex = 51
        Me.Label9.Tag = ""
        Me.Label9.Text = "Lohn"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVerkaufLohn
        '
        Me.txtVerkaufLohn.Location = New System.Drawing.Point(296, 42)
        Me.txtVerkaufLohn.MaxLength = 250
        Me.txtVerkaufLohn.Name = "txtVerkaufLohn"
        Me.txtVerkaufLohn.ReadOnly = True
        Me.txtVerkaufLohn.Size = New System.Drawing.Size(122, 20)
        Me.txtVerkaufLohn.EvrovanDataBoundProzentBox = False
        Me.txtVerkaufLohn.EvrovanFormatEnabled = True
        Me.txtVerkaufLohn.EvrovanFormatString = "#,##0.00"
        Me.txtVerkaufLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVerkaufLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVerkaufLohn.EvrovanOnFocusTextSelected = False
        Me.txtVerkaufLohn.EvrovanProzentAusgabeAktivieren = False
        Me.txtVerkaufLohn.EvrovanProzentText = "0,00000"
        Me.txtVerkaufLohn.EvrovanSetDefaultValue = True
        Me.txtVerkaufLohn.EvrovanWinContextMenuEnabled = True
        Me.txtVerkaufLohn.TabIndex = 50
        Me.txtVerkaufLohn.Tag = ""
        Me.txtVerkaufLohn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(6, 71)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(49, 13)
        Me.Label7.TabIndex = 49
        Me.Label7.Tag = "Rohertrag_EKFelder"
        Me.Label7.Text = "Material"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEinkaufMaterial
        '
        Me.txtEinkaufMaterial.Location = New System.Drawing.Point(61, 68)
        Me.txtEinkaufMaterial.MaxLength = 250
        Me.txtEinkaufMaterial.Name = "txtEinkaufMaterial"
        Me.txtEinkaufMaterial.ReadOnly = True
        Me.txtEinkaufMaterial.Size = New System.Drawing.Size(122, 20)
        Me.txtEinkaufMaterial.EvrovanDataBoundProzentBox = False
        Me.txtEinkaufMaterial.EvrovanFormatEnabled = True
        Me.txtEinkaufMaterial.EvrovanFormatString = "#,##0.00"
        Me.txtEinkaufMaterial.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEinkaufMaterial.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEinkaufMaterial.EvrovanOnFocusTextSelected = False
        Me.txtEinkaufMaterial.EvrovanProzentAusgabeAktivieren = False
        Me.txtEinkaufMaterial.EvrovanProzentText = "0,00000"
        Me.txtEinkaufMaterial.EvrovanSetDefaultValue = True
        Me.txtEinkaufMaterial.EvrovanWinContextMenuEnabled = True
        Me.txtEinkaufMaterial.TabIndex = 48
        Me.txtEinkaufMaterial.Tag = "Rohertrag_EKFelder"
        Me.txtEinkaufMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblÜberschrift_Einkauf
        '
        Me.lblÜberschrift_Einkauf.Location = New System.Drawing.Point(61, 22)
        Me.lblÜberschrift_Einkauf.Name = "lblÜberschrift_Einkauf"
        Me.lblÜberschrift_Einkauf.Size = New System.Drawing.Size(122, 13)
        Me.lblÜberschrift_Einkauf.TabIndex = 45
        Me.lblÜberschrift_Einkauf.Tag = "Rohertrag_EKFelder"
        Me.lblÜberschrift_Einkauf.Text = "Einkauf"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(6, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(49, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Tag = "Rohertrag_EKFelder"
        Me.Label6.Text = "Lohn"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEinkaufLohn
        '
        Me.txtEinkaufLohn.Location = New System.Drawing.Point(61, 42)
        Me.txtEinkaufLohn.MaxLength = 250
        Me.txtEinkaufLohn.Name = "txtEinkaufLohn"
        Me.txtEinkaufLohn.ReadOnly = True
        Me.txtEinkaufLohn.Size = New System.Drawing.Size(122, 20)
        Me.txtEinkaufLohn.EvrovanDataBoundProzentBox = False
        Me.txtEinkaufLohn.EvrovanFormatEnabled = True
        Me.txtEinkaufLohn.EvrovanFormatString = "#,##0.00"
        Me.txtEinkaufLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEinkaufLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEinkaufLohn.EvrovanOnFocusTextSelected = False
        Me.txtEinkaufLohn.EvrovanProzentAusgabeAktivieren = False
        Me.txtEinkaufLohn.EvrovanProzentText = "0,00000"
        Me.txtEinkaufLohn.EvrovanSetDefaultValue = True
        Me.txtEinkaufLohn.EvrovanWinContextMenuEnabled = True
        Me.txtEinkaufLohn.TabIndex = 42
        Me.txtEinkaufLohn.Tag = "Rohertrag_EKFelder"
        Me.txtEinkaufLohn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = Global.Quatero.KundenInfoSystem.My.Resources.Resources.Maennle_MitGabel_oRand_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(777, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Vorgang"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailVorgang
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 598)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnDatenBilder)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnVorgangAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailVorgang"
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
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As KISHeaderLabel
    Friend WithEvents btnVorgangAnzeigen As Quatero.Controls.EvrovanButton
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtStatus As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtInfo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblGesamtNetto As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lblÜberschrift_Einkauf As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtEinkaufLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtStatistikRohertragProStunde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtStatistikRohertrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtStatistikMaterialzuschlag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblÜberschrift_Statistik As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtStatistikLohnzuschlag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtVerkaufZuAbschlag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtVerkaufMaterial As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblÜberschrift_Verkauf As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtVerkaufLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtEinkaufMaterial As Quatero.Controls.EvrovanTextBox

End Class
