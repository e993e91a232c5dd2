Partial Class frmKurzBrief
    Inherits Quatero.Basis.Forms.EvrovanForm

#Region " Windows Form Designer generated code "

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKurzBrief))
        Me.GBoxEditor = New System.Windows.Forms.GroupBox()
        Me.lblzoom = New System.Windows.Forms.Label()
        Me.Zoom = New System.Windows.Forms.TrackBar()
        Me.cmdSignatur = New Quatero.Controls.EvrovanButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBSignatur = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdVorlage = New Quatero.Controls.EvrovanButton()
        Me.ComboBoxVorlage = New Quatero.Controls.EvrovanComboBox()
        Me.SubFormHolderKurzBrief = New Quatero.Controls.SubFormHolder()
        Me.GBoxAdr = New System.Windows.Forms.GroupBox()
        Me.txtName3 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName3 = New System.Windows.Forms.Label()
        Me.txtGruppe = New Quatero.Controls.EvrovanTextBox()
        Me.CBGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.SBGrid = New Quatero.Controls.EvrovanDataGridView()
        Me.txteMail = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.txtTel = New Quatero.Controls.EvrovanTextBox()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblProjekt = New System.Windows.Forms.Label()
        Me.lblBestell = New System.Windows.Forms.Label()
        Me.lblRegie = New System.Windows.Forms.Label()
        Me.txtID = New Quatero.Controls.EvrovanTextBox()
        Me.lblKundenNr = New System.Windows.Forms.Label()
        Me.txtBestellVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.txtProjektVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.txtRegieVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.txtKundenNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtzuHänden = New Quatero.Controls.EvrovanTextBox()
        Me.cmdAdrSuchen = New Quatero.Controls.EvrovanButton()
        Me.lblzuHänden = New System.Windows.Forms.Label()
        Me.txtLand = New Quatero.Controls.EvrovanTextBox()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtStraße = New Quatero.Controls.EvrovanTextBox()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.txtAnrede = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserID = New Quatero.Controls.EvrovanTextBox()
        Me.GBoxZ = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.CBSachbearbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.txtDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtIhreNachricht = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtUnsereNachricht = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.lblUnsereNachricht = New System.Windows.Forms.Label()
        Me.lblIhreNachricht = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.txtSachbearbeiter = New Quatero.Controls.EvrovanTextBox()
        Me.cmdAusblenden2 = New Quatero.Controls.EvrovanButton()
        Me.txtIZeichen = New Quatero.Controls.EvrovanTextBox()
        Me.txtUZeichen = New Quatero.Controls.EvrovanTextBox()
        Me.lblUnserZeichen = New System.Windows.Forms.Label()
        Me.lblIhrZeichen = New System.Windows.Forms.Label()
        Me.lblSachbearbeiter = New System.Windows.Forms.Label()
        Me.lblBetreff = New System.Windows.Forms.Label()
        Me.txtBetreff = New Quatero.Controls.EvrovanTextBox()
        Me.evrovan = New Quatero.Controls.EvrovanButton()
        Me.EvrovanComboVorlagen = New Quatero.Controls.EvrovanComboBox()
        Me.cmdFunktionen = New Quatero.Controls.EvrovanButton()
        Me.cmdVorschau = New Quatero.Controls.EvrovanButton()
        Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
        Me.cmdBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.cmdAusblenden = New Quatero.Controls.EvrovanButton()
        Me.cmdDrucken = New Quatero.Controls.EvrovanButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsSB = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.cmbVorlage = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.GBoxEditor.SuspendLayout()
        CType(Me.Zoom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxAdr.SuspendLayout()
        CType(Me.SBGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBoxZ.SuspendLayout()
        CType(Me.bsSB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GBoxEditor
        '
        Me.GBoxEditor.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxEditor.Controls.Add(Me.lblzoom)
        Me.GBoxEditor.Controls.Add(Me.Zoom)
        Me.GBoxEditor.Controls.Add(Me.cmdSignatur)
        Me.GBoxEditor.Controls.Add(Me.Label2)
        Me.GBoxEditor.Controls.Add(Me.CBSignatur)
        Me.GBoxEditor.Controls.Add(Me.Label1)
        Me.GBoxEditor.Controls.Add(Me.cmdVorlage)
        Me.GBoxEditor.Controls.Add(Me.ComboBoxVorlage)
        Me.GBoxEditor.Controls.Add(Me.SubFormHolderKurzBrief)
        Me.GBoxEditor.Location = New System.Drawing.Point(4, 386)
        Me.GBoxEditor.Name = "GBoxEditor"
        Me.GBoxEditor.Size = New System.Drawing.Size(905, 277)
        Me.GBoxEditor.TabIndex = 3
        Me.GBoxEditor.TabStop = False
        '
        'lblzoom
        '
        Me.lblzoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblzoom.AutoSize = True
        Me.lblzoom.Location = New System.Drawing.Point(713, 257)
        Me.lblzoom.Name = "lblzoom"
        Me.lblzoom.Size = New System.Drawing.Size(0, 13)
        Me.lblzoom.TabIndex = 724
        Me.lblzoom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Zoom
        '
        Me.Zoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Zoom.AutoSize = False
        Me.Zoom.LargeChange = 25
        Me.Zoom.Location = New System.Drawing.Point(794, 254)
        Me.Zoom.Maximum = 500
        Me.Zoom.Minimum = 25
        Me.Zoom.Name = "Zoom"
        Me.Zoom.Size = New System.Drawing.Size(104, 17)
        Me.Zoom.SmallChange = 5
        Me.Zoom.TabIndex = 723
        Me.Zoom.TickFrequency = 25
        Me.Zoom.TickStyle = System.Windows.Forms.TickStyle.None
        Me.ToolTip1.SetToolTip(Me.Zoom, "Zoom")
        Me.Zoom.Value = 100
        '
        'cmdSignatur
        '
        Me.cmdSignatur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSignatur.Location = New System.Drawing.Point(870, 18)
        Me.cmdSignatur.Name = "cmdSignatur"
        Me.cmdSignatur.Size = New System.Drawing.Size(26, 24)
        Me.cmdSignatur.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdSignatur.EvrovanClickOnEnter = False
        Me.cmdSignatur.EvrovanImageKey = Nothing
        Me.cmdSignatur.TabIndex = 722
        Me.cmdSignatur.Text = "..."
        Me.cmdSignatur.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(636, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 15)
        Me.Label2.TabIndex = 721
        Me.Label2.Text = "Signatur"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CBSignatur
        '
        Me.CBSignatur.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBSignatur.FormattingEnabled = True
        Me.CBSignatur.Location = New System.Drawing.Point(699, 20)
        Me.CBSignatur.Name = "CBSignatur"
        Me.CBSignatur.Size = New System.Drawing.Size(165, 21)
        Me.CBSignatur.TabIndex = 720
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 15)
        Me.Label1.TabIndex = 719
        Me.Label1.Text = "Textvorlage"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmdVorlage
        '
        Me.cmdVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVorlage.Location = New System.Drawing.Point(604, 18)
        Me.cmdVorlage.Name = "cmdVorlage"
        Me.cmdVorlage.Size = New System.Drawing.Size(26, 24)
        Me.cmdVorlage.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdVorlage.EvrovanClickOnEnter = False
        Me.cmdVorlage.EvrovanImageKey = Nothing
        Me.cmdVorlage.TabIndex = 76
        Me.cmdVorlage.Text = "..."
        Me.cmdVorlage.UseVisualStyleBackColor = True
        '
        'ComboBoxVorlage
        '
        Me.ComboBoxVorlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxVorlage.FormattingEnabled = True
        Me.ComboBoxVorlage.Location = New System.Drawing.Point(90, 20)
        Me.ComboBoxVorlage.Name = "ComboBoxVorlage"
        Me.ComboBoxVorlage.Size = New System.Drawing.Size(508, 21)
        Me.ComboBoxVorlage.TabIndex = 75
        Me.ComboBoxVorlage.Text = "Vorlage"
        '
        'SubFormHolderKurzBrief
        '
        Me.SubFormHolderKurzBrief.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolderKurzBrief.Location = New System.Drawing.Point(6, 46)
        Me.SubFormHolderKurzBrief.Name = "SubFormHolderKurzBrief"
        Me.SubFormHolderKurzBrief.Size = New System.Drawing.Size(893, 208)
        Me.SubFormHolderKurzBrief.SubForm = Nothing
        Me.SubFormHolderKurzBrief.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderKurzBrief.SubFormOhneClose = Nothing
        Me.SubFormHolderKurzBrief.TabIndex = 20
        '
        'GBoxAdr
        '
        Me.GBoxAdr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxAdr.Controls.Add(Me.txtName3)
        Me.GBoxAdr.Controls.Add(Me.lblName3)
        Me.GBoxAdr.Controls.Add(Me.txtGruppe)
        Me.GBoxAdr.Controls.Add(Me.CBGruppe)
        Me.GBoxAdr.Controls.Add(Me.SBGrid)
        Me.GBoxAdr.Controls.Add(Me.txteMail)
        Me.GBoxAdr.Controls.Add(Me.Label3)
        Me.GBoxAdr.Controls.Add(Me.lbl1)
        Me.GBoxAdr.Controls.Add(Me.txtTel)
        Me.GBoxAdr.Controls.Add(Me.lblTel)
        Me.GBoxAdr.Controls.Add(Me.txtFax)
        Me.GBoxAdr.Controls.Add(Me.lblFax)
        Me.GBoxAdr.Controls.Add(Me.lblID)
        Me.GBoxAdr.Controls.Add(Me.lblProjekt)
        Me.GBoxAdr.Controls.Add(Me.lblBestell)
        Me.GBoxAdr.Controls.Add(Me.lblRegie)
        Me.GBoxAdr.Controls.Add(Me.txtID)
        Me.GBoxAdr.Controls.Add(Me.lblKundenNr)
        Me.GBoxAdr.Controls.Add(Me.txtBestellVorgang)
        Me.GBoxAdr.Controls.Add(Me.txtProjektVorgang)
        Me.GBoxAdr.Controls.Add(Me.txtRegieVorgang)
        Me.GBoxAdr.Controls.Add(Me.txtKundenNr)
        Me.GBoxAdr.Controls.Add(Me.txtzuHänden)
        Me.GBoxAdr.Controls.Add(Me.cmdAdrSuchen)
        Me.GBoxAdr.Controls.Add(Me.lblzuHänden)
        Me.GBoxAdr.Controls.Add(Me.txtLand)
        Me.GBoxAdr.Controls.Add(Me.txtOrt)
        Me.GBoxAdr.Controls.Add(Me.lblOrt)
        Me.GBoxAdr.Controls.Add(Me.txtPLZ)
        Me.GBoxAdr.Controls.Add(Me.lblPLZ)
        Me.GBoxAdr.Controls.Add(Me.txtStraße)
        Me.GBoxAdr.Controls.Add(Me.lblStraße)
        Me.GBoxAdr.Controls.Add(Me.txtName2)
        Me.GBoxAdr.Controls.Add(Me.lblName2)
        Me.GBoxAdr.Controls.Add(Me.txtName1)
        Me.GBoxAdr.Controls.Add(Me.lblName1)
        Me.GBoxAdr.Controls.Add(Me.lblAnrede)
        Me.GBoxAdr.Controls.Add(Me.txtAnrede)
        Me.GBoxAdr.Controls.Add(Me.txtUserID)
        Me.GBoxAdr.Location = New System.Drawing.Point(4, 0)
        Me.GBoxAdr.Name = "GBoxAdr"
        Me.GBoxAdr.Size = New System.Drawing.Size(904, 256)
        Me.GBoxAdr.TabIndex = 1
        Me.GBoxAdr.TabStop = False
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(150, 97)
        Me.txtName3.MaxLength = 40
        Me.txtName3.Name = "txtName3"
        Me.txtName3.ReadOnly = True
        Me.txtName3.Size = New System.Drawing.Size(268, 20)
        Me.txtName3.EvrovanDataBoundProzentBox = False
        Me.txtName3.EvrovanFormatEnabled = False
        Me.txtName3.EvrovanFormatString = "#,##0.00"
        Me.txtName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName3.EvrovanOnFocusTextSelected = False
        Me.txtName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtName3.EvrovanProzentText = "0,00000"
        Me.txtName3.EvrovanSetDefaultValue = True
        Me.txtName3.EvrovanWinContextMenuEnabled = True
        Me.txtName3.TabIndex = 741
        '
        'lblName3
        '
        Me.lblName3.Location = New System.Drawing.Point(15, 98)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(129, 19)
        Me.lblName3.TabIndex = 742
        Me.lblName3.Text = "Name3"
        Me.lblName3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGruppe
        '
        Me.txtGruppe.Location = New System.Drawing.Point(512, 19)
        Me.txtGruppe.Name = "txtGruppe"
        Me.txtGruppe.ReadOnly = True
        Me.txtGruppe.Size = New System.Drawing.Size(73, 20)
        Me.txtGruppe.EvrovanDataBoundProzentBox = False
        Me.txtGruppe.EvrovanFormatEnabled = False
        Me.txtGruppe.EvrovanFormatString = "#,##0.00"
        Me.txtGruppe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGruppe.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGruppe.EvrovanOnFocusTextSelected = False
        Me.txtGruppe.EvrovanProzentAusgabeAktivieren = False
        Me.txtGruppe.EvrovanProzentText = "0,00000"
        Me.txtGruppe.EvrovanSetDefaultValue = True
        Me.txtGruppe.EvrovanWinContextMenuEnabled = True
        Me.txtGruppe.TabIndex = 740
        '
        'CBGruppe
        '
        Me.CBGruppe.FormattingEnabled = True
        Me.CBGruppe.Location = New System.Drawing.Point(253, 19)
        Me.CBGruppe.Name = "CBGruppe"
        Me.CBGruppe.Size = New System.Drawing.Size(83, 21)
        Me.CBGruppe.TabIndex = 739
        '
        'SBGrid
        '
        Me.SBGrid.AllowUserToAddRows = False
        Me.SBGrid.AllowUserToDeleteRows = False
        Me.SBGrid.AllowUserToResizeRows = False
        Me.SBGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SBGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.SBGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.SBGrid.Location = New System.Drawing.Point(604, 45)
        Me.SBGrid.MultiSelect = False
        Me.SBGrid.Name = "SBGrid"
        Me.SBGrid.RowHeadersVisible = False
        Me.SBGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SBGrid.ShowCellToolTips = False
        Me.SBGrid.Size = New System.Drawing.Size(292, 205)
        Me.SBGrid.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewCellStyle1.DisplayIndex = 0
        DataGridViewCellStyle1.Name = "ID"
        DataGridViewCellStyle1.Visible = False
        DataGridViewCellStyle1.Width = 30
        DataGridViewCellStyle2.DisplayIndex = 0
        DataGridViewCellStyle2.Name = "BriefID"
        DataGridViewCellStyle2.Visible = False
        DataGridViewCellStyle3.DisplayIndex = 0
        DataGridViewCellStyle3.Name = "KundenNr"
        DataGridViewCellStyle4.DisplayIndex = 0
        DataGridViewCellStyle4.Name = "Anrede"
        DataGridViewCellStyle4.Visible = False
        DataGridViewCellStyle5.DisplayIndex = 0
        DataGridViewCellStyle5.Name = "Name1"
        DataGridViewCellStyle5.Width = 150
        DataGridViewCellStyle6.DisplayIndex = 0
        DataGridViewCellStyle6.Name = "Name2"
        DataGridViewCellStyle6.Visible = False
        DataGridViewCellStyle7.DisplayIndex = 0
        DataGridViewCellStyle7.Name = "zuHänden"
        DataGridViewCellStyle7.Visible = False
        DataGridViewCellStyle8.DisplayIndex = 0
        DataGridViewCellStyle8.Name = "Straße"
        DataGridViewCellStyle8.Visible = False
        DataGridViewCellStyle9.DisplayIndex = 0
        DataGridViewCellStyle9.Name = "PLZ"
        DataGridViewCellStyle9.Visible = False
        DataGridViewCellStyle10.DisplayIndex = 0
        DataGridViewCellStyle10.Name = "Ort"
        DataGridViewCellStyle10.Visible = False
        DataGridViewCellStyle11.DisplayIndex = 0
        DataGridViewCellStyle11.Name = "Land"
        DataGridViewCellStyle11.Visible = False
        DataGridViewCellStyle12.DisplayIndex = 0
        DataGridViewCellStyle12.Name = "Fax"
        DataGridViewCellStyle12.Visible = False
        DataGridViewCellStyle13.DisplayIndex = 0
        DataGridViewCellStyle13.Name = "Tel"
        DataGridViewCellStyle13.Visible = False
        DataGridViewCellStyle14.DisplayIndex = 0
        DataGridViewCellStyle14.Name = "eMail"
        DataGridViewCellStyle14.Visible = False
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle1)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle2)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle3)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle4)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle5)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle6)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle7)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle8)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle9)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle10)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle11)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle12)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle13)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle14)
        Me.SBGrid.EvrovanDGVEditColumns = Nothing
        Me.SBGrid.EvrovanDGVRegistryKey = ""
        Me.SBGrid.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.SBGrid.EvrovanDGVStyle = True
        Me.SBGrid.TabIndex = 737
        Me.SBGrid.Visible = False
        '
        'txteMail
        '
        Me.txteMail.Location = New System.Drawing.Point(150, 229)
        Me.txteMail.MaxLength = 40
        Me.txteMail.Name = "txteMail"
        Me.txteMail.ReadOnly = True
        Me.txteMail.Size = New System.Drawing.Size(268, 20)
        Me.txteMail.EvrovanDataBoundProzentBox = False
        Me.txteMail.EvrovanFormatEnabled = False
        Me.txteMail.EvrovanFormatString = "#,##0.00"
        Me.txteMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txteMail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txteMail.EvrovanOnFocusTextSelected = False
        Me.txteMail.EvrovanProzentAusgabeAktivieren = False
        Me.txteMail.EvrovanProzentText = "0,00000"
        Me.txteMail.EvrovanSetDefaultValue = True
        Me.txteMail.EvrovanWinContextMenuEnabled = True
        Me.txteMail.TabIndex = 12
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(19, 230)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(125, 19)
        Me.Label3.TabIndex = 736
        Me.Label3.Text = "eMail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbl1
        '
        Me.lbl1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl1.AutoSize = True
        Me.lbl1.Location = New System.Drawing.Point(886, -1)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(10, 13)
        Me.lbl1.TabIndex = 723
        Me.lbl1.Text = "-"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(150, 202)
        Me.txtTel.MaxLength = 80
        Me.txtTel.Name = "txtTel"
        Me.txtTel.ReadOnly = True
        Me.txtTel.Size = New System.Drawing.Size(100, 20)
        Me.txtTel.EvrovanDataBoundProzentBox = False
        Me.txtTel.EvrovanFormatEnabled = False
        Me.txtTel.EvrovanFormatString = "#,##0.00"
        Me.txtTel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTel.EvrovanOnFocusTextSelected = False
        Me.txtTel.EvrovanProzentAusgabeAktivieren = False
        Me.txtTel.EvrovanProzentText = "0,00000"
        Me.txtTel.EvrovanSetDefaultValue = True
        Me.txtTel.EvrovanWinContextMenuEnabled = True
        Me.txtTel.TabIndex = 10
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(18, 204)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(126, 18)
        Me.lblTel.TabIndex = 734
        Me.lblTel.Text = "Telefon"
        Me.lblTel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(282, 202)
        Me.txtFax.MaxLength = 80
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(136, 20)
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = True
        Me.txtFax.TabIndex = 11
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(252, 203)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(27, 15)
        Me.lblFax.TabIndex = 732
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblID
        '
        Me.lblID.Location = New System.Drawing.Point(431, 48)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(74, 17)
        Me.lblID.TabIndex = 711
        Me.lblID.Text = "Brief ID"
        Me.lblID.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblProjekt
        '
        Me.lblProjekt.Location = New System.Drawing.Point(424, 153)
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Size = New System.Drawing.Size(81, 15)
        Me.lblProjekt.TabIndex = 714
        Me.lblProjekt.Text = "Projekt Nr"
        Me.lblProjekt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBestell
        '
        Me.lblBestell.Location = New System.Drawing.Point(427, 127)
        Me.lblBestell.Name = "lblBestell"
        Me.lblBestell.Size = New System.Drawing.Size(78, 16)
        Me.lblBestell.TabIndex = 713
        Me.lblBestell.Text = "Bestell Nr"
        Me.lblBestell.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRegie
        '
        Me.lblRegie.Location = New System.Drawing.Point(424, 102)
        Me.lblRegie.Name = "lblRegie"
        Me.lblRegie.Size = New System.Drawing.Size(81, 17)
        Me.lblRegie.TabIndex = 712
        Me.lblRegie.Text = "Regie Nr"
        Me.lblRegie.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(511, 44)
        Me.txtID.MaxLength = 30
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(74, 20)
        Me.txtID.EvrovanDataBoundProzentBox = False
        Me.txtID.EvrovanFormatEnabled = False
        Me.txtID.EvrovanFormatString = "#,##0.00"
        Me.txtID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtID.EvrovanOnFocusTextSelected = False
        Me.txtID.EvrovanProzentAusgabeAktivieren = False
        Me.txtID.EvrovanProzentText = "0,00000"
        Me.txtID.EvrovanSetDefaultValue = True
        Me.txtID.EvrovanWinContextMenuEnabled = True
        Me.txtID.TabIndex = 730
        Me.txtID.TabStop = False
        '
        'lblKundenNr
        '
        Me.lblKundenNr.Location = New System.Drawing.Point(253, 20)
        Me.lblKundenNr.Name = "lblKundenNr"
        Me.lblKundenNr.Size = New System.Drawing.Size(83, 19)
        Me.lblKundenNr.TabIndex = 710
        Me.lblKundenNr.Text = "Kunden Nr."
        Me.lblKundenNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblKundenNr.Visible = False
        '
        'txtBestellVorgang
        '
        Me.txtBestellVorgang.Location = New System.Drawing.Point(511, 124)
        Me.txtBestellVorgang.MaxLength = 30
        Me.txtBestellVorgang.Name = "txtBestellVorgang"
        Me.txtBestellVorgang.ReadOnly = True
        Me.txtBestellVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtBestellVorgang.EvrovanDataBoundProzentBox = False
        Me.txtBestellVorgang.EvrovanFormatEnabled = False
        Me.txtBestellVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtBestellVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBestellVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBestellVorgang.EvrovanOnFocusTextSelected = False
        Me.txtBestellVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellVorgang.EvrovanProzentText = "0,00000"
        Me.txtBestellVorgang.EvrovanSetDefaultValue = True
        Me.txtBestellVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtBestellVorgang.TabIndex = 18
        Me.txtBestellVorgang.TabStop = False
        '
        'txtProjektVorgang
        '
        Me.txtProjektVorgang.Location = New System.Drawing.Point(511, 150)
        Me.txtProjektVorgang.MaxLength = 30
        Me.txtProjektVorgang.Name = "txtProjektVorgang"
        Me.txtProjektVorgang.ReadOnly = True
        Me.txtProjektVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtProjektVorgang.EvrovanDataBoundProzentBox = False
        Me.txtProjektVorgang.EvrovanFormatEnabled = False
        Me.txtProjektVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtProjektVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtProjektVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProjektVorgang.EvrovanOnFocusTextSelected = False
        Me.txtProjektVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtProjektVorgang.EvrovanProzentText = "0,00000"
        Me.txtProjektVorgang.EvrovanSetDefaultValue = True
        Me.txtProjektVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtProjektVorgang.TabIndex = 19
        Me.txtProjektVorgang.TabStop = False
        '
        'txtRegieVorgang
        '
        Me.txtRegieVorgang.Location = New System.Drawing.Point(511, 99)
        Me.txtRegieVorgang.MaxLength = 30
        Me.txtRegieVorgang.Name = "txtRegieVorgang"
        Me.txtRegieVorgang.ReadOnly = True
        Me.txtRegieVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtRegieVorgang.EvrovanDataBoundProzentBox = False
        Me.txtRegieVorgang.EvrovanFormatEnabled = False
        Me.txtRegieVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtRegieVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtRegieVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRegieVorgang.EvrovanOnFocusTextSelected = False
        Me.txtRegieVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtRegieVorgang.EvrovanProzentText = "0,00000"
        Me.txtRegieVorgang.EvrovanSetDefaultValue = True
        Me.txtRegieVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtRegieVorgang.TabIndex = 17
        Me.txtRegieVorgang.TabStop = False
        '
        'txtKundenNr
        '
        Me.txtKundenNr.Location = New System.Drawing.Point(342, 19)
        Me.txtKundenNr.MaxLength = 30
        Me.txtKundenNr.Name = "txtKundenNr"
        Me.txtKundenNr.ReadOnly = True
        Me.txtKundenNr.Size = New System.Drawing.Size(76, 20)
        Me.txtKundenNr.EvrovanDataBoundProzentBox = False
        Me.txtKundenNr.EvrovanFormatEnabled = False
        Me.txtKundenNr.EvrovanFormatString = "#,##0.00"
        Me.txtKundenNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKundenNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKundenNr.EvrovanOnFocusTextSelected = False
        Me.txtKundenNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKundenNr.EvrovanProzentText = "0,00000"
        Me.txtKundenNr.EvrovanSetDefaultValue = True
        Me.txtKundenNr.EvrovanWinContextMenuEnabled = True
        Me.txtKundenNr.TabIndex = 2
        '
        'txtzuHänden
        '
        Me.txtzuHänden.Location = New System.Drawing.Point(150, 123)
        Me.txtzuHänden.MaxLength = 30
        Me.txtzuHänden.Name = "txtzuHänden"
        Me.txtzuHänden.ReadOnly = True
        Me.txtzuHänden.Size = New System.Drawing.Size(268, 20)
        Me.txtzuHänden.EvrovanDataBoundProzentBox = False
        Me.txtzuHänden.EvrovanFormatEnabled = False
        Me.txtzuHänden.EvrovanFormatString = "#,##0.00"
        Me.txtzuHänden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtzuHänden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtzuHänden.EvrovanOnFocusTextSelected = False
        Me.txtzuHänden.EvrovanProzentAusgabeAktivieren = False
        Me.txtzuHänden.EvrovanProzentText = "0,00000"
        Me.txtzuHänden.EvrovanSetDefaultValue = True
        Me.txtzuHänden.EvrovanWinContextMenuEnabled = True
        Me.txtzuHänden.TabIndex = 5
        '
        'cmdAdrSuchen
        '
        Me.cmdAdrSuchen.Location = New System.Drawing.Point(424, 16)
        Me.cmdAdrSuchen.Name = "cmdAdrSuchen"
        Me.cmdAdrSuchen.Size = New System.Drawing.Size(31, 23)
        Me.cmdAdrSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdAdrSuchen.EvrovanClickOnEnter = False
        Me.cmdAdrSuchen.EvrovanImageKey = Nothing
        Me.cmdAdrSuchen.TabIndex = 600
        Me.cmdAdrSuchen.TabStop = False
        Me.cmdAdrSuchen.Text = "..."
        Me.cmdAdrSuchen.UseVisualStyleBackColor = True
        '
        'lblzuHänden
        '
        Me.lblzuHänden.Location = New System.Drawing.Point(18, 124)
        Me.lblzuHänden.Name = "lblzuHänden"
        Me.lblzuHänden.Size = New System.Drawing.Size(126, 21)
        Me.lblzuHänden.TabIndex = 703
        Me.lblzuHänden.Text = "zu Händen"
        Me.lblzuHänden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLand
        '
        Me.txtLand.Location = New System.Drawing.Point(150, 176)
        Me.txtLand.MaxLength = 3
        Me.txtLand.Name = "txtLand"
        Me.txtLand.ReadOnly = True
        Me.txtLand.Size = New System.Drawing.Size(26, 20)
        Me.txtLand.EvrovanDataBoundProzentBox = False
        Me.txtLand.EvrovanFormatEnabled = False
        Me.txtLand.EvrovanFormatString = "#,##0.00"
        Me.txtLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLand.EvrovanOnFocusTextSelected = False
        Me.txtLand.EvrovanProzentAusgabeAktivieren = False
        Me.txtLand.EvrovanProzentText = "0,00000"
        Me.txtLand.EvrovanSetDefaultValue = True
        Me.txtLand.EvrovanWinContextMenuEnabled = True
        Me.txtLand.TabIndex = 7
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(282, 176)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(136, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 9
        '
        'lblOrt
        '
        Me.lblOrt.Location = New System.Drawing.Point(256, 179)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(23, 15)
        Me.lblOrt.TabIndex = 709
        Me.lblOrt.Text = "Ort"
        Me.lblOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(185, 176)
        Me.txtPLZ.MaxLength = 6
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.ReadOnly = True
        Me.txtPLZ.Size = New System.Drawing.Size(65, 20)
        Me.txtPLZ.EvrovanDataBoundProzentBox = False
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.EvrovanOnFocusTextSelected = False
        Me.txtPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZ.EvrovanProzentText = "0,00000"
        Me.txtPLZ.EvrovanSetDefaultValue = True
        Me.txtPLZ.EvrovanWinContextMenuEnabled = True
        Me.txtPLZ.TabIndex = 8
        '
        'lblPLZ
        '
        Me.lblPLZ.Location = New System.Drawing.Point(16, 176)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(128, 16)
        Me.lblPLZ.TabIndex = 707
        Me.lblPLZ.Text = "PLZ"
        Me.lblPLZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(150, 149)
        Me.txtStraße.MaxLength = 40
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.ReadOnly = True
        Me.txtStraße.Size = New System.Drawing.Size(268, 20)
        Me.txtStraße.EvrovanDataBoundProzentBox = False
        Me.txtStraße.EvrovanFormatEnabled = False
        Me.txtStraße.EvrovanFormatString = "#,##0.00"
        Me.txtStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraße.EvrovanOnFocusTextSelected = False
        Me.txtStraße.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraße.EvrovanProzentText = "0,00000"
        Me.txtStraße.EvrovanSetDefaultValue = True
        Me.txtStraße.EvrovanWinContextMenuEnabled = True
        Me.txtStraße.TabIndex = 6
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(8, 150)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(136, 19)
        Me.lblStraße.TabIndex = 706
        Me.lblStraße.Text = "Straße"
        Me.lblStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(150, 71)
        Me.txtName2.MaxLength = 40
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.Size = New System.Drawing.Size(268, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        Me.txtName2.TabIndex = 4
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(15, 72)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(129, 19)
        Me.lblName2.TabIndex = 702
        Me.lblName2.Text = "Name2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(150, 45)
        Me.txtName1.MaxLength = 40
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.Size = New System.Drawing.Size(268, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 3
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(17, 46)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(127, 15)
        Me.lblName1.TabIndex = 701
        Me.lblName1.Text = "Name1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(29, 20)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(115, 15)
        Me.lblAnrede.TabIndex = 700
        Me.lblAnrede.Text = "Anrede"
        Me.lblAnrede.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnrede
        '
        Me.txtAnrede.Location = New System.Drawing.Point(150, 19)
        Me.txtAnrede.MaxLength = 30
        Me.txtAnrede.Name = "txtAnrede"
        Me.txtAnrede.ReadOnly = True
        Me.txtAnrede.Size = New System.Drawing.Size(97, 20)
        Me.txtAnrede.EvrovanDataBoundProzentBox = False
        Me.txtAnrede.EvrovanFormatEnabled = False
        Me.txtAnrede.EvrovanFormatString = "#,##0.00"
        Me.txtAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnrede.EvrovanOnFocusTextSelected = False
        Me.txtAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnrede.EvrovanProzentText = "0,00000"
        Me.txtAnrede.EvrovanSetDefaultValue = True
        Me.txtAnrede.EvrovanWinContextMenuEnabled = True
        Me.txtAnrede.TabIndex = 1
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(511, 44)
        Me.txtUserID.MaxLength = 30
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.Size = New System.Drawing.Size(74, 20)
        Me.txtUserID.EvrovanDataBoundProzentBox = False
        Me.txtUserID.EvrovanFormatEnabled = False
        Me.txtUserID.EvrovanFormatString = "#,##0.00"
        Me.txtUserID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtUserID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUserID.EvrovanOnFocusTextSelected = False
        Me.txtUserID.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserID.EvrovanProzentText = "0,00000"
        Me.txtUserID.EvrovanSetDefaultValue = True
        Me.txtUserID.EvrovanWinContextMenuEnabled = True
        Me.txtUserID.TabIndex = 738
        Me.txtUserID.TabStop = False
        '
        'GBoxZ
        '
        Me.GBoxZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxZ.Controls.Add(Me.Button2)
        Me.GBoxZ.Controls.Add(Me.Button1)
        Me.GBoxZ.Controls.Add(Me.CBSachbearbeiter)
        Me.GBoxZ.Controls.Add(Me.txtDatum)
        Me.GBoxZ.Controls.Add(Me.txtIhreNachricht)
        Me.GBoxZ.Controls.Add(Me.txtUnsereNachricht)
        Me.GBoxZ.Controls.Add(Me.lbl2)
        Me.GBoxZ.Controls.Add(Me.lblUnsereNachricht)
        Me.GBoxZ.Controls.Add(Me.lblIhreNachricht)
        Me.GBoxZ.Controls.Add(Me.lblDatum)
        Me.GBoxZ.Controls.Add(Me.txtSachbearbeiter)
        Me.GBoxZ.Controls.Add(Me.cmdAusblenden2)
        Me.GBoxZ.Controls.Add(Me.txtIZeichen)
        Me.GBoxZ.Controls.Add(Me.txtUZeichen)
        Me.GBoxZ.Controls.Add(Me.lblUnserZeichen)
        Me.GBoxZ.Controls.Add(Me.lblIhrZeichen)
        Me.GBoxZ.Controls.Add(Me.lblSachbearbeiter)
        Me.GBoxZ.Controls.Add(Me.lblBetreff)
        Me.GBoxZ.Controls.Add(Me.txtBetreff)
        Me.GBoxZ.Location = New System.Drawing.Point(4, 256)
        Me.GBoxZ.Name = "GBoxZ"
        Me.GBoxZ.Size = New System.Drawing.Size(904, 129)
        Me.GBoxZ.TabIndex = 2
        Me.GBoxZ.TabStop = False
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(803, 105)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 723
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = True
        Me.Button2.Visible = False
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(729, 73)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 23)
        Me.Button1.TabIndex = 505
        Me.Button1.Text = "CreateInteropDNETAlt"
        Me.Button1.UseVisualStyleBackColor = True
        Me.Button1.Visible = False
        '
        'CBSachbearbeiter
        '
        Me.CBSachbearbeiter.FormattingEnabled = True
        Me.CBSachbearbeiter.Location = New System.Drawing.Point(149, 71)
        Me.CBSachbearbeiter.Name = "CBSachbearbeiter"
        Me.CBSachbearbeiter.Size = New System.Drawing.Size(151, 21)
        Me.CBSachbearbeiter.TabIndex = 17
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(418, 73)
        Me.txtDatum.Mask = "00/00/0000"
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(165, 20)
        Me.txtDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtDatum.TabIndex = 18
        Me.txtDatum.ValidatingType = GetType(Date)
        '
        'txtIhreNachricht
        '
        Me.txtIhreNachricht.Location = New System.Drawing.Point(418, 45)
        Me.txtIhreNachricht.Mask = "00/00/0000"
        Me.txtIhreNachricht.Name = "txtIhreNachricht"
        Me.txtIhreNachricht.ReadOnly = True
        Me.txtIhreNachricht.Size = New System.Drawing.Size(165, 20)
        Me.txtIhreNachricht.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtIhreNachricht.TabIndex = 16
        Me.txtIhreNachricht.ValidatingType = GetType(Date)
        '
        'txtUnsereNachricht
        '
        Me.txtUnsereNachricht.Location = New System.Drawing.Point(149, 46)
        Me.txtUnsereNachricht.Mask = "00/00/0000"
        Me.txtUnsereNachricht.Name = "txtUnsereNachricht"
        Me.txtUnsereNachricht.ReadOnly = True
        Me.txtUnsereNachricht.Size = New System.Drawing.Size(151, 20)
        Me.txtUnsereNachricht.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtUnsereNachricht.TabIndex = 15
        Me.txtUnsereNachricht.ValidatingType = GetType(Date)
        '
        'lbl2
        '
        Me.lbl2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl2.AutoSize = True
        Me.lbl2.Location = New System.Drawing.Point(886, -1)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(10, 13)
        Me.lbl2.TabIndex = 722
        Me.lbl2.Text = "-"
        '
        'lblUnsereNachricht
        '
        Me.lblUnsereNachricht.Location = New System.Drawing.Point(12, 46)
        Me.lblUnsereNachricht.Name = "lblUnsereNachricht"
        Me.lblUnsereNachricht.Size = New System.Drawing.Size(128, 15)
        Me.lblUnsereNachricht.TabIndex = 716
        Me.lblUnsereNachricht.Text = "Unsere Nachricht vom"
        Me.lblUnsereNachricht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIhreNachricht
        '
        Me.lblIhreNachricht.Location = New System.Drawing.Point(303, 46)
        Me.lblIhreNachricht.Name = "lblIhreNachricht"
        Me.lblIhreNachricht.Size = New System.Drawing.Size(109, 15)
        Me.lblIhreNachricht.TabIndex = 720
        Me.lblIhreNachricht.Text = "Ihre Nachricht vom"
        Me.lblIhreNachricht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDatum
        '
        Me.lblDatum.Location = New System.Drawing.Point(306, 72)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(106, 21)
        Me.lblDatum.TabIndex = 721
        Me.lblDatum.Text = "Datum"
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(151, 72)
        Me.txtSachbearbeiter.MaxLength = 30
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(149, 20)
        Me.txtSachbearbeiter.EvrovanDataBoundProzentBox = False
        Me.txtSachbearbeiter.EvrovanFormatEnabled = False
        Me.txtSachbearbeiter.EvrovanFormatString = "#,##0.00"
        Me.txtSachbearbeiter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSachbearbeiter.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSachbearbeiter.EvrovanOnFocusTextSelected = False
        Me.txtSachbearbeiter.EvrovanProzentAusgabeAktivieren = False
        Me.txtSachbearbeiter.EvrovanProzentText = "0,00000"
        Me.txtSachbearbeiter.EvrovanSetDefaultValue = True
        Me.txtSachbearbeiter.EvrovanWinContextMenuEnabled = True
        Me.txtSachbearbeiter.TabIndex = 12
        Me.txtSachbearbeiter.Visible = False
        '
        'cmdAusblenden2
        '
        Me.cmdAusblenden2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAusblenden2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAusblenden2.Location = New System.Drawing.Point(846, -1)
        Me.cmdAusblenden2.Name = "cmdAusblenden2"
        Me.cmdAusblenden2.Size = New System.Drawing.Size(18, 21)
        Me.cmdAusblenden2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdAusblenden2.EvrovanClickOnEnter = False
        Me.cmdAusblenden2.EvrovanImageKey = Nothing
        Me.cmdAusblenden2.TabIndex = 501
        Me.cmdAusblenden2.TabStop = False
        Me.cmdAusblenden2.Text = "-"
        Me.cmdAusblenden2.UseVisualStyleBackColor = True
        Me.cmdAusblenden2.Visible = False
        '
        'txtIZeichen
        '
        Me.txtIZeichen.Location = New System.Drawing.Point(418, 19)
        Me.txtIZeichen.MaxLength = 40
        Me.txtIZeichen.Name = "txtIZeichen"
        Me.txtIZeichen.ReadOnly = True
        Me.txtIZeichen.Size = New System.Drawing.Size(165, 20)
        Me.txtIZeichen.EvrovanDataBoundProzentBox = False
        Me.txtIZeichen.EvrovanFormatEnabled = False
        Me.txtIZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtIZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtIZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIZeichen.EvrovanOnFocusTextSelected = False
        Me.txtIZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtIZeichen.EvrovanProzentText = "0,00000"
        Me.txtIZeichen.EvrovanSetDefaultValue = True
        Me.txtIZeichen.EvrovanWinContextMenuEnabled = True
        Me.txtIZeichen.TabIndex = 14
        '
        'txtUZeichen
        '
        Me.txtUZeichen.Location = New System.Drawing.Point(149, 19)
        Me.txtUZeichen.MaxLength = 40
        Me.txtUZeichen.Name = "txtUZeichen"
        Me.txtUZeichen.ReadOnly = True
        Me.txtUZeichen.Size = New System.Drawing.Size(151, 20)
        Me.txtUZeichen.EvrovanDataBoundProzentBox = False
        Me.txtUZeichen.EvrovanFormatEnabled = False
        Me.txtUZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtUZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtUZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUZeichen.EvrovanOnFocusTextSelected = False
        Me.txtUZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtUZeichen.EvrovanProzentText = "0,00000"
        Me.txtUZeichen.EvrovanSetDefaultValue = True
        Me.txtUZeichen.EvrovanWinContextMenuEnabled = True
        Me.txtUZeichen.TabIndex = 13
        '
        'lblUnserZeichen
        '
        Me.lblUnserZeichen.Location = New System.Drawing.Point(11, 20)
        Me.lblUnserZeichen.Name = "lblUnserZeichen"
        Me.lblUnserZeichen.Size = New System.Drawing.Size(129, 19)
        Me.lblUnserZeichen.TabIndex = 715
        Me.lblUnserZeichen.Text = "Unser Zeichen"
        Me.lblUnserZeichen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIhrZeichen
        '
        Me.lblIhrZeichen.Location = New System.Drawing.Point(309, 20)
        Me.lblIhrZeichen.Name = "lblIhrZeichen"
        Me.lblIhrZeichen.Size = New System.Drawing.Size(103, 19)
        Me.lblIhrZeichen.TabIndex = 719
        Me.lblIhrZeichen.Text = "Ihr Zeichen"
        Me.lblIhrZeichen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSachbearbeiter
        '
        Me.lblSachbearbeiter.Location = New System.Drawing.Point(8, 72)
        Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
        Me.lblSachbearbeiter.Size = New System.Drawing.Size(132, 20)
        Me.lblSachbearbeiter.TabIndex = 717
        Me.lblSachbearbeiter.Text = "Sachbearbeiter"
        Me.lblSachbearbeiter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBetreff
        '
        Me.lblBetreff.Location = New System.Drawing.Point(20, 100)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Size = New System.Drawing.Size(120, 19)
        Me.lblBetreff.TabIndex = 718
        Me.lblBetreff.Text = "Betreff"
        Me.lblBetreff.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(149, 99)
        Me.txtBetreff.MaxLength = 100
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.ReadOnly = True
        Me.txtBetreff.Size = New System.Drawing.Size(435, 20)
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanOnFocusTextSelected = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.EvrovanSetDefaultValue = True
        Me.txtBetreff.EvrovanWinContextMenuEnabled = True
        Me.txtBetreff.TabIndex = 19
        '
        'evrovan
        '
        Me.evrovan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.evrovan.Location = New System.Drawing.Point(357, 671)
        Me.evrovan.Name = "evrovan"
        Me.evrovan.Size = New System.Drawing.Size(26, 24)
        Me.evrovan.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.evrovan.EvrovanClickOnEnter = False
        Me.evrovan.EvrovanImageKey = Nothing
        Me.evrovan.TabIndex = 24
        Me.evrovan.Text = "..."
        Me.evrovan.UseVisualStyleBackColor = True
        Me.evrovan.Visible = False
        '
        'EvrovanComboVorlagen
        '
        Me.EvrovanComboVorlagen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanComboVorlagen.FormattingEnabled = True
        Me.EvrovanComboVorlagen.Location = New System.Drawing.Point(236, 671)
        Me.EvrovanComboVorlagen.Name = "EvrovanComboVorlagen"
        Me.EvrovanComboVorlagen.Size = New System.Drawing.Size(115, 21)
        Me.EvrovanComboVorlagen.TabIndex = 23
        Me.EvrovanComboVorlagen.Visible = False
        '
        'cmdFunktionen
        '
        Me.cmdFunktionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFunktionen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFunktionen.Location = New System.Drawing.Point(20, 669)
        Me.cmdFunktionen.Name = "cmdFunktionen"
        Me.cmdFunktionen.Size = New System.Drawing.Size(105, 23)
        Me.cmdFunktionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdFunktionen.EvrovanClickOnEnter = False
        Me.cmdFunktionen.EvrovanImageKey = ""
        Me.cmdFunktionen.TabIndex = 22
        Me.cmdFunktionen.Text = "Bearbeiten"
        Me.cmdFunktionen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFunktionen.UseVisualStyleBackColor = True
        '
        'cmdVorschau
        '
        Me.cmdVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVorschau.Image = CType(resources.GetObject("cmdVorschau.Image"), System.Drawing.Image)
        Me.cmdVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVorschau.Location = New System.Drawing.Point(687, 669)
        Me.cmdVorschau.Name = "cmdVorschau"
        Me.cmdVorschau.Size = New System.Drawing.Size(105, 32)
        Me.cmdVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdVorschau.EvrovanClickOnEnter = False
        Me.cmdVorschau.EvrovanImageKey = "Vorschau"
        Me.cmdVorschau.TabIndex = 25
        Me.cmdVorschau.Text = "Vorschau"
        Me.cmdVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdVorschau.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpeichern.Location = New System.Drawing.Point(435, 669)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = Nothing
        Me.cmdSpeichern.TabIndex = 503
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        Me.cmdSpeichern.Visible = False
        '
        'cmdBearbeiten
        '
        Me.cmdBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBearbeiten.Location = New System.Drawing.Point(412, 669)
        Me.cmdBearbeiten.Name = "cmdBearbeiten"
        Me.cmdBearbeiten.Size = New System.Drawing.Size(75, 23)
        Me.cmdBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdBearbeiten.EvrovanClickOnEnter = False
        Me.cmdBearbeiten.EvrovanImageKey = Nothing
        Me.cmdBearbeiten.TabIndex = 502
        Me.cmdBearbeiten.Text = "Bearbeiten"
        Me.cmdBearbeiten.UseVisualStyleBackColor = True
        Me.cmdBearbeiten.Visible = False
        '
        'cmdAusblenden
        '
        Me.cmdAusblenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAusblenden.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAusblenden.Location = New System.Drawing.Point(850, 10)
        Me.cmdAusblenden.Name = "cmdAusblenden"
        Me.cmdAusblenden.Size = New System.Drawing.Size(18, 21)
        Me.cmdAusblenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdAusblenden.EvrovanClickOnEnter = False
        Me.cmdAusblenden.EvrovanImageKey = Nothing
        Me.cmdAusblenden.TabIndex = 500
        Me.cmdAusblenden.TabStop = False
        Me.cmdAusblenden.Text = "-"
        Me.cmdAusblenden.UseVisualStyleBackColor = True
        Me.cmdAusblenden.Visible = False
        '
        'cmdDrucken
        '
        Me.cmdDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDrucken.Image = CType(resources.GetObject("cmdDrucken.Image"), System.Drawing.Image)
        Me.cmdDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDrucken.Location = New System.Drawing.Point(798, 669)
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Size = New System.Drawing.Size(105, 32)
        Me.cmdDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.cmdDrucken.EvrovanClickOnEnter = False
        Me.cmdDrucken.EvrovanImageKey = "Drucken"
        Me.cmdDrucken.TabIndex = 26
        Me.cmdDrucken.Text = "Drucken"
        Me.cmdDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDrucken.UseVisualStyleBackColor = True
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanButton1.Location = New System.Drawing.Point(183, 669)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(45, 23)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = Nothing
        Me.EvrovanButton1.TabIndex = 506
        Me.EvrovanButton1.Text = "EvrovanButton1"
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        Me.EvrovanButton1.Visible = False
        '
        'cmbVorlage
        '
        Me.cmbVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVorlage.BackColor = System.Drawing.Color.Transparent
        Me.cmbVorlage.Location = New System.Drawing.Point(553, 669)
        Me.cmbVorlage.Name = "cmbVorlage"
        Me.cmbVorlage.Size = New System.Drawing.Size(128, 27)
        Me.cmbVorlage.evrovanDatenpfad = "C:\Quatero\"
        Me.cmbVorlage.evrovanFormNummer = 6810
        Me.cmbVorlage.evrovanLokalerPfad = "D:\Entwickler\Quatero\"
        Me.cmbVorlage.evrovanNurVorlagenDerFormNummer = True
        Me.cmbVorlage.evrovanVorlageNr = CType(1, Short)
        Me.cmbVorlage.TabIndex = 504
        '
        'frmKurzBrief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(921, 704)
        Me.Controls.Add(Me.EvrovanButton1)
        Me.Controls.Add(Me.cmbVorlage)
        Me.Controls.Add(Me.evrovan)
        Me.Controls.Add(Me.EvrovanComboVorlagen)
        Me.Controls.Add(Me.cmdFunktionen)
        Me.Controls.Add(Me.cmdVorschau)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdBearbeiten)
        Me.Controls.Add(Me.cmdAusblenden)
        Me.Controls.Add(Me.GBoxZ)
        Me.Controls.Add(Me.GBoxAdr)
        Me.Controls.Add(Me.GBoxEditor)
        Me.Controls.Add(Me.cmdDrucken)
        Me.Name = "frmKurzBrief"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -104
        Me.GBoxEditor.ResumeLayout(False)
        Me.GBoxEditor.PerformLayout()
        CType(Me.Zoom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxAdr.ResumeLayout(False)
        Me.GBoxAdr.PerformLayout()
        CType(Me.SBGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBoxZ.ResumeLayout(False)
        Me.GBoxZ.PerformLayout()
        CType(Me.bsSB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
