<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrAnlegenKlein
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrAnlegenKlein))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbUnterGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.txtSuchName = New Quatero.Controls.EvrovanTextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.lblNummer = New System.Windows.Forms.Label()
        Me.grpErweitert = New System.Windows.Forms.GroupBox()
        Me.cmbSachbearbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtMobil = New Quatero.Controls.EvrovanTextBox()
        Me.lblMobil = New System.Windows.Forms.Label()
        Me.txtEmail = New Quatero.Controls.EvrovanTextBox()
        Me.lbleMail = New System.Windows.Forms.Label()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtTelefon = New Quatero.Controls.EvrovanTextBox()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtName3 = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnPLZOrtAuswahl = New Quatero.Controls.EvrovanButton()
        Me.btnName1Wechsel = New Quatero.Controls.EvrovanButton()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtLand = New Quatero.Controls.EvrovanTextBox()
        Me.lblPLZOrt = New System.Windows.Forms.Label()
        Me.txtStraße = New Quatero.Controls.EvrovanTextBox()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.cmbAnrede = New Quatero.Controls.EvrovanComboBox()
        Me.txtzuHd = New Quatero.Controls.EvrovanTextBox()
        Me.lblzuHd = New System.Windows.Forms.Label()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.bsAdr = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.grpErweitert.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bsAdr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cmbUnterGruppe)
        Me.GroupBox1.Controls.Add(Me.txtSuchName)
        Me.GroupBox1.Controls.Add(Me.lblName1)
        Me.GroupBox1.Controls.Add(Me.txtNummer)
        Me.GroupBox1.Controls.Add(Me.lblNummer)
        Me.GroupBox1.Location = New System.Drawing.Point(14, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(654, 74)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Adresse"
        '
        'cmbUnterGruppe
        '
        Me.cmbUnterGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnterGruppe.FormattingEnabled = True
        Me.cmbUnterGruppe.Location = New System.Drawing.Point(200, 19)
        Me.cmbUnterGruppe.Name = "cmbUnterGruppe"
        Me.cmbUnterGruppe.Size = New System.Drawing.Size(136, 21)
        Me.cmbUnterGruppe.TabIndex = 1
        Me.cmbUnterGruppe.TabStop = False
        '
        'txtSuchName
        '
        Me.txtSuchName.Location = New System.Drawing.Point(94, 46)
        Me.txtSuchName.MaxLength = 30
        Me.txtSuchName.Name = "txtSuchName"
        Me.txtSuchName.Size = New System.Drawing.Size(242, 20)
        Me.txtSuchName.EvrovanDataBoundProzentBox = False
        Me.txtSuchName.EvrovanFormatEnabled = False
        Me.txtSuchName.EvrovanFormatString = "#,##0.00"
        Me.txtSuchName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchName.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchName.EvrovanOnFocusTextSelected = False
        Me.txtSuchName.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchName.EvrovanProzentText = "0,00000"
        Me.txtSuchName.EvrovanSetDefaultValue = True
        Me.txtSuchName.EvrovanWinContextMenuEnabled = True
        Me.txtSuchName.TabIndex = 3
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(10, 49)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(78, 13)
        Me.lblName1.TabIndex = 6
        Me.lblName1.Text = "Suchname"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNummer
        '
        Me.txtNummer.Location = New System.Drawing.Point(94, 19)
        Me.txtNummer.MaxLength = 10
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.Size = New System.Drawing.Size(100, 20)
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.EvrovanOnFocusTextSelected = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.EvrovanSetDefaultValue = True
        Me.txtNummer.EvrovanWinContextMenuEnabled = False
        Me.txtNummer.TabIndex = 0
        '
        'lblNummer
        '
        Me.lblNummer.Location = New System.Drawing.Point(7, 22)
        Me.lblNummer.Name = "lblNummer"
        Me.lblNummer.Size = New System.Drawing.Size(81, 13)
        Me.lblNummer.TabIndex = 4
        Me.lblNummer.Text = "Nummer"
        Me.lblNummer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpErweitert
        '
        Me.grpErweitert.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpErweitert.Controls.Add(Me.cmbSachbearbeiter)
        Me.grpErweitert.Controls.Add(Me.Label3)
        Me.grpErweitert.Location = New System.Drawing.Point(14, 320)
        Me.grpErweitert.Name = "grpErweitert"
        Me.grpErweitert.Size = New System.Drawing.Size(654, 55)
        Me.grpErweitert.TabIndex = 30
        Me.grpErweitert.TabStop = False
        Me.grpErweitert.Text = "Erweitert"
        '
        'cmbSachbearbeiter
        '
        Me.cmbSachbearbeiter.FormattingEnabled = True
        Me.cmbSachbearbeiter.Location = New System.Drawing.Point(94, 19)
        Me.cmbSachbearbeiter.MaxLength = 30
        Me.cmbSachbearbeiter.Name = "cmbSachbearbeiter"
        Me.cmbSachbearbeiter.Size = New System.Drawing.Size(210, 21)
        Me.cmbSachbearbeiter.TabIndex = 32
        Me.cmbSachbearbeiter.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Sachbearbeiter"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 54.36747!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 45.63253!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(11, 92)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(660, 224)
        Me.TableLayoutPanel1.TabIndex = 31
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtMobil)
        Me.GroupBox2.Controls.Add(Me.lblMobil)
        Me.GroupBox2.Controls.Add(Me.txtEmail)
        Me.GroupBox2.Controls.Add(Me.lbleMail)
        Me.GroupBox2.Controls.Add(Me.txtFax)
        Me.GroupBox2.Controls.Add(Me.lblFax)
        Me.GroupBox2.Controls.Add(Me.txtTelefon)
        Me.GroupBox2.Controls.Add(Me.lblTel)
        Me.GroupBox2.Location = New System.Drawing.Point(361, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 218)
        Me.GroupBox2.TabIndex = 30
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kontakt"
        '
        'txtMobil
        '
        Me.txtMobil.Location = New System.Drawing.Point(61, 71)
        Me.txtMobil.MaxLength = 80
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(219, 20)
        Me.txtMobil.EvrovanDataBoundProzentBox = False
        Me.txtMobil.EvrovanFormatEnabled = False
        Me.txtMobil.EvrovanFormatString = "#,##0.00"
        Me.txtMobil.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMobil.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMobil.EvrovanOnFocusTextSelected = False
        Me.txtMobil.EvrovanProzentAusgabeAktivieren = False
        Me.txtMobil.EvrovanProzentText = "0,00000"
        Me.txtMobil.EvrovanSetDefaultValue = True
        Me.txtMobil.EvrovanWinContextMenuEnabled = True
        Me.txtMobil.TabIndex = 22
        '
        'lblMobil
        '
        Me.lblMobil.Location = New System.Drawing.Point(18, 74)
        Me.lblMobil.Name = "lblMobil"
        Me.lblMobil.Size = New System.Drawing.Size(37, 13)
        Me.lblMobil.TabIndex = 17
        Me.lblMobil.Text = "Mobil"
        Me.lblMobil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(61, 97)
        Me.txtEmail.MaxLength = 80
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(219, 20)
        Me.txtEmail.EvrovanDataBoundProzentBox = False
        Me.txtEmail.EvrovanFormatEnabled = False
        Me.txtEmail.EvrovanFormatString = "#,##0.00"
        Me.txtEmail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEmail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEmail.EvrovanOnFocusTextSelected = False
        Me.txtEmail.EvrovanProzentAusgabeAktivieren = False
        Me.txtEmail.EvrovanProzentText = "0,00000"
        Me.txtEmail.EvrovanSetDefaultValue = True
        Me.txtEmail.EvrovanWinContextMenuEnabled = True
        Me.txtEmail.TabIndex = 23
        '
        'lbleMail
        '
        Me.lbleMail.Location = New System.Drawing.Point(14, 100)
        Me.lbleMail.Name = "lbleMail"
        Me.lbleMail.Size = New System.Drawing.Size(41, 13)
        Me.lbleMail.TabIndex = 14
        Me.lbleMail.Text = "E-Mail"
        Me.lbleMail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(61, 45)
        Me.txtFax.MaxLength = 80
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(219, 20)
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = True
        Me.txtFax.TabIndex = 21
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(26, 48)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(29, 13)
        Me.lblFax.TabIndex = 12
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTelefon
        '
        Me.txtTelefon.Location = New System.Drawing.Point(61, 19)
        Me.txtTelefon.MaxLength = 80
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(219, 20)
        Me.txtTelefon.EvrovanDataBoundProzentBox = False
        Me.txtTelefon.EvrovanFormatEnabled = False
        Me.txtTelefon.EvrovanFormatString = "#,##0.00"
        Me.txtTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTelefon.EvrovanOnFocusTextSelected = False
        Me.txtTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.txtTelefon.EvrovanProzentText = "0,00000"
        Me.txtTelefon.EvrovanSetDefaultValue = True
        Me.txtTelefon.EvrovanWinContextMenuEnabled = True
        Me.txtTelefon.TabIndex = 20
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(7, 22)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(48, 13)
        Me.lblTel.TabIndex = 10
        Me.lblTel.Text = "Telefon"
        Me.lblTel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtName3)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.btnPLZOrtAuswahl)
        Me.GroupBox3.Controls.Add(Me.btnName1Wechsel)
        Me.GroupBox3.Controls.Add(Me.txtOrt)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.txtPLZ)
        Me.GroupBox3.Controls.Add(Me.txtLand)
        Me.GroupBox3.Controls.Add(Me.lblPLZOrt)
        Me.GroupBox3.Controls.Add(Me.txtStraße)
        Me.GroupBox3.Controls.Add(Me.lblStraße)
        Me.GroupBox3.Controls.Add(Me.cmbAnrede)
        Me.GroupBox3.Controls.Add(Me.txtzuHd)
        Me.GroupBox3.Controls.Add(Me.lblzuHd)
        Me.GroupBox3.Controls.Add(Me.txtName2)
        Me.GroupBox3.Controls.Add(Me.lblName2)
        Me.GroupBox3.Controls.Add(Me.txtName1)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.lblAnrede)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(352, 218)
        Me.GroupBox3.TabIndex = 29
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Anschrift"
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(94, 98)
        Me.txtName3.MaxLength = 2147483646
        Me.txtName3.Name = "txtName3"
        Me.txtName3.Size = New System.Drawing.Size(242, 20)
        Me.txtName3.EvrovanDataBoundProzentBox = False
        Me.txtName3.EvrovanFormatEnabled = False
        Me.txtName3.EvrovanFormatString = "#,##0.00"
        Me.txtName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName3.EvrovanOnFocusTextSelected = False
        Me.txtName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtName3.EvrovanProzentText = "0,00000"
        Me.txtName3.EvrovanSetDefaultValue = True
        Me.txtName3.EvrovanWinContextMenuEnabled = True
        Me.txtName3.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(13, 101)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(75, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Name 3"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnPLZOrtAuswahl
        '
        Me.btnPLZOrtAuswahl.Location = New System.Drawing.Point(310, 174)
        Me.btnPLZOrtAuswahl.Name = "btnPLZOrtAuswahl"
        Me.btnPLZOrtAuswahl.Size = New System.Drawing.Size(26, 24)
        Me.btnPLZOrtAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPLZOrtAuswahl.EvrovanClickOnEnter = False
        Me.btnPLZOrtAuswahl.EvrovanImageKey = ""
        Me.btnPLZOrtAuswahl.TabIndex = 27
        Me.btnPLZOrtAuswahl.TabStop = False
        Me.btnPLZOrtAuswahl.Text = "..."
        Me.btnPLZOrtAuswahl.UseVisualStyleBackColor = True
        '
        'btnName1Wechsel
        '
        Me.btnName1Wechsel.Image = CType(resources.GetObject("btnName1Wechsel.Image"), System.Drawing.Image)
        Me.btnName1Wechsel.Location = New System.Drawing.Point(310, 44)
        Me.btnName1Wechsel.Name = "btnName1Wechsel"
        Me.btnName1Wechsel.Size = New System.Drawing.Size(26, 24)
        Me.btnName1Wechsel.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnName1Wechsel.EvrovanClickOnEnter = False
        Me.btnName1Wechsel.EvrovanImageKey = "PfeilRechtsNachLinksBogen"
        Me.btnName1Wechsel.TabIndex = 24
        Me.btnName1Wechsel.TabStop = False
        Me.btnName1Wechsel.UseVisualStyleBackColor = True
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(189, 176)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(115, 20)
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
        Me.txtOrt.TabIndex = 19
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(119, 179)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "-"
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(129, 176)
        Me.txtPLZ.MaxLength = 6
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(54, 20)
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
        Me.txtPLZ.TabIndex = 18
        '
        'txtLand
        '
        Me.txtLand.Location = New System.Drawing.Point(94, 176)
        Me.txtLand.MaxLength = 3
        Me.txtLand.Name = "txtLand"
        Me.txtLand.Size = New System.Drawing.Size(25, 20)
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
        Me.txtLand.TabIndex = 17
        Me.txtLand.TabStop = False
        '
        'lblPLZOrt
        '
        Me.lblPLZOrt.Location = New System.Drawing.Point(13, 179)
        Me.lblPLZOrt.Name = "lblPLZOrt"
        Me.lblPLZOrt.Size = New System.Drawing.Size(75, 13)
        Me.lblPLZOrt.TabIndex = 19
        Me.lblPLZOrt.Text = "PLZ Ort"
        Me.lblPLZOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(94, 150)
        Me.txtStraße.MaxLength = 40
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.Size = New System.Drawing.Size(242, 20)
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
        Me.txtStraße.TabIndex = 16
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(19, 153)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(69, 13)
        Me.lblStraße.TabIndex = 17
        Me.lblStraße.Text = "Straße"
        Me.lblStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAnrede
        '
        Me.cmbAnrede.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAnrede.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAnrede.FormattingEnabled = True
        Me.cmbAnrede.Location = New System.Drawing.Point(94, 20)
        Me.cmbAnrede.MaxLength = 30
        Me.cmbAnrede.Name = "cmbAnrede"
        Me.cmbAnrede.Size = New System.Drawing.Size(242, 21)
        Me.cmbAnrede.TabIndex = 10
        '
        'txtzuHd
        '
        Me.txtzuHd.Location = New System.Drawing.Point(94, 125)
        Me.txtzuHd.MaxLength = 30
        Me.txtzuHd.Name = "txtzuHd"
        Me.txtzuHd.Size = New System.Drawing.Size(242, 20)
        Me.txtzuHd.EvrovanDataBoundProzentBox = False
        Me.txtzuHd.EvrovanFormatEnabled = False
        Me.txtzuHd.EvrovanFormatString = "#,##0.00"
        Me.txtzuHd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtzuHd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtzuHd.EvrovanOnFocusTextSelected = False
        Me.txtzuHd.EvrovanProzentAusgabeAktivieren = False
        Me.txtzuHd.EvrovanProzentText = "0,00000"
        Me.txtzuHd.EvrovanSetDefaultValue = True
        Me.txtzuHd.EvrovanWinContextMenuEnabled = True
        Me.txtzuHd.TabIndex = 15
        '
        'lblzuHd
        '
        Me.lblzuHd.Location = New System.Drawing.Point(22, 128)
        Me.lblzuHd.Name = "lblzuHd"
        Me.lblzuHd.Size = New System.Drawing.Size(66, 13)
        Me.lblzuHd.TabIndex = 14
        Me.lblzuHd.Text = "zu Hd"
        Me.lblzuHd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(94, 73)
        Me.txtName2.MaxLength = 40
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(242, 20)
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
        Me.txtName2.TabIndex = 13
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(13, 76)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(75, 13)
        Me.lblName2.TabIndex = 12
        Me.lblName2.Text = "Name 2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(94, 47)
        Me.txtName1.MaxLength = 40
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(210, 20)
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
        Me.txtName1.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(13, 50)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Name 1"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(16, 23)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(72, 13)
        Me.lblAnrede.TabIndex = 8
        Me.lblAnrede.Text = "Anrede"
        Me.lblAnrede.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(452, 381)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(106, 24)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = ""
        Me.btnSpeichern.TabIndex = 42
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(564, 381)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(106, 24)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        Me.btnAbbrechen.TabIndex = 43
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'AdrAnlegenKlein
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(682, 417)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.grpErweitert)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(698, 455)
        Me.Name = "AdrAnlegenKlein"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.AdressenAdresseAnlegen
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Adresse anlegen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpErweitert.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.bsAdr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbUnterGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtSuchName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblNummer As System.Windows.Forms.Label
    Friend WithEvents grpErweitert As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSachbearbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtMobil As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblMobil As System.Windows.Forms.Label
    Friend WithEvents txtEmail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lbleMail As System.Windows.Forms.Label
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtTelefon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnPLZOrtAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents btnName1Wechsel As Quatero.Controls.EvrovanButton
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPLZOrt As System.Windows.Forms.Label
    Friend WithEvents txtStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents cmbAnrede As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtzuHd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblzuHd As System.Windows.Forms.Label
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsAdr As System.Windows.Forms.BindingSource
End Class
