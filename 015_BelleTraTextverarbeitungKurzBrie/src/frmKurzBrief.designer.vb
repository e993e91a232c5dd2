Partial Class frmKurzBrief
    Inherits Belletra.Basis.Forms.BelletraForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim BelletraDataGridViewDefaultColumn5 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn6 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn7 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn8 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn9 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn10 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn11 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn12 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn13 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn14 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn15 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn16 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn17 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn18 As Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn = New Belletra.Basis.Controls.BelletraDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKurzBrief))
        Me.GBoxEditor = New System.Windows.Forms.GroupBox()
        Me.lblzoom = New System.Windows.Forms.Label()
        Me.Zoom = New System.Windows.Forms.TrackBar()
        Me.cmdSignatur = New Belletra.Basis.Controls.BelletraButton()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CBSignatur = New Belletra.Basis.Controls.BelletraComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdVorlage = New Belletra.Basis.Controls.BelletraButton()
        Me.ComboBoxVorlage = New Belletra.Basis.Controls.BelletraComboBox()
        Me.SubFormHolderKurzBrief = New Belletra.Basis.Controls.SubFormHolder()
        Me.GBoxAdr = New System.Windows.Forms.GroupBox()
        Me.txtGruppe = New Belletra.Basis.Controls.BelletraTextBox()
        Me.CBGruppe = New Belletra.Basis.Controls.BelletraComboBox()
        Me.SBGrid = New Belletra.Basis.Controls.BelletraDataGridView()
        Me.txteMail = New Belletra.Basis.Controls.BelletraTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.AdrHeaderLabel = New System.Windows.Forms.Label()
        Me.txtTel = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.txtFax = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblID = New System.Windows.Forms.Label()
        Me.lblProjekt = New System.Windows.Forms.Label()
        Me.lblBestell = New System.Windows.Forms.Label()
        Me.lblRegie = New System.Windows.Forms.Label()
        Me.txtID = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblKundenNr = New System.Windows.Forms.Label()
        Me.txtBestellVorgang = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtProjektVorgang = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtRegieVorgang = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtKundenNr = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtzuHänden = New Belletra.Basis.Controls.BelletraTextBox()
        Me.cmdAdrSuchen = New Belletra.Basis.Controls.BelletraButton()
        Me.lblzuHänden = New System.Windows.Forms.Label()
        Me.txtLand = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtOrt = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.txtPLZ = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtStraße = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.txtName2 = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName1 = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.txtAnrede = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtUserID = New Belletra.Basis.Controls.BelletraTextBox()
        Me.GBoxZ = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.CBSachbearbeiter = New Belletra.Basis.Controls.BelletraComboBox()
        Me.txtDatum = New Belletra.Basis.Controls.BelletraMaskedTextBox()
        Me.txtIhreNachricht = New Belletra.Basis.Controls.BelletraMaskedTextBox()
        Me.txtUnsereNachricht = New Belletra.Basis.Controls.BelletraMaskedTextBox()
        Me.ZoomHeaderLabel = New System.Windows.Forms.Label()
        Me.lblUnsereNachricht = New System.Windows.Forms.Label()
        Me.lblIhreNachricht = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.txtSachbearbeiter = New Belletra.Basis.Controls.BelletraTextBox()
        Me.cmdAusblenden2 = New Belletra.Basis.Controls.BelletraButton()
        Me.txtIZeichen = New Belletra.Basis.Controls.BelletraTextBox()
        Me.txtUZeichen = New Belletra.Basis.Controls.BelletraTextBox()
        Me.lblUnserZeichen = New System.Windows.Forms.Label()
        Me.lblIhrZeichen = New System.Windows.Forms.Label()
        Me.lblSachbearbeiter = New System.Windows.Forms.Label()
        Me.lblBetreff = New System.Windows.Forms.Label()
        Me.txtBetreff = New Belletra.Basis.Controls.BelletraTextBox()
        Me.evrovan = New Belletra.Basis.Controls.BelletraButton()
        Me.EvrovanComboVorlagen = New Belletra.Basis.Controls.BelletraComboBox()
        Me.cmdFunktionen = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdVorschau = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdSpeichern = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdBearbeiten = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdAusblenden = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdDrucken = New Belletra.Basis.Controls.BelletraButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsSB = New System.Windows.Forms.BindingSource(Me.components)
        Me.Button1 = New System.Windows.Forms.Button()
        Me.EvrovanButton1 = New Belletra.Basis.Controls.BelletraButton()
        Me.cmdEditBriefVorlage = New System.Windows.Forms.Button()
        Me.cmbVorlage = New Belletra.Basis.Controls.BelletraComboBox()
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
        Me.cmdSignatur.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdSignatur.BelletraClickOnEnter = False
        Me.cmdSignatur.BelletraImageKey = Nothing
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
        Me.cmdVorlage.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdVorlage.BelletraClickOnEnter = False
        Me.cmdVorlage.BelletraImageKey = Nothing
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
        Me.txtGruppe.BelletraDataBoundProzentBox = False
        Me.txtGruppe.BelletraFormatEnabled = False
        Me.txtGruppe.BelletraFormatString = "#,##0.00"
        Me.txtGruppe.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtGruppe.BelletraOnFocusCursorOnTextEnd = False
        Me.txtGruppe.BelletraOnFocusTextSelected = False
        Me.txtGruppe.BelletraProzentAusgabeAktivieren = False
        Me.txtGruppe.BelletraProzentText = "0,00000"
        Me.txtGruppe.BelletraSetDefaultValue = True
        Me.txtGruppe.BelletraWinContextMenuEnabled = True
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
        Me.SBGrid.BelletraDGVColsNotInvisible = Nothing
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
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn7)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn8)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn9)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn10)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn11)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn12)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn13)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn14)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn15)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn16)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn17)
        Me.SBGrid.BelletraDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn18)
        Me.SBGrid.BelletraDGVEditColumns = Nothing
        Me.SBGrid.BelletraDGVRegistryKey = ""
        Me.SBGrid.BelletraDGVSaveOption = Belletra.Basis.Controls.BelletraDataGridViewSaveOption.Desktop
        Me.SBGrid.BelletraDGVStyle = True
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
        Me.txteMail.BelletraDataBoundProzentBox = False
        Me.txteMail.BelletraFormatEnabled = False
        Me.txteMail.BelletraFormatString = "#,##0.00"
        Me.txteMail.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txteMail.BelletraOnFocusCursorOnTextEnd = False
        Me.txteMail.BelletraOnFocusTextSelected = False
        Me.txteMail.BelletraProzentAusgabeAktivieren = False
        Me.txteMail.BelletraProzentText = "0,00000"
        Me.txteMail.BelletraSetDefaultValue = True
        Me.txteMail.BelletraWinContextMenuEnabled = True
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
        Me.txtTel.BelletraDataBoundProzentBox = False
        Me.txtTel.BelletraFormatEnabled = False
        Me.txtTel.BelletraFormatString = "#,##0.00"
        Me.txtTel.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtTel.BelletraOnFocusCursorOnTextEnd = False
        Me.txtTel.BelletraOnFocusTextSelected = False
        Me.txtTel.BelletraProzentAusgabeAktivieren = False
        Me.txtTel.BelletraProzentText = "0,00000"
        Me.txtTel.BelletraSetDefaultValue = True
        Me.txtTel.BelletraWinContextMenuEnabled = True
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
        Me.txtFax.BelletraDataBoundProzentBox = False
        Me.txtFax.BelletraFormatEnabled = False
        Me.txtFax.BelletraFormatString = "#,##0.00"
        Me.txtFax.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtFax.BelletraOnFocusCursorOnTextEnd = False
        Me.txtFax.BelletraOnFocusTextSelected = False
        Me.txtFax.BelletraProzentAusgabeAktivieren = False
        Me.txtFax.BelletraProzentText = "0,00000"
        Me.txtFax.BelletraSetDefaultValue = True
        Me.txtFax.BelletraWinContextMenuEnabled = True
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
        Me.txtID.BelletraDataBoundProzentBox = False
        Me.txtID.BelletraFormatEnabled = False
        Me.txtID.BelletraFormatString = "#,##0.00"
        Me.txtID.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtID.BelletraOnFocusCursorOnTextEnd = False
        Me.txtID.BelletraOnFocusTextSelected = False
        Me.txtID.BelletraProzentAusgabeAktivieren = False
        Me.txtID.BelletraProzentText = "0,00000"
        Me.txtID.BelletraSetDefaultValue = True
        Me.txtID.BelletraWinContextMenuEnabled = True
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
        Me.txtBestellVorgang.BelletraDataBoundProzentBox = False
        Me.txtBestellVorgang.BelletraFormatEnabled = False
        Me.txtBestellVorgang.BelletraFormatString = "#,##0.00"
        Me.txtBestellVorgang.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtBestellVorgang.BelletraOnFocusCursorOnTextEnd = False
        Me.txtBestellVorgang.BelletraOnFocusTextSelected = False
        Me.txtBestellVorgang.BelletraProzentAusgabeAktivieren = False
        Me.txtBestellVorgang.BelletraProzentText = "0,00000"
        Me.txtBestellVorgang.BelletraSetDefaultValue = True
        Me.txtBestellVorgang.BelletraWinContextMenuEnabled = True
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
        Me.txtProjektVorgang.BelletraDataBoundProzentBox = False
        Me.txtProjektVorgang.BelletraFormatEnabled = False
        Me.txtProjektVorgang.BelletraFormatString = "#,##0.00"
        Me.txtProjektVorgang.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtProjektVorgang.BelletraOnFocusCursorOnTextEnd = False
        Me.txtProjektVorgang.BelletraOnFocusTextSelected = False
        Me.txtProjektVorgang.BelletraProzentAusgabeAktivieren = False
        Me.txtProjektVorgang.BelletraProzentText = "0,00000"
        Me.txtProjektVorgang.BelletraSetDefaultValue = True
        Me.txtProjektVorgang.BelletraWinContextMenuEnabled = True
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
        Me.txtRegieVorgang.BelletraDataBoundProzentBox = False
        Me.txtRegieVorgang.BelletraFormatEnabled = False
        Me.txtRegieVorgang.BelletraFormatString = "#,##0.00"
        Me.txtRegieVorgang.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtRegieVorgang.BelletraOnFocusCursorOnTextEnd = False
        Me.txtRegieVorgang.BelletraOnFocusTextSelected = False
        Me.txtRegieVorgang.BelletraProzentAusgabeAktivieren = False
        Me.txtRegieVorgang.BelletraProzentText = "0,00000"
        Me.txtRegieVorgang.BelletraSetDefaultValue = True
        Me.txtRegieVorgang.BelletraWinContextMenuEnabled = True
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
        Me.txtKundenNr.BelletraDataBoundProzentBox = False
        Me.txtKundenNr.BelletraFormatEnabled = False
        Me.txtKundenNr.BelletraFormatString = "#,##0.00"
        Me.txtKundenNr.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtKundenNr.BelletraOnFocusCursorOnTextEnd = False
        Me.txtKundenNr.BelletraOnFocusTextSelected = False
        Me.txtKundenNr.BelletraProzentAusgabeAktivieren = False
        Me.txtKundenNr.BelletraProzentText = "0,00000"
        Me.txtKundenNr.BelletraSetDefaultValue = True
        Me.txtKundenNr.BelletraWinContextMenuEnabled = True
        '
        'txtzuHänden
        '
        Me.txtzuHänden.Location = New System.Drawing.Point(150, 97)
        Me.txtzuHänden.MaxLength = 30
        Me.txtzuHänden.Name = "txtzuHänden"
        Me.txtzuHänden.ReadOnly = True
        Me.txtzuHänden.Size = New System.Drawing.Size(268, 20)
        Me.txtzuHänden.TabIndex = 5
        Me.txtzuHänden.BelletraDataBoundProzentBox = False
        Me.txtzuHänden.BelletraFormatEnabled = False
        Me.txtzuHänden.BelletraFormatString = "#,##0.00"
        Me.txtzuHänden.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtzuHänden.BelletraOnFocusCursorOnTextEnd = False
        Me.txtzuHänden.BelletraOnFocusTextSelected = False
        Me.txtzuHänden.BelletraProzentAusgabeAktivieren = False
        Me.txtzuHänden.BelletraProzentText = "0,00000"
        Me.txtzuHänden.BelletraSetDefaultValue = True
        Me.txtzuHänden.BelletraWinContextMenuEnabled = True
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
        Me.cmdAdrSuchen.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdAdrSuchen.BelletraClickOnEnter = False
        Me.cmdAdrSuchen.BelletraImageKey = Nothing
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
        Me.txtLand.BelletraDataBoundProzentBox = False
        Me.txtLand.BelletraFormatEnabled = False
        Me.txtLand.BelletraFormatString = "#,##0.00"
        Me.txtLand.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtLand.BelletraOnFocusCursorOnTextEnd = False
        Me.txtLand.BelletraOnFocusTextSelected = False
        Me.txtLand.BelletraProzentAusgabeAktivieren = False
        Me.txtLand.BelletraProzentText = "0,00000"
        Me.txtLand.BelletraSetDefaultValue = True
        Me.txtLand.BelletraWinContextMenuEnabled = True
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(282, 150)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(136, 20)
        Me.txtOrt.TabIndex = 9
        Me.txtOrt.BelletraDataBoundProzentBox = False
        Me.txtOrt.BelletraFormatEnabled = False
        Me.txtOrt.BelletraFormatString = "#,##0.00"
        Me.txtOrt.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtOrt.BelletraOnFocusCursorOnTextEnd = False
        Me.txtOrt.BelletraOnFocusTextSelected = False
        Me.txtOrt.BelletraProzentAusgabeAktivieren = False
        Me.txtOrt.BelletraProzentText = "0,00000"
        Me.txtOrt.BelletraSetDefaultValue = True
        Me.txtOrt.BelletraWinContextMenuEnabled = True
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
        Me.txtPLZ.BelletraDataBoundProzentBox = False
        Me.txtPLZ.BelletraFormatEnabled = False
        Me.txtPLZ.BelletraFormatString = "#,##0.00"
        Me.txtPLZ.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtPLZ.BelletraOnFocusCursorOnTextEnd = False
        Me.txtPLZ.BelletraOnFocusTextSelected = False
        Me.txtPLZ.BelletraProzentAusgabeAktivieren = False
        Me.txtPLZ.BelletraProzentText = "0,00000"
        Me.txtPLZ.BelletraSetDefaultValue = True
        Me.txtPLZ.BelletraWinContextMenuEnabled = True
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
        Me.txtStraße.BelletraDataBoundProzentBox = False
        Me.txtStraße.BelletraFormatEnabled = False
        Me.txtStraße.BelletraFormatString = "#,##0.00"
        Me.txtStraße.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtStraße.BelletraOnFocusCursorOnTextEnd = False
        Me.txtStraße.BelletraOnFocusTextSelected = False
        Me.txtStraße.BelletraProzentAusgabeAktivieren = False
        Me.txtStraße.BelletraProzentText = "0,00000"
        Me.txtStraße.BelletraSetDefaultValue = True
        Me.txtStraße.BelletraWinContextMenuEnabled = True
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
        Me.txtName2.BelletraDataBoundProzentBox = False
        Me.txtName2.BelletraFormatEnabled = False
        Me.txtName2.BelletraFormatString = "#,##0.00"
        Me.txtName2.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtName2.BelletraOnFocusCursorOnTextEnd = False
        Me.txtName2.BelletraOnFocusTextSelected = False
        Me.txtName2.BelletraProzentAusgabeAktivieren = False
        Me.txtName2.BelletraProzentText = "0,00000"
        Me.txtName2.BelletraSetDefaultValue = True
        Me.txtName2.BelletraWinContextMenuEnabled = True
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
        Me.txtName1.BelletraDataBoundProzentBox = False
        Me.txtName1.BelletraFormatEnabled = False
        Me.txtName1.BelletraFormatString = "#,##0.00"
        Me.txtName1.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtName1.BelletraOnFocusCursorOnTextEnd = False
        Me.txtName1.BelletraOnFocusTextSelected = False
        Me.txtName1.BelletraProzentAusgabeAktivieren = False
        Me.txtName1.BelletraProzentText = "0,00000"
        Me.txtName1.BelletraSetDefaultValue = True
        Me.txtName1.BelletraWinContextMenuEnabled = True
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
        Me.txtAnrede.BelletraDataBoundProzentBox = False
        Me.txtAnrede.BelletraFormatEnabled = False
        Me.txtAnrede.BelletraFormatString = "#,##0.00"
        Me.txtAnrede.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtAnrede.BelletraOnFocusCursorOnTextEnd = False
        Me.txtAnrede.BelletraOnFocusTextSelected = False
        Me.txtAnrede.BelletraProzentAusgabeAktivieren = False
        Me.txtAnrede.BelletraProzentText = "0,00000"
        Me.txtAnrede.BelletraSetDefaultValue = True
        Me.txtAnrede.BelletraWinContextMenuEnabled = True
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
        Me.txtUserID.BelletraDataBoundProzentBox = False
        Me.txtUserID.BelletraFormatEnabled = False
        Me.txtUserID.BelletraFormatString = "#,##0.00"
        Me.txtUserID.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtUserID.BelletraOnFocusCursorOnTextEnd = False
        Me.txtUserID.BelletraOnFocusTextSelected = False
        Me.txtUserID.BelletraProzentAusgabeAktivieren = False
        Me.txtUserID.BelletraProzentText = "0,00000"
        Me.txtUserID.BelletraSetDefaultValue = True
        Me.txtUserID.BelletraWinContextMenuEnabled = True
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
        Me.txtDatum.BelletraDataBoundAutoReplaceBlanks = False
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
        Me.txtIhreNachricht.BelletraDataBoundAutoReplaceBlanks = False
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
        Me.txtUnsereNachricht.BelletraDataBoundAutoReplaceBlanks = False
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
        Me.txtSachbearbeiter.BelletraDataBoundProzentBox = False
        Me.txtSachbearbeiter.BelletraFormatEnabled = False
        Me.txtSachbearbeiter.BelletraFormatString = "#,##0.00"
        Me.txtSachbearbeiter.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtSachbearbeiter.BelletraOnFocusCursorOnTextEnd = False
        Me.txtSachbearbeiter.BelletraOnFocusTextSelected = False
        Me.txtSachbearbeiter.BelletraProzentAusgabeAktivieren = False
        Me.txtSachbearbeiter.BelletraProzentText = "0,00000"
        Me.txtSachbearbeiter.BelletraSetDefaultValue = True
        Me.txtSachbearbeiter.BelletraWinContextMenuEnabled = True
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
        Me.cmdAusblenden2.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdAusblenden2.BelletraClickOnEnter = False
        Me.cmdAusblenden2.BelletraImageKey = Nothing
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
        Me.txtIZeichen.BelletraDataBoundProzentBox = False
        Me.txtIZeichen.BelletraFormatEnabled = False
        Me.txtIZeichen.BelletraFormatString = "#,##0.00"
        Me.txtIZeichen.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtIZeichen.BelletraOnFocusCursorOnTextEnd = False
        Me.txtIZeichen.BelletraOnFocusTextSelected = False
        Me.txtIZeichen.BelletraProzentAusgabeAktivieren = False
        Me.txtIZeichen.BelletraProzentText = "0,00000"
        Me.txtIZeichen.BelletraSetDefaultValue = True
        Me.txtIZeichen.BelletraWinContextMenuEnabled = True
        '
        'txtUZeichen
        '
        Me.txtUZeichen.Location = New System.Drawing.Point(149, 19)
        Me.txtUZeichen.MaxLength = 40
        Me.txtUZeichen.Name = "txtUZeichen"
        Me.txtUZeichen.ReadOnly = True
        Me.txtUZeichen.Size = New System.Drawing.Size(151, 20)
        Me.txtUZeichen.TabIndex = 13
        Me.txtUZeichen.BelletraDataBoundProzentBox = False
        Me.txtUZeichen.BelletraFormatEnabled = False
        Me.txtUZeichen.BelletraFormatString = "#,##0.00"
        Me.txtUZeichen.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtUZeichen.BelletraOnFocusCursorOnTextEnd = False
        Me.txtUZeichen.BelletraOnFocusTextSelected = False
        Me.txtUZeichen.BelletraProzentAusgabeAktivieren = False
        Me.txtUZeichen.BelletraProzentText = "0,00000"
        Me.txtUZeichen.BelletraSetDefaultValue = True
        Me.txtUZeichen.BelletraWinContextMenuEnabled = True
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
        Me.txtBetreff.BelletraDataBoundProzentBox = False
        Me.txtBetreff.BelletraFormatEnabled = False
        Me.txtBetreff.BelletraFormatString = "#,##0.00"
        Me.txtBetreff.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.CurrencyFormat
        Me.txtBetreff.BelletraOnFocusCursorOnTextEnd = False
        Me.txtBetreff.BelletraOnFocusTextSelected = False
        Me.txtBetreff.BelletraProzentAusgabeAktivieren = False
        Me.txtBetreff.BelletraProzentText = "0,00000"
        Me.txtBetreff.BelletraSetDefaultValue = True
        Me.txtBetreff.BelletraWinContextMenuEnabled = True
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
        Me.evrovan.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.evrovan.BelletraClickOnEnter = False
        Me.evrovan.BelletraImageKey = Nothing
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
        Me.cmdFunktionen.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdFunktionen.BelletraClickOnEnter = False
        Me.cmdFunktionen.BelletraImageKey = ""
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
        Me.cmdVorschau.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdVorschau.BelletraClickOnEnter = False
        Me.cmdVorschau.BelletraImageKey = "Vorschau"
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
        Me.cmdSpeichern.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdSpeichern.BelletraClickOnEnter = False
        Me.cmdSpeichern.BelletraImageKey = Nothing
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
        Me.cmdBearbeiten.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdBearbeiten.BelletraClickOnEnter = False
        Me.cmdBearbeiten.BelletraImageKey = Nothing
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
        Me.cmdAusblenden.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdAusblenden.BelletraClickOnEnter = False
        Me.cmdAusblenden.BelletraImageKey = Nothing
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
        Me.cmdDrucken.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.cmdDrucken.BelletraClickOnEnter = False
        Me.cmdDrucken.BelletraImageKey = "Drucken"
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
        Me.EvrovanButton1.BelletraButtonSize = Belletra.Basis.Controls.BelletraButton.BelletraButtonSizeOption.Standard
        Me.EvrovanButton1.BelletraClickOnEnter = False
        Me.EvrovanButton1.BelletraImageKey = Nothing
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
        Me.BelletraFormBackupLeft = 15
        Me.BelletraFormBackupTop = -233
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
