<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LagerArtikelLöschen
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LagerArtikelLöschen))
        Me.tabDrucken = New System.Windows.Forms.TabControl()
        Me.tabEingrenzung = New System.Windows.Forms.TabPage()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.grpOptionen = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxBestand = New Quatero.Controls.EvrovanTextBox()
        Me.cbx_BestandBool = New Quatero.Controls.EvrovanComboBox()
        Me.lblVonBestand = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.bez_BisHauptWarenText = New System.Windows.Forms.Label()
        Me.cbx_BisWarenGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.cbx_VonWarenGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.bez_VonHauptWarenText = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.tbx_VonBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.cbx_VonLagerFach = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cbx_BisLagerFach = New Quatero.Controls.EvrovanComboBox()
        Me.btn_BisMatchcode = New Quatero.Controls.EvrovanButton()
        Me.btn_VonMatchcode = New Quatero.Controls.EvrovanButton()
        Me.tbx_VonMatchcode = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.tbx_BisMatchcode = New Quatero.Controls.EvrovanTextBox()
        Me.btn_BisArtikelNr = New Quatero.Controls.EvrovanButton()
        Me.btn_VonArtikelNr = New Quatero.Controls.EvrovanButton()
        Me.tbx_VonArtikelNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbx_BisArtikelNr = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.btn_VonBestellnr = New Quatero.Controls.EvrovanButton()
        Me.lblLager = New System.Windows.Forms.Label()
        Me.cbx_VonHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblAufLager = New System.Windows.Forms.Label()
        Me.tbx_BisBestellNr = New Quatero.Controls.EvrovanTextBox()
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label()
        Me.cbx_BisHKZ = New Quatero.Controls.EvrovanMCComboBox()
        Me.lblVonLager = New System.Windows.Forms.Label()
        Me.tabDatenVorschau = New System.Windows.Forms.TabPage()
        Me.grdDruckDaten = New Quatero.Controls.EvrovanDataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbx_VonLager = New Quatero.Controls.EvrovanComboBox()
        Me.cbx_BisLager = New Quatero.Controls.EvrovanComboBox()
        Me.tabDrucken.SuspendLayout()
        Me.tabEingrenzung.SuspendLayout()
        Me.grpOptionen.SuspendLayout()
        Me.tabDatenVorschau.SuspendLayout()
        CType(Me.grdDruckDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        Me.tabDrucken.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.tabDrucken.Controls.Add(Me.tabEingrenzung)
        Me.tabDrucken.Controls.Add(Me.tabDatenVorschau)
        Me.tabDrucken.Location = New System.Drawing.Point(12, 12)
        Me.tabDrucken.Name = "tabDrucken"
        Me.tabDrucken.SelectedIndex = 0
        Me.tabDrucken.Size = New System.Drawing.Size(859, 490)
        Me.tabDrucken.TabIndex = 212
        Me.tabEingrenzung.Controls.Add(Me.btnVorschau)
        Me.tabEingrenzung.Controls.Add(Me.grpOptionen)
        Me.tabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.tabEingrenzung.Name = "tabEingrenzung"
        Me.tabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEingrenzung.Size = New System.Drawing.Size(851, 464)
        Me.tabEingrenzung.TabIndex = 0
        Me.tabEingrenzung.Text = "Lager Artikel löschen"
        Me.tabEingrenzung.UseVisualStyleBackColor = True
        Me.btnVorschau.Anchor = System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(571, 336)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Minus"
        Me.btnVorschau.TabIndex = 291
        Me.btnVorschau.Text = "&Löschen"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnVorschau, "Löscht  die ausgewählten Artikel aus dem Lager inkl. der Lagerbewegungen.")
        Me.btnVorschau.UseVisualStyleBackColor = True
        Me.grpOptionen.Controls.Add(Me.cbx_BisLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonLager)
        Me.grpOptionen.Controls.Add(Me.tbxBestand)
        Me.grpOptionen.Controls.Add(Me.cbx_BestandBool)
        Me.grpOptionen.Controls.Add(Me.lblVonBestand)
        Me.grpOptionen.Controls.Add(Me.Label4)
        Me.grpOptionen.Controls.Add(Me.bez_BisHauptWarenText)
        Me.grpOptionen.Controls.Add(Me.cbx_BisWarenGruppe)
        Me.grpOptionen.Controls.Add(Me.cbx_VonWarenGruppe)
        Me.grpOptionen.Controls.Add(Me.bez_VonHauptWarenText)
        Me.grpOptionen.Controls.Add(Me.Label18)
        Me.grpOptionen.Controls.Add(Me.tbx_VonBestellNr)
        Me.grpOptionen.Controls.Add(Me.cbx_VonLagerFach)
        Me.grpOptionen.Controls.Add(Me.Label3)
        Me.grpOptionen.Controls.Add(Me.cbx_BisLagerFach)
        Me.grpOptionen.Controls.Add(Me.btn_BisMatchcode)
        Me.grpOptionen.Controls.Add(Me.btn_VonMatchcode)
        Me.grpOptionen.Controls.Add(Me.tbx_VonMatchcode)
        Me.grpOptionen.Controls.Add(Me.Label2)
        Me.grpOptionen.Controls.Add(Me.tbx_BisMatchcode)
        Me.grpOptionen.Controls.Add(Me.btn_BisArtikelNr)
        Me.grpOptionen.Controls.Add(Me.btn_VonArtikelNr)
        Me.grpOptionen.Controls.Add(Me.tbx_VonArtikelNr)
        Me.grpOptionen.Controls.Add(Me.Label1)
        Me.grpOptionen.Controls.Add(Me.tbx_BisArtikelNr)
        Me.grpOptionen.Controls.Add(Me.EvrovanButton1)
        Me.grpOptionen.Controls.Add(Me.btn_VonBestellnr)
        Me.grpOptionen.Controls.Add(Me.lblLager)
        Me.grpOptionen.Controls.Add(Me.cbx_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.lblAufLager)
        Me.grpOptionen.Controls.Add(Me.tbx_BisBestellNr)
        Me.grpOptionen.Controls.Add(Me.lblUGS_VonHKZ)
        Me.grpOptionen.Controls.Add(Me.cbx_BisHKZ)
        Me.grpOptionen.Controls.Add(Me.lblVonLager)
        Me.grpOptionen.Location = New System.Drawing.Point(53, 12)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(623, 318)
        Me.grpOptionen.EvrovanScalingEnabled = True
        Me.grpOptionen.TabIndex = 135
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Eingrenzung"
        Me.tbxBestand.BackColor = System.Drawing.Color.White
        Me.tbxBestand.Location = New System.Drawing.Point(224, 236)
        Me.tbxBestand.MaxLength = 15
        Me.tbxBestand.Name = "tbxBestand"
        Me.tbxBestand.Size = New System.Drawing.Size(105, 20)
        Me.tbxBestand.EvrovanDataBoundProzentBox = False
        Me.tbxBestand.EvrovanFormatEnabled = False
        Me.tbxBestand.EvrovanFormatString = "#,##0.000"
        Me.tbxBestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxBestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxBestand.EvrovanOnFocusTextSelected = False
        Me.tbxBestand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxBestand.EvrovanProzentText = "0,00000"
        Me.tbxBestand.EvrovanSetDefaultValue = True
        Me.tbxBestand.EvrovanWinContextMenuEnabled = True
        Me.tbxBestand.TabIndex = 209
        Me.cbx_BestandBool.FormattingEnabled = True
        Me.cbx_BestandBool.Items.AddRange(New Object() {">", "<", ">=", "<=", "="})
        Me.cbx_BestandBool.Location = New System.Drawing.Point(170, 235)
        Me.cbx_BestandBool.Name = "cbx_BestandBool"
        Me.cbx_BestandBool.Size = New System.Drawing.Size(48, 21)
        Me.cbx_BestandBool.TabIndex = 194
        Me.cbx_BestandBool.Text = ">="
        Me.lblVonBestand.Location = New System.Drawing.Point(45, 236)
        Me.lblVonBestand.Name = "lblVonBestand"
        Me.lblVonBestand.Size = New System.Drawing.Size(119, 13)
        Me.lblVonBestand.TabIndex = 206
        Me.lblVonBestand.Text = "Bestand"
        Me.lblVonBestand.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label4.Location = New System.Drawing.Point(82, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 201
        Me.Label4.Text = "Bestellnummer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.bez_BisHauptWarenText.Location = New System.Drawing.Point(460, 180)
        Me.bez_BisHauptWarenText.Name = "bez_BisHauptWarenText"
        Me.bez_BisHauptWarenText.Size = New System.Drawing.Size(91, 13)
        Me.bez_BisHauptWarenText.TabIndex = 165
        Me.bez_BisHauptWarenText.Text = "HauptWarenText"
        Me.bez_BisHauptWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cbx_BisWarenGruppe.FormattingEnabled = True
        Me.cbx_BisWarenGruppe.Location = New System.Drawing.Point(368, 178)
        Me.cbx_BisWarenGruppe.Name = "cbx_BisWarenGruppe"
        Me.cbx_BisWarenGruppe.Size = New System.Drawing.Size(86, 21)
        Me.cbx_BisWarenGruppe.TabIndex = 180
        Me.cbx_VonWarenGruppe.FormattingEnabled = True
        Me.cbx_VonWarenGruppe.Location = New System.Drawing.Point(170, 178)
        Me.cbx_VonWarenGruppe.Name = "cbx_VonWarenGruppe"
        Me.cbx_VonWarenGruppe.Size = New System.Drawing.Size(62, 21)
        Me.cbx_VonWarenGruppe.TabIndex = 170
        Me.bez_VonHauptWarenText.Location = New System.Drawing.Point(238, 180)
        Me.bez_VonHauptWarenText.Name = "bez_VonHauptWarenText"
        Me.bez_VonHauptWarenText.Size = New System.Drawing.Size(91, 13)
        Me.bez_VonHauptWarenText.TabIndex = 162
        Me.bez_VonHauptWarenText.Text = "HauptWarenText"
        Me.bez_VonHauptWarenText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label18.Location = New System.Drawing.Point(45, 180)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(119, 13)
        Me.Label18.TabIndex = 161
        Me.Label18.Text = "Hauptwarengruppe"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.tbx_VonBestellNr.BackColor = System.Drawing.Color.White
        Me.tbx_VonBestellNr.Location = New System.Drawing.Point(170, 100)
        Me.tbx_VonBestellNr.MaxLength = 15
        Me.tbx_VonBestellNr.Name = "tbx_VonBestellNr"
        Me.tbx_VonBestellNr.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbx_VonBestellNr.EvrovanFormatEnabled = False
        Me.tbx_VonBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_VonBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbx_VonBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonBestellNr.EvrovanProzentText = "0,00000"
        Me.tbx_VonBestellNr.EvrovanSetDefaultValue = True
        Me.tbx_VonBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonBestellNr.TabIndex = 50
        Me.cbx_VonLagerFach.FormattingEnabled = True
        Me.cbx_VonLagerFach.Location = New System.Drawing.Point(170, 208)
        Me.cbx_VonLagerFach.Name = "cbx_VonLagerFach"
        Me.cbx_VonLagerFach.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonLagerFach.TabIndex = 190
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(84, 210)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 160
        Me.Label3.Text = "Lagerfach"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbx_BisLagerFach.FormattingEnabled = True
        Me.cbx_BisLagerFach.Location = New System.Drawing.Point(368, 208)
        Me.cbx_BisLagerFach.Name = "cbx_BisLagerFach"
        Me.cbx_BisLagerFach.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisLagerFach.TabIndex = 200
        Me.btn_BisMatchcode.Image = CType(resources.GetObject("btn_BisMatchcode.Image"), System.Drawing.Image)
        Me.btn_BisMatchcode.Location = New System.Drawing.Point(525, 152)
        Me.btn_BisMatchcode.Name = "btn_BisMatchcode"
        Me.btn_BisMatchcode.Size = New System.Drawing.Size(26, 24)
        Me.btn_BisMatchcode.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_BisMatchcode.EvrovanClickOnEnter = False
        Me.btn_BisMatchcode.EvrovanImageKey = "Suchen"
        Me.btn_BisMatchcode.TabIndex = 160
        Me.btn_BisMatchcode.UseVisualStyleBackColor = True
        Me.btn_VonMatchcode.Image = CType(resources.GetObject("btn_VonMatchcode.Image"), System.Drawing.Image)
        Me.btn_VonMatchcode.Location = New System.Drawing.Point(303, 148)
        Me.btn_VonMatchcode.Name = "btn_VonMatchcode"
        Me.btn_VonMatchcode.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonMatchcode.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_VonMatchcode.EvrovanClickOnEnter = False
        Me.btn_VonMatchcode.EvrovanImageKey = "Suchen"
        Me.btn_VonMatchcode.TabIndex = 140
        Me.btn_VonMatchcode.UseVisualStyleBackColor = True
        Me.tbx_VonMatchcode.BackColor = System.Drawing.Color.White
        Me.tbx_VonMatchcode.Location = New System.Drawing.Point(170, 152)
        Me.tbx_VonMatchcode.MaxLength = 15
        Me.tbx_VonMatchcode.Name = "tbx_VonMatchcode"
        Me.tbx_VonMatchcode.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonMatchcode.EvrovanDataBoundProzentBox = False
        Me.tbx_VonMatchcode.EvrovanFormatEnabled = False
        Me.tbx_VonMatchcode.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonMatchcode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_VonMatchcode.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonMatchcode.EvrovanOnFocusTextSelected = False
        Me.tbx_VonMatchcode.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonMatchcode.EvrovanProzentText = "0,00000"
        Me.tbx_VonMatchcode.EvrovanSetDefaultValue = True
        Me.tbx_VonMatchcode.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonMatchcode.TabIndex = 130
        Me.Label2.Location = New System.Drawing.Point(82, 154)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(82, 13)
        Me.Label2.TabIndex = 154
        Me.Label2.Text = "Matchcode"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tbx_BisMatchcode.BackColor = System.Drawing.Color.White
        Me.tbx_BisMatchcode.Location = New System.Drawing.Point(368, 152)
        Me.tbx_BisMatchcode.MaxLength = 15
        Me.tbx_BisMatchcode.Name = "tbx_BisMatchcode"
        Me.tbx_BisMatchcode.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisMatchcode.EvrovanDataBoundProzentBox = False
        Me.tbx_BisMatchcode.EvrovanFormatEnabled = False
        Me.tbx_BisMatchcode.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisMatchcode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_BisMatchcode.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisMatchcode.EvrovanOnFocusTextSelected = False
        Me.tbx_BisMatchcode.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisMatchcode.EvrovanProzentText = "0,00000"
        Me.tbx_BisMatchcode.EvrovanSetDefaultValue = True
        Me.tbx_BisMatchcode.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisMatchcode.TabIndex = 150
        Me.btn_BisArtikelNr.Image = CType(resources.GetObject("btn_BisArtikelNr.Image"), System.Drawing.Image)
        Me.btn_BisArtikelNr.Location = New System.Drawing.Point(525, 126)
        Me.btn_BisArtikelNr.Name = "btn_BisArtikelNr"
        Me.btn_BisArtikelNr.Size = New System.Drawing.Size(26, 24)
        Me.btn_BisArtikelNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_BisArtikelNr.EvrovanClickOnEnter = False
        Me.btn_BisArtikelNr.EvrovanImageKey = "Suchen"
        Me.btn_BisArtikelNr.TabIndex = 120
        Me.btn_BisArtikelNr.UseVisualStyleBackColor = True
        Me.btn_VonArtikelNr.Image = CType(resources.GetObject("btn_VonArtikelNr.Image"), System.Drawing.Image)
        Me.btn_VonArtikelNr.Location = New System.Drawing.Point(303, 122)
        Me.btn_VonArtikelNr.Name = "btn_VonArtikelNr"
        Me.btn_VonArtikelNr.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonArtikelNr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_VonArtikelNr.EvrovanClickOnEnter = False
        Me.btn_VonArtikelNr.EvrovanImageKey = "Suchen"
        Me.btn_VonArtikelNr.TabIndex = 100
        Me.btn_VonArtikelNr.UseVisualStyleBackColor = True
        Me.tbx_VonArtikelNr.BackColor = System.Drawing.Color.White
        Me.tbx_VonArtikelNr.Location = New System.Drawing.Point(170, 126)
        Me.tbx_VonArtikelNr.MaxLength = 15
        Me.tbx_VonArtikelNr.Name = "tbx_VonArtikelNr"
        Me.tbx_VonArtikelNr.Size = New System.Drawing.Size(127, 20)
        Me.tbx_VonArtikelNr.EvrovanDataBoundProzentBox = False
        Me.tbx_VonArtikelNr.EvrovanFormatEnabled = False
        Me.tbx_VonArtikelNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_VonArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_VonArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_VonArtikelNr.EvrovanOnFocusTextSelected = False
        Me.tbx_VonArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_VonArtikelNr.EvrovanProzentText = "0,00000"
        Me.tbx_VonArtikelNr.EvrovanSetDefaultValue = True
        Me.tbx_VonArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_VonArtikelNr.TabIndex = 90
        Me.Label1.Location = New System.Drawing.Point(82, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Artikelnummer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.tbx_BisArtikelNr.BackColor = System.Drawing.Color.White
        Me.tbx_BisArtikelNr.Location = New System.Drawing.Point(368, 126)
        Me.tbx_BisArtikelNr.MaxLength = 15
        Me.tbx_BisArtikelNr.Name = "tbx_BisArtikelNr"
        Me.tbx_BisArtikelNr.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisArtikelNr.EvrovanDataBoundProzentBox = False
        Me.tbx_BisArtikelNr.EvrovanFormatEnabled = False
        Me.tbx_BisArtikelNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisArtikelNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_BisArtikelNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisArtikelNr.EvrovanOnFocusTextSelected = False
        Me.tbx_BisArtikelNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisArtikelNr.EvrovanProzentText = "0,00000"
        Me.tbx_BisArtikelNr.EvrovanSetDefaultValue = True
        Me.tbx_BisArtikelNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisArtikelNr.TabIndex = 110
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(525, 100)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 24)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Suchen"
        Me.EvrovanButton1.TabIndex = 80
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        Me.btn_VonBestellnr.Image = CType(resources.GetObject("btn_VonBestellnr.Image"), System.Drawing.Image)
        Me.btn_VonBestellnr.Location = New System.Drawing.Point(303, 96)
        Me.btn_VonBestellnr.Name = "btn_VonBestellnr"
        Me.btn_VonBestellnr.Size = New System.Drawing.Size(26, 24)
        Me.btn_VonBestellnr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btn_VonBestellnr.EvrovanClickOnEnter = False
        Me.btn_VonBestellnr.EvrovanImageKey = "Suchen"
        Me.btn_VonBestellnr.TabIndex = 60
        Me.btn_VonBestellnr.UseVisualStyleBackColor = True
        Me.lblLager.BackColor = System.Drawing.Color.Transparent
        Me.lblLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblLager.Location = New System.Drawing.Point(84, 48)
        Me.lblLager.Name = "lblLager"
        Me.lblLager.Size = New System.Drawing.Size(80, 13)
        Me.lblLager.TabIndex = 145
        Me.lblLager.Text = "Lager"
        Me.lblLager.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbx_VonHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_VonHKZ.BindedControl = CType(Nothing, Control)
        Me.cbx_VonHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cbx_VonHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_VonHKZ.ColumnNum = 4
        Me.cbx_VonHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_VonHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_VonHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_VonHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_VonHKZ.DisplayMember = "Text"
        Me.cbx_VonHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_VonHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.cbx_VonHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_VonHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbx_VonHKZ.DropDownWidth = 400
        Me.cbx_VonHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_VonHKZ.GridLineHorizontal = False
        Me.cbx_VonHKZ.GridLineVertical = False
        Me.cbx_VonHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.cbx_VonHKZ.Location = New System.Drawing.Point(170, 72)
        Me.cbx_VonHKZ.ManagingFastMouseMoving = True
        Me.cbx_VonHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_VonHKZ.Name = "cbx_VonHKZ"
        Me.cbx_VonHKZ.SelectedItem = CType(Nothing, Quatero.Controls.EvrovanMCComboBoxItem)
        Me.cbx_VonHKZ.SelectedValue = Nothing
        Me.cbx_VonHKZ.Size = New System.Drawing.Size(159, 21)
        Me.cbx_VonHKZ.TabIndex = 30
        Me.lblAufLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAufLager.Location = New System.Drawing.Point(424, 20)
        Me.lblAufLager.Name = "lblAufLager"
        Me.lblAufLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAufLager.Size = New System.Drawing.Size(75, 16)
        Me.lblAufLager.TabIndex = 143
        Me.lblAufLager.Text = "Bis"
        Me.lblAufLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tbx_BisBestellNr.BackColor = System.Drawing.Color.White
        Me.tbx_BisBestellNr.Location = New System.Drawing.Point(368, 100)
        Me.tbx_BisBestellNr.MaxLength = 15
        Me.tbx_BisBestellNr.Name = "tbx_BisBestellNr"
        Me.tbx_BisBestellNr.Size = New System.Drawing.Size(152, 20)
        Me.tbx_BisBestellNr.EvrovanDataBoundProzentBox = False
        Me.tbx_BisBestellNr.EvrovanFormatEnabled = False
        Me.tbx_BisBestellNr.EvrovanFormatString = "#,##0.000"
        Me.tbx_BisBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbx_BisBestellNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbx_BisBestellNr.EvrovanOnFocusTextSelected = False
        Me.tbx_BisBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.tbx_BisBestellNr.EvrovanProzentText = "0,00000"
        Me.tbx_BisBestellNr.EvrovanSetDefaultValue = True
        Me.tbx_BisBestellNr.EvrovanWinContextMenuEnabled = True
        Me.tbx_BisBestellNr.TabIndex = 70
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(84, 76)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 137
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbx_BisHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.BackColor = System.Drawing.Color.White
        Me.cbx_BisHKZ.BindedControl = CType(Nothing, Control)
        Me.cbx_BisHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Standard
        Me.cbx_BisHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbx_BisHKZ.ColumnNum = 4
        Me.cbx_BisHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbx_BisHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbx_BisHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbx_BisHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbx_BisHKZ.DisplayMember = "Text"
        Me.cbx_BisHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbx_BisHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(193, 210, 238)
        Me.cbx_BisHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbx_BisHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cbx_BisHKZ.DropDownWidth = 400
        Me.cbx_BisHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbx_BisHKZ.GridLineHorizontal = False
        Me.cbx_BisHKZ.GridLineVertical = False
        Me.cbx_BisHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Standard
        Me.cbx_BisHKZ.Location = New System.Drawing.Point(368, 72)
        Me.cbx_BisHKZ.ManagingFastMouseMoving = True
        Me.cbx_BisHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbx_BisHKZ.Name = "cbx_BisHKZ"
        Me.cbx_BisHKZ.SelectedItem = CType(Nothing, Quatero.Controls.EvrovanMCComboBoxItem)
        Me.cbx_BisHKZ.SelectedValue = Nothing
        Me.cbx_BisHKZ.Size = New System.Drawing.Size(184, 21)
        Me.cbx_BisHKZ.TabIndex = 40
        Me.lblVonLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVonLager.Location = New System.Drawing.Point(204, 18)
        Me.lblVonLager.Name = "lblVonLager"
        Me.lblVonLager.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblVonLager.Size = New System.Drawing.Size(75, 16)
        Me.lblVonLager.TabIndex = 142
        Me.lblVonLager.Text = "Von"
        Me.lblVonLager.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.tabDatenVorschau.Controls.Add(Me.grdDruckDaten)
        Me.tabDatenVorschau.Location = New System.Drawing.Point(4, 22)
        Me.tabDatenVorschau.Name = "tabDatenVorschau"
        Me.tabDatenVorschau.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDatenVorschau.Size = New System.Drawing.Size(851, 464)
        Me.tabDatenVorschau.TabIndex = 1
        Me.tabDatenVorschau.Text = "Datenvorschau"
        Me.tabDatenVorschau.UseVisualStyleBackColor = True
        Me.grdDruckDaten.AllowUserToAddRows = False
        Me.grdDruckDaten.AllowUserToDeleteRows = False
        Me.grdDruckDaten.AllowUserToResizeRows = False
        Me.grdDruckDaten.Anchor = System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right
        Me.grdDruckDaten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDruckDaten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDruckDaten.Location = New System.Drawing.Point(6, 6)
        Me.grdDruckDaten.Name = "grdDruckDaten"
        Me.grdDruckDaten.RowHeadersVisible = False
        Me.grdDruckDaten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDruckDaten.ShowCellToolTips = False
        Me.grdDruckDaten.Size = New System.Drawing.Size(839, 452)
        Me.grdDruckDaten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDruckDaten.EvrovanDGVEditColumns = Nothing
        Me.grdDruckDaten.EvrovanDGVRegistryKey = ""
        Me.grdDruckDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdDruckDaten.EvrovanDGVStyle = True
        Me.grdDruckDaten.TabIndex = 0
        Me.cbx_VonLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx_VonLager.FormattingEnabled = True
        Me.cbx_VonLager.Location = New System.Drawing.Point(170, 43)
        Me.cbx_VonLager.Name = "cbx_VonLager"
        Me.cbx_VonLager.Size = New System.Drawing.Size(159, 24)
        Me.cbx_VonLager.TabIndex = 210
        Me.cbx_VonLager.TabStop = False
        Me.cbx_BisLager.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbx_BisLager.FormattingEnabled = True
        Me.cbx_BisLager.Location = New System.Drawing.Point(368, 43)
        Me.cbx_BisLager.Name = "cbx_BisLager"
        Me.cbx_BisLager.Size = New System.Drawing.Size(184, 24)
        Me.cbx_BisLager.TabIndex = 211
        Me.cbx_BisLager.TabStop = False
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(951, 515)
        Me.Controls.Add(Me.tabDrucken)
        Me.Name = "LagerArtikelLöschen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -103
        Me.tabDrucken.ResumeLayout(False)
        Me.tabEingrenzung.ResumeLayout(False)
        Me.grpOptionen.ResumeLayout(False)
        Me.grpOptionen.PerformLayout()
        Me.tabDatenVorschau.ResumeLayout(False)
        CType(Me.grdDruckDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents tabDrucken As System.Windows.Forms.TabControl
    Friend WithEvents tabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents grpOptionen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cbx_BestandBool As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblVonBestand As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents bez_BisHauptWarenText As System.Windows.Forms.Label
    Friend WithEvents cbx_BisWarenGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbx_VonWarenGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents bez_VonHauptWarenText As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents tbx_VonBestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbx_VonLagerFach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbx_BisLagerFach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btn_BisMatchcode As Quatero.Controls.EvrovanButton
    Friend WithEvents btn_VonMatchcode As Quatero.Controls.EvrovanButton
    Friend WithEvents tbx_VonMatchcode As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbx_BisMatchcode As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btn_BisArtikelNr As Quatero.Controls.EvrovanButton
    Friend WithEvents btn_VonArtikelNr As Quatero.Controls.EvrovanButton
    Friend WithEvents tbx_VonArtikelNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbx_BisArtikelNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton
    Friend WithEvents btn_VonBestellnr As Quatero.Controls.EvrovanButton
    Friend WithEvents lblLager As System.Windows.Forms.Label
    Friend WithEvents cbx_VonHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblAufLager As System.Windows.Forms.Label
    Friend WithEvents tbx_BisBestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUGS_VonHKZ As System.Windows.Forms.Label
    Friend WithEvents cbx_BisHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents lblVonLager As System.Windows.Forms.Label
    Friend WithEvents tabDatenVorschau As System.Windows.Forms.TabPage
    Friend WithEvents grdDruckDaten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton

    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents tbxBestand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cbx_BisLager As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbx_VonLager As Quatero.Controls.EvrovanComboBox
End Class
