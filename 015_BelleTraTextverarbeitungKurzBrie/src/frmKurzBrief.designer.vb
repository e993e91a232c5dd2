Partial Class frmKurzBrief
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Me.txtGruppe = New Quatero.Controls.EvrovanTextBox()
        Me.CBGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.SBGrid = New Quatero.Controls.EvrovanDataGridView()
        Me.txteMail = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AdrHeaderLabel = New System.Windows.Forms.Label()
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
        Me.CBSachbearbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.txtDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtIhreNachricht = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtUnsereNachricht = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.ZoomHeaderLabel = New System.Windows.Forms.Label()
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.cmdEditBriefVorlage = New System.Windows.Forms.Button()
        Me.cmbVorlage = New Quatero.Controls.EvrovanComboBox()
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
        Me.GBoxEditor.Location = New System.Drawing.Point(4, 366)
        Me.GBoxEditor.Name = "GBoxEditor"
        Me.GBoxEditor.Size = New System.Drawing.Size(905, 153)
        Me.GBoxEditor.TabIndex = 3
        Me.GBoxEditor.TabStop = False
        '
        'lblzoom
        '
        Me.lblzoom.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblzoom.AutoSize = True
        Me.lblzoom.Location = New System.Drawing.Point(647, 133)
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
        Me.Zoom.Location = New System.Drawing.Point(728, 130)
        Me.Zoom.Maximum = 500
        Me.Zoom.Minimum = 25
        Me.Zoom.Name = "Zoom"
        Me.Zoom.Size = New System.Drawing.Size(171, 17)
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
        Me.cmdSignatur.BackColor = System.Drawing.Color.White
        Me.cmdSignatur.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdSignatur.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdSignatur.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSignatur.ForeColor = System.Drawing.Color.Black
        Me.cmdSignatur.Location = New System.Drawing.Point(870, 20)
        Me.cmdSignatur.Name = "cmdSignatur"
        Me.cmdSignatur.Size = New System.Drawing.Size(26, 21)
        Me.cmdSignatur.TabIndex = 722
        Me.cmdSignatur.Text = "..."
        Me.cmdSignatur.TextColor = System.Drawing.Color.Black
        Me.cmdSignatur.UseVisualStyleBackColor = True
        Me.cmdSignatur.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdSignatur.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdSignatur.Belletra_BorderRadius = 0
        Me.cmdSignatur.Belletra_BorderSize = 1
        Me.cmdSignatur.Belletra_UseCustomFlatDesign = False
        Me.cmdSignatur.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdSignatur.EvrovanClickOnEnter = False
        Me.cmdSignatur.EvrovanImageKey = Nothing
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(640, 21)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 15)
        Me.Label2.TabIndex = 721
        Me.Label2.Text = "Signatur"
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
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 15)
        Me.Label1.TabIndex = 719
        Me.Label1.Text = "Textvorlage"
        '
        'cmdVorlage
        '
        Me.cmdVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVorlage.BackColor = System.Drawing.Color.White
        Me.cmdVorlage.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdVorlage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdVorlage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVorlage.ForeColor = System.Drawing.Color.Black
        Me.cmdVorlage.Location = New System.Drawing.Point(604, 20)
        Me.cmdVorlage.Name = "cmdVorlage"
        Me.cmdVorlage.Size = New System.Drawing.Size(26, 21)
        Me.cmdVorlage.TabIndex = 76
        Me.cmdVorlage.Text = "..."
        Me.cmdVorlage.TextColor = System.Drawing.Color.Black
        Me.cmdVorlage.UseVisualStyleBackColor = True
        Me.cmdVorlage.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdVorlage.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdVorlage.Belletra_BorderRadius = 0
        Me.cmdVorlage.Belletra_BorderSize = 1
        Me.cmdVorlage.Belletra_UseCustomFlatDesign = False
        Me.cmdVorlage.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdVorlage.EvrovanClickOnEnter = False
        Me.cmdVorlage.EvrovanImageKey = Nothing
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
        Me.SubFormHolderKurzBrief.Size = New System.Drawing.Size(893, 84)
        Me.SubFormHolderKurzBrief.SubForm = Nothing
        Me.SubFormHolderKurzBrief.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderKurzBrief.SubFormOhneClose = Nothing
        Me.SubFormHolderKurzBrief.TabIndex = 20
        '
        'GBoxAdr
        '
        Me.GBoxAdr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxAdr.Controls.Add(Me.txtGruppe)
        Me.GBoxAdr.Controls.Add(Me.CBGruppe)
        Me.GBoxAdr.Controls.Add(Me.SBGrid)
        Me.GBoxAdr.Controls.Add(Me.txteMail)
        Me.GBoxAdr.Controls.Add(Me.Label3)
        Me.GBoxAdr.Controls.Add(Me.AdrHeaderLabel)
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
        Me.GBoxAdr.Location = New System.Drawing.Point(4, 3)
        Me.GBoxAdr.Name = "GBoxAdr"
        Me.GBoxAdr.Size = New System.Drawing.Size(904, 229)
        Me.GBoxAdr.TabIndex = 1
        Me.GBoxAdr.TabStop = False
        '
        'txtGruppe
        '
        Me.txtGruppe.Location = New System.Drawing.Point(510, 15)
        Me.txtGruppe.Name = "txtGruppe"
        Me.txtGruppe.ReadOnly = True
        Me.txtGruppe.Size = New System.Drawing.Size(73, 20)
        Me.txtGruppe.TabIndex = 741
        Me.txtGruppe.EvrovanDataBoundProzentBox = False
        Me.txtGruppe.EvrovanFormatEnabled = False
        Me.txtGruppe.EvrovanFormatString = "#,##0.00"
        Me.txtGruppe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGruppe.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGruppe.EvrovanOnFocusTextSelected = False
        Me.txtGruppe.EvrovanProzentAusgabeAktivieren = False
        Me.txtGruppe.EvrovanProzentText = "0,00000"
        Me.txtGruppe.EvrovanSetDefaultValue = True
        Me.txtGruppe.EvrovanWinContextMenuEnabled = True
        '
        'CBGruppe
        '
        Me.CBGruppe.FormattingEnabled = True
        Me.CBGruppe.Location = New System.Drawing.Point(253, 18)
        Me.CBGruppe.Name = "CBGruppe"
        Me.CBGruppe.Size = New System.Drawing.Size(83, 21)
        Me.CBGruppe.TabIndex = 740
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
        Me.SBGrid.Size = New System.Drawing.Size(292, 178)
        Me.SBGrid.TabIndex = 737
        Me.SBGrid.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "ID"
        BelletraDataGridViewDefaultColumn5.Visible = False
        BelletraDataGridViewDefaultColumn5.Width = 30
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "BriefID"
        BelletraDataGridViewDefaultColumn6.Visible = False
        BelletraDataGridViewDefaultColumn7.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn7.Name = "KundenNr"
        BelletraDataGridViewDefaultColumn8.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn8.Name = "Anrede"
        BelletraDataGridViewDefaultColumn8.Visible = False
        BelletraDataGridViewDefaultColumn9.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn9.Name = "Name1"
        BelletraDataGridViewDefaultColumn9.Width = 150
        BelletraDataGridViewDefaultColumn10.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn10.Name = "Name2"
        BelletraDataGridViewDefaultColumn10.Visible = False
        BelletraDataGridViewDefaultColumn11.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn11.Name = "zuHänden"
        BelletraDataGridViewDefaultColumn11.Visible = False
        BelletraDataGridViewDefaultColumn12.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn12.Name = "Straße"
        BelletraDataGridViewDefaultColumn12.Visible = False
        BelletraDataGridViewDefaultColumn13.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn13.Name = "PLZ"
        BelletraDataGridViewDefaultColumn13.Visible = False
        BelletraDataGridViewDefaultColumn14.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn14.Name = "Ort"
        BelletraDataGridViewDefaultColumn14.Visible = False
        BelletraDataGridViewDefaultColumn15.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn15.Name = "Land"
        BelletraDataGridViewDefaultColumn15.Visible = False
        BelletraDataGridViewDefaultColumn16.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn16.Name = "Fax"
        BelletraDataGridViewDefaultColumn16.Visible = False
        BelletraDataGridViewDefaultColumn17.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn17.Name = "Tel"
        BelletraDataGridViewDefaultColumn17.Visible = False
        BelletraDataGridViewDefaultColumn18.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn18.Name = "eMail"
        BelletraDataGridViewDefaultColumn18.Visible = False
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn13)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn14)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn15)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn16)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn17)
        Me.SBGrid.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn18)
        Me.SBGrid.EvrovanDGVEditColumns = Nothing
        Me.SBGrid.EvrovanDGVRegistryKey = ""
        Me.SBGrid.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.SBGrid.EvrovanDGVStyle = True
        Me.SBGrid.Visible = False
        '
        'txteMail
        '
        Me.txteMail.Location = New System.Drawing.Point(150, 203)
        Me.txteMail.MaxLength = 40
        Me.txteMail.Name = "txteMail"
        Me.txteMail.ReadOnly = True
        Me.txteMail.Size = New System.Drawing.Size(268, 20)
        Me.txteMail.TabIndex = 12
        Me.txteMail.EvrovanDataBoundProzentBox = False
        Me.txteMail.EvrovanFormatEnabled = False
        Me.txteMail.EvrovanFormatString = "#,##0.00"
        Me.txteMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txteMail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txteMail.EvrovanOnFocusTextSelected = False
        Me.txteMail.EvrovanProzentAusgabeAktivieren = False
        Me.txteMail.EvrovanProzentText = "0,00000"
        Me.txteMail.EvrovanSetDefaultValue = True
        Me.txteMail.EvrovanWinContextMenuEnabled = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(106, 204)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 15)
        Me.Label3.TabIndex = 736
        Me.Label3.Text = "eMail"
        '
        'AdrHeaderLabel
        '
        Me.AdrHeaderLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AdrHeaderLabel.AutoSize = True
        Me.AdrHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AdrHeaderLabel.Location = New System.Drawing.Point(886, -1)
        Me.AdrHeaderLabel.Name = "AdrHeaderLabel"
        Me.AdrHeaderLabel.Size = New System.Drawing.Size(12, 16)
        Me.AdrHeaderLabel.TabIndex = 723
        Me.AdrHeaderLabel.Text = "-"
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(150, 176)
        Me.txtTel.MaxLength = 80
        Me.txtTel.Name = "txtTel"
        Me.txtTel.ReadOnly = True
        Me.txtTel.Size = New System.Drawing.Size(100, 20)
        Me.txtTel.TabIndex = 10
        Me.txtTel.EvrovanDataBoundProzentBox = False
        Me.txtTel.EvrovanFormatEnabled = False
        Me.txtTel.EvrovanFormatString = "#,##0.00"
        Me.txtTel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTel.EvrovanOnFocusTextSelected = False
        Me.txtTel.EvrovanProzentAusgabeAktivieren = False
        Me.txtTel.EvrovanProzentText = "0,00000"
        Me.txtTel.EvrovanSetDefaultValue = True
        Me.txtTel.EvrovanWinContextMenuEnabled = True
        '
        'lblTel
        '
        Me.lblTel.AutoSize = True
        Me.lblTel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTel.Location = New System.Drawing.Point(96, 178)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(48, 15)
        Me.lblTel.TabIndex = 734
        Me.lblTel.Text = "Telefon"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(282, 176)
        Me.txtFax.MaxLength = 80
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(136, 20)
        Me.txtFax.TabIndex = 11
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = True
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFax.Location = New System.Drawing.Point(252, 177)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(27, 15)
        Me.lblFax.TabIndex = 732
        Me.lblFax.Text = "Fax"
        '
        'lblID
        '
        Me.lblID.AutoSize = True
        Me.lblID.Location = New System.Drawing.Point(463, 48)
        Me.lblID.Name = "lblID"
        Me.lblID.Size = New System.Drawing.Size(42, 13)
        Me.lblID.TabIndex = 711
        Me.lblID.Text = "Brief ID"
        '
        'lblProjekt
        '
        Me.lblProjekt.AutoSize = True
        Me.lblProjekt.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblProjekt.Location = New System.Drawing.Point(451, 153)
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Size = New System.Drawing.Size(54, 13)
        Me.lblProjekt.TabIndex = 714
        Me.lblProjekt.Text = "Projekt Nr"
        Me.lblProjekt.Visible = False
        '
        'lblBestell
        '
        Me.lblBestell.AutoSize = True
        Me.lblBestell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblBestell.Location = New System.Drawing.Point(453, 127)
        Me.lblBestell.Name = "lblBestell"
        Me.lblBestell.Size = New System.Drawing.Size(52, 13)
        Me.lblBestell.TabIndex = 713
        Me.lblBestell.Text = "Bestell Nr"
        Me.lblBestell.Visible = False
        '
        'lblRegie
        '
        Me.lblRegie.AutoSize = True
        Me.lblRegie.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblRegie.Location = New System.Drawing.Point(456, 102)
        Me.lblRegie.Name = "lblRegie"
        Me.lblRegie.Size = New System.Drawing.Size(49, 13)
        Me.lblRegie.TabIndex = 712
        Me.lblRegie.Text = "Regie Nr"
        Me.lblRegie.Visible = False
        '
        'txtID
        '
        Me.txtID.Location = New System.Drawing.Point(511, 44)
        Me.txtID.MaxLength = 30
        Me.txtID.Name = "txtID"
        Me.txtID.ReadOnly = True
        Me.txtID.Size = New System.Drawing.Size(74, 20)
        Me.txtID.TabIndex = 730
        Me.txtID.TabStop = False
        Me.txtID.EvrovanDataBoundProzentBox = False
        Me.txtID.EvrovanFormatEnabled = False
        Me.txtID.EvrovanFormatString = "#,##0.00"
        Me.txtID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtID.EvrovanOnFocusTextSelected = False
        Me.txtID.EvrovanProzentAusgabeAktivieren = False
        Me.txtID.EvrovanProzentText = "0,00000"
        Me.txtID.EvrovanSetDefaultValue = True
        Me.txtID.EvrovanWinContextMenuEnabled = True
        '
        'lblKundenNr
        '
        Me.lblKundenNr.AutoSize = True
        Me.lblKundenNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKundenNr.Location = New System.Drawing.Point(267, 20)
        Me.lblKundenNr.Name = "lblKundenNr"
        Me.lblKundenNr.Size = New System.Drawing.Size(0, 15)
        Me.lblKundenNr.TabIndex = 710
        '
        'txtBestellVorgang
        '
        Me.txtBestellVorgang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtBestellVorgang.Location = New System.Drawing.Point(511, 124)
        Me.txtBestellVorgang.MaxLength = 30
        Me.txtBestellVorgang.Name = "txtBestellVorgang"
        Me.txtBestellVorgang.ReadOnly = True
        Me.txtBestellVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtBestellVorgang.TabIndex = 18
        Me.txtBestellVorgang.TabStop = False
        Me.txtBestellVorgang.EvrovanDataBoundProzentBox = False
        Me.txtBestellVorgang.EvrovanFormatEnabled = False
        Me.txtBestellVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtBestellVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBestellVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBestellVorgang.EvrovanOnFocusTextSelected = False
        Me.txtBestellVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellVorgang.EvrovanProzentText = "0,00000"
        Me.txtBestellVorgang.EvrovanSetDefaultValue = True
        Me.txtBestellVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtBestellVorgang.Visible = False
        '
        'txtProjektVorgang
        '
        Me.txtProjektVorgang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtProjektVorgang.Location = New System.Drawing.Point(511, 150)
        Me.txtProjektVorgang.MaxLength = 30
        Me.txtProjektVorgang.Name = "txtProjektVorgang"
        Me.txtProjektVorgang.ReadOnly = True
        Me.txtProjektVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtProjektVorgang.TabIndex = 19
        Me.txtProjektVorgang.TabStop = False
        Me.txtProjektVorgang.EvrovanDataBoundProzentBox = False
        Me.txtProjektVorgang.EvrovanFormatEnabled = False
        Me.txtProjektVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtProjektVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtProjektVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProjektVorgang.EvrovanOnFocusTextSelected = False
        Me.txtProjektVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtProjektVorgang.EvrovanProzentText = "0,00000"
        Me.txtProjektVorgang.EvrovanSetDefaultValue = True
        Me.txtProjektVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtProjektVorgang.Visible = False
        '
        'txtRegieVorgang
        '
        Me.txtRegieVorgang.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.txtRegieVorgang.Location = New System.Drawing.Point(511, 99)
        Me.txtRegieVorgang.MaxLength = 30
        Me.txtRegieVorgang.Name = "txtRegieVorgang"
        Me.txtRegieVorgang.ReadOnly = True
        Me.txtRegieVorgang.Size = New System.Drawing.Size(74, 20)
        Me.txtRegieVorgang.TabIndex = 17
        Me.txtRegieVorgang.TabStop = False
        Me.txtRegieVorgang.EvrovanDataBoundProzentBox = False
        Me.txtRegieVorgang.EvrovanFormatEnabled = False
        Me.txtRegieVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtRegieVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRegieVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRegieVorgang.EvrovanOnFocusTextSelected = False
        Me.txtRegieVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtRegieVorgang.EvrovanProzentText = "0,00000"
        Me.txtRegieVorgang.EvrovanSetDefaultValue = True
        Me.txtRegieVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtRegieVorgang.Visible = False
        '
        'txtKundenNr
        '
        Me.txtKundenNr.Location = New System.Drawing.Point(342, 19)
        Me.txtKundenNr.MaxLength = 30
        Me.txtKundenNr.Name = "txtKundenNr"
        Me.txtKundenNr.ReadOnly = True
        Me.txtKundenNr.Size = New System.Drawing.Size(76, 20)
        Me.txtKundenNr.TabIndex = 2
        Me.txtKundenNr.EvrovanDataBoundProzentBox = False
        Me.txtKundenNr.EvrovanFormatEnabled = False
        Me.txtKundenNr.EvrovanFormatString = "#,##0.00"
        Me.txtKundenNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKundenNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKundenNr.EvrovanOnFocusTextSelected = False
        Me.txtKundenNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKundenNr.EvrovanProzentText = "0,00000"
        Me.txtKundenNr.EvrovanSetDefaultValue = True
        Me.txtKundenNr.EvrovanWinContextMenuEnabled = True
        '
        'txtzuHänden
        '
        Me.txtzuHänden.Location = New System.Drawing.Point(150, 97)
        Me.txtzuHänden.MaxLength = 30
        Me.txtzuHänden.Name = "txtzuHänden"
        Me.txtzuHänden.ReadOnly = True
        Me.txtzuHänden.Size = New System.Drawing.Size(268, 20)
        Me.txtzuHänden.TabIndex = 5
        Me.txtzuHänden.EvrovanDataBoundProzentBox = False
        Me.txtzuHänden.EvrovanFormatEnabled = False
        Me.txtzuHänden.EvrovanFormatString = "#,##0.00"
        Me.txtzuHänden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtzuHänden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtzuHänden.EvrovanOnFocusTextSelected = False
        Me.txtzuHänden.EvrovanProzentAusgabeAktivieren = False
        Me.txtzuHänden.EvrovanProzentText = "0,00000"
        Me.txtzuHänden.EvrovanSetDefaultValue = True
        Me.txtzuHänden.EvrovanWinContextMenuEnabled = True
        '
        'cmdAdrSuchen
        '
        Me.cmdAdrSuchen.BackColor = System.Drawing.Color.White
        Me.cmdAdrSuchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAdrSuchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAdrSuchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdrSuchen.ForeColor = System.Drawing.Color.Black
        Me.cmdAdrSuchen.Location = New System.Drawing.Point(424, 18)
        Me.cmdAdrSuchen.Name = "cmdAdrSuchen"
        Me.cmdAdrSuchen.Size = New System.Drawing.Size(26, 21)
        Me.cmdAdrSuchen.TabIndex = 600
        Me.cmdAdrSuchen.TabStop = False
        Me.cmdAdrSuchen.Text = "..."
        Me.cmdAdrSuchen.TextColor = System.Drawing.Color.Black
        Me.cmdAdrSuchen.UseVisualStyleBackColor = True
        Me.cmdAdrSuchen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdAdrSuchen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdAdrSuchen.Belletra_BorderRadius = 0
        Me.cmdAdrSuchen.Belletra_BorderSize = 1
        Me.cmdAdrSuchen.Belletra_UseCustomFlatDesign = False
        Me.cmdAdrSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdAdrSuchen.EvrovanClickOnEnter = False
        Me.cmdAdrSuchen.EvrovanImageKey = Nothing
        '
        'lblzuHänden
        '
        Me.lblzuHänden.AutoSize = True
        Me.lblzuHänden.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblzuHänden.Location = New System.Drawing.Point(77, 98)
        Me.lblzuHänden.Name = "lblzuHänden"
        Me.lblzuHänden.Size = New System.Drawing.Size(67, 15)
        Me.lblzuHänden.TabIndex = 703
        Me.lblzuHänden.Text = "zu Händen"
        '
        'txtLand
        '
        Me.txtLand.Location = New System.Drawing.Point(150, 150)
        Me.txtLand.MaxLength = 3
        Me.txtLand.Name = "txtLand"
        Me.txtLand.ReadOnly = True
        Me.txtLand.Size = New System.Drawing.Size(26, 20)
        Me.txtLand.TabIndex = 7
        Me.txtLand.EvrovanDataBoundProzentBox = False
        Me.txtLand.EvrovanFormatEnabled = False
        Me.txtLand.EvrovanFormatString = "#,##0.00"
        Me.txtLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLand.EvrovanOnFocusTextSelected = False
        Me.txtLand.EvrovanProzentAusgabeAktivieren = False
        Me.txtLand.EvrovanProzentText = "0,00000"
        Me.txtLand.EvrovanSetDefaultValue = True
        Me.txtLand.EvrovanWinContextMenuEnabled = True
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(282, 150)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(136, 20)
        Me.txtOrt.TabIndex = 9
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        '
        'lblOrt
        '
        Me.lblOrt.AutoSize = True
        Me.lblOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOrt.Location = New System.Drawing.Point(256, 153)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(23, 15)
        Me.lblOrt.TabIndex = 709
        Me.lblOrt.Text = "Ort"
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(185, 150)
        Me.txtPLZ.MaxLength = 6
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.ReadOnly = True
        Me.txtPLZ.Size = New System.Drawing.Size(65, 20)
        Me.txtPLZ.TabIndex = 8
        Me.txtPLZ.EvrovanDataBoundProzentBox = False
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.EvrovanOnFocusTextSelected = False
        Me.txtPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZ.EvrovanProzentText = "0,00000"
        Me.txtPLZ.EvrovanSetDefaultValue = True
        Me.txtPLZ.EvrovanWinContextMenuEnabled = True
        '
        'lblPLZ
        '
        Me.lblPLZ.AutoSize = True
        Me.lblPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPLZ.Location = New System.Drawing.Point(115, 150)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(29, 15)
        Me.lblPLZ.TabIndex = 707
        Me.lblPLZ.Text = "PLZ"
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(150, 123)
        Me.txtStraße.MaxLength = 40
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.ReadOnly = True
        Me.txtStraße.Size = New System.Drawing.Size(268, 20)
        Me.txtStraße.TabIndex = 6
        Me.txtStraße.EvrovanDataBoundProzentBox = False
        Me.txtStraße.EvrovanFormatEnabled = False
        Me.txtStraße.EvrovanFormatString = "#,##0.00"
        Me.txtStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraße.EvrovanOnFocusTextSelected = False
        Me.txtStraße.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraße.EvrovanProzentText = "0,00000"
        Me.txtStraße.EvrovanSetDefaultValue = True
        Me.txtStraße.EvrovanWinContextMenuEnabled = True
        '
        'lblStraße
        '
        Me.lblStraße.AutoSize = True
        Me.lblStraße.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStraße.Location = New System.Drawing.Point(101, 124)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(43, 15)
        Me.lblStraße.TabIndex = 706
        Me.lblStraße.Text = "Straße"
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(150, 71)
        Me.txtName2.MaxLength = 40
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.Size = New System.Drawing.Size(268, 20)
        Me.txtName2.TabIndex = 4
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        '
        'lblName2
        '
        Me.lblName2.AutoSize = True
        Me.lblName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName2.Location = New System.Drawing.Point(96, 72)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(48, 15)
        Me.lblName2.TabIndex = 702
        Me.lblName2.Text = "Name2"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(150, 45)
        Me.txtName1.MaxLength = 40
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.Size = New System.Drawing.Size(268, 20)
        Me.txtName1.TabIndex = 3
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        '
        'lblName1
        '
        Me.lblName1.AutoSize = True
        Me.lblName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblName1.Location = New System.Drawing.Point(96, 46)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(48, 15)
        Me.lblName1.TabIndex = 701
        Me.lblName1.Text = "Name1"
        '
        'lblAnrede
        '
        Me.lblAnrede.AutoSize = True
        Me.lblAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnrede.Location = New System.Drawing.Point(98, 20)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(46, 15)
        Me.lblAnrede.TabIndex = 700
        Me.lblAnrede.Text = "Anrede"
        '
        'txtAnrede
        '
        Me.txtAnrede.Location = New System.Drawing.Point(150, 19)
        Me.txtAnrede.MaxLength = 30
        Me.txtAnrede.Name = "txtAnrede"
        Me.txtAnrede.ReadOnly = True
        Me.txtAnrede.Size = New System.Drawing.Size(97, 20)
        Me.txtAnrede.TabIndex = 1
        Me.txtAnrede.EvrovanDataBoundProzentBox = False
        Me.txtAnrede.EvrovanFormatEnabled = False
        Me.txtAnrede.EvrovanFormatString = "#,##0.00"
        Me.txtAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnrede.EvrovanOnFocusTextSelected = False
        Me.txtAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnrede.EvrovanProzentText = "0,00000"
        Me.txtAnrede.EvrovanSetDefaultValue = True
        Me.txtAnrede.EvrovanWinContextMenuEnabled = True
        '
        'txtUserID
        '
        Me.txtUserID.Location = New System.Drawing.Point(511, 44)
        Me.txtUserID.MaxLength = 30
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.ReadOnly = True
        Me.txtUserID.Size = New System.Drawing.Size(74, 20)
        Me.txtUserID.TabIndex = 738
        Me.txtUserID.TabStop = False
        Me.txtUserID.EvrovanDataBoundProzentBox = False
        Me.txtUserID.EvrovanFormatEnabled = False
        Me.txtUserID.EvrovanFormatString = "#,##0.00"
        Me.txtUserID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserID.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUserID.EvrovanOnFocusTextSelected = False
        Me.txtUserID.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserID.EvrovanProzentText = "0,00000"
        Me.txtUserID.EvrovanSetDefaultValue = True
        Me.txtUserID.EvrovanWinContextMenuEnabled = True
        '
        'GBoxZ
        '
        Me.GBoxZ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GBoxZ.Controls.Add(Me.Button2)
        Me.GBoxZ.Controls.Add(Me.CBSachbearbeiter)
        Me.GBoxZ.Controls.Add(Me.txtDatum)
        Me.GBoxZ.Controls.Add(Me.txtIhreNachricht)
        Me.GBoxZ.Controls.Add(Me.txtUnsereNachricht)
        Me.GBoxZ.Controls.Add(Me.ZoomHeaderLabel)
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
        Me.GBoxZ.Location = New System.Drawing.Point(4, 236)
        Me.GBoxZ.Name = "GBoxZ"
        Me.GBoxZ.Size = New System.Drawing.Size(904, 129)
        Me.GBoxZ.TabIndex = 2
        Me.GBoxZ.TabStop = False
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.White
        Me.Button2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Location = New System.Drawing.Point(803, 105)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 723
        Me.Button2.Text = "Button2"
        Me.Button2.UseVisualStyleBackColor = False
        Me.Button2.Visible = False
        '
        'CBSachbearbeiter
        '
        Me.CBSachbearbeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.CBSachbearbeiter.FormattingEnabled = True
        Me.CBSachbearbeiter.Location = New System.Drawing.Point(149, 71)
        Me.CBSachbearbeiter.Name = "CBSachbearbeiter"
        Me.CBSachbearbeiter.Size = New System.Drawing.Size(151, 21)
        Me.CBSachbearbeiter.TabIndex = 17
        Me.CBSachbearbeiter.Visible = False
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(418, 73)
        Me.txtDatum.Mask = "00/00/0000"
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(165, 20)
        Me.txtDatum.TabIndex = 18
        Me.txtDatum.ValidatingType = GetType(Date)
        Me.txtDatum.EvrovanDataBoundAutoReplaceBlanks = False
        '
        'txtIhreNachricht
        '
        Me.txtIhreNachricht.Location = New System.Drawing.Point(418, 45)
        Me.txtIhreNachricht.Mask = "00/00/0000"
        Me.txtIhreNachricht.Name = "txtIhreNachricht"
        Me.txtIhreNachricht.ReadOnly = True
        Me.txtIhreNachricht.Size = New System.Drawing.Size(165, 20)
        Me.txtIhreNachricht.TabIndex = 16
        Me.txtIhreNachricht.ValidatingType = GetType(Date)
        Me.txtIhreNachricht.EvrovanDataBoundAutoReplaceBlanks = False
        '
        'txtUnsereNachricht
        '
        Me.txtUnsereNachricht.Location = New System.Drawing.Point(149, 46)
        Me.txtUnsereNachricht.Mask = "00/00/0000"
        Me.txtUnsereNachricht.Name = "txtUnsereNachricht"
        Me.txtUnsereNachricht.ReadOnly = True
        Me.txtUnsereNachricht.Size = New System.Drawing.Size(151, 20)
        Me.txtUnsereNachricht.TabIndex = 15
        Me.txtUnsereNachricht.ValidatingType = GetType(Date)
        Me.txtUnsereNachricht.EvrovanDataBoundAutoReplaceBlanks = False
        '
        'ZoomHeaderLabel
        '
        Me.ZoomHeaderLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ZoomHeaderLabel.AutoSize = True
        Me.ZoomHeaderLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ZoomHeaderLabel.Location = New System.Drawing.Point(886, -1)
        Me.ZoomHeaderLabel.Name = "ZoomHeaderLabel"
        Me.ZoomHeaderLabel.Size = New System.Drawing.Size(12, 16)
        Me.ZoomHeaderLabel.TabIndex = 722
        Me.ZoomHeaderLabel.Text = "-"
        '
        'lblUnsereNachricht
        '
        Me.lblUnsereNachricht.AutoSize = True
        Me.lblUnsereNachricht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnsereNachricht.Location = New System.Drawing.Point(12, 46)
        Me.lblUnsereNachricht.Name = "lblUnsereNachricht"
        Me.lblUnsereNachricht.Size = New System.Drawing.Size(128, 15)
        Me.lblUnsereNachricht.TabIndex = 716
        Me.lblUnsereNachricht.Text = "Unsere Nachricht vom"
        '
        'lblIhreNachricht
        '
        Me.lblIhreNachricht.AutoSize = True
        Me.lblIhreNachricht.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIhreNachricht.Location = New System.Drawing.Point(303, 46)
        Me.lblIhreNachricht.Name = "lblIhreNachricht"
        Me.lblIhreNachricht.Size = New System.Drawing.Size(109, 15)
        Me.lblIhreNachricht.TabIndex = 720
        Me.lblIhreNachricht.Text = "Ihre Nachricht vom"
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDatum.Location = New System.Drawing.Point(368, 72)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(44, 15)
        Me.lblDatum.TabIndex = 721
        Me.lblDatum.Text = "Datum"
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(151, 72)
        Me.txtSachbearbeiter.MaxLength = 30
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(149, 20)
        Me.txtSachbearbeiter.TabIndex = 12
        Me.txtSachbearbeiter.EvrovanDataBoundProzentBox = False
        Me.txtSachbearbeiter.EvrovanFormatEnabled = False
        Me.txtSachbearbeiter.EvrovanFormatString = "#,##0.00"
        Me.txtSachbearbeiter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSachbearbeiter.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSachbearbeiter.EvrovanOnFocusTextSelected = False
        Me.txtSachbearbeiter.EvrovanProzentAusgabeAktivieren = False
        Me.txtSachbearbeiter.EvrovanProzentText = "0,00000"
        Me.txtSachbearbeiter.EvrovanSetDefaultValue = True
        Me.txtSachbearbeiter.EvrovanWinContextMenuEnabled = True
        Me.txtSachbearbeiter.Visible = False
        '
        'cmdAusblenden2
        '
        Me.cmdAusblenden2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAusblenden2.BackColor = System.Drawing.Color.White
        Me.cmdAusblenden2.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAusblenden2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAusblenden2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAusblenden2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAusblenden2.ForeColor = System.Drawing.Color.Black
        Me.cmdAusblenden2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAusblenden2.Location = New System.Drawing.Point(846, -1)
        Me.cmdAusblenden2.Name = "cmdAusblenden2"
        Me.cmdAusblenden2.Size = New System.Drawing.Size(18, 21)
        Me.cmdAusblenden2.TabIndex = 501
        Me.cmdAusblenden2.TabStop = False
        Me.cmdAusblenden2.Text = "-"
        Me.cmdAusblenden2.TextColor = System.Drawing.Color.Black
        Me.cmdAusblenden2.UseVisualStyleBackColor = True
        Me.cmdAusblenden2.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdAusblenden2.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdAusblenden2.Belletra_BorderRadius = 0
        Me.cmdAusblenden2.Belletra_BorderSize = 1
        Me.cmdAusblenden2.Belletra_UseCustomFlatDesign = False
        Me.cmdAusblenden2.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdAusblenden2.EvrovanClickOnEnter = False
        Me.cmdAusblenden2.EvrovanImageKey = Nothing
        Me.cmdAusblenden2.Visible = False
        '
        'txtIZeichen
        '
        Me.txtIZeichen.Location = New System.Drawing.Point(418, 19)
        Me.txtIZeichen.MaxLength = 40
        Me.txtIZeichen.Name = "txtIZeichen"
        Me.txtIZeichen.ReadOnly = True
        Me.txtIZeichen.Size = New System.Drawing.Size(165, 20)
        Me.txtIZeichen.TabIndex = 14
        Me.txtIZeichen.EvrovanDataBoundProzentBox = False
        Me.txtIZeichen.EvrovanFormatEnabled = False
        Me.txtIZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtIZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIZeichen.EvrovanOnFocusTextSelected = False
        Me.txtIZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtIZeichen.EvrovanProzentText = "0,00000"
        Me.txtIZeichen.EvrovanSetDefaultValue = True
        Me.txtIZeichen.EvrovanWinContextMenuEnabled = True
        '
        'txtUZeichen
        '
        Me.txtUZeichen.Location = New System.Drawing.Point(149, 19)
        Me.txtUZeichen.MaxLength = 40
        Me.txtUZeichen.Name = "txtUZeichen"
        Me.txtUZeichen.ReadOnly = True
        Me.txtUZeichen.Size = New System.Drawing.Size(151, 20)
        Me.txtUZeichen.TabIndex = 13
        Me.txtUZeichen.EvrovanDataBoundProzentBox = False
        Me.txtUZeichen.EvrovanFormatEnabled = False
        Me.txtUZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtUZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUZeichen.EvrovanOnFocusTextSelected = False
        Me.txtUZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtUZeichen.EvrovanProzentText = "0,00000"
        Me.txtUZeichen.EvrovanSetDefaultValue = True
        Me.txtUZeichen.EvrovanWinContextMenuEnabled = True
        '
        'lblUnserZeichen
        '
        Me.lblUnserZeichen.AutoSize = True
        Me.lblUnserZeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUnserZeichen.Location = New System.Drawing.Point(53, 20)
        Me.lblUnserZeichen.Name = "lblUnserZeichen"
        Me.lblUnserZeichen.Size = New System.Drawing.Size(87, 15)
        Me.lblUnserZeichen.TabIndex = 715
        Me.lblUnserZeichen.Text = "Unser Zeichen"
        '
        'lblIhrZeichen
        '
        Me.lblIhrZeichen.AutoSize = True
        Me.lblIhrZeichen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIhrZeichen.Location = New System.Drawing.Point(344, 20)
        Me.lblIhrZeichen.Name = "lblIhrZeichen"
        Me.lblIhrZeichen.Size = New System.Drawing.Size(68, 15)
        Me.lblIhrZeichen.TabIndex = 719
        Me.lblIhrZeichen.Text = "Ihr Zeichen"
        '
        'lblSachbearbeiter
        '
        Me.lblSachbearbeiter.AutoSize = True
        Me.lblSachbearbeiter.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lblSachbearbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSachbearbeiter.Location = New System.Drawing.Point(49, 72)
        Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
        Me.lblSachbearbeiter.Size = New System.Drawing.Size(91, 15)
        Me.lblSachbearbeiter.TabIndex = 717
        Me.lblSachbearbeiter.Text = "Sachbearbeiter"
        Me.lblSachbearbeiter.Visible = False
        '
        'lblBetreff
        '
        Me.lblBetreff.AutoSize = True
        Me.lblBetreff.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBetreff.Location = New System.Drawing.Point(98, 100)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Size = New System.Drawing.Size(42, 15)
        Me.lblBetreff.TabIndex = 718
        Me.lblBetreff.Text = "Betreff"
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(149, 99)
        Me.txtBetreff.MaxLength = 100
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.ReadOnly = True
        Me.txtBetreff.Size = New System.Drawing.Size(435, 20)
        Me.txtBetreff.TabIndex = 19
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanOnFocusTextSelected = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.EvrovanSetDefaultValue = True
        Me.txtBetreff.EvrovanWinContextMenuEnabled = True
        '
        'evrovan
        '
        Me.evrovan.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.evrovan.BackColor = System.Drawing.Color.White
        Me.evrovan.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.evrovan.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.evrovan.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.evrovan.ForeColor = System.Drawing.Color.Black
        Me.evrovan.Location = New System.Drawing.Point(357, 525)
        Me.evrovan.Name = "evrovan"
        Me.evrovan.Size = New System.Drawing.Size(26, 23)
        Me.evrovan.TabIndex = 24
        Me.evrovan.Text = "..."
        Me.evrovan.TextColor = System.Drawing.Color.Black
        Me.evrovan.UseVisualStyleBackColor = True
        Me.evrovan.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.evrovan.Belletra_BorderColor = System.Drawing.Color.Black
        Me.evrovan.Belletra_BorderRadius = 0
        Me.evrovan.Belletra_BorderSize = 1
        Me.evrovan.Belletra_UseCustomFlatDesign = False
        Me.evrovan.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.evrovan.EvrovanClickOnEnter = False
        Me.evrovan.EvrovanImageKey = Nothing
        Me.evrovan.Visible = False
        '
        'EvrovanComboVorlagen
        '
        Me.EvrovanComboVorlagen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanComboVorlagen.FormattingEnabled = True
        Me.EvrovanComboVorlagen.Location = New System.Drawing.Point(236, 527)
        Me.EvrovanComboVorlagen.Name = "EvrovanComboVorlagen"
        Me.EvrovanComboVorlagen.Size = New System.Drawing.Size(115, 21)
        Me.EvrovanComboVorlagen.TabIndex = 23
        Me.EvrovanComboVorlagen.Visible = False
        '
        'cmdFunktionen
        '
        Me.cmdFunktionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmdFunktionen.BackColor = System.Drawing.Color.White
        Me.cmdFunktionen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdFunktionen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdFunktionen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdFunktionen.ForeColor = System.Drawing.Color.Black
        Me.cmdFunktionen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFunktionen.Location = New System.Drawing.Point(20, 525)
        Me.cmdFunktionen.Name = "cmdFunktionen"
        Me.cmdFunktionen.Size = New System.Drawing.Size(105, 23)
        Me.cmdFunktionen.TabIndex = 22
        Me.cmdFunktionen.Text = "Bearbeiten"
        Me.cmdFunktionen.TextColor = System.Drawing.Color.Black
        Me.cmdFunktionen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFunktionen.UseVisualStyleBackColor = True
        Me.cmdFunktionen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdFunktionen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdFunktionen.Belletra_BorderRadius = 0
        Me.cmdFunktionen.Belletra_BorderSize = 1
        Me.cmdFunktionen.Belletra_UseCustomFlatDesign = False
        Me.cmdFunktionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdFunktionen.EvrovanClickOnEnter = False
        Me.cmdFunktionen.EvrovanImageKey = ""
        '
        'cmdVorschau
        '
        Me.cmdVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdVorschau.BackColor = System.Drawing.Color.White
        Me.cmdVorschau.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdVorschau.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdVorschau.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdVorschau.ForeColor = System.Drawing.Color.Black
        Me.cmdVorschau.Image = CType(resources.GetObject("cmdVorschau.Image"), System.Drawing.Image)
        Me.cmdVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdVorschau.Location = New System.Drawing.Point(687, 525)
        Me.cmdVorschau.Name = "cmdVorschau"
        Me.cmdVorschau.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cmdVorschau.Size = New System.Drawing.Size(105, 32)
        Me.cmdVorschau.TabIndex = 25
        Me.cmdVorschau.Text = "Vorschau"
        Me.cmdVorschau.TextColor = System.Drawing.Color.Black
        Me.cmdVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdVorschau.UseVisualStyleBackColor = True
        Me.cmdVorschau.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdVorschau.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdVorschau.Belletra_BorderRadius = 0
        Me.cmdVorschau.Belletra_BorderSize = 1
        Me.cmdVorschau.Belletra_UseCustomFlatDesign = False
        Me.cmdVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdVorschau.EvrovanClickOnEnter = False
        Me.cmdVorschau.EvrovanImageKey = "Vorschau"
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdSpeichern.BackColor = System.Drawing.Color.White
        Me.cmdSpeichern.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdSpeichern.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdSpeichern.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdSpeichern.ForeColor = System.Drawing.Color.Black
        Me.cmdSpeichern.Location = New System.Drawing.Point(435, 525)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(75, 23)
        Me.cmdSpeichern.TabIndex = 503
        Me.cmdSpeichern.Text = "Speichern"
        Me.cmdSpeichern.TextColor = System.Drawing.Color.Black
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        Me.cmdSpeichern.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdSpeichern.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdSpeichern.Belletra_BorderRadius = 0
        Me.cmdSpeichern.Belletra_BorderSize = 1
        Me.cmdSpeichern.Belletra_UseCustomFlatDesign = False
        Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = Nothing
        Me.cmdSpeichern.Visible = False
        '
        'cmdBearbeiten
        '
        Me.cmdBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdBearbeiten.BackColor = System.Drawing.Color.White
        Me.cmdBearbeiten.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdBearbeiten.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdBearbeiten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdBearbeiten.ForeColor = System.Drawing.Color.Black
        Me.cmdBearbeiten.Location = New System.Drawing.Point(412, 525)
        Me.cmdBearbeiten.Name = "cmdBearbeiten"
        Me.cmdBearbeiten.Size = New System.Drawing.Size(75, 23)
        Me.cmdBearbeiten.TabIndex = 502
        Me.cmdBearbeiten.Text = "Bearbeiten"
        Me.cmdBearbeiten.TextColor = System.Drawing.Color.Black
        Me.cmdBearbeiten.UseVisualStyleBackColor = True
        Me.cmdBearbeiten.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdBearbeiten.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdBearbeiten.Belletra_BorderRadius = 0
        Me.cmdBearbeiten.Belletra_BorderSize = 1
        Me.cmdBearbeiten.Belletra_UseCustomFlatDesign = False
        Me.cmdBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdBearbeiten.EvrovanClickOnEnter = False
        Me.cmdBearbeiten.EvrovanImageKey = Nothing
        Me.cmdBearbeiten.Visible = False
        '
        'cmdAusblenden
        '
        Me.cmdAusblenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdAusblenden.BackColor = System.Drawing.Color.White
        Me.cmdAusblenden.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAusblenden.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAusblenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAusblenden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdAusblenden.ForeColor = System.Drawing.Color.Black
        Me.cmdAusblenden.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmdAusblenden.Location = New System.Drawing.Point(850, 10)
        Me.cmdAusblenden.Name = "cmdAusblenden"
        Me.cmdAusblenden.Size = New System.Drawing.Size(18, 21)
        Me.cmdAusblenden.TabIndex = 500
        Me.cmdAusblenden.TabStop = False
        Me.cmdAusblenden.Text = "-"
        Me.cmdAusblenden.TextColor = System.Drawing.Color.Black
        Me.cmdAusblenden.UseVisualStyleBackColor = True
        Me.cmdAusblenden.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdAusblenden.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdAusblenden.Belletra_BorderRadius = 0
        Me.cmdAusblenden.Belletra_BorderSize = 1
        Me.cmdAusblenden.Belletra_UseCustomFlatDesign = False
        Me.cmdAusblenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdAusblenden.EvrovanClickOnEnter = False
        Me.cmdAusblenden.EvrovanImageKey = Nothing
        Me.cmdAusblenden.Visible = False
        '
        'cmdDrucken
        '
        Me.cmdDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdDrucken.BackColor = System.Drawing.Color.White
        Me.cmdDrucken.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdDrucken.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdDrucken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdDrucken.ForeColor = System.Drawing.Color.Black
        Me.cmdDrucken.Image = CType(resources.GetObject("cmdDrucken.Image"), System.Drawing.Image)
        Me.cmdDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdDrucken.Location = New System.Drawing.Point(798, 525)
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.cmdDrucken.Size = New System.Drawing.Size(105, 32)
        Me.cmdDrucken.TabIndex = 26
        Me.cmdDrucken.Text = "Drucken"
        Me.cmdDrucken.TextColor = System.Drawing.Color.Black
        Me.cmdDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdDrucken.UseVisualStyleBackColor = True
        Me.cmdDrucken.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdDrucken.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdDrucken.Belletra_BorderRadius = 0
        Me.cmdDrucken.Belletra_BorderSize = 1
        Me.cmdDrucken.Belletra_UseCustomFlatDesign = False
        Me.cmdDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdDrucken.EvrovanClickOnEnter = False
        Me.cmdDrucken.EvrovanImageKey = "Drucken"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(131, 525)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(49, 23)
        Me.Button1.TabIndex = 505
        Me.Button1.Text = "CreateInteropDNETAlt"
        Me.Button1.UseVisualStyleBackColor = False
        Me.Button1.Visible = False
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanButton1.BackColor = System.Drawing.Color.White
        Me.EvrovanButton1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.EvrovanButton1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.EvrovanButton1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.EvrovanButton1.ForeColor = System.Drawing.Color.Black
        Me.EvrovanButton1.Location = New System.Drawing.Point(183, 525)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(45, 23)
        Me.EvrovanButton1.TabIndex = 506
        Me.EvrovanButton1.Text = "EvrovanButton1"
        Me.EvrovanButton1.TextColor = System.Drawing.Color.Black
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        Me.EvrovanButton1.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.EvrovanButton1.Belletra_BorderColor = System.Drawing.Color.Black
        Me.EvrovanButton1.Belletra_BorderRadius = 0
        Me.EvrovanButton1.Belletra_BorderSize = 1
        Me.EvrovanButton1.Belletra_UseCustomFlatDesign = False
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = Nothing
        Me.EvrovanButton1.Visible = False
        '
        'cmdEditBriefVorlage
        '
        Me.cmdEditBriefVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdEditBriefVorlage.BackColor = System.Drawing.Color.White
        Me.cmdEditBriefVorlage.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdEditBriefVorlage.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdEditBriefVorlage.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdEditBriefVorlage.Image = CType(resources.GetObject("cmdEditBriefVorlage.Image"), System.Drawing.Image)
        Me.cmdEditBriefVorlage.Location = New System.Drawing.Point(654, 526)
        Me.cmdEditBriefVorlage.Name = "cmdEditBriefVorlage"
        Me.cmdEditBriefVorlage.Size = New System.Drawing.Size(25, 23)
        Me.cmdEditBriefVorlage.TabIndex = 508
        Me.cmdEditBriefVorlage.UseVisualStyleBackColor = False
        '
        'cmbVorlage
        '
        Me.cmbVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorlage.FormattingEnabled = True
        Me.cmbVorlage.Items.AddRange(New Object() {"Briefvorlage"})
        Me.cmbVorlage.Location = New System.Drawing.Point(516, 527)
        Me.cmbVorlage.Name = "cmbVorlage"
        Me.cmbVorlage.Size = New System.Drawing.Size(132, 21)
        Me.cmbVorlage.TabIndex = 507
        '
        'frmKurzBrief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(921, 560)
        Me.Controls.Add(Me.cmdEditBriefVorlage)
        Me.Controls.Add(Me.cmbVorlage)
        Me.Controls.Add(Me.EvrovanButton1)
        Me.Controls.Add(Me.Button1)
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
        Me.EvrovanFormBackupTop = -233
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

End Class
