<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_AdressePrüfen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_AdressePrüfen))
        Me.cbxBaustelleAdr = New Quatero.Controls.EvrovanComboBoxJustInTime
        Me.tbxEmail_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxOrt_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxTelefon_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxPLZ_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxLand_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxStraße_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxName3_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxAnrede_B = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.tbxFax_B = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.tbxHandy_B = New Quatero.Controls.EvrovanTextBox
        Me.btnAdresseSuchen = New Quatero.Controls.EvrovanButton
        Me.lblTelefon = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.lblStrasse = New Quatero.Controls.evrovanLabel
        Me.lblName3 = New Quatero.Controls.evrovanLabel
        Me.lblName2 = New Quatero.Controls.evrovanLabel
        Me.lblName1 = New Quatero.Controls.evrovanLabel
        Me.lblAnrede = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.tbxKundennummer_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxName2_B = New Quatero.Controls.EvrovanTextBox
        Me.tbxName1_B = New Quatero.Controls.EvrovanTextBox
        Me.btnPlusAdr_Baustelle = New Quatero.Controls.EvrovanButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnWeiter = New System.Windows.Forms.Button
        Me.btnAdresseSuchen_R = New Quatero.Controls.EvrovanButton
        Me.tbxEmail = New Quatero.Controls.EvrovanTextBox
        Me.tbxOrt = New Quatero.Controls.EvrovanTextBox
        Me.tbxTelefon = New Quatero.Controls.EvrovanTextBox
        Me.tbxPLZ = New Quatero.Controls.EvrovanTextBox
        Me.tbxLand = New Quatero.Controls.EvrovanTextBox
        Me.tbxStraße = New Quatero.Controls.EvrovanTextBox
        Me.tbxName3 = New Quatero.Controls.EvrovanTextBox
        Me.tbxAnrede = New Quatero.Controls.EvrovanTextBox
        Me.tbxName2 = New Quatero.Controls.EvrovanTextBox
        Me.tbxName1 = New Quatero.Controls.EvrovanTextBox
        Me.tbxSuchname = New Quatero.Controls.EvrovanTextBox
        Me.tbxKundenNummer = New Quatero.Controls.EvrovanTextBox
        Me.lblBeschreibung = New System.Windows.Forms.Label
        Me.grpRechnungsAdresse = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel28 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel29 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel30 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel31 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel32 = New Quatero.Controls.evrovanLabel
        Me.chkRgAdrAnzeigen = New System.Windows.Forms.CheckBox
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.grpRechnungsAdresse.SuspendLayout()
        Me.SuspendLayout()
        '
        'cbxBaustelleAdr
        '
        Me.cbxBaustelleAdr.DropDownHeight = 200
        Me.cbxBaustelleAdr.DropDownWidth = 242
        Me.cbxBaustelleAdr.FormattingEnabled = True
        Me.cbxBaustelleAdr.IntegralHeight = False
        Me.cbxBaustelleAdr.Location = New System.Drawing.Point(96, 26)
        Me.cbxBaustelleAdr.Name = "cbxBaustelleAdr"
        Me.cbxBaustelleAdr.Size = New System.Drawing.Size(195, 21)
        Me.cbxBaustelleAdr.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cbxBaustelleAdr.EvrovanJITDataTable = Nothing
        Me.cbxBaustelleAdr.EvrovanJITOneClickClose = False
        Me.cbxBaustelleAdr.EvrovanJITSelectedText = ""
        Me.cbxBaustelleAdr.EvrovanJITSelectedValue = Nothing
        Me.cbxBaustelleAdr.TabIndex = 34
        Me.cbxBaustelleAdr.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.cbxBaustelleAdr, "Suchname")
        '
        'tbxEmail_B
        '
        Me.tbxEmail_B.Location = New System.Drawing.Point(206, 247)
        Me.tbxEmail_B.Name = "tbxEmail_B"
        Me.tbxEmail_B.Size = New System.Drawing.Size(166, 20)
        Me.tbxEmail_B.EvrovanDataBoundProzentBox = False
        Me.tbxEmail_B.EvrovanFormatEnabled = False
        Me.tbxEmail_B.EvrovanFormatString = "#,##0.00"
        Me.tbxEmail_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEmail_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEmail_B.EvrovanOnFocusTextSelected = False
        Me.tbxEmail_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEmail_B.EvrovanProzentText = "0,00000"
        Me.tbxEmail_B.EvrovanSetDefaultValue = True
        Me.tbxEmail_B.EvrovanWinContextMenuEnabled = True
        Me.tbxEmail_B.TabIndex = 30
        Me.tbxEmail_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxEmail_B, "Email")
        '
        'tbxOrt_B
        '
        Me.tbxOrt_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOrt_B.Location = New System.Drawing.Point(206, 193)
        Me.tbxOrt_B.Name = "tbxOrt_B"
        Me.tbxOrt_B.Size = New System.Drawing.Size(166, 22)
        Me.tbxOrt_B.EvrovanDataBoundProzentBox = False
        Me.tbxOrt_B.EvrovanFormatEnabled = False
        Me.tbxOrt_B.EvrovanFormatString = "#,##0.00"
        Me.tbxOrt_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxOrt_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOrt_B.EvrovanOnFocusTextSelected = False
        Me.tbxOrt_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOrt_B.EvrovanProzentText = "0,00000"
        Me.tbxOrt_B.EvrovanSetDefaultValue = True
        Me.tbxOrt_B.EvrovanWinContextMenuEnabled = True
        Me.tbxOrt_B.TabIndex = 27
        Me.tbxOrt_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxOrt_B, "Ort")
        '
        'tbxTelefon_B
        '
        Me.tbxTelefon_B.Location = New System.Drawing.Point(96, 221)
        Me.tbxTelefon_B.Name = "tbxTelefon_B"
        Me.tbxTelefon_B.Size = New System.Drawing.Size(104, 20)
        Me.tbxTelefon_B.EvrovanDataBoundProzentBox = False
        Me.tbxTelefon_B.EvrovanFormatEnabled = False
        Me.tbxTelefon_B.EvrovanFormatString = "#,##0.00"
        Me.tbxTelefon_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxTelefon_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTelefon_B.EvrovanOnFocusTextSelected = False
        Me.tbxTelefon_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTelefon_B.EvrovanProzentText = "0,00000"
        Me.tbxTelefon_B.EvrovanSetDefaultValue = True
        Me.tbxTelefon_B.EvrovanWinContextMenuEnabled = True
        Me.tbxTelefon_B.TabIndex = 29
        Me.tbxTelefon_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxTelefon_B, "Telefon")
        '
        'tbxPLZ_B
        '
        Me.tbxPLZ_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPLZ_B.Location = New System.Drawing.Point(131, 193)
        Me.tbxPLZ_B.Name = "tbxPLZ_B"
        Me.tbxPLZ_B.Size = New System.Drawing.Size(69, 22)
        Me.tbxPLZ_B.EvrovanDataBoundProzentBox = False
        Me.tbxPLZ_B.EvrovanFormatEnabled = False
        Me.tbxPLZ_B.EvrovanFormatString = "#,##0.00"
        Me.tbxPLZ_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPLZ_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPLZ_B.EvrovanOnFocusTextSelected = False
        Me.tbxPLZ_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPLZ_B.EvrovanProzentText = "0,00000"
        Me.tbxPLZ_B.EvrovanSetDefaultValue = True
        Me.tbxPLZ_B.EvrovanWinContextMenuEnabled = True
        Me.tbxPLZ_B.TabIndex = 26
        Me.tbxPLZ_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxPLZ_B, "PLZ")
        '
        'tbxLand_B
        '
        Me.tbxLand_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLand_B.Location = New System.Drawing.Point(96, 193)
        Me.tbxLand_B.Name = "tbxLand_B"
        Me.tbxLand_B.Size = New System.Drawing.Size(29, 22)
        Me.tbxLand_B.EvrovanDataBoundProzentBox = False
        Me.tbxLand_B.EvrovanFormatEnabled = False
        Me.tbxLand_B.EvrovanFormatString = "#,##0.00"
        Me.tbxLand_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLand_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLand_B.EvrovanOnFocusTextSelected = False
        Me.tbxLand_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLand_B.EvrovanProzentText = "0,00000"
        Me.tbxLand_B.EvrovanSetDefaultValue = True
        Me.tbxLand_B.EvrovanWinContextMenuEnabled = True
        Me.tbxLand_B.TabIndex = 25
        Me.tbxLand_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxLand_B, "Land")
        '
        'tbxStraße_B
        '
        Me.tbxStraße_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStraße_B.Location = New System.Drawing.Point(96, 165)
        Me.tbxStraße_B.Name = "tbxStraße_B"
        Me.tbxStraße_B.Size = New System.Drawing.Size(276, 22)
        Me.tbxStraße_B.EvrovanDataBoundProzentBox = False
        Me.tbxStraße_B.EvrovanFormatEnabled = False
        Me.tbxStraße_B.EvrovanFormatString = "#,##0.00"
        Me.tbxStraße_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStraße_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStraße_B.EvrovanOnFocusTextSelected = False
        Me.tbxStraße_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStraße_B.EvrovanProzentText = "0,00000"
        Me.tbxStraße_B.EvrovanSetDefaultValue = True
        Me.tbxStraße_B.EvrovanWinContextMenuEnabled = True
        Me.tbxStraße_B.TabIndex = 24
        Me.tbxStraße_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxStraße_B, "Straße")
        '
        'tbxName3_B
        '
        Me.tbxName3_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName3_B.Location = New System.Drawing.Point(96, 137)
        Me.tbxName3_B.Name = "tbxName3_B"
        Me.tbxName3_B.Size = New System.Drawing.Size(276, 22)
        Me.tbxName3_B.EvrovanDataBoundProzentBox = False
        Me.tbxName3_B.EvrovanFormatEnabled = False
        Me.tbxName3_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName3_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName3_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName3_B.EvrovanOnFocusTextSelected = False
        Me.tbxName3_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName3_B.EvrovanProzentText = "0,00000"
        Me.tbxName3_B.EvrovanSetDefaultValue = True
        Me.tbxName3_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName3_B.TabIndex = 23
        Me.tbxName3_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName3_B, "Name3")
        '
        'tbxAnrede_B
        '
        Me.tbxAnrede_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAnrede_B.Location = New System.Drawing.Point(96, 53)
        Me.tbxAnrede_B.Name = "tbxAnrede_B"
        Me.tbxAnrede_B.Size = New System.Drawing.Size(276, 22)
        Me.tbxAnrede_B.EvrovanDataBoundProzentBox = False
        Me.tbxAnrede_B.EvrovanFormatEnabled = False
        Me.tbxAnrede_B.EvrovanFormatString = "#,##0.00"
        Me.tbxAnrede_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAnrede_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnrede_B.EvrovanOnFocusTextSelected = False
        Me.tbxAnrede_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAnrede_B.EvrovanProzentText = "0,00000"
        Me.tbxAnrede_B.EvrovanSetDefaultValue = True
        Me.tbxAnrede_B.EvrovanWinContextMenuEnabled = True
        Me.tbxAnrede_B.TabIndex = 20
        Me.tbxAnrede_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxAnrede_B, "Anrede")
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxFax_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxHandy_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnAdresseSuchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblTelefon)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblStrasse)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblName3)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblName2)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblName1)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblAnrede)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxKundennummer_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxBaustelleAdr)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxEmail_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxOrt_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxTelefon_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxPLZ_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxLand_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxStraße_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxName3_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxAnrede_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxName2_B)
        Me.EvrovanGroupBox1.Controls.Add(Me.tbxName1_B)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(25, 85)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(381, 285)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 16
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Baustelle"
        '
        'tbxFax_B
        '
        Me.tbxFax_B.Location = New System.Drawing.Point(96, 247)
        Me.tbxFax_B.Name = "tbxFax_B"
        Me.tbxFax_B.Size = New System.Drawing.Size(104, 20)
        Me.tbxFax_B.EvrovanDataBoundProzentBox = False
        Me.tbxFax_B.EvrovanFormatEnabled = False
        Me.tbxFax_B.EvrovanFormatString = "#,##0.00"
        Me.tbxFax_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxFax_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxFax_B.EvrovanOnFocusTextSelected = False
        Me.tbxFax_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxFax_B.EvrovanProzentText = "0,00000"
        Me.tbxFax_B.EvrovanSetDefaultValue = True
        Me.tbxFax_B.EvrovanWinContextMenuEnabled = True
        Me.tbxFax_B.TabIndex = 47
        Me.tbxFax_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxFax_B, "Telefon")
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(4, 250)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(86, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 46
        Me.EvrovanLabel4.Text = "Fax / Email"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxHandy_B
        '
        Me.tbxHandy_B.Location = New System.Drawing.Point(206, 221)
        Me.tbxHandy_B.Name = "tbxHandy_B"
        Me.tbxHandy_B.Size = New System.Drawing.Size(166, 20)
        Me.tbxHandy_B.EvrovanDataBoundProzentBox = False
        Me.tbxHandy_B.EvrovanFormatEnabled = False
        Me.tbxHandy_B.EvrovanFormatString = "#,##0.00"
        Me.tbxHandy_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxHandy_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHandy_B.EvrovanOnFocusTextSelected = False
        Me.tbxHandy_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHandy_B.EvrovanProzentText = "0,00000"
        Me.tbxHandy_B.EvrovanSetDefaultValue = True
        Me.tbxHandy_B.EvrovanWinContextMenuEnabled = True
        Me.tbxHandy_B.TabIndex = 45
        Me.tbxHandy_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxHandy_B, "Mobilnummer")
        '
        'btnAdresseSuchen
        '
        Me.btnAdresseSuchen.Image = CType(resources.GetObject("btnAdresseSuchen.Image"), System.Drawing.Image)
        Me.btnAdresseSuchen.Location = New System.Drawing.Point(297, 26)
        Me.btnAdresseSuchen.Name = "btnAdresseSuchen"
        Me.btnAdresseSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnAdresseSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdresseSuchen.EvrovanClickOnEnter = False
        Me.btnAdresseSuchen.EvrovanImageKey = "Suchen"
        Me.btnAdresseSuchen.TabIndex = 37
        Me.btnAdresseSuchen.Tag = ""
        Me.ToolTip1.SetToolTip(Me.btnAdresseSuchen, "Suchen Sie die gewünschte Adresse in Ihrer Adressdatenbank")
        Me.btnAdresseSuchen.UseVisualStyleBackColor = True
        '
        'lblTelefon
        '
        Me.lblTelefon.Location = New System.Drawing.Point(4, 224)
        Me.lblTelefon.Name = "lblTelefon"
        Me.lblTelefon.Size = New System.Drawing.Size(86, 13)
        Me.lblTelefon.EvrovanWährungAnzeigen = False
        Me.lblTelefon.TabIndex = 44
        Me.lblTelefon.Text = "Telefon / Handy"
        Me.lblTelefon.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(4, 198)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(86, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 43
        Me.EvrovanLabel2.Text = "L / PLZ / Ort"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStrasse
        '
        Me.lblStrasse.Location = New System.Drawing.Point(4, 170)
        Me.lblStrasse.Name = "lblStrasse"
        Me.lblStrasse.Size = New System.Drawing.Size(86, 13)
        Me.lblStrasse.EvrovanWährungAnzeigen = False
        Me.lblStrasse.TabIndex = 42
        Me.lblStrasse.Text = "Straße"
        Me.lblStrasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName3
        '
        Me.lblName3.Location = New System.Drawing.Point(4, 142)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(86, 13)
        Me.lblName3.EvrovanWährungAnzeigen = False
        Me.lblName3.TabIndex = 41
        Me.lblName3.Text = "Name 3"
        Me.lblName3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(4, 114)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(86, 13)
        Me.lblName2.EvrovanWährungAnzeigen = False
        Me.lblName2.TabIndex = 40
        Me.lblName2.Text = "Name 2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(17, 81)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(73, 22)
        Me.lblName1.EvrovanWährungAnzeigen = False
        Me.lblName1.TabIndex = 39
        Me.lblName1.Text = "Name 1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(32, 56)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(58, 13)
        Me.lblAnrede.EvrovanWährungAnzeigen = False
        Me.lblAnrede.TabIndex = 38
        Me.lblAnrede.Text = "Anrede"
        Me.lblAnrede.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(32, 29)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(58, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 37
        Me.EvrovanLabel1.Text = "Suchname"
        '
        'tbxKundennummer_B
        '
        Me.tbxKundennummer_B.Enabled = False
        Me.tbxKundennummer_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxKundennummer_B.Location = New System.Drawing.Point(329, 26)
        Me.tbxKundennummer_B.Name = "tbxKundennummer_B"
        Me.tbxKundennummer_B.Size = New System.Drawing.Size(43, 22)
        Me.tbxKundennummer_B.EvrovanDataBoundProzentBox = False
        Me.tbxKundennummer_B.EvrovanFormatEnabled = False
        Me.tbxKundennummer_B.EvrovanFormatString = "#,##0.00"
        Me.tbxKundennummer_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKundennummer_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKundennummer_B.EvrovanOnFocusTextSelected = False
        Me.tbxKundennummer_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxKundennummer_B.EvrovanProzentText = "0,00000"
        Me.tbxKundennummer_B.EvrovanSetDefaultValue = True
        Me.tbxKundennummer_B.EvrovanWinContextMenuEnabled = True
        Me.tbxKundennummer_B.TabIndex = 35
        Me.tbxKundennummer_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxKundennummer_B, "Kundennummer")
        '
        'tbxName2_B
        '
        Me.tbxName2_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName2_B.Location = New System.Drawing.Point(96, 109)
        Me.tbxName2_B.Name = "tbxName2_B"
        Me.tbxName2_B.Size = New System.Drawing.Size(276, 22)
        Me.tbxName2_B.EvrovanDataBoundProzentBox = False
        Me.tbxName2_B.EvrovanFormatEnabled = False
        Me.tbxName2_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName2_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName2_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName2_B.EvrovanOnFocusTextSelected = False
        Me.tbxName2_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName2_B.EvrovanProzentText = "0,00000"
        Me.tbxName2_B.EvrovanSetDefaultValue = True
        Me.tbxName2_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName2_B.TabIndex = 22
        Me.tbxName2_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName2_B, "Name2")
        '
        'tbxName1_B
        '
        Me.tbxName1_B.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName1_B.Location = New System.Drawing.Point(96, 81)
        Me.tbxName1_B.Name = "tbxName1_B"
        Me.tbxName1_B.Size = New System.Drawing.Size(276, 22)
        Me.tbxName1_B.EvrovanDataBoundProzentBox = False
        Me.tbxName1_B.EvrovanFormatEnabled = False
        Me.tbxName1_B.EvrovanFormatString = "#,##0.00"
        Me.tbxName1_B.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName1_B.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName1_B.EvrovanOnFocusTextSelected = False
        Me.tbxName1_B.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName1_B.EvrovanProzentText = "0,00000"
        Me.tbxName1_B.EvrovanSetDefaultValue = True
        Me.tbxName1_B.EvrovanWinContextMenuEnabled = True
        Me.tbxName1_B.TabIndex = 21
        Me.tbxName1_B.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxName1_B, "Name1")
        '
        'btnPlusAdr_Baustelle
        '
        Me.btnPlusAdr_Baustelle.Image = CType(resources.GetObject("btnPlusAdr_Baustelle.Image"), System.Drawing.Image)
        Me.btnPlusAdr_Baustelle.Location = New System.Drawing.Point(25, 376)
        Me.btnPlusAdr_Baustelle.Name = "btnPlusAdr_Baustelle"
        Me.btnPlusAdr_Baustelle.Size = New System.Drawing.Size(26, 24)
        Me.btnPlusAdr_Baustelle.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlusAdr_Baustelle.EvrovanClickOnEnter = False
        Me.btnPlusAdr_Baustelle.EvrovanImageKey = "Plus"
        Me.btnPlusAdr_Baustelle.TabIndex = 32
        Me.btnPlusAdr_Baustelle.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.btnPlusAdr_Baustelle, "Legt die angzeigte Adresse neu an ")
        Me.btnPlusAdr_Baustelle.UseVisualStyleBackColor = True
        '
        'btnWeiter
        '
        Me.btnWeiter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnWeiter.Location = New System.Drawing.Point(731, 350)
        Me.btnWeiter.Name = "btnWeiter"
        Me.btnWeiter.Size = New System.Drawing.Size(88, 23)
        Me.btnWeiter.TabIndex = 35
        Me.btnWeiter.Tag = ""
        Me.btnWeiter.Text = "Weiter"
        Me.ToolTip1.SetToolTip(Me.btnWeiter, "Suchen Sie in der Adressdatenbank die gewünschte Adresse und ordnen Sie diese dem" & _
                " aktuellen Auftrag zu.")
        Me.btnWeiter.UseVisualStyleBackColor = True
        '
        'btnAdresseSuchen_R
        '
        Me.btnAdresseSuchen_R.Image = CType(resources.GetObject("btnAdresseSuchen_R.Image"), System.Drawing.Image)
        Me.btnAdresseSuchen_R.Location = New System.Drawing.Point(369, 23)
        Me.btnAdresseSuchen_R.Name = "btnAdresseSuchen_R"
        Me.btnAdresseSuchen_R.Size = New System.Drawing.Size(26, 24)
        Me.btnAdresseSuchen_R.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdresseSuchen_R.EvrovanClickOnEnter = False
        Me.btnAdresseSuchen_R.EvrovanImageKey = "Suchen"
        Me.btnAdresseSuchen_R.TabIndex = 48
        Me.btnAdresseSuchen_R.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.btnAdresseSuchen_R, "Suchen Sie die gewünschte Adresse in Ihrer Adressdatenbank")
        Me.btnAdresseSuchen_R.UseVisualStyleBackColor = True
        '
        'tbxEmail
        '
        Me.tbxEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxEmail.Location = New System.Drawing.Point(164, 277)
        Me.tbxEmail.Name = "tbxEmail"
        Me.tbxEmail.Size = New System.Drawing.Size(231, 20)
        Me.tbxEmail.EvrovanDataBoundProzentBox = False
        Me.tbxEmail.EvrovanFormatEnabled = False
        Me.tbxEmail.EvrovanFormatString = "#,##0.00"
        Me.tbxEmail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxEmail.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxEmail.EvrovanOnFocusTextSelected = False
        Me.tbxEmail.EvrovanProzentAusgabeAktivieren = False
        Me.tbxEmail.EvrovanProzentText = "0,00000"
        Me.tbxEmail.EvrovanSetDefaultValue = True
        Me.tbxEmail.EvrovanWinContextMenuEnabled = True
        Me.tbxEmail.TabIndex = 10
        Me.tbxEmail.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxEmail, "Email")
        '
        'tbxOrt
        '
        Me.tbxOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxOrt.Enabled = False
        Me.tbxOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOrt.Location = New System.Drawing.Point(189, 189)
        Me.tbxOrt.Name = "tbxOrt"
        Me.tbxOrt.Size = New System.Drawing.Size(206, 22)
        Me.tbxOrt.EvrovanDataBoundProzentBox = False
        Me.tbxOrt.EvrovanFormatEnabled = False
        Me.tbxOrt.EvrovanFormatString = "#,##0.00"
        Me.tbxOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOrt.EvrovanOnFocusTextSelected = False
        Me.tbxOrt.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOrt.EvrovanProzentText = "0,00000"
        Me.tbxOrt.EvrovanSetDefaultValue = True
        Me.tbxOrt.EvrovanWinContextMenuEnabled = True
        Me.tbxOrt.TabIndex = 8
        Me.tbxOrt.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxOrt, "Ort")
        '
        'tbxTelefon
        '
        Me.tbxTelefon.Location = New System.Drawing.Point(15, 277)
        Me.tbxTelefon.Name = "tbxTelefon"
        Me.tbxTelefon.Size = New System.Drawing.Size(143, 20)
        Me.tbxTelefon.EvrovanDataBoundProzentBox = False
        Me.tbxTelefon.EvrovanFormatEnabled = False
        Me.tbxTelefon.EvrovanFormatString = "#,##0.00"
        Me.tbxTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTelefon.EvrovanOnFocusTextSelected = False
        Me.tbxTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTelefon.EvrovanProzentText = "0,00000"
        Me.tbxTelefon.EvrovanSetDefaultValue = True
        Me.tbxTelefon.EvrovanWinContextMenuEnabled = True
        Me.tbxTelefon.TabIndex = 9
        Me.tbxTelefon.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxTelefon, "Telefon")
        '
        'tbxPLZ
        '
        Me.tbxPLZ.Enabled = False
        Me.tbxPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPLZ.Location = New System.Drawing.Point(121, 189)
        Me.tbxPLZ.Name = "tbxPLZ"
        Me.tbxPLZ.Size = New System.Drawing.Size(62, 22)
        Me.tbxPLZ.EvrovanDataBoundProzentBox = False
        Me.tbxPLZ.EvrovanFormatEnabled = False
        Me.tbxPLZ.EvrovanFormatString = "#,##0.00"
        Me.tbxPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPLZ.EvrovanOnFocusTextSelected = False
        Me.tbxPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPLZ.EvrovanProzentText = "0,00000"
        Me.tbxPLZ.EvrovanSetDefaultValue = True
        Me.tbxPLZ.EvrovanWinContextMenuEnabled = True
        Me.tbxPLZ.TabIndex = 7
        Me.tbxPLZ.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxPLZ, "PLZ")
        '
        'tbxLand
        '
        Me.tbxLand.Enabled = False
        Me.tbxLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLand.Location = New System.Drawing.Point(86, 189)
        Me.tbxLand.Name = "tbxLand"
        Me.tbxLand.Size = New System.Drawing.Size(29, 22)
        Me.tbxLand.EvrovanDataBoundProzentBox = False
        Me.tbxLand.EvrovanFormatEnabled = False
        Me.tbxLand.EvrovanFormatString = "#,##0.00"
        Me.tbxLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLand.EvrovanOnFocusTextSelected = False
        Me.tbxLand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLand.EvrovanProzentText = "0,00000"
        Me.tbxLand.EvrovanSetDefaultValue = True
        Me.tbxLand.EvrovanWinContextMenuEnabled = True
        Me.tbxLand.TabIndex = 6
        Me.tbxLand.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxLand, "Land")
        '
        'tbxStraße
        '
        Me.tbxStraße.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStraße.Enabled = False
        Me.tbxStraße.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStraße.Location = New System.Drawing.Point(86, 165)
        Me.tbxStraße.Name = "tbxStraße"
        Me.tbxStraße.Size = New System.Drawing.Size(309, 22)
        Me.tbxStraße.EvrovanDataBoundProzentBox = False
        Me.tbxStraße.EvrovanFormatEnabled = False
        Me.tbxStraße.EvrovanFormatString = "#,##0.00"
        Me.tbxStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStraße.EvrovanOnFocusTextSelected = False
        Me.tbxStraße.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStraße.EvrovanProzentText = "0,00000"
        Me.tbxStraße.EvrovanSetDefaultValue = True
        Me.tbxStraße.EvrovanWinContextMenuEnabled = True
        Me.tbxStraße.TabIndex = 5
        Me.tbxStraße.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxStraße, "Straße")
        '
        'tbxName3
        '
        Me.tbxName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName3.Enabled = False
        Me.tbxName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName3.Location = New System.Drawing.Point(86, 137)
        Me.tbxName3.Name = "tbxName3"
        Me.tbxName3.Size = New System.Drawing.Size(309, 22)
        Me.tbxName3.EvrovanDataBoundProzentBox = False
        Me.tbxName3.EvrovanFormatEnabled = False
        Me.tbxName3.EvrovanFormatString = "#,##0.00"
        Me.tbxName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName3.EvrovanOnFocusTextSelected = False
        Me.tbxName3.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName3.EvrovanProzentText = "0,00000"
        Me.tbxName3.EvrovanSetDefaultValue = True
        Me.tbxName3.EvrovanWinContextMenuEnabled = True
        Me.tbxName3.TabIndex = 4
        Me.tbxName3.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName3, "Name3")
        '
        'tbxAnrede
        '
        Me.tbxAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAnrede.Enabled = False
        Me.tbxAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAnrede.Location = New System.Drawing.Point(86, 53)
        Me.tbxAnrede.Name = "tbxAnrede"
        Me.tbxAnrede.Size = New System.Drawing.Size(309, 22)
        Me.tbxAnrede.EvrovanDataBoundProzentBox = False
        Me.tbxAnrede.EvrovanFormatEnabled = False
        Me.tbxAnrede.EvrovanFormatString = "#,##0.00"
        Me.tbxAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnrede.EvrovanOnFocusTextSelected = False
        Me.tbxAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAnrede.EvrovanProzentText = "0,00000"
        Me.tbxAnrede.EvrovanSetDefaultValue = True
        Me.tbxAnrede.EvrovanWinContextMenuEnabled = True
        Me.tbxAnrede.TabIndex = 1
        Me.tbxAnrede.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxAnrede, "Anrede")
        '
        'tbxName2
        '
        Me.tbxName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName2.Enabled = False
        Me.tbxName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName2.Location = New System.Drawing.Point(86, 109)
        Me.tbxName2.Name = "tbxName2"
        Me.tbxName2.Size = New System.Drawing.Size(309, 22)
        Me.tbxName2.EvrovanDataBoundProzentBox = False
        Me.tbxName2.EvrovanFormatEnabled = False
        Me.tbxName2.EvrovanFormatString = "#,##0.00"
        Me.tbxName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName2.EvrovanOnFocusTextSelected = False
        Me.tbxName2.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName2.EvrovanProzentText = "0,00000"
        Me.tbxName2.EvrovanSetDefaultValue = True
        Me.tbxName2.EvrovanWinContextMenuEnabled = True
        Me.tbxName2.TabIndex = 3
        Me.tbxName2.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName2, "Name2")
        '
        'tbxName1
        '
        Me.tbxName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName1.Enabled = False
        Me.tbxName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName1.Location = New System.Drawing.Point(86, 81)
        Me.tbxName1.Name = "tbxName1"
        Me.tbxName1.Size = New System.Drawing.Size(309, 22)
        Me.tbxName1.EvrovanDataBoundProzentBox = False
        Me.tbxName1.EvrovanFormatEnabled = False
        Me.tbxName1.EvrovanFormatString = "#,##0.00"
        Me.tbxName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName1.EvrovanOnFocusTextSelected = False
        Me.tbxName1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName1.EvrovanProzentText = "0,00000"
        Me.tbxName1.EvrovanSetDefaultValue = True
        Me.tbxName1.EvrovanWinContextMenuEnabled = True
        Me.tbxName1.TabIndex = 2
        Me.tbxName1.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxName1, "Name1")
        '
        'tbxSuchname
        '
        Me.tbxSuchname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxSuchname.Enabled = False
        Me.tbxSuchname.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxSuchname.Location = New System.Drawing.Point(86, 26)
        Me.tbxSuchname.Name = "tbxSuchname"
        Me.tbxSuchname.Size = New System.Drawing.Size(205, 22)
        Me.tbxSuchname.EvrovanDataBoundProzentBox = False
        Me.tbxSuchname.EvrovanFormatEnabled = False
        Me.tbxSuchname.EvrovanFormatString = "#,##0.00"
        Me.tbxSuchname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxSuchname.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxSuchname.EvrovanOnFocusTextSelected = False
        Me.tbxSuchname.EvrovanProzentAusgabeAktivieren = False
        Me.tbxSuchname.EvrovanProzentText = "0,00000"
        Me.tbxSuchname.EvrovanSetDefaultValue = True
        Me.tbxSuchname.EvrovanWinContextMenuEnabled = True
        Me.tbxSuchname.TabIndex = 57
        Me.tbxSuchname.Tag = "ADR_Rechnung"
        Me.ToolTip1.SetToolTip(Me.tbxSuchname, "Suchname")
        '
        'tbxKundenNummer
        '
        Me.tbxKundenNummer.Enabled = False
        Me.tbxKundenNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxKundenNummer.Location = New System.Drawing.Point(295, 25)
        Me.tbxKundenNummer.Name = "tbxKundenNummer"
        Me.tbxKundenNummer.Size = New System.Drawing.Size(66, 22)
        Me.tbxKundenNummer.EvrovanDataBoundProzentBox = False
        Me.tbxKundenNummer.EvrovanFormatEnabled = False
        Me.tbxKundenNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxKundenNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKundenNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKundenNummer.EvrovanOnFocusTextSelected = False
        Me.tbxKundenNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxKundenNummer.EvrovanProzentText = "0,00000"
        Me.tbxKundenNummer.EvrovanSetDefaultValue = True
        Me.tbxKundenNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxKundenNummer.TabIndex = 45
        Me.tbxKundenNummer.Tag = "ADR_Baustelle"
        Me.ToolTip1.SetToolTip(Me.tbxKundenNummer, "Kundennummer")
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBeschreibung.Location = New System.Drawing.Point(25, 9)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(794, 46)
        Me.lblBeschreibung.TabIndex = 36
        Me.lblBeschreibung.Text = "Manuelle Adresse - Bitte ordnen Sie die richtige Adresse zu oder klicken Sie auf " & _
            "das Plus um die angezeigte Adresse in Ihre Adressdatenbank zu speichern"
        '
        'grpRechnungsAdresse
        '
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxKundenNummer)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxSuchname)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel3)
        Me.grpRechnungsAdresse.Controls.Add(Me.btnAdresseSuchen_R)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel27)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel28)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel29)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel30)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel31)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel32)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxEmail)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxOrt)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxTelefon)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxPLZ)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxLand)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxStraße)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName3)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxAnrede)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName2)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName1)
        Me.grpRechnungsAdresse.Location = New System.Drawing.Point(412, 85)
        Me.grpRechnungsAdresse.Name = "grpRechnungsAdresse"
        Me.grpRechnungsAdresse.Size = New System.Drawing.Size(407, 259)
        Me.grpRechnungsAdresse.EvrovanScalingEnabled = True
        Me.grpRechnungsAdresse.TabIndex = 38
        Me.grpRechnungsAdresse.TabStop = False
        Me.grpRechnungsAdresse.Text = "Rechnungsadresse"
        Me.grpRechnungsAdresse.Visible = False
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(6, 193)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 56
        Me.EvrovanLabel3.Text = "L / PLZ / Ort"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel27
        '
        Me.EvrovanLabel27.Location = New System.Drawing.Point(32, 165)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel27.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 55
        Me.EvrovanLabel27.Text = "Straße"
        '
        'EvrovanLabel28
        '
        Me.EvrovanLabel28.Location = New System.Drawing.Point(32, 137)
        Me.EvrovanLabel28.Name = "EvrovanLabel28"
        Me.EvrovanLabel28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel28.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel28.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel28.TabIndex = 54
        Me.EvrovanLabel28.Text = "Name3"
        '
        'EvrovanLabel29
        '
        Me.EvrovanLabel29.Location = New System.Drawing.Point(32, 109)
        Me.EvrovanLabel29.Name = "EvrovanLabel29"
        Me.EvrovanLabel29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel29.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel29.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel29.TabIndex = 53
        Me.EvrovanLabel29.Text = "Name2"
        '
        'EvrovanLabel30
        '
        Me.EvrovanLabel30.Location = New System.Drawing.Point(32, 81)
        Me.EvrovanLabel30.Name = "EvrovanLabel30"
        Me.EvrovanLabel30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel30.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel30.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel30.TabIndex = 52
        Me.EvrovanLabel30.Text = "Name1"
        '
        'EvrovanLabel31
        '
        Me.EvrovanLabel31.Location = New System.Drawing.Point(32, 53)
        Me.EvrovanLabel31.Name = "EvrovanLabel31"
        Me.EvrovanLabel31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel31.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel31.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel31.TabIndex = 51
        Me.EvrovanLabel31.Text = "Anrede"
        '
        'EvrovanLabel32
        '
        Me.EvrovanLabel32.Location = New System.Drawing.Point(15, 29)
        Me.EvrovanLabel32.Name = "EvrovanLabel32"
        Me.EvrovanLabel32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel32.Size = New System.Drawing.Size(65, 13)
        Me.EvrovanLabel32.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel32.TabIndex = 50
        Me.EvrovanLabel32.Text = "Suchname"
        '
        'chkRgAdrAnzeigen
        '
        Me.chkRgAdrAnzeigen.AutoSize = True
        Me.chkRgAdrAnzeigen.Location = New System.Drawing.Point(227, 383)
        Me.chkRgAdrAnzeigen.Name = "chkRgAdrAnzeigen"
        Me.chkRgAdrAnzeigen.Size = New System.Drawing.Size(179, 17)
        Me.chkRgAdrAnzeigen.TabIndex = 39
        Me.chkRgAdrAnzeigen.Text = "abweichend Rechnungsadresse"
        Me.chkRgAdrAnzeigen.UseVisualStyleBackColor = True
        '
        'Warenkorb_AdressePrüfen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(874, 412)
        Me.Controls.Add(Me.chkRgAdrAnzeigen)
        Me.Controls.Add(Me.grpRechnungsAdresse)
        Me.Controls.Add(Me.lblBeschreibung)
        Me.Controls.Add(Me.btnWeiter)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnPlusAdr_Baustelle)
        Me.Name = "Warenkorb_AdressePrüfen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -4
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.grpRechnungsAdresse.ResumeLayout(False)
        Me.grpRechnungsAdresse.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cbxBaustelleAdr As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents tbxEmail_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxOrt_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxTelefon_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPLZ_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxLand_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxStraße_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName3_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAnrede_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnPlusAdr_Baustelle As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxName2_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName1_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnWeiter As System.Windows.Forms.Button
    Friend WithEvents tbxKundennummer_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblBeschreibung As System.Windows.Forms.Label
    Friend WithEvents lblTelefon As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblStrasse As Quatero.Controls.evrovanLabel
    Friend WithEvents lblName3 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblName2 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblName1 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblAnrede As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAdresseSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpRechnungsAdresse As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAdresseSuchen_R As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel27 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel28 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel29 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel30 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel31 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel32 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxEmail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxTelefon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkRgAdrAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents tbxSuchname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxKundenNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxHandy_B As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxFax_B As Quatero.Controls.EvrovanTextBox
End Class
