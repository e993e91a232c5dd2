<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwMahneinstellungen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtZinsen_3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtGebühren_3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtKrenztage_3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtZinsen_2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtGebühren_2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtKrenztage_2 = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtZinsen_1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtGebühren_1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtKrenztage_1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton5 = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.grpMahngebühren = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.ctlVorlageAuswahl = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeRadMahnSachbearbeiter = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.radDTAUS1 = New Quatero.Controls.EvrovanRadioButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkExtBemerkung = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.grpMahngebühren.SuspendLayout()
        Me.VorgabeRadMahnSachbearbeiter.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.txtZinsen_3)
        Me.GroupBox2.Controls.Add(Me.txtGebühren_3)
        Me.GroupBox2.Controls.Add(Me.txtKrenztage_3)
        Me.GroupBox2.Controls.Add(Me.txtZinsen_2)
        Me.GroupBox2.Controls.Add(Me.txtGebühren_2)
        Me.GroupBox2.Controls.Add(Me.txtKrenztage_2)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtZinsen_1)
        Me.GroupBox2.Controls.Add(Me.txtGebühren_1)
        Me.GroupBox2.Controls.Add(Me.txtKrenztage_1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(552, 149)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Mahneinstellungen"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(378, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(15, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "%"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(275, 106)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 13)
        Me.Label9.TabIndex = 25
        Me.Label9.Text = "%"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(174, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "%"
        '
        'txtZinsen_3
        '
        Me.txtZinsen_3.Location = New System.Drawing.Point(309, 103)
        Me.txtZinsen_3.Name = "txtZinsen_3"
        Me.txtZinsen_3.Size = New System.Drawing.Size(67, 20)
        Me.txtZinsen_3.EvrovanDataBoundProzentBox = False
        Me.txtZinsen_3.EvrovanFormatEnabled = True
        Me.txtZinsen_3.EvrovanFormatString = "#,##0.00"
        Me.txtZinsen_3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZinsen_3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZinsen_3.EvrovanOnFocusTextSelected = False
        Me.txtZinsen_3.EvrovanProzentAusgabeAktivieren = False
        Me.txtZinsen_3.EvrovanProzentText = "0,00000"
        Me.txtZinsen_3.EvrovanSetDefaultValue = True
        Me.txtZinsen_3.EvrovanWinContextMenuEnabled = True
        Me.txtZinsen_3.TabIndex = 23
        Me.txtZinsen_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGebühren_3
        '
        Me.txtGebühren_3.Location = New System.Drawing.Point(309, 77)
        Me.txtGebühren_3.Name = "txtGebühren_3"
        Me.txtGebühren_3.Size = New System.Drawing.Size(67, 20)
        Me.txtGebühren_3.EvrovanDataBoundProzentBox = False
        Me.txtGebühren_3.EvrovanFormatEnabled = True
        Me.txtGebühren_3.EvrovanFormatString = "#,##0.00"
        Me.txtGebühren_3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGebühren_3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGebühren_3.EvrovanOnFocusTextSelected = False
        Me.txtGebühren_3.EvrovanProzentAusgabeAktivieren = False
        Me.txtGebühren_3.EvrovanProzentText = "0,00000"
        Me.txtGebühren_3.EvrovanSetDefaultValue = True
        Me.txtGebühren_3.EvrovanWinContextMenuEnabled = True
        Me.txtGebühren_3.TabIndex = 22
        Me.txtGebühren_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKrenztage_3
        '
        Me.txtKrenztage_3.Location = New System.Drawing.Point(309, 51)
        Me.txtKrenztage_3.Name = "txtKrenztage_3"
        Me.txtKrenztage_3.Size = New System.Drawing.Size(67, 20)
        Me.txtKrenztage_3.EvrovanDataBoundProzentBox = False
        Me.txtKrenztage_3.EvrovanFormatEnabled = False
        Me.txtKrenztage_3.EvrovanFormatString = "#,##0.00"
        Me.txtKrenztage_3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKrenztage_3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrenztage_3.EvrovanOnFocusTextSelected = False
        Me.txtKrenztage_3.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrenztage_3.EvrovanProzentText = "0,00000"
        Me.txtKrenztage_3.EvrovanSetDefaultValue = True
        Me.txtKrenztage_3.EvrovanWinContextMenuEnabled = True
        Me.txtKrenztage_3.TabIndex = 21
        Me.txtKrenztage_3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZinsen_2
        '
        Me.txtZinsen_2.Location = New System.Drawing.Point(208, 103)
        Me.txtZinsen_2.Name = "txtZinsen_2"
        Me.txtZinsen_2.Size = New System.Drawing.Size(67, 20)
        Me.txtZinsen_2.EvrovanDataBoundProzentBox = False
        Me.txtZinsen_2.EvrovanFormatEnabled = True
        Me.txtZinsen_2.EvrovanFormatString = "#,##0.00"
        Me.txtZinsen_2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZinsen_2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZinsen_2.EvrovanOnFocusTextSelected = False
        Me.txtZinsen_2.EvrovanProzentAusgabeAktivieren = False
        Me.txtZinsen_2.EvrovanProzentText = "0,00000"
        Me.txtZinsen_2.EvrovanSetDefaultValue = True
        Me.txtZinsen_2.EvrovanWinContextMenuEnabled = True
        Me.txtZinsen_2.TabIndex = 20
        Me.txtZinsen_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGebühren_2
        '
        Me.txtGebühren_2.Location = New System.Drawing.Point(208, 77)
        Me.txtGebühren_2.Name = "txtGebühren_2"
        Me.txtGebühren_2.Size = New System.Drawing.Size(67, 20)
        Me.txtGebühren_2.EvrovanDataBoundProzentBox = False
        Me.txtGebühren_2.EvrovanFormatEnabled = True
        Me.txtGebühren_2.EvrovanFormatString = "#,##0.00"
        Me.txtGebühren_2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGebühren_2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGebühren_2.EvrovanOnFocusTextSelected = False
        Me.txtGebühren_2.EvrovanProzentAusgabeAktivieren = False
        Me.txtGebühren_2.EvrovanProzentText = "0,00000"
        Me.txtGebühren_2.EvrovanSetDefaultValue = True
        Me.txtGebühren_2.EvrovanWinContextMenuEnabled = True
        Me.txtGebühren_2.TabIndex = 19
        Me.txtGebühren_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKrenztage_2
        '
        Me.txtKrenztage_2.Location = New System.Drawing.Point(208, 51)
        Me.txtKrenztage_2.Name = "txtKrenztage_2"
        Me.txtKrenztage_2.Size = New System.Drawing.Size(67, 20)
        Me.txtKrenztage_2.EvrovanDataBoundProzentBox = False
        Me.txtKrenztage_2.EvrovanFormatEnabled = False
        Me.txtKrenztage_2.EvrovanFormatString = "#,##0.00"
        Me.txtKrenztage_2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKrenztage_2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrenztage_2.EvrovanOnFocusTextSelected = False
        Me.txtKrenztage_2.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrenztage_2.EvrovanProzentText = "0,00000"
        Me.txtKrenztage_2.EvrovanSetDefaultValue = True
        Me.txtKrenztage_2.EvrovanWinContextMenuEnabled = True
        Me.txtKrenztage_2.TabIndex = 18
        Me.txtKrenztage_2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(302, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(83, 17)
        Me.Label6.TabIndex = 17
        Me.Label6.Text = "3. Mahnung"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(201, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(83, 17)
        Me.Label5.TabIndex = 16
        Me.Label5.Text = "2. Mahnung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(100, 26)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(83, 17)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "1. Mahnung"
        '
        'txtZinsen_1
        '
        Me.txtZinsen_1.Location = New System.Drawing.Point(107, 103)
        Me.txtZinsen_1.Name = "txtZinsen_1"
        Me.txtZinsen_1.Size = New System.Drawing.Size(67, 20)
        Me.txtZinsen_1.EvrovanDataBoundProzentBox = False
        Me.txtZinsen_1.EvrovanFormatEnabled = True
        Me.txtZinsen_1.EvrovanFormatString = "#,##0.00"
        Me.txtZinsen_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZinsen_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZinsen_1.EvrovanOnFocusTextSelected = False
        Me.txtZinsen_1.EvrovanProzentAusgabeAktivieren = False
        Me.txtZinsen_1.EvrovanProzentText = "0,00000"
        Me.txtZinsen_1.EvrovanSetDefaultValue = True
        Me.txtZinsen_1.EvrovanWinContextMenuEnabled = True
        Me.txtZinsen_1.TabIndex = 14
        Me.txtZinsen_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtGebühren_1
        '
        Me.txtGebühren_1.Location = New System.Drawing.Point(107, 77)
        Me.txtGebühren_1.Name = "txtGebühren_1"
        Me.txtGebühren_1.Size = New System.Drawing.Size(67, 20)
        Me.txtGebühren_1.EvrovanDataBoundProzentBox = False
        Me.txtGebühren_1.EvrovanFormatEnabled = True
        Me.txtGebühren_1.EvrovanFormatString = "#,##0.00"
        Me.txtGebühren_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGebühren_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGebühren_1.EvrovanOnFocusTextSelected = False
        Me.txtGebühren_1.EvrovanProzentAusgabeAktivieren = False
        Me.txtGebühren_1.EvrovanProzentText = "0,00000"
        Me.txtGebühren_1.EvrovanSetDefaultValue = True
        Me.txtGebühren_1.EvrovanWinContextMenuEnabled = True
        Me.txtGebühren_1.TabIndex = 13
        Me.txtGebühren_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtKrenztage_1
        '
        Me.txtKrenztage_1.Location = New System.Drawing.Point(107, 51)
        Me.txtKrenztage_1.Name = "txtKrenztage_1"
        Me.txtKrenztage_1.Size = New System.Drawing.Size(67, 20)
        Me.txtKrenztage_1.EvrovanDataBoundProzentBox = False
        Me.txtKrenztage_1.EvrovanFormatEnabled = False
        Me.txtKrenztage_1.EvrovanFormatString = "#,##0.00"
        Me.txtKrenztage_1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKrenztage_1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrenztage_1.EvrovanOnFocusTextSelected = False
        Me.txtKrenztage_1.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrenztage_1.EvrovanProzentText = "0,00000"
        Me.txtKrenztage_1.EvrovanSetDefaultValue = True
        Me.txtKrenztage_1.EvrovanWinContextMenuEnabled = True
        Me.txtKrenztage_1.TabIndex = 12
        Me.txtKrenztage_1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 17)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Zinsen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(19, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(78, 17)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Gebühren"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 54)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Karenztage"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.VorgabeRadGroup1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.grpMahngebühren)
        Me.GroupBox1.Controls.Add(Me.ctlVorlageAuswahl)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.VorgabeRadMahnSachbearbeiter)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkExtBemerkung)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 167)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(552, 349)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Drucken"
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton4)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton5)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(22, 264)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(379, 74)
        Me.VorgabeRadGroup1.TabIndex = 61
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "0"
        Me.VorgabeRadGroup1.VorgabeInfoText = "Bestimmt ob beim Mahnungsdruck die Debitor Adresse oder die Postanschrift des Vor" & _
            "gangs verwendet wird"
        Me.VorgabeRadGroup1.VorgabeKey = "DebiMahn_VorgangAnschrift"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(6, 42)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(272, 26)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton4.TabIndex = 2
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "Postanschrift des Vorgangs verwenden"
        Me.EvrovanRadioButton4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton5
        '
        Me.EvrovanRadioButton5.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton5.Location = New System.Drawing.Point(17, 19)
        Me.EvrovanRadioButton5.Name = "EvrovanRadioButton5"
        Me.EvrovanRadioButton5.Size = New System.Drawing.Size(261, 17)
        Me.EvrovanRadioButton5.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton5.TabIndex = 1
        Me.EvrovanRadioButton5.TabStop = True
        Me.EvrovanRadioButton5.Text = "Debitor Adresse verwenden"
        Me.EvrovanRadioButton5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton5.UseVisualStyleBackColor = True
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(19, 74)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(241, 31)
        Me.VorgabeCheckBox2.TabIndex = 59
        Me.VorgabeCheckBox2.Text = "Bei 3. Mahnung erneut drucken Verzugszinsen neu berechnen"
        Me.VorgabeCheckBox2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Beim erneuten drucken der 3. Mahnung werden die Verzugszinsen auf das neue Mahnd" & _
            "atum berechnet."
        Me.VorgabeCheckBox2.VorgabeKey = "DebiMahn_VerzugszinsenNeuBerech"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'grpMahngebühren
        '
        Me.grpMahngebühren.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpMahngebühren.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpMahngebühren.Location = New System.Drawing.Point(22, 185)
        Me.grpMahngebühren.Name = "grpMahngebühren"
        Me.grpMahngebühren.Size = New System.Drawing.Size(379, 74)
        Me.grpMahngebühren.TabIndex = 58
        Me.grpMahngebühren.TabStop = False
        Me.grpMahngebühren.VorgabeDefaultValue = "1"
        Me.grpMahngebühren.VorgabeInfoText = "Entscheidet ob die Mahngebühren bei einem Mahnungsausdruck von mehreren Rechnunge" & _
            "n des selben Kunden ausummiert werden oder nicht."
        Me.grpMahngebühren.VorgabeKey = "MahngebührenBerechnung"
        Me.grpMahngebühren.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.grpMahngebühren.VorgabeSelectedValue = -1
        Me.grpMahngebühren.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(28, 42)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(250, 26)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton2.TabIndex = 2
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "Mahngebühren pro Mahnung"
        Me.EvrovanRadioButton2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(28, 19)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(250, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton3.TabIndex = 1
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Mahngebühren pro Rechnung"
        Me.EvrovanRadioButton3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'ctlVorlageAuswahl
        '
        Me.ctlVorlageAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.ctlVorlageAuswahl.Location = New System.Drawing.Point(245, 23)
        Me.ctlVorlageAuswahl.Name = "ctlVorlageAuswahl"
        Me.ctlVorlageAuswahl.Size = New System.Drawing.Size(195, 24)
        Me.ctlVorlageAuswahl.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlVorlageAuswahl.evrovanFormNummer = DRKE_MAHNUNG
        Me.ctlVorlageAuswahl.evrovanLokalerPfad = "C:\Users\Benutzer\Documents\Quatero\"
        Me.ctlVorlageAuswahl.evrovanNurVorlagenDerFormNummer = True
        Me.ctlVorlageAuswahl.evrovanVorlageNr = 1
        Me.ctlVorlageAuswahl.TabIndex = 57
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(94, 49)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(166, 21)
        Me.VorgabeCheckBox1.TabIndex = 56
        Me.VorgabeCheckBox1.Text = "Externe Bemerkung drucken"
        Me.VorgabeCheckBox1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Das externe Bemerkung Feld auf die Mahnung drucken."
        Me.VorgabeCheckBox1.VorgabeKey = "chkMitExtBemerkung"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeRadMahnSachbearbeiter
        '
        Me.VorgabeRadMahnSachbearbeiter.Controls.Add(Me.EvrovanRadioButton1)
        Me.VorgabeRadMahnSachbearbeiter.Controls.Add(Me.radDTAUS1)
        Me.VorgabeRadMahnSachbearbeiter.Location = New System.Drawing.Point(22, 111)
        Me.VorgabeRadMahnSachbearbeiter.Name = "VorgabeRadMahnSachbearbeiter"
        Me.VorgabeRadMahnSachbearbeiter.Size = New System.Drawing.Size(379, 74)
        Me.VorgabeRadMahnSachbearbeiter.TabIndex = 55
        Me.VorgabeRadMahnSachbearbeiter.TabStop = False
        Me.VorgabeRadMahnSachbearbeiter.VorgabeDefaultValue = "1"
        Me.VorgabeRadMahnSachbearbeiter.VorgabeInfoText = "Sachbearbeiter der auf Mahnung gedruckt werden soll."
        Me.VorgabeRadMahnSachbearbeiter.VorgabeKey = "MahnungSachbearbeiterEinstellungen"
        Me.VorgabeRadMahnSachbearbeiter.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeRadMahnSachbearbeiter.VorgabeSelectedValue = -1
        Me.VorgabeRadMahnSachbearbeiter.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(17, 42)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(261, 26)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton1.TabIndex = 2
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Sachbearbeiter auswählen"
        Me.EvrovanRadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'radDTAUS1
        '
        Me.radDTAUS1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radDTAUS1.Location = New System.Drawing.Point(28, 19)
        Me.radDTAUS1.Name = "radDTAUS1"
        Me.radDTAUS1.Size = New System.Drawing.Size(250, 17)
        Me.radDTAUS1.EvrovanRadionButtonValue = 1
        Me.radDTAUS1.TabIndex = 1
        Me.radDTAUS1.TabStop = True
        Me.radDTAUS1.Text = "Sachbearbeiter von Rechnung übernehmen"
        Me.radDTAUS1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radDTAUS1.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(177, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 18)
        Me.Label7.TabIndex = 33
        Me.Label7.Text = "Vorlage"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkExtBemerkung
        '
        Me.chkExtBemerkung.BackColor = System.Drawing.Color.Red
        Me.chkExtBemerkung.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkExtBemerkung.Location = New System.Drawing.Point(328, 84)
        Me.chkExtBemerkung.Name = "chkExtBemerkung"
        Me.chkExtBemerkung.Size = New System.Drawing.Size(166, 21)
        Me.chkExtBemerkung.TabIndex = 0
        Me.chkExtBemerkung.Text = ".Net Druckengine"
        Me.chkExtBemerkung.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.chkExtBemerkung.UseVisualStyleBackColor = False
        Me.chkExtBemerkung.Visible = False
        Me.chkExtBemerkung.VorgabeDefaultValue = "0"
        Me.chkExtBemerkung.VorgabeInfoText = "Über neue schnellere .Net Druckengine die Mahnungen drucken."
        Me.chkExtBemerkung.VorgabeKey = "DebiMahn_NetDrke"
        Me.chkExtBemerkung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.chkExtBemerkung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'DebiVerwMahneinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(576, 529)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "DebiVerwMahneinstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.grpMahngebühren.ResumeLayout(False)
        Me.VorgabeRadMahnSachbearbeiter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKrenztage_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZinsen_3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtGebühren_3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtKrenztage_3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZinsen_2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtGebühren_2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtKrenztage_2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtZinsen_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtGebühren_1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkExtBemerkung As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents VorgabeRadMahnSachbearbeiter As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radDTAUS1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents ctlVorlageAuswahl As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents grpMahngebühren As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton5 As Quatero.Controls.EvrovanRadioButton
End Class
