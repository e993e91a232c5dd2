<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailDebitor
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
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailDebitor))
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.grdBuchungen = New Quatero.Controls.EvrovanDataGridView
        Me.btnDebitorAnzeigen = New Quatero.Controls.EvrovanButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.txtDruckwährung = New Quatero.Controls.EvrovanTextBox
        Me.txtMwStSatz = New Quatero.Controls.EvrovanTextBox
        Me.txtKST = New Quatero.Controls.EvrovanTextBox
        Me.txtSachbearbeiter = New Quatero.Controls.EvrovanTextBox
        Me.chkMahnen = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.txtFiBuKonto = New Quatero.Controls.EvrovanTextBox
        Me.chkBankeinzug = New System.Windows.Forms.CheckBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtMahnstufe = New Quatero.Controls.EvrovanTextBox
        Me.lblMS = New System.Windows.Forms.Label
        Me.txtFälligAm = New Quatero.Controls.ctlDatumEingabe
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.txtSkontozielDatum = New Quatero.Controls.ctlDatumEingabe
        Me.txtSkontoziel = New Quatero.Controls.EvrovanTextBox
        Me.txtZahlzielDatum = New Quatero.Controls.ctlDatumEingabe
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtZahlziel = New Quatero.Controls.EvrovanTextBox
        Me.txtRechDatum = New Quatero.Controls.ctlDatumEingabe
        Me.txtVorgNr = New Quatero.Controls.EvrovanTextBox
        Me.txtRechNr = New Quatero.Controls.EvrovanTextBox
        Me.grpStatistik = New System.Windows.Forms.GroupBox
        Me.txtFremdleistung = New Quatero.Controls.EvrovanTextBox
        Me.Label33 = New System.Windows.Forms.Label
        Me.txtSonderwartung = New Quatero.Controls.EvrovanTextBox
        Me.Label34 = New System.Windows.Forms.Label
        Me.txtWartung = New Quatero.Controls.EvrovanTextBox
        Me.Label35 = New System.Windows.Forms.Label
        Me.txtLohn = New Quatero.Controls.EvrovanTextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.txtMaterial = New Quatero.Controls.EvrovanTextBox
        Me.Label37 = New System.Windows.Forms.Label
        Me.grpSicherheiten = New System.Windows.Forms.GroupBox
        Me.txtGewährleistung = New Quatero.Controls.EvrovanTextBox
        Me.Label41 = New System.Windows.Forms.Label
        Me.txtVertragende = New Quatero.Controls.EvrovanTextBox
        Me.Label38 = New System.Windows.Forms.Label
        Me.txtVertragbeginn = New Quatero.Controls.EvrovanTextBox
        Me.Label39 = New System.Windows.Forms.Label
        Me.txtBürgschaft = New Quatero.Controls.EvrovanTextBox
        Me.Label40 = New System.Windows.Forms.Label
        Me.grpBetraege = New System.Windows.Forms.GroupBox
        Me.txtRechBetragNetto = New Quatero.Controls.EvrovanTextBox
        Me.Label46 = New System.Windows.Forms.Label
        Me.txtGewährleist = New Quatero.Controls.EvrovanTextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtSicherheit = New Quatero.Controls.EvrovanTextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.txtMahngebühr = New Quatero.Controls.EvrovanTextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.txtOPBetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label29 = New System.Windows.Forms.Label
        Me.txtZahlbetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox
        Me.Label27 = New System.Windows.Forms.Label
        Me.txtMinderung = New Quatero.Controls.EvrovanTextBox
        Me.Label26 = New System.Windows.Forms.Label
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.txtRechBetrag = New Quatero.Controls.EvrovanTextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.txtExtBemerkung = New Quatero.Controls.EvrovanTextBox
        Me.KisHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpStatistik.SuspendLayout()
        Me.grpSicherheiten.SuspendLayout()
        Me.grpBetraege.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdBuchungen)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 400)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(754, 150)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 43
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Buchungen"
        '
        'grdBuchungen
        '
        Me.grdBuchungen.AllowUserToAddRows = False
        Me.grdBuchungen.AllowUserToDeleteRows = False
        Me.grdBuchungen.AllowUserToOrderColumns = True
        Me.grdBuchungen.AllowUserToResizeRows = False
        Me.grdBuchungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBuchungen.Location = New System.Drawing.Point(6, 19)
        Me.grdBuchungen.MultiSelect = False
        Me.grdBuchungen.Name = "grdBuchungen"
        Me.grdBuchungen.RowHeadersVisible = False
        Me.grdBuchungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBuchungen.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.grdBuchungen.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBuchungen.ShowCellToolTips = False
        Me.grdBuchungen.Size = New System.Drawing.Size(744, 125)
        Me.grdBuchungen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn1.Width = 70
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn2.Width = 70
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn3.Width = 70
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Datum"
        EvrovanDataGridViewDefaultColumn4.Width = 69
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "S/H"
        EvrovanDataGridViewDefaultColumn5.Width = 33
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn6.Width = 74
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "FiBu Konto"
        EvrovanDataGridViewDefaultColumn7.Width = 99
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Konto intern"
        EvrovanDataGridViewDefaultColumn8.Width = 102
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn9.Width = 188
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "FiBuGebucht"
        EvrovanDataGridViewDefaultColumn10.Width = 75
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "KST"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn11.Width = 69
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungen.EvrovanDGVRegistryKey = "KISDetailDebitor_grdBuchungen"
        Me.grdBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdBuchungen.EvrovanDGVStyle = True
        Me.grdBuchungen.TabIndex = 3
        '
        'btnDebitorAnzeigen
        '
        Me.btnDebitorAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDebitorAnzeigen.Image = CType(resources.GetObject("btnDebitorAnzeigen.Image"), System.Drawing.Image)
        Me.btnDebitorAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebitorAnzeigen.Location = New System.Drawing.Point(9, 556)
        Me.btnDebitorAnzeigen.Name = "btnDebitorAnzeigen"
        Me.btnDebitorAnzeigen.Size = New System.Drawing.Size(133, 32)
        Me.btnDebitorAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDebitorAnzeigen.EvrovanClickOnEnter = False
        Me.btnDebitorAnzeigen.EvrovanImageKey = "Debitoren"
        Me.btnDebitorAnzeigen.TabIndex = 40
        Me.btnDebitorAnzeigen.Text = "Debitor anzeigen"
        Me.btnDebitorAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebitorAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtDruckwährung)
        Me.GroupBox2.Controls.Add(Me.txtMwStSatz)
        Me.GroupBox2.Controls.Add(Me.txtKST)
        Me.GroupBox2.Controls.Add(Me.txtSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.chkMahnen)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.txtFiBuKonto)
        Me.GroupBox2.Controls.Add(Me.chkBankeinzug)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.txtMahnstufe)
        Me.GroupBox2.Controls.Add(Me.lblMS)
        Me.GroupBox2.Controls.Add(Me.txtFälligAm)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label32)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtSkontozielDatum)
        Me.GroupBox2.Controls.Add(Me.txtSkontoziel)
        Me.GroupBox2.Controls.Add(Me.txtZahlzielDatum)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtZahlziel)
        Me.GroupBox2.Controls.Add(Me.txtRechDatum)
        Me.GroupBox2.Controls.Add(Me.txtVorgNr)
        Me.GroupBox2.Controls.Add(Me.txtRechNr)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 358)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daten"
        '
        'txtDruckwährung
        '
        Me.txtDruckwährung.Location = New System.Drawing.Point(106, 252)
        Me.txtDruckwährung.MaxLength = 10
        Me.txtDruckwährung.Name = "txtDruckwährung"
        Me.txtDruckwährung.ReadOnly = True
        Me.txtDruckwährung.Size = New System.Drawing.Size(62, 20)
        Me.txtDruckwährung.EvrovanDataBoundProzentBox = False
        Me.txtDruckwährung.EvrovanFormatEnabled = False
        Me.txtDruckwährung.EvrovanFormatString = "#,##0.00"
        Me.txtDruckwährung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDruckwährung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDruckwährung.EvrovanOnFocusTextSelected = False
        Me.txtDruckwährung.EvrovanProzentAusgabeAktivieren = False
        Me.txtDruckwährung.EvrovanProzentText = "0,00000"
        Me.txtDruckwährung.EvrovanSetDefaultValue = True
        Me.txtDruckwährung.EvrovanWinContextMenuEnabled = True
        Me.txtDruckwährung.TabIndex = 64
        '
        'txtMwStSatz
        '
        Me.txtMwStSatz.Location = New System.Drawing.Point(106, 226)
        Me.txtMwStSatz.MaxLength = 10
        Me.txtMwStSatz.Name = "txtMwStSatz"
        Me.txtMwStSatz.ReadOnly = True
        Me.txtMwStSatz.Size = New System.Drawing.Size(61, 20)
        Me.txtMwStSatz.EvrovanDataBoundProzentBox = False
        Me.txtMwStSatz.EvrovanFormatEnabled = False
        Me.txtMwStSatz.EvrovanFormatString = "#,##0.00"
        Me.txtMwStSatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMwStSatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMwStSatz.EvrovanOnFocusTextSelected = False
        Me.txtMwStSatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtMwStSatz.EvrovanProzentText = "0,00000"
        Me.txtMwStSatz.EvrovanSetDefaultValue = True
        Me.txtMwStSatz.EvrovanWinContextMenuEnabled = True
        Me.txtMwStSatz.TabIndex = 63
        '
        'txtKST
        '
        Me.txtKST.Location = New System.Drawing.Point(106, 200)
        Me.txtKST.MaxLength = 10
        Me.txtKST.Name = "txtKST"
        Me.txtKST.ReadOnly = True
        Me.txtKST.Size = New System.Drawing.Size(135, 20)
        Me.txtKST.EvrovanDataBoundProzentBox = False
        Me.txtKST.EvrovanFormatEnabled = False
        Me.txtKST.EvrovanFormatString = "#,##0.00"
        Me.txtKST.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKST.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKST.EvrovanOnFocusTextSelected = False
        Me.txtKST.EvrovanProzentAusgabeAktivieren = False
        Me.txtKST.EvrovanProzentText = "0,00000"
        Me.txtKST.EvrovanSetDefaultValue = True
        Me.txtKST.EvrovanWinContextMenuEnabled = True
        Me.txtKST.TabIndex = 62
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(106, 175)
        Me.txtSachbearbeiter.MaxLength = 10
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(135, 20)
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
        Me.txtSachbearbeiter.TabIndex = 61
        '
        'chkMahnen
        '
        Me.chkMahnen.AutoSize = True
        Me.chkMahnen.Enabled = False
        Me.chkMahnen.Location = New System.Drawing.Point(106, 327)
        Me.chkMahnen.Name = "chkMahnen"
        Me.chkMahnen.Size = New System.Drawing.Size(15, 14)
        Me.chkMahnen.TabIndex = 57
        Me.chkMahnen.TabStop = False
        Me.chkMahnen.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(40, 327)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(60, 14)
        Me.Label42.TabIndex = 56
        Me.Label42.Text = "Mahnen"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFiBuKonto
        '
        Me.txtFiBuKonto.Location = New System.Drawing.Point(106, 281)
        Me.txtFiBuKonto.MaxLength = 12
        Me.txtFiBuKonto.Name = "txtFiBuKonto"
        Me.txtFiBuKonto.ReadOnly = True
        Me.txtFiBuKonto.Size = New System.Drawing.Size(135, 20)
        Me.txtFiBuKonto.EvrovanDataBoundProzentBox = False
        Me.txtFiBuKonto.EvrovanFormatEnabled = False
        Me.txtFiBuKonto.EvrovanFormatString = "#,##0.00"
        Me.txtFiBuKonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFiBuKonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFiBuKonto.EvrovanOnFocusTextSelected = False
        Me.txtFiBuKonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtFiBuKonto.EvrovanProzentText = "0,00000"
        Me.txtFiBuKonto.EvrovanSetDefaultValue = True
        Me.txtFiBuKonto.EvrovanWinContextMenuEnabled = True
        Me.txtFiBuKonto.TabIndex = 52
        '
        'chkBankeinzug
        '
        Me.chkBankeinzug.AutoSize = True
        Me.chkBankeinzug.Enabled = False
        Me.chkBankeinzug.Location = New System.Drawing.Point(106, 307)
        Me.chkBankeinzug.Name = "chkBankeinzug"
        Me.chkBankeinzug.Size = New System.Drawing.Size(15, 14)
        Me.chkBankeinzug.TabIndex = 55
        Me.chkBankeinzug.TabStop = False
        Me.chkBankeinzug.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(35, 284)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 17)
        Me.Label17.TabIndex = 54
        Me.Label17.Text = "FiBu-Konto"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(37, 307)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "Bankeinzug"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMahnstufe
        '
        Me.txtMahnstufe.Location = New System.Drawing.Point(201, 254)
        Me.txtMahnstufe.Name = "txtMahnstufe"
        Me.txtMahnstufe.ReadOnly = True
        Me.txtMahnstufe.Size = New System.Drawing.Size(40, 20)
        Me.txtMahnstufe.EvrovanDataBoundProzentBox = False
        Me.txtMahnstufe.EvrovanFormatEnabled = False
        Me.txtMahnstufe.EvrovanFormatString = "#,##0.00"
        Me.txtMahnstufe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMahnstufe.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahnstufe.EvrovanOnFocusTextSelected = False
        Me.txtMahnstufe.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahnstufe.EvrovanProzentText = "0,00000"
        Me.txtMahnstufe.EvrovanSetDefaultValue = True
        Me.txtMahnstufe.EvrovanWinContextMenuEnabled = True
        Me.txtMahnstufe.TabIndex = 31
        Me.txtMahnstufe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblMS
        '
        Me.lblMS.Location = New System.Drawing.Point(174, 257)
        Me.lblMS.Name = "lblMS"
        Me.lblMS.Size = New System.Drawing.Size(27, 18)
        Me.lblMS.TabIndex = 32
        Me.lblMS.Text = "MS"
        Me.lblMS.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFälligAm
        '
        Me.txtFälligAm.Location = New System.Drawing.Point(106, 149)
        Me.txtFälligAm.Name = "txtFälligAm"
        Me.txtFälligAm.ReadOnly = True
        Me.txtFälligAm.Size = New System.Drawing.Size(135, 20)
        Me.txtFälligAm.EvrovanDatumEingabe = True
        Me.txtFälligAm.EvrovanUhrzeitEingabe = True
        Me.txtFälligAm.TabIndex = 29
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(30, 152)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "Fällig am"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(15, 257)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 18)
        Me.Label32.TabIndex = 26
        Me.Label32.Text = "Druckwährung"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(173, 230)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.TabIndex = 25
        Me.Label22.Text = "%"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(12, 178)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Sachbearbeiter"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(50, 230)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Text = "MwSt."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(47, 204)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 17)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "KST"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontozielDatum
        '
        Me.txtSkontozielDatum.Location = New System.Drawing.Point(152, 123)
        Me.txtSkontozielDatum.Name = "txtSkontozielDatum"
        Me.txtSkontozielDatum.ReadOnly = True
        Me.txtSkontozielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtSkontozielDatum.EvrovanDatumEingabe = True
        Me.txtSkontozielDatum.EvrovanUhrzeitEingabe = True
        Me.txtSkontozielDatum.TabIndex = 51
        '
        'txtSkontoziel
        '
        Me.txtSkontoziel.Location = New System.Drawing.Point(106, 123)
        Me.txtSkontoziel.Name = "txtSkontoziel"
        Me.txtSkontoziel.ReadOnly = True
        Me.txtSkontoziel.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontoziel.EvrovanDataBoundProzentBox = False
        Me.txtSkontoziel.EvrovanFormatEnabled = False
        Me.txtSkontoziel.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoziel.EvrovanOnFocusTextSelected = False
        Me.txtSkontoziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoziel.EvrovanProzentText = "0,00000"
        Me.txtSkontoziel.EvrovanSetDefaultValue = True
        Me.txtSkontoziel.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoziel.TabIndex = 7
        Me.txtSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlzielDatum
        '
        Me.txtZahlzielDatum.Location = New System.Drawing.Point(152, 97)
        Me.txtZahlzielDatum.Name = "txtZahlzielDatum"
        Me.txtZahlzielDatum.ReadOnly = True
        Me.txtZahlzielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtZahlzielDatum.EvrovanDatumEingabe = True
        Me.txtZahlzielDatum.EvrovanUhrzeitEingabe = True
        Me.txtZahlzielDatum.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(28, 126)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Skontoziel"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(25, 100)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Zahlungsziel"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(28, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "RechDatum"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(33, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "VorgNr"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(36, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "RechNr"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlziel
        '
        Me.txtZahlziel.Location = New System.Drawing.Point(106, 97)
        Me.txtZahlziel.Name = "txtZahlziel"
        Me.txtZahlziel.ReadOnly = True
        Me.txtZahlziel.Size = New System.Drawing.Size(40, 20)
        Me.txtZahlziel.EvrovanDataBoundProzentBox = False
        Me.txtZahlziel.EvrovanFormatEnabled = False
        Me.txtZahlziel.EvrovanFormatString = "#,##0.00"
        Me.txtZahlziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlziel.EvrovanOnFocusTextSelected = False
        Me.txtZahlziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlziel.EvrovanProzentText = "0,00000"
        Me.txtZahlziel.EvrovanSetDefaultValue = True
        Me.txtZahlziel.EvrovanWinContextMenuEnabled = True
        Me.txtZahlziel.TabIndex = 6
        Me.txtZahlziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRechDatum
        '
        Me.txtRechDatum.Location = New System.Drawing.Point(106, 71)
        Me.txtRechDatum.Name = "txtRechDatum"
        Me.txtRechDatum.ReadOnly = True
        Me.txtRechDatum.Size = New System.Drawing.Size(135, 20)
        Me.txtRechDatum.EvrovanDatumEingabe = True
        Me.txtRechDatum.EvrovanUhrzeitEingabe = True
        Me.txtRechDatum.TabIndex = 4
        '
        'txtVorgNr
        '
        Me.txtVorgNr.Location = New System.Drawing.Point(106, 45)
        Me.txtVorgNr.MaxLength = 10
        Me.txtVorgNr.Name = "txtVorgNr"
        Me.txtVorgNr.ReadOnly = True
        Me.txtVorgNr.Size = New System.Drawing.Size(100, 20)
        Me.txtVorgNr.EvrovanDataBoundProzentBox = False
        Me.txtVorgNr.EvrovanFormatEnabled = False
        Me.txtVorgNr.EvrovanFormatString = "#,##0.00"
        Me.txtVorgNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorgNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgNr.EvrovanOnFocusTextSelected = False
        Me.txtVorgNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgNr.EvrovanProzentText = "0,00000"
        Me.txtVorgNr.EvrovanSetDefaultValue = True
        Me.txtVorgNr.EvrovanWinContextMenuEnabled = True
        Me.txtVorgNr.TabIndex = 3
        '
        'txtRechNr
        '
        Me.txtRechNr.Location = New System.Drawing.Point(106, 19)
        Me.txtRechNr.MaxLength = 10
        Me.txtRechNr.Name = "txtRechNr"
        Me.txtRechNr.ReadOnly = True
        Me.txtRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtRechNr.EvrovanDataBoundProzentBox = False
        Me.txtRechNr.EvrovanFormatEnabled = False
        Me.txtRechNr.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr.EvrovanOnFocusTextSelected = False
        Me.txtRechNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr.EvrovanProzentText = "0,00000"
        Me.txtRechNr.EvrovanSetDefaultValue = True
        Me.txtRechNr.EvrovanWinContextMenuEnabled = True
        Me.txtRechNr.TabIndex = 2
        '
        'grpStatistik
        '
        Me.grpStatistik.Controls.Add(Me.txtFremdleistung)
        Me.grpStatistik.Controls.Add(Me.Label33)
        Me.grpStatistik.Controls.Add(Me.txtSonderwartung)
        Me.grpStatistik.Controls.Add(Me.Label34)
        Me.grpStatistik.Controls.Add(Me.txtWartung)
        Me.grpStatistik.Controls.Add(Me.Label35)
        Me.grpStatistik.Controls.Add(Me.txtLohn)
        Me.grpStatistik.Controls.Add(Me.Label36)
        Me.grpStatistik.Controls.Add(Me.txtMaterial)
        Me.grpStatistik.Controls.Add(Me.Label37)
        Me.grpStatistik.Location = New System.Drawing.Point(287, 36)
        Me.grpStatistik.Name = "grpStatistik"
        Me.grpStatistik.Size = New System.Drawing.Size(241, 169)
        Me.grpStatistik.TabIndex = 45
        Me.grpStatistik.TabStop = False
        Me.grpStatistik.Text = "Statistik (Netto)"
        '
        'txtFremdleistung
        '
        Me.txtFremdleistung.Location = New System.Drawing.Point(97, 100)
        Me.txtFremdleistung.Name = "txtFremdleistung"
        Me.txtFremdleistung.ReadOnly = True
        Me.txtFremdleistung.Size = New System.Drawing.Size(123, 20)
        Me.txtFremdleistung.EvrovanDataBoundProzentBox = False
        Me.txtFremdleistung.EvrovanFormatEnabled = True
        Me.txtFremdleistung.EvrovanFormatString = "#,##0.00"
        Me.txtFremdleistung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFremdleistung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFremdleistung.EvrovanOnFocusTextSelected = False
        Me.txtFremdleistung.EvrovanProzentAusgabeAktivieren = False
        Me.txtFremdleistung.EvrovanProzentText = "0,00000"
        Me.txtFremdleistung.EvrovanSetDefaultValue = True
        Me.txtFremdleistung.EvrovanWinContextMenuEnabled = True
        Me.txtFremdleistung.TabIndex = 29
        Me.txtFremdleistung.TabStop = False
        Me.txtFremdleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label33
        '
        Me.Label33.Location = New System.Drawing.Point(15, 103)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(76, 13)
        Me.Label33.TabIndex = 28
        Me.Label33.Text = "Fremdleistung"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSonderwartung
        '
        Me.txtSonderwartung.Location = New System.Drawing.Point(97, 126)
        Me.txtSonderwartung.Name = "txtSonderwartung"
        Me.txtSonderwartung.ReadOnly = True
        Me.txtSonderwartung.Size = New System.Drawing.Size(123, 20)
        Me.txtSonderwartung.EvrovanDataBoundProzentBox = False
        Me.txtSonderwartung.EvrovanFormatEnabled = True
        Me.txtSonderwartung.EvrovanFormatString = "#,##0.00"
        Me.txtSonderwartung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSonderwartung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSonderwartung.EvrovanOnFocusTextSelected = False
        Me.txtSonderwartung.EvrovanProzentAusgabeAktivieren = False
        Me.txtSonderwartung.EvrovanProzentText = "0,00000"
        Me.txtSonderwartung.EvrovanSetDefaultValue = True
        Me.txtSonderwartung.EvrovanWinContextMenuEnabled = True
        Me.txtSonderwartung.TabIndex = 27
        Me.txtSonderwartung.TabStop = False
        Me.txtSonderwartung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSonderwartung.Visible = False
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(22, 129)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(69, 13)
        Me.Label34.TabIndex = 26
        Me.Label34.Text = "Sonderwrtg."
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label34.Visible = False
        '
        'txtWartung
        '
        Me.txtWartung.Location = New System.Drawing.Point(97, 71)
        Me.txtWartung.Name = "txtWartung"
        Me.txtWartung.ReadOnly = True
        Me.txtWartung.Size = New System.Drawing.Size(123, 20)
        Me.txtWartung.EvrovanDataBoundProzentBox = False
        Me.txtWartung.EvrovanFormatEnabled = True
        Me.txtWartung.EvrovanFormatString = "#,##0.00"
        Me.txtWartung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtWartung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtWartung.EvrovanOnFocusTextSelected = False
        Me.txtWartung.EvrovanProzentAusgabeAktivieren = False
        Me.txtWartung.EvrovanProzentText = "0,00000"
        Me.txtWartung.EvrovanSetDefaultValue = True
        Me.txtWartung.EvrovanWinContextMenuEnabled = True
        Me.txtWartung.TabIndex = 25
        Me.txtWartung.TabStop = False
        Me.txtWartung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label35
        '
        Me.Label35.Location = New System.Drawing.Point(30, 74)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(61, 17)
        Me.Label35.TabIndex = 24
        Me.Label35.Text = "Wartung"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLohn
        '
        Me.txtLohn.Location = New System.Drawing.Point(97, 45)
        Me.txtLohn.Name = "txtLohn"
        Me.txtLohn.ReadOnly = True
        Me.txtLohn.Size = New System.Drawing.Size(123, 20)
        Me.txtLohn.EvrovanDataBoundProzentBox = False
        Me.txtLohn.EvrovanFormatEnabled = True
        Me.txtLohn.EvrovanFormatString = "#,##0.00"
        Me.txtLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLohn.EvrovanOnFocusTextSelected = False
        Me.txtLohn.EvrovanProzentAusgabeAktivieren = False
        Me.txtLohn.EvrovanProzentText = "0,00000"
        Me.txtLohn.EvrovanSetDefaultValue = True
        Me.txtLohn.EvrovanWinContextMenuEnabled = True
        Me.txtLohn.TabIndex = 23
        Me.txtLohn.TabStop = False
        Me.txtLohn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.Location = New System.Drawing.Point(39, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(52, 13)
        Me.Label36.TabIndex = 22
        Me.Label36.Text = "Lohn"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMaterial
        '
        Me.txtMaterial.Location = New System.Drawing.Point(97, 19)
        Me.txtMaterial.Name = "txtMaterial"
        Me.txtMaterial.ReadOnly = True
        Me.txtMaterial.Size = New System.Drawing.Size(123, 20)
        Me.txtMaterial.EvrovanDataBoundProzentBox = False
        Me.txtMaterial.EvrovanFormatEnabled = True
        Me.txtMaterial.EvrovanFormatString = "#,##0.00"
        Me.txtMaterial.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMaterial.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMaterial.EvrovanOnFocusTextSelected = False
        Me.txtMaterial.EvrovanProzentAusgabeAktivieren = False
        Me.txtMaterial.EvrovanProzentText = "0,00000"
        Me.txtMaterial.EvrovanSetDefaultValue = True
        Me.txtMaterial.EvrovanWinContextMenuEnabled = True
        Me.txtMaterial.TabIndex = 21
        Me.txtMaterial.TabStop = False
        Me.txtMaterial.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label37
        '
        Me.Label37.Location = New System.Drawing.Point(30, 22)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(61, 13)
        Me.Label37.TabIndex = 20
        Me.Label37.Text = "Material"
        Me.Label37.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSicherheiten
        '
        Me.grpSicherheiten.Controls.Add(Me.txtGewährleistung)
        Me.grpSicherheiten.Controls.Add(Me.Label41)
        Me.grpSicherheiten.Controls.Add(Me.txtVertragende)
        Me.grpSicherheiten.Controls.Add(Me.Label38)
        Me.grpSicherheiten.Controls.Add(Me.txtVertragbeginn)
        Me.grpSicherheiten.Controls.Add(Me.Label39)
        Me.grpSicherheiten.Controls.Add(Me.txtBürgschaft)
        Me.grpSicherheiten.Controls.Add(Me.Label40)
        Me.grpSicherheiten.Location = New System.Drawing.Point(287, 212)
        Me.grpSicherheiten.Name = "grpSicherheiten"
        Me.grpSicherheiten.Size = New System.Drawing.Size(241, 137)
        Me.grpSicherheiten.TabIndex = 46
        Me.grpSicherheiten.TabStop = False
        Me.grpSicherheiten.Text = "Gewährleistung/Bürgschafturkunde"
        '
        'txtGewährleistung
        '
        Me.txtGewährleistung.Location = New System.Drawing.Point(97, 50)
        Me.txtGewährleistung.Name = "txtGewährleistung"
        Me.txtGewährleistung.ReadOnly = True
        Me.txtGewährleistung.Size = New System.Drawing.Size(123, 20)
        Me.txtGewährleistung.EvrovanDataBoundProzentBox = False
        Me.txtGewährleistung.EvrovanFormatEnabled = True
        Me.txtGewährleistung.EvrovanFormatString = "#,##0.00"
        Me.txtGewährleistung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährleistung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährleistung.EvrovanOnFocusTextSelected = False
        Me.txtGewährleistung.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährleistung.EvrovanProzentText = "0,00000"
        Me.txtGewährleistung.EvrovanSetDefaultValue = True
        Me.txtGewährleistung.EvrovanWinContextMenuEnabled = True
        Me.txtGewährleistung.TabIndex = 41
        Me.txtGewährleistung.TabStop = False
        Me.txtGewährleistung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(3, 53)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(88, 13)
        Me.Label41.TabIndex = 40
        Me.Label41.Text = "Gewährleistung"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVertragende
        '
        Me.txtVertragende.Location = New System.Drawing.Point(97, 102)
        Me.txtVertragende.Name = "txtVertragende"
        Me.txtVertragende.ReadOnly = True
        Me.txtVertragende.Size = New System.Drawing.Size(123, 20)
        Me.txtVertragende.EvrovanDataBoundProzentBox = False
        Me.txtVertragende.EvrovanFormatEnabled = False
        Me.txtVertragende.EvrovanFormatString = "#,##0.00"
        Me.txtVertragende.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVertragende.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVertragende.EvrovanOnFocusTextSelected = False
        Me.txtVertragende.EvrovanProzentAusgabeAktivieren = False
        Me.txtVertragende.EvrovanProzentText = "0,00000"
        Me.txtVertragende.EvrovanSetDefaultValue = True
        Me.txtVertragende.EvrovanWinContextMenuEnabled = True
        Me.txtVertragende.TabIndex = 39
        Me.txtVertragende.TabStop = False
        Me.txtVertragende.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label38
        '
        Me.Label38.Location = New System.Drawing.Point(6, 105)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(85, 13)
        Me.Label38.TabIndex = 38
        Me.Label38.Text = "Vertragende"
        Me.Label38.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVertragbeginn
        '
        Me.txtVertragbeginn.Location = New System.Drawing.Point(97, 76)
        Me.txtVertragbeginn.Name = "txtVertragbeginn"
        Me.txtVertragbeginn.ReadOnly = True
        Me.txtVertragbeginn.Size = New System.Drawing.Size(123, 20)
        Me.txtVertragbeginn.EvrovanDataBoundProzentBox = False
        Me.txtVertragbeginn.EvrovanFormatEnabled = False
        Me.txtVertragbeginn.EvrovanFormatString = "#,##0.00"
        Me.txtVertragbeginn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVertragbeginn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVertragbeginn.EvrovanOnFocusTextSelected = False
        Me.txtVertragbeginn.EvrovanProzentAusgabeAktivieren = False
        Me.txtVertragbeginn.EvrovanProzentText = "0,00000"
        Me.txtVertragbeginn.EvrovanSetDefaultValue = True
        Me.txtVertragbeginn.EvrovanWinContextMenuEnabled = True
        Me.txtVertragbeginn.TabIndex = 37
        Me.txtVertragbeginn.TabStop = False
        Me.txtVertragbeginn.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label39
        '
        Me.Label39.Location = New System.Drawing.Point(3, 79)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(88, 17)
        Me.Label39.TabIndex = 36
        Me.Label39.Text = "Vertragbeginn"
        Me.Label39.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBürgschaft
        '
        Me.txtBürgschaft.Location = New System.Drawing.Point(97, 24)
        Me.txtBürgschaft.Name = "txtBürgschaft"
        Me.txtBürgschaft.ReadOnly = True
        Me.txtBürgschaft.Size = New System.Drawing.Size(123, 20)
        Me.txtBürgschaft.EvrovanDataBoundProzentBox = False
        Me.txtBürgschaft.EvrovanFormatEnabled = True
        Me.txtBürgschaft.EvrovanFormatString = "#,##0.00"
        Me.txtBürgschaft.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBürgschaft.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBürgschaft.EvrovanOnFocusTextSelected = False
        Me.txtBürgschaft.EvrovanProzentAusgabeAktivieren = False
        Me.txtBürgschaft.EvrovanProzentText = "0,00000"
        Me.txtBürgschaft.EvrovanSetDefaultValue = True
        Me.txtBürgschaft.EvrovanWinContextMenuEnabled = True
        Me.txtBürgschaft.TabIndex = 35
        Me.txtBürgschaft.TabStop = False
        Me.txtBürgschaft.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(16, 27)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(75, 13)
        Me.Label40.TabIndex = 34
        Me.Label40.Text = "Bürgschaft"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBetraege
        '
        Me.grpBetraege.Controls.Add(Me.txtRechBetragNetto)
        Me.grpBetraege.Controls.Add(Me.Label46)
        Me.grpBetraege.Controls.Add(Me.txtGewährleist)
        Me.grpBetraege.Controls.Add(Me.Label19)
        Me.grpBetraege.Controls.Add(Me.txtSicherheit)
        Me.grpBetraege.Controls.Add(Me.Label20)
        Me.grpBetraege.Controls.Add(Me.txtMahngebühr)
        Me.grpBetraege.Controls.Add(Me.Label15)
        Me.grpBetraege.Controls.Add(Me.Label31)
        Me.grpBetraege.Controls.Add(Me.Label30)
        Me.grpBetraege.Controls.Add(Me.txtOPBetrag)
        Me.grpBetraege.Controls.Add(Me.Label29)
        Me.grpBetraege.Controls.Add(Me.txtZahlbetrag)
        Me.grpBetraege.Controls.Add(Me.Label28)
        Me.grpBetraege.Controls.Add(Me.txtGutschrift)
        Me.grpBetraege.Controls.Add(Me.Label27)
        Me.grpBetraege.Controls.Add(Me.txtMinderung)
        Me.grpBetraege.Controls.Add(Me.Label26)
        Me.grpBetraege.Controls.Add(Me.txtSkonto)
        Me.grpBetraege.Controls.Add(Me.Label25)
        Me.grpBetraege.Controls.Add(Me.txtRechBetrag)
        Me.grpBetraege.Controls.Add(Me.Label24)
        Me.grpBetraege.Location = New System.Drawing.Point(534, 36)
        Me.grpBetraege.Name = "grpBetraege"
        Me.grpBetraege.Size = New System.Drawing.Size(229, 290)
        Me.grpBetraege.TabIndex = 47
        Me.grpBetraege.TabStop = False
        Me.grpBetraege.Text = "Beträge"
        '
        'txtRechBetragNetto
        '
        Me.txtRechBetragNetto.Location = New System.Drawing.Point(91, 19)
        Me.txtRechBetragNetto.Name = "txtRechBetragNetto"
        Me.txtRechBetragNetto.ReadOnly = True
        Me.txtRechBetragNetto.Size = New System.Drawing.Size(118, 20)
        Me.txtRechBetragNetto.EvrovanDataBoundProzentBox = False
        Me.txtRechBetragNetto.EvrovanFormatEnabled = True
        Me.txtRechBetragNetto.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetragNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetragNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetragNetto.EvrovanOnFocusTextSelected = False
        Me.txtRechBetragNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetragNetto.EvrovanProzentText = "0,00000"
        Me.txtRechBetragNetto.EvrovanSetDefaultValue = True
        Me.txtRechBetragNetto.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetragNetto.TabIndex = 21
        Me.txtRechBetragNetto.TabStop = False
        Me.txtRechBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(15, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 18)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Nettobetrag"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGewährleist
        '
        Me.txtGewährleist.Location = New System.Drawing.Point(91, 202)
        Me.txtGewährleist.Name = "txtGewährleist"
        Me.txtGewährleist.ReadOnly = True
        Me.txtGewährleist.Size = New System.Drawing.Size(118, 20)
        Me.txtGewährleist.EvrovanDataBoundProzentBox = False
        Me.txtGewährleist.EvrovanFormatEnabled = True
        Me.txtGewährleist.EvrovanFormatString = "#,##0.00"
        Me.txtGewährleist.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGewährleist.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGewährleist.EvrovanOnFocusTextSelected = False
        Me.txtGewährleist.EvrovanProzentAusgabeAktivieren = False
        Me.txtGewährleist.EvrovanProzentText = "0,00000"
        Me.txtGewährleist.EvrovanSetDefaultValue = True
        Me.txtGewährleist.EvrovanWinContextMenuEnabled = True
        Me.txtGewährleist.TabIndex = 19
        Me.txtGewährleist.TabStop = False
        Me.txtGewährleist.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(9, 205)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 13)
        Me.Label19.TabIndex = 18
        Me.Label19.Text = "- Gewährlst."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSicherheit
        '
        Me.txtSicherheit.Location = New System.Drawing.Point(91, 176)
        Me.txtSicherheit.Name = "txtSicherheit"
        Me.txtSicherheit.ReadOnly = True
        Me.txtSicherheit.Size = New System.Drawing.Size(118, 20)
        Me.txtSicherheit.EvrovanDataBoundProzentBox = False
        Me.txtSicherheit.EvrovanFormatEnabled = True
        Me.txtSicherheit.EvrovanFormatString = "#,##0.00"
        Me.txtSicherheit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSicherheit.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSicherheit.EvrovanOnFocusTextSelected = False
        Me.txtSicherheit.EvrovanProzentAusgabeAktivieren = False
        Me.txtSicherheit.EvrovanProzentText = "0,00000"
        Me.txtSicherheit.EvrovanSetDefaultValue = True
        Me.txtSicherheit.EvrovanWinContextMenuEnabled = True
        Me.txtSicherheit.TabIndex = 17
        Me.txtSicherheit.TabStop = False
        Me.txtSicherheit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(6, 179)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(79, 17)
        Me.Label20.TabIndex = 16
        Me.Label20.Text = "- Sicherheit"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMahngebühr
        '
        Me.txtMahngebühr.Location = New System.Drawing.Point(91, 74)
        Me.txtMahngebühr.Name = "txtMahngebühr"
        Me.txtMahngebühr.ReadOnly = True
        Me.txtMahngebühr.Size = New System.Drawing.Size(118, 20)
        Me.txtMahngebühr.EvrovanDataBoundProzentBox = False
        Me.txtMahngebühr.EvrovanFormatEnabled = True
        Me.txtMahngebühr.EvrovanFormatString = "#,##0.00"
        Me.txtMahngebühr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMahngebühr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahngebühr.EvrovanOnFocusTextSelected = False
        Me.txtMahngebühr.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahngebühr.EvrovanProzentText = "0,00000"
        Me.txtMahngebühr.EvrovanSetDefaultValue = True
        Me.txtMahngebühr.EvrovanWinContextMenuEnabled = True
        Me.txtMahngebühr.TabIndex = 15
        Me.txtMahngebühr.TabStop = False
        Me.txtMahngebühr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(6, 77)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(79, 17)
        Me.Label15.TabIndex = 14
        Me.Label15.Text = "+ Mahngebühr"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(9, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(212, 1)
        Me.Label31.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(9, 250)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(212, 1)
        Me.Label30.TabIndex = 12
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPBetrag.Location = New System.Drawing.Point(91, 254)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.ReadOnly = True
        Me.txtOPBetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtOPBetrag.EvrovanDataBoundProzentBox = False
        Me.txtOPBetrag.EvrovanFormatEnabled = True
        Me.txtOPBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtOPBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOPBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOPBetrag.EvrovanOnFocusTextSelected = False
        Me.txtOPBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtOPBetrag.EvrovanProzentText = "0,00000"
        Me.txtOPBetrag.EvrovanSetDefaultValue = True
        Me.txtOPBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtOPBetrag.TabIndex = 11
        Me.txtOPBetrag.TabStop = False
        Me.txtOPBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(18, 257)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "OP-Betrag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(91, 228)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.ReadOnly = True
        Me.txtZahlbetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtZahlbetrag.EvrovanDataBoundProzentBox = False
        Me.txtZahlbetrag.EvrovanFormatEnabled = True
        Me.txtZahlbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtZahlbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlbetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlbetrag.EvrovanOnFocusTextSelected = False
        Me.txtZahlbetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlbetrag.EvrovanProzentText = "0,00000"
        Me.txtZahlbetrag.EvrovanSetDefaultValue = True
        Me.txtZahlbetrag.EvrovanWinContextMenuEnabled = True
        Me.txtZahlbetrag.TabIndex = 9
        Me.txtZahlbetrag.TabStop = False
        Me.txtZahlbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(9, 231)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "- Zahlbetrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(91, 150)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(118, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschrift.EvrovanOnFocusTextSelected = False
        Me.txtGutschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschrift.EvrovanProzentText = "0,00000"
        Me.txtGutschrift.EvrovanSetDefaultValue = True
        Me.txtGutschrift.EvrovanWinContextMenuEnabled = True
        Me.txtGutschrift.TabIndex = 7
        Me.txtGutschrift.TabStop = False
        Me.txtGutschrift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 153)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "- Gutschrift"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(91, 124)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.ReadOnly = True
        Me.txtMinderung.Size = New System.Drawing.Size(118, 20)
        Me.txtMinderung.EvrovanDataBoundProzentBox = False
        Me.txtMinderung.EvrovanFormatEnabled = True
        Me.txtMinderung.EvrovanFormatString = "#,##0.00"
        Me.txtMinderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMinderung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinderung.EvrovanOnFocusTextSelected = False
        Me.txtMinderung.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinderung.EvrovanProzentText = "0,00000"
        Me.txtMinderung.EvrovanSetDefaultValue = True
        Me.txtMinderung.EvrovanWinContextMenuEnabled = True
        Me.txtMinderung.TabIndex = 5
        Me.txtMinderung.TabStop = False
        Me.txtMinderung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 127)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "- Minderung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(91, 98)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.ReadOnly = True
        Me.txtSkonto.Size = New System.Drawing.Size(118, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkonto.EvrovanOnFocusTextSelected = False
        Me.txtSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkonto.EvrovanProzentText = "0,00000"
        Me.txtSkonto.EvrovanSetDefaultValue = True
        Me.txtSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtSkonto.TabIndex = 3
        Me.txtSkonto.TabStop = False
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(9, 101)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "- Skonto"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRechBetrag
        '
        Me.txtRechBetrag.Location = New System.Drawing.Point(91, 51)
        Me.txtRechBetrag.Name = "txtRechBetrag"
        Me.txtRechBetrag.ReadOnly = True
        Me.txtRechBetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtRechBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRechBetrag.EvrovanFormatEnabled = True
        Me.txtRechBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetrag.EvrovanOnFocusTextSelected = False
        Me.txtRechBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetrag.EvrovanProzentText = "0,00000"
        Me.txtRechBetrag.EvrovanSetDefaultValue = True
        Me.txtRechBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetrag.TabIndex = 1
        Me.txtRechBetrag.TabStop = False
        Me.txtRechBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(15, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Bruttobetrag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtExtBemerkung)
        Me.GroupBox5.Location = New System.Drawing.Point(534, 327)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(229, 67)
        Me.GroupBox5.TabIndex = 49
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Externe Bemerkung"
        '
        'txtExtBemerkung
        '
        Me.txtExtBemerkung.Location = New System.Drawing.Point(6, 20)
        Me.txtExtBemerkung.Multiline = True
        Me.txtExtBemerkung.Name = "txtExtBemerkung"
        Me.txtExtBemerkung.ReadOnly = True
        Me.txtExtBemerkung.Size = New System.Drawing.Size(219, 41)
        Me.txtExtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtExtBemerkung.EvrovanFormatEnabled = False
        Me.txtExtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtExtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtExtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtExtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtExtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtExtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtExtBemerkung.EvrovanSetDefaultValue = True
        Me.txtExtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtExtBemerkung.TabIndex = 0
        Me.txtExtBemerkung.TabStop = False
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = Global.Quatero.KundenInfoSystem.My.Resources.Resources.Maennle_MitEuro_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(777, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Debitor"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailDebitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 598)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.grpBetraege)
        Me.Controls.Add(Me.grpSicherheiten)
        Me.Controls.Add(Me.grpStatistik)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnDebitorAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailDebitor"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Vorgang"
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpStatistik.ResumeLayout(False)
        Me.grpStatistik.PerformLayout()
        Me.grpSicherheiten.ResumeLayout(False)
        Me.grpSicherheiten.PerformLayout()
        Me.grpBetraege.ResumeLayout(False)
        Me.grpBetraege.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents btnDebitorAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkMahnen As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents txtFiBuKonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkBankeinzug As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtMahnstufe As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblMS As System.Windows.Forms.Label
    Friend WithEvents txtFälligAm As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSkontozielDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtSkontoziel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZahlzielDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtZahlziel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtVorgNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpStatistik As System.Windows.Forms.GroupBox
    Friend WithEvents txtFremdleistung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents txtSonderwartung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtWartung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents txtMaterial As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents grpSicherheiten As System.Windows.Forms.GroupBox
    Friend WithEvents txtGewährleistung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtVertragende As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtVertragbeginn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtBürgschaft As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents grpBetraege As System.Windows.Forms.GroupBox
    Friend WithEvents txtRechBetragNetto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents txtGewährleist As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtSicherheit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtMahngebühr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtOPBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtZahlbetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtGutschrift As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMinderung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRechBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtDruckwährung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMwStSatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtKST As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSachbearbeiter As Quatero.Controls.EvrovanTextBox
End Class
