<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BankDTAUS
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
        Dim Resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BankDTAUS))
        Me.grpBank1 = New System.Windows.Forms.GroupBox()
        Me.txtLastschriftSequenz = New Quatero.Controls.EvrovanTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtLastschriftSequenzView = New Quatero.Controls.EvrovanTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtMandatsdatum = New Quatero.Controls.EvrovanTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtMandatsNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtEmpfBIC = New Quatero.Controls.EvrovanTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.txtEmpfIBAN = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtEmpfBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtEmpfKontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEmpfName = New Quatero.Controls.EvrovanTextBox()
        Me.grpBank2 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAbsGläubigerID = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtAbsBIC = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtAbsIBAN = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtAbsBLZ = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAbsKontoNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAbsName = New Quatero.Controls.EvrovanTextBox()
        Me.grdNavigation = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtVZ2 = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtVZ1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnDTAUS = New Quatero.Controls.EvrovanButton()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.cmbFormular = New Quatero.Controls.EvrovanComboBox()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.lblVorlage = New System.Windows.Forms.Label()
        Me.btnAssistent = New System.Windows.Forms.Button()
        Me.chkÜbwAusgabeÜberDrke = New System.Windows.Forms.CheckBox()
        Me.lblVZ3 = New System.Windows.Forms.Label()
        Me.txtVZ3 = New Quatero.Controls.EvrovanTextBox()
        Me.grpBank1.SuspendLayout
        Me.grpBank2.SuspendLayout
        CType(Me.grdNavigation,System.ComponentModel.ISupportInitialize).BeginInit
        Me.GroupBox3.SuspendLayout
        CType(Me.bNavAuswahl,System.ComponentModel.ISupportInitialize).BeginInit
        Me.bNavAuswahl.SuspendLayout
        CType(Me.bs,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'grpBank1
        '
        Me.grpBank1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpBank1.Controls.Add(Me.txtLastschriftSequenz)
        Me.grpBank1.Controls.Add(Me.Label20)
        Me.grpBank1.Controls.Add(Me.txtLastschriftSequenzView)
        Me.grpBank1.Controls.Add(Me.Label19)
        Me.grpBank1.Controls.Add(Me.txtMandatsdatum)
        Me.grpBank1.Controls.Add(Me.Label18)
        Me.grpBank1.Controls.Add(Me.txtMandatsNr)
        Me.grpBank1.Controls.Add(Me.Label15)
        Me.grpBank1.Controls.Add(Me.txtEmpfBIC)
        Me.grpBank1.Controls.Add(Me.Label16)
        Me.grpBank1.Controls.Add(Me.txtEmpfIBAN)
        Me.grpBank1.Controls.Add(Me.Label3)
        Me.grpBank1.Controls.Add(Me.txtEmpfBLZ)
        Me.grpBank1.Controls.Add(Me.Label2)
        Me.grpBank1.Controls.Add(Me.txtEmpfKontoNr)
        Me.grpBank1.Controls.Add(Me.Label1)
        Me.grpBank1.Controls.Add(Me.txtEmpfName)
        Me.grpBank1.Location = New System.Drawing.Point(258, 13)
        Me.grpBank1.Name = "grpBank1"
        Me.grpBank1.Size = New System.Drawing.Size(218, 258)
        Me.grpBank1.TabIndex = 4
        Me.grpBank1.TabStop = false
        Me.grpBank1.Text = "Empfänger"
        '
        'txtLastschriftSequenz
        '
        Me.txtLastschriftSequenz.BackColor = System.Drawing.Color.Red
        Me.txtLastschriftSequenz.Location = New System.Drawing.Point(133, 205)
        Me.txtLastschriftSequenz.MaxLength = 10
        Me.txtLastschriftSequenz.Name = "txtLastschriftSequenz"
        Me.txtLastschriftSequenz.Size = New System.Drawing.Size(64, 20)
        Me.txtLastschriftSequenz.EvrovanDataBoundProzentBox = false
        Me.txtLastschriftSequenz.EvrovanFormatEnabled = false
        Me.txtLastschriftSequenz.EvrovanFormatString = "#,##0.00"
        Me.txtLastschriftSequenz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLastschriftSequenz.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtLastschriftSequenz.EvrovanOnFocusTextSelected = false
        Me.txtLastschriftSequenz.EvrovanProzentAusgabeAktivieren = false
        Me.txtLastschriftSequenz.EvrovanProzentText = "0,00000"
        Me.txtLastschriftSequenz.EvrovanWinContextMenuEnabled = true
        Me.txtLastschriftSequenz.TabIndex = 20
        Me.txtLastschriftSequenz.Tag = ""
        Me.txtLastschriftSequenz.Visible = false
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(16, 208)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(127, 13)
        Me.Label20.TabIndex = 18
        Me.Label20.Tag = "GruppeSEPALastschrift"
        Me.Label20.Text = "Lastschriftsequenz"
        '
        'txtLastschriftSequenzView
        '
        Me.txtLastschriftSequenzView.Location = New System.Drawing.Point(21, 227)
        Me.txtLastschriftSequenzView.MaxLength = 10
        Me.txtLastschriftSequenzView.Name = "txtLastschriftSequenzView"
        Me.txtLastschriftSequenzView.ReadOnly = true
        Me.txtLastschriftSequenzView.Size = New System.Drawing.Size(176, 20)
        Me.txtLastschriftSequenzView.EvrovanDataBoundProzentBox = false
        Me.txtLastschriftSequenzView.EvrovanFormatEnabled = false
        Me.txtLastschriftSequenzView.EvrovanFormatString = "#,##0.00"
        Me.txtLastschriftSequenzView.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLastschriftSequenzView.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtLastschriftSequenzView.EvrovanOnFocusTextSelected = false
        Me.txtLastschriftSequenzView.EvrovanProzentAusgabeAktivieren = false
        Me.txtLastschriftSequenzView.EvrovanProzentText = "0,00000"
        Me.txtLastschriftSequenzView.EvrovanWinContextMenuEnabled = true
        Me.txtLastschriftSequenzView.TabIndex = 19
        Me.txtLastschriftSequenzView.Tag = "GruppeSEPALastschrift"
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(113, 163)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(82, 13)
        Me.Label19.TabIndex = 16
        Me.Label19.Tag = "GruppeSEPALastschrift"
        Me.Label19.Text = "Mandatsdatum"
        '
        'txtMandatsdatum
        '
        Me.txtMandatsdatum.Location = New System.Drawing.Point(116, 180)
        Me.txtMandatsdatum.MaxLength = 10
        Me.txtMandatsdatum.Name = "txtMandatsdatum"
        Me.txtMandatsdatum.ReadOnly = true
        Me.txtMandatsdatum.Size = New System.Drawing.Size(81, 20)
        Me.txtMandatsdatum.EvrovanDataBoundProzentBox = false
        Me.txtMandatsdatum.EvrovanFormatEnabled = false
        Me.txtMandatsdatum.EvrovanFormatString = "#,##0.00"
        Me.txtMandatsdatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMandatsdatum.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtMandatsdatum.EvrovanOnFocusTextSelected = false
        Me.txtMandatsdatum.EvrovanProzentAusgabeAktivieren = false
        Me.txtMandatsdatum.EvrovanProzentText = "0,00000"
        Me.txtMandatsdatum.EvrovanWinContextMenuEnabled = true
        Me.txtMandatsdatum.TabIndex = 17
        Me.txtMandatsdatum.Tag = "GruppeSEPALastschrift"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(18, 163)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(71, 13)
        Me.Label18.TabIndex = 14
        Me.Label18.Tag = "GruppeSEPALastschrift"
        Me.Label18.Text = "MandatsNr"
        '
        'txtMandatsNr
        '
        Me.txtMandatsNr.Location = New System.Drawing.Point(21, 180)
        Me.txtMandatsNr.MaxLength = 10
        Me.txtMandatsNr.Name = "txtMandatsNr"
        Me.txtMandatsNr.ReadOnly = true
        Me.txtMandatsNr.Size = New System.Drawing.Size(89, 20)
        Me.txtMandatsNr.EvrovanDataBoundProzentBox = false
        Me.txtMandatsNr.EvrovanFormatEnabled = false
        Me.txtMandatsNr.EvrovanFormatString = "#,##0.00"
        Me.txtMandatsNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMandatsNr.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtMandatsNr.EvrovanOnFocusTextSelected = false
        Me.txtMandatsNr.EvrovanProzentAusgabeAktivieren = false
        Me.txtMandatsNr.EvrovanProzentText = "0,00000"
        Me.txtMandatsNr.EvrovanWinContextMenuEnabled = true
        Me.txtMandatsNr.TabIndex = 15
        Me.txtMandatsNr.Tag = "GruppeSEPALastschrift"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(18, 116)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(71, 13)
        Me.Label15.TabIndex = 12
        Me.Label15.Tag = "GruppeSEPA"
        Me.Label15.Text = "BIC"
        '
        'txtEmpfBIC
        '
        Me.txtEmpfBIC.Location = New System.Drawing.Point(21, 133)
        Me.txtEmpfBIC.MaxLength = 11
        Me.txtEmpfBIC.Name = "txtEmpfBIC"
        Me.txtEmpfBIC.Size = New System.Drawing.Size(176, 20)
        Me.txtEmpfBIC.EvrovanDataBoundProzentBox = false
        Me.txtEmpfBIC.EvrovanFormatEnabled = false
        Me.txtEmpfBIC.EvrovanFormatString = "#,##0.00"
        Me.txtEmpfBIC.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmpfBIC.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtEmpfBIC.EvrovanOnFocusTextSelected = false
        Me.txtEmpfBIC.EvrovanProzentAusgabeAktivieren = false
        Me.txtEmpfBIC.EvrovanProzentText = "0,00000"
        Me.txtEmpfBIC.EvrovanWinContextMenuEnabled = true
        Me.txtEmpfBIC.TabIndex = 13
        Me.txtEmpfBIC.Tag = "GruppeSEPA"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(18, 70)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(71, 13)
        Me.Label16.TabIndex = 10
        Me.Label16.Tag = "GruppeSEPA"
        Me.Label16.Text = "IBAN"
        '
        'txtEmpfIBAN
        '
        Me.txtEmpfIBAN.Location = New System.Drawing.Point(21, 87)
        Me.txtEmpfIBAN.MaxLength = 34
        Me.txtEmpfIBAN.Name = "txtEmpfIBAN"
        Me.txtEmpfIBAN.Size = New System.Drawing.Size(176, 20)
        Me.txtEmpfIBAN.EvrovanDataBoundProzentBox = false
        Me.txtEmpfIBAN.EvrovanFormatEnabled = false
        Me.txtEmpfIBAN.EvrovanFormatString = "#,##0.00"
        Me.txtEmpfIBAN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmpfIBAN.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtEmpfIBAN.EvrovanOnFocusTextSelected = false
        Me.txtEmpfIBAN.EvrovanProzentAusgabeAktivieren = false
        Me.txtEmpfIBAN.EvrovanProzentText = "0,00000"
        Me.txtEmpfIBAN.EvrovanWinContextMenuEnabled = true
        Me.txtEmpfIBAN.TabIndex = 11
        Me.txtEmpfIBAN.Tag = "GruppeSEPA"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(113, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Tag = "GruppeDTAUS"
        Me.Label3.Text = "Bankleitzahl"
        '
        'txtEmpfBLZ
        '
        Me.txtEmpfBLZ.Location = New System.Drawing.Point(116, 87)
        Me.txtEmpfBLZ.MaxLength = 8
        Me.txtEmpfBLZ.Name = "txtEmpfBLZ"
        Me.txtEmpfBLZ.Size = New System.Drawing.Size(81, 20)
        Me.txtEmpfBLZ.EvrovanDataBoundProzentBox = false
        Me.txtEmpfBLZ.EvrovanFormatEnabled = false
        Me.txtEmpfBLZ.EvrovanFormatString = "#,##0.00"
        Me.txtEmpfBLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmpfBLZ.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtEmpfBLZ.EvrovanOnFocusTextSelected = false
        Me.txtEmpfBLZ.EvrovanProzentAusgabeAktivieren = false
        Me.txtEmpfBLZ.EvrovanProzentText = "0,00000"
        Me.txtEmpfBLZ.EvrovanWinContextMenuEnabled = true
        Me.txtEmpfBLZ.TabIndex = 2
        Me.txtEmpfBLZ.Tag = "GruppeDTAUS"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Tag = "GruppeDTAUS"
        Me.Label2.Text = "KontoNr."
        '
        'txtEmpfKontoNr
        '
        Me.txtEmpfKontoNr.Location = New System.Drawing.Point(19, 87)
        Me.txtEmpfKontoNr.MaxLength = 10
        Me.txtEmpfKontoNr.Name = "txtEmpfKontoNr"
        Me.txtEmpfKontoNr.Size = New System.Drawing.Size(81, 20)
        Me.txtEmpfKontoNr.EvrovanDataBoundProzentBox = false
        Me.txtEmpfKontoNr.EvrovanFormatEnabled = false
        Me.txtEmpfKontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtEmpfKontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmpfKontoNr.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtEmpfKontoNr.EvrovanOnFocusTextSelected = false
        Me.txtEmpfKontoNr.EvrovanProzentAusgabeAktivieren = false
        Me.txtEmpfKontoNr.EvrovanProzentText = "0,00000"
        Me.txtEmpfKontoNr.EvrovanWinContextMenuEnabled = true
        Me.txtEmpfKontoNr.TabIndex = 1
        Me.txtEmpfKontoNr.Tag = "GruppeDTAUS"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name (max. 27 Stellen)"
        '
        'txtEmpfName
        '
        Me.txtEmpfName.Location = New System.Drawing.Point(19, 41)
        Me.txtEmpfName.MaxLength = 27
        Me.txtEmpfName.Name = "txtEmpfName"
        Me.txtEmpfName.Size = New System.Drawing.Size(178, 20)
        Me.txtEmpfName.EvrovanDataBoundProzentBox = false
        Me.txtEmpfName.EvrovanFormatEnabled = false
        Me.txtEmpfName.EvrovanFormatString = "#,##0.00"
        Me.txtEmpfName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmpfName.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtEmpfName.EvrovanOnFocusTextSelected = false
        Me.txtEmpfName.EvrovanProzentAusgabeAktivieren = false
        Me.txtEmpfName.EvrovanProzentText = "0,00000"
        Me.txtEmpfName.EvrovanWinContextMenuEnabled = true
        Me.txtEmpfName.TabIndex = 0
        '
        'grpBank2
        '
        Me.grpBank2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grpBank2.Controls.Add(Me.Label17)
        Me.grpBank2.Controls.Add(Me.txtAbsGläubigerID)
        Me.grpBank2.Controls.Add(Me.Label14)
        Me.grpBank2.Controls.Add(Me.txtAbsBIC)
        Me.grpBank2.Controls.Add(Me.Label13)
        Me.grpBank2.Controls.Add(Me.txtAbsIBAN)
        Me.grpBank2.Controls.Add(Me.Label4)
        Me.grpBank2.Controls.Add(Me.txtAbsBLZ)
        Me.grpBank2.Controls.Add(Me.Label5)
        Me.grpBank2.Controls.Add(Me.txtAbsKontoNr)
        Me.grpBank2.Controls.Add(Me.Label6)
        Me.grpBank2.Controls.Add(Me.txtAbsName)
        Me.grpBank2.Location = New System.Drawing.Point(482, 13)
        Me.grpBank2.Name = "grpBank2"
        Me.grpBank2.Size = New System.Drawing.Size(218, 258)
        Me.grpBank2.TabIndex = 6
        Me.grpBank2.TabStop = false
        Me.grpBank2.Text = "Absender"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(18, 163)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 10
        Me.Label17.Tag = "GruppeSEPALastschrift"
        Me.Label17.Text = "Gläubiger-ID"
        '
        'txtAbsGläubigerID
        '
        Me.txtAbsGläubigerID.Location = New System.Drawing.Point(21, 180)
        Me.txtAbsGläubigerID.MaxLength = 10
        Me.txtAbsGläubigerID.Name = "txtAbsGläubigerID"
        Me.txtAbsGläubigerID.Size = New System.Drawing.Size(176, 20)
        Me.txtAbsGläubigerID.EvrovanDataBoundProzentBox = false
        Me.txtAbsGläubigerID.EvrovanFormatEnabled = false
        Me.txtAbsGläubigerID.EvrovanFormatString = "#,##0.00"
        Me.txtAbsGläubigerID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsGläubigerID.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsGläubigerID.EvrovanOnFocusTextSelected = false
        Me.txtAbsGläubigerID.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsGläubigerID.EvrovanProzentText = "0,00000"
        Me.txtAbsGläubigerID.EvrovanWinContextMenuEnabled = true
        Me.txtAbsGläubigerID.TabIndex = 11
        Me.txtAbsGläubigerID.Tag = "GruppeSEPALastschrift"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(18, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Tag = "GruppeSEPA"
        Me.Label14.Text = "BIC"
        '
        'txtAbsBIC
        '
        Me.txtAbsBIC.Location = New System.Drawing.Point(21, 133)
        Me.txtAbsBIC.MaxLength = 11
        Me.txtAbsBIC.Name = "txtAbsBIC"
        Me.txtAbsBIC.Size = New System.Drawing.Size(176, 20)
        Me.txtAbsBIC.EvrovanDataBoundProzentBox = false
        Me.txtAbsBIC.EvrovanFormatEnabled = false
        Me.txtAbsBIC.EvrovanFormatString = "#,##0.00"
        Me.txtAbsBIC.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsBIC.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsBIC.EvrovanOnFocusTextSelected = false
        Me.txtAbsBIC.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsBIC.EvrovanProzentText = "0,00000"
        Me.txtAbsBIC.EvrovanWinContextMenuEnabled = true
        Me.txtAbsBIC.TabIndex = 9
        Me.txtAbsBIC.Tag = "GruppeSEPA"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(18, 70)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(71, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Tag = "GruppeSEPA"
        Me.Label13.Text = "IBAN"
        '
        'txtAbsIBAN
        '
        Me.txtAbsIBAN.Location = New System.Drawing.Point(21, 87)
        Me.txtAbsIBAN.MaxLength = 34
        Me.txtAbsIBAN.Name = "txtAbsIBAN"
        Me.txtAbsIBAN.Size = New System.Drawing.Size(176, 20)
        Me.txtAbsIBAN.EvrovanDataBoundProzentBox = false
        Me.txtAbsIBAN.EvrovanFormatEnabled = false
        Me.txtAbsIBAN.EvrovanFormatString = "#,##0.00"
        Me.txtAbsIBAN.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsIBAN.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsIBAN.EvrovanOnFocusTextSelected = false
        Me.txtAbsIBAN.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsIBAN.EvrovanProzentText = "0,00000"
        Me.txtAbsIBAN.EvrovanWinContextMenuEnabled = true
        Me.txtAbsIBAN.TabIndex = 7
        Me.txtAbsIBAN.Tag = "GruppeSEPA"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(113, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 2
        Me.Label4.Tag = "GruppeDTAUS"
        Me.Label4.Text = "Bankleitzahl"
        '
        'txtAbsBLZ
        '
        Me.txtAbsBLZ.Location = New System.Drawing.Point(116, 87)
        Me.txtAbsBLZ.MaxLength = 8
        Me.txtAbsBLZ.Name = "txtAbsBLZ"
        Me.txtAbsBLZ.Size = New System.Drawing.Size(81, 20)
        Me.txtAbsBLZ.EvrovanDataBoundProzentBox = false
        Me.txtAbsBLZ.EvrovanFormatEnabled = false
        Me.txtAbsBLZ.EvrovanFormatString = "#,##0.00"
        Me.txtAbsBLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsBLZ.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsBLZ.EvrovanOnFocusTextSelected = false
        Me.txtAbsBLZ.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsBLZ.EvrovanProzentText = "0,00000"
        Me.txtAbsBLZ.EvrovanWinContextMenuEnabled = true
        Me.txtAbsBLZ.TabIndex = 5
        Me.txtAbsBLZ.Tag = "GruppeDTAUS"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(71, 13)
        Me.Label5.TabIndex = 1
        Me.Label5.Tag = "GruppeDTAUS"
        Me.Label5.Text = "KontoNr."
        '
        'txtAbsKontoNr
        '
        Me.txtAbsKontoNr.Location = New System.Drawing.Point(19, 87)
        Me.txtAbsKontoNr.MaxLength = 10
        Me.txtAbsKontoNr.Name = "txtAbsKontoNr"
        Me.txtAbsKontoNr.Size = New System.Drawing.Size(81, 20)
        Me.txtAbsKontoNr.EvrovanDataBoundProzentBox = false
        Me.txtAbsKontoNr.EvrovanFormatEnabled = false
        Me.txtAbsKontoNr.EvrovanFormatString = "#,##0.00"
        Me.txtAbsKontoNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsKontoNr.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsKontoNr.EvrovanOnFocusTextSelected = false
        Me.txtAbsKontoNr.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsKontoNr.EvrovanProzentText = "0,00000"
        Me.txtAbsKontoNr.EvrovanWinContextMenuEnabled = true
        Me.txtAbsKontoNr.TabIndex = 4
        Me.txtAbsKontoNr.Tag = "GruppeDTAUS"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(145, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Name (max. 27 Stellen)"
        '
        'txtAbsName
        '
        Me.txtAbsName.Location = New System.Drawing.Point(19, 41)
        Me.txtAbsName.MaxLength = 27
        Me.txtAbsName.Name = "txtAbsName"
        Me.txtAbsName.Size = New System.Drawing.Size(178, 20)
        Me.txtAbsName.EvrovanDataBoundProzentBox = false
        Me.txtAbsName.EvrovanFormatEnabled = false
        Me.txtAbsName.EvrovanFormatString = "#,##0.00"
        Me.txtAbsName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAbsName.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtAbsName.EvrovanOnFocusTextSelected = false
        Me.txtAbsName.EvrovanProzentAusgabeAktivieren = false
        Me.txtAbsName.EvrovanProzentText = "0,00000"
        Me.txtAbsName.EvrovanWinContextMenuEnabled = true
        Me.txtAbsName.TabIndex = 3
        '
        'grdNavigation
        '
        Me.grdNavigation.AllowUserToAddRows = false
        Me.grdNavigation.AllowUserToDeleteRows = false
        Me.grdNavigation.AllowUserToResizeColumns = false
        Me.grdNavigation.AllowUserToResizeRows = false
        Me.grdNavigation.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.grdNavigation.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdNavigation.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdNavigation.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdNavigation.Location = New System.Drawing.Point(7, 14)
        Me.grdNavigation.MultiSelect = false
        Me.grdNavigation.Name = "grdNavigation"
        Me.grdNavigation.RowHeadersVisible = false
        Me.grdNavigation.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdNavigation.Size = New System.Drawing.Size(240, 381)
        Me.grdNavigation.EvrovanDGVColsNotInvisible = Nothing
        Me.grdNavigation.EvrovanDGVEditColumns = Nothing
        Me.grdNavigation.EvrovanDGVRegistryKey = ""
        Me.grdNavigation.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdNavigation.EvrovanDGVStyle = true
        Me.grdNavigation.TabIndex = 7
        Me.grdNavigation.TabStop = false
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.lblVZ3)
        Me.GroupBox3.Controls.Add(Me.txtVZ3)
        Me.GroupBox3.Controls.Add(Me.txtVZ2)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtVZ1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtBetrag)
        Me.GroupBox3.Location = New System.Drawing.Point(258, 272)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(442, 151)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = false
        Me.GroupBox3.Text = "Buchung"
        '
        'txtVZ2
        '
        Me.txtVZ2.Location = New System.Drawing.Point(19, 112)
        Me.txtVZ2.MaxLength = 27
        Me.txtVZ2.Name = "txtVZ2"
        Me.txtVZ2.Size = New System.Drawing.Size(178, 20)
        Me.txtVZ2.EvrovanDataBoundProzentBox = false
        Me.txtVZ2.EvrovanFormatEnabled = false
        Me.txtVZ2.EvrovanFormatString = "#,##0.00"
        Me.txtVZ2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ2.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtVZ2.EvrovanOnFocusTextSelected = false
        Me.txtVZ2.EvrovanProzentAusgabeAktivieren = false
        Me.txtVZ2.EvrovanProzentText = "0,00000"
        Me.txtVZ2.EvrovanWinContextMenuEnabled = true
        Me.txtVZ2.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 69)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(181, 13)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Verwendungszweck 1 / 2"
        '
        'txtVZ1
        '
        Me.txtVZ1.Location = New System.Drawing.Point(19, 86)
        Me.txtVZ1.MaxLength = 27
        Me.txtVZ1.Name = "txtVZ1"
        Me.txtVZ1.Size = New System.Drawing.Size(178, 20)
        Me.txtVZ1.EvrovanDataBoundProzentBox = false
        Me.txtVZ1.EvrovanFormatEnabled = false
        Me.txtVZ1.EvrovanFormatString = "#,##0.00"
        Me.txtVZ1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ1.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtVZ1.EvrovanOnFocusTextSelected = false
        Me.txtVZ1.EvrovanProzentAusgabeAktivieren = false
        Me.txtVZ1.EvrovanProzentText = "0,00000"
        Me.txtVZ1.EvrovanWinContextMenuEnabled = true
        Me.txtVZ1.TabIndex = 7
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(84, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Betrag"
        '
        'txtBetrag
        '
        Me.txtBetrag.Location = New System.Drawing.Point(19, 38)
        Me.txtBetrag.Name = "txtBetrag"
        Me.txtBetrag.Size = New System.Drawing.Size(81, 20)
        Me.txtBetrag.EvrovanDataBoundProzentBox = false
        Me.txtBetrag.EvrovanFormatEnabled = true
        Me.txtBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag.EvrovanOnFocusCursorOnTextEnd = false
        Me.txtBetrag.EvrovanOnFocusTextSelected = false
        Me.txtBetrag.EvrovanProzentAusgabeAktivieren = false
        Me.txtBetrag.EvrovanProzentText = "0,00000"
        Me.txtBetrag.EvrovanWinContextMenuEnabled = true
        Me.txtBetrag.TabIndex = 6
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = false
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(7, 398)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(240, 25)
        Me.bNavAuswahl.TabIndex = 21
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
        'btnDTAUS
        '
        Me.btnDTAUS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnDTAUS.Enabled = false
        Me.btnDTAUS.Location = New System.Drawing.Point(589, 435)
        Me.btnDTAUS.Name = "btnDTAUS"
        Me.btnDTAUS.Size = New System.Drawing.Size(111, 23)
        Me.btnDTAUS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDTAUS.EvrovanClickOnEnter = false
        Me.btnDTAUS.EvrovanImageKey = Nothing
        Me.btnDTAUS.TabIndex = 10
        Me.btnDTAUS.Text = "&DTAUS schreiben"
        Me.btnDTAUS.UseVisualStyleBackColor = true
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label9.Location = New System.Drawing.Point(49, 433)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(131, 13)
        Me.Label9.TabIndex = 26
        Me.Label9.Text = "Felder ausgefüllt"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.Color.LightGreen
        Me.Label10.Location = New System.Drawing.Point(10, 433)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(33, 12)
        Me.Label10.TabIndex = 25
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label11.Location = New System.Drawing.Point(49, 449)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(143, 13)
        Me.Label11.TabIndex = 24
        Me.Label11.Text = "Felder nicht ausgefüllt"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.LightCoral
        Me.Label12.Location = New System.Drawing.Point(10, 449)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 12)
        Me.Label12.TabIndex = 23
        '
        'cmbFormular
        '
        Me.cmbFormular.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.cmbFormular.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFormular.DropDownWidth = 240
        Me.cmbFormular.FormattingEnabled = true
        Me.cmbFormular.Location = New System.Drawing.Point(387, 435)
        Me.cmbFormular.Name = "cmbFormular"
        Me.cmbFormular.Size = New System.Drawing.Size(171, 21)
        Me.cmbFormular.TabIndex = 27
        Me.cmbFormular.Visible = false
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Enabled = false
        Me.btnDrucken.Image = CType(Resources.GetObject("btnDrucken.Image"),System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(595, 426)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = false
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 28
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = true
        Me.btnDrucken.Visible = false
        '
        'lblVorlage
        '
        Me.lblVorlage.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.lblVorlage.Location = New System.Drawing.Point(313, 438)
        Me.lblVorlage.Name = "lblVorlage"
        Me.lblVorlage.Size = New System.Drawing.Size(68, 13)
        Me.lblVorlage.TabIndex = 29
        Me.lblVorlage.Text = "Vorlage"
        Me.lblVorlage.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblVorlage.Visible = false
        '
        'btnAssistent
        '
        Me.btnAssistent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnAssistent.Location = New System.Drawing.Point(560, 434)
        Me.btnAssistent.Name = "btnAssistent"
        Me.btnAssistent.Size = New System.Drawing.Size(24, 22)
        Me.btnAssistent.TabIndex = 30
        Me.btnAssistent.Text = "..."
        Me.btnAssistent.UseVisualStyleBackColor = true
        Me.btnAssistent.Visible = false
        '
        'chkÜbwAusgabeÜberDrke
        '
        Me.chkÜbwAusgabeÜberDrke.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.chkÜbwAusgabeÜberDrke.AutoSize = true
        Me.chkÜbwAusgabeÜberDrke.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkÜbwAusgabeÜberDrke.Checked = true
        Me.chkÜbwAusgabeÜberDrke.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkÜbwAusgabeÜberDrke.Location = New System.Drawing.Point(172, 437)
        Me.chkÜbwAusgabeÜberDrke.Name = "chkÜbwAusgabeÜberDrke"
        Me.chkÜbwAusgabeÜberDrke.Size = New System.Drawing.Size(156, 17)
        Me.chkÜbwAusgabeÜberDrke.TabIndex = 31
        Me.chkÜbwAusgabeÜberDrke.Text = "Ausgabe über Druckengine"
        Me.chkÜbwAusgabeÜberDrke.UseVisualStyleBackColor = true
        Me.chkÜbwAusgabeÜberDrke.Visible = false
        '
        'lblVZ3
        '
        Me.lblVZ3.Location = New System.Drawing.Point(200, 69)
        Me.lblVZ3.Name = "lblVZ3"
        Me.lblVZ3.Size = New System.Drawing.Size(181, 13)
        Me.lblVZ3.TabIndex = 9
        Me.lblVZ3.Text = "Verwendungszweck 3"
        '
        'txtVZ3
        '
        Me.txtVZ3.Location = New System.Drawing.Point(203, 86)
        Me.txtVZ3.MaxLength = 86
        Me.txtVZ3.Multiline = true
        Me.txtVZ3.Name = "txtVZ3"
        Me.txtVZ3.Size = New System.Drawing.Size(218, 46)
        Me.txtVZ3.EvrovanDataBoundProzentBox = false
        Me.txtVZ3.EvrovanFormatEnabled = false
        Me.txtVZ3.EvrovanFormatString = "#,##0.00"
        Me.txtVZ3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVZ3.EvrovanOnFocusCursorOnTextEnd = true
        Me.txtVZ3.EvrovanOnFocusTextSelected = false
        Me.txtVZ3.EvrovanProzentAusgabeAktivieren = false
        Me.txtVZ3.EvrovanProzentText = "0,00000"
        Me.txtVZ3.EvrovanWinContextMenuEnabled = true
        Me.txtVZ3.TabIndex = 9
        '
        'BankDTAUS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.ClientSize = New System.Drawing.Size(714, 470)
        Me.Controls.Add(Me.chkÜbwAusgabeÜberDrke)
        Me.Controls.Add(Me.btnAssistent)
        Me.Controls.Add(Me.lblVorlage)
        Me.Controls.Add(Me.btnDrucken)
        Me.Controls.Add(Me.cmbFormular)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnDTAUS)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.grdNavigation)
        Me.Controls.Add(Me.grpBank2)
        Me.Controls.Add(Me.grpBank1)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.MinimumSize = New System.Drawing.Size(730, 508)
        Me.Name = "BankDTAUS"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "DTAUS erstellen"
        Me.grpBank1.ResumeLayout(false)
        Me.grpBank1.PerformLayout
        Me.grpBank2.ResumeLayout(false)
        Me.grpBank2.PerformLayout
        CType(Me.grdNavigation,System.ComponentModel.ISupportInitialize).EndInit
        Me.GroupBox3.ResumeLayout(false)
        Me.GroupBox3.PerformLayout
        CType(Me.bNavAuswahl,System.ComponentModel.ISupportInitialize).EndInit
        Me.bNavAuswahl.ResumeLayout(false)
        Me.bNavAuswahl.PerformLayout
        CType(Me.bs,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents grpBank1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfBLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfKontoNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpBank2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtAbsBLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAbsKontoNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAbsName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grdNavigation As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtVZ2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtVZ1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnDTAUS As Quatero.Controls.EvrovanButton
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbFormular As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents lblVorlage As System.Windows.Forms.Label
    Friend WithEvents btnAssistent As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtAbsIBAN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtAbsBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfBIC As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtEmpfIBAN As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAbsGläubigerID As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtMandatsdatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtMandatsNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtLastschriftSequenzView As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLastschriftSequenz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkÜbwAusgabeÜberDrke As System.Windows.Forms.CheckBox
    Friend WithEvents lblVZ3 As System.Windows.Forms.Label
    Friend WithEvents txtVZ3 As Quatero.Controls.EvrovanTextBox
End Class
