<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVorgabeUeberwtraeger
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmVorgabeUeberwtraeger))
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabAllgemein = New System.Windows.Forms.TabPage()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterDebi = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterKredi = New Quatero.Controls.EvrovanButton()
        Me.txtKrediVZ2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKrediVZ1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtDebiVZ2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtDebiVZ1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tabUeberweisung = New System.Windows.Forms.TabPage()
        Me.grpVorlagen = New System.Windows.Forms.GroupBox()
        Me.txtFormId = New Quatero.Controls.EvrovanTextBox()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.txtUeberweisungY = New Quatero.Controls.EvrovanTextBox()
        Me.txtUeberweisungX = New Quatero.Controls.EvrovanTextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnBearbeiten = New Quatero.Controls.EvrovanButton()
        Me.btnCFGAuswahl = New Quatero.Controls.EvrovanButton()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUeberweisungX_Anzeige = New Quatero.Controls.EvrovanTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtUeberweisungY_Anzeige = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.bNavVorlagen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.chkKreditorenAusgeben = New System.Windows.Forms.CheckBox()
        Me.chkDebitorenAusgeben = New System.Windows.Forms.CheckBox()
        Me.txtVorlagedatei = New Quatero.Controls.EvrovanTextBox()
        Me.txtBeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ctlVorlageAuswahl = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.AuswahlVorlage = New Quatero.Controls.evrovanDruckVorlageComboBox(Me.components)
        Me.btnFormulartypErstellen = New Quatero.Controls.EvrovanButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkDrke = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabBankdatei = New System.Windows.Forms.TabPage()
        Me.grpAusgabeformat = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpDTAUSDateiname = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.radBennenDatum = New Quatero.Controls.EvrovanRadioButton()
        Me.radDTAUS1 = New Quatero.Controls.EvrovanRadioButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.txtDebiVZ3 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtKrediVZ3 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.TabControl1.SuspendLayout()
        Me.TabAllgemein.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabUeberweisung.SuspendLayout()
        Me.grpVorlagen.SuspendLayout()
        CType(Me.bNavVorlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorlagen.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.ctlVorlageAuswahl.SuspendLayout()
        Me.TabBankdatei.SuspendLayout()
        Me.grpAusgabeformat.SuspendLayout()
        Me.grpDTAUSDateiname.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabAllgemein)
        Me.TabControl1.Controls.Add(Me.tabUeberweisung)
        Me.TabControl1.Controls.Add(Me.TabBankdatei)
        Me.TabControl1.Location = New System.Drawing.Point(12, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(608, 412)
        Me.TabControl1.TabIndex = 4
        '
        'TabAllgemein
        '
        Me.TabAllgemein.Controls.Add(Me.GroupBox1)
        Me.TabAllgemein.Location = New System.Drawing.Point(4, 22)
        Me.TabAllgemein.Name = "TabAllgemein"
        Me.TabAllgemein.Padding = New System.Windows.Forms.Padding(3)
        Me.TabAllgemein.Size = New System.Drawing.Size(600, 386)
        Me.TabAllgemein.TabIndex = 0
        Me.TabAllgemein.Text = "Allgemein"
        Me.TabAllgemein.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtKrediVZ3)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.txtDebiVZ3)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterDebi)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterKredi)
        Me.GroupBox1.Controls.Add(Me.txtKrediVZ2)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtKrediVZ1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtDebiVZ2)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtDebiVZ1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(588, 221)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verwendungszweck - Texte"
        '
        'btnPlatzhalterDebi
        '
        Me.btnPlatzhalterDebi.Location = New System.Drawing.Point(448, 73)
        Me.btnPlatzhalterDebi.Name = "btnPlatzhalterDebi"
        Me.btnPlatzhalterDebi.Size = New System.Drawing.Size(129, 23)
        Me.btnPlatzhalterDebi.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterDebi.EvrovanClickOnEnter = False
        Me.btnPlatzhalterDebi.EvrovanImageKey = Nothing
        Me.btnPlatzhalterDebi.TabIndex = 17
        Me.btnPlatzhalterDebi.Text = "Debitoren Platzhalter..."
        Me.btnPlatzhalterDebi.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterKredi
        '
        Me.btnPlatzhalterKredi.Location = New System.Drawing.Point(448, 168)
        Me.btnPlatzhalterKredi.Name = "btnPlatzhalterKredi"
        Me.btnPlatzhalterKredi.Size = New System.Drawing.Size(129, 23)
        Me.btnPlatzhalterKredi.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterKredi.EvrovanClickOnEnter = False
        Me.btnPlatzhalterKredi.EvrovanImageKey = Nothing
        Me.btnPlatzhalterKredi.TabIndex = 16
        Me.btnPlatzhalterKredi.Text = "Kreditoren Platzhalter..."
        Me.btnPlatzhalterKredi.UseVisualStyleBackColor = True
        '
        'txtKrediVZ2
        '
        Me.txtKrediVZ2.Location = New System.Drawing.Point(125, 145)
        Me.txtKrediVZ2.Name = "txtKrediVZ2"
        Me.txtKrediVZ2.Size = New System.Drawing.Size(317, 20)
        Me.txtKrediVZ2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKrediVZ2.TabIndex = 15
        Me.txtKrediVZ2.VorgabeDefaultValue = ""
        Me.txtKrediVZ2.VorgabeInfoText = Nothing
        Me.txtKrediVZ2.VorgabeKey = "txtKrediZweck2"
        Me.txtKrediVZ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtKrediVZ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 148)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Kreditor - Zweck 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKrediVZ1
        '
        Me.txtKrediVZ1.Location = New System.Drawing.Point(125, 119)
        Me.txtKrediVZ1.Name = "txtKrediVZ1"
        Me.txtKrediVZ1.Size = New System.Drawing.Size(317, 20)
        Me.txtKrediVZ1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKrediVZ1.TabIndex = 13
        Me.txtKrediVZ1.VorgabeDefaultValue = ""
        Me.txtKrediVZ1.VorgabeInfoText = Nothing
        Me.txtKrediVZ1.VorgabeKey = "txtKrediZweck1"
        Me.txtKrediVZ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtKrediVZ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 122)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(110, 17)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Kreditor - Zweck 1:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDebiVZ2
        '
        Me.txtDebiVZ2.Location = New System.Drawing.Point(125, 50)
        Me.txtDebiVZ2.Name = "txtDebiVZ2"
        Me.txtDebiVZ2.Size = New System.Drawing.Size(317, 20)
        Me.txtDebiVZ2.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtDebiVZ2.TabIndex = 11
        Me.txtDebiVZ2.VorgabeDefaultValue = ""
        Me.txtDebiVZ2.VorgabeInfoText = Nothing
        Me.txtDebiVZ2.VorgabeKey = "txtDebiZweck2"
        Me.txtDebiVZ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtDebiVZ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Debitor - Zweck 2:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDebiVZ1
        '
        Me.txtDebiVZ1.Location = New System.Drawing.Point(125, 24)
        Me.txtDebiVZ1.Name = "txtDebiVZ1"
        Me.txtDebiVZ1.Size = New System.Drawing.Size(317, 20)
        Me.txtDebiVZ1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtDebiVZ1.TabIndex = 9
        Me.txtDebiVZ1.VorgabeDefaultValue = ""
        Me.txtDebiVZ1.VorgabeInfoText = Nothing
        Me.txtDebiVZ1.VorgabeKey = "txtDebiZweck1"
        Me.txtDebiVZ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtDebiVZ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(113, 17)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Debitor - Zweck 1:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabUeberweisung
        '
        Me.tabUeberweisung.Controls.Add(Me.grpVorlagen)
        Me.tabUeberweisung.Controls.Add(Me.GroupBox2)
        Me.tabUeberweisung.Location = New System.Drawing.Point(4, 22)
        Me.tabUeberweisung.Name = "tabUeberweisung"
        Me.tabUeberweisung.Padding = New System.Windows.Forms.Padding(3)
        Me.tabUeberweisung.Size = New System.Drawing.Size(600, 386)
        Me.tabUeberweisung.TabIndex = 1
        Me.tabUeberweisung.Text = "Überweisung"
        Me.tabUeberweisung.UseVisualStyleBackColor = True
        '
        'grpVorlagen
        '
        Me.grpVorlagen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpVorlagen.Controls.Add(Me.txtFormId)
        Me.grpVorlagen.Controls.Add(Me.btnDrucken)
        Me.grpVorlagen.Controls.Add(Me.txtUeberweisungY)
        Me.grpVorlagen.Controls.Add(Me.txtUeberweisungX)
        Me.grpVorlagen.Controls.Add(Me.Label13)
        Me.grpVorlagen.Controls.Add(Me.Label14)
        Me.grpVorlagen.Controls.Add(Me.btnBearbeiten)
        Me.grpVorlagen.Controls.Add(Me.btnCFGAuswahl)
        Me.grpVorlagen.Controls.Add(Me.Label12)
        Me.grpVorlagen.Controls.Add(Me.Label11)
        Me.grpVorlagen.Controls.Add(Me.txtUeberweisungX_Anzeige)
        Me.grpVorlagen.Controls.Add(Me.Label10)
        Me.grpVorlagen.Controls.Add(Me.txtUeberweisungY_Anzeige)
        Me.grpVorlagen.Controls.Add(Me.Label9)
        Me.grpVorlagen.Controls.Add(Me.Label8)
        Me.grpVorlagen.Controls.Add(Me.Label7)
        Me.grpVorlagen.Controls.Add(Me.Label6)
        Me.grpVorlagen.Controls.Add(Me.bNavVorlagen)
        Me.grpVorlagen.Controls.Add(Me.chkKreditorenAusgeben)
        Me.grpVorlagen.Controls.Add(Me.chkDebitorenAusgeben)
        Me.grpVorlagen.Controls.Add(Me.txtVorlagedatei)
        Me.grpVorlagen.Controls.Add(Me.txtBeschreibung)
        Me.grpVorlagen.Location = New System.Drawing.Point(7, 74)
        Me.grpVorlagen.Name = "grpVorlagen"
        Me.grpVorlagen.Size = New System.Drawing.Size(587, 306)
        Me.grpVorlagen.TabIndex = 34
        Me.grpVorlagen.TabStop = False
        Me.grpVorlagen.Text = "Vorlagen "
        '
        'txtFormId
        '
        Me.txtFormId.BackColor = System.Drawing.Color.Red
        Me.txtFormId.Location = New System.Drawing.Point(441, 33)
        Me.txtFormId.Name = "txtFormId"
        Me.txtFormId.Size = New System.Drawing.Size(115, 20)
        Me.txtFormId.EvrovanDataBoundProzentBox = False
        Me.txtFormId.EvrovanFormatEnabled = True
        Me.txtFormId.EvrovanFormatString = "#,#0.0"
        Me.txtFormId.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFormId.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFormId.EvrovanOnFocusTextSelected = False
        Me.txtFormId.EvrovanProzentAusgabeAktivieren = False
        Me.txtFormId.EvrovanProzentText = "0,00000"
        Me.txtFormId.EvrovanWinContextMenuEnabled = True
        Me.txtFormId.TabIndex = 39
        Me.txtFormId.Visible = False
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(476, 243)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 38
        Me.btnDrucken.Text = "Test&druck"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'txtUeberweisungY
        '
        Me.txtUeberweisungY.BackColor = System.Drawing.Color.Red
        Me.txtUeberweisungY.Location = New System.Drawing.Point(441, 91)
        Me.txtUeberweisungY.Name = "txtUeberweisungY"
        Me.txtUeberweisungY.Size = New System.Drawing.Size(100, 20)
        Me.txtUeberweisungY.EvrovanDataBoundProzentBox = False
        Me.txtUeberweisungY.EvrovanFormatEnabled = False
        Me.txtUeberweisungY.EvrovanFormatString = "#,##0.00"
        Me.txtUeberweisungY.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUeberweisungY.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUeberweisungY.EvrovanOnFocusTextSelected = False
        Me.txtUeberweisungY.EvrovanProzentAusgabeAktivieren = False
        Me.txtUeberweisungY.EvrovanProzentText = "0,00000"
        Me.txtUeberweisungY.EvrovanWinContextMenuEnabled = True
        Me.txtUeberweisungY.TabIndex = 35
        Me.txtUeberweisungY.Visible = False
        '
        'txtUeberweisungX
        '
        Me.txtUeberweisungX.BackColor = System.Drawing.Color.Red
        Me.txtUeberweisungX.Location = New System.Drawing.Point(441, 114)
        Me.txtUeberweisungX.Name = "txtUeberweisungX"
        Me.txtUeberweisungX.Size = New System.Drawing.Size(100, 20)
        Me.txtUeberweisungX.EvrovanDataBoundProzentBox = False
        Me.txtUeberweisungX.EvrovanFormatEnabled = False
        Me.txtUeberweisungX.EvrovanFormatString = "#,##0.00"
        Me.txtUeberweisungX.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUeberweisungX.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUeberweisungX.EvrovanOnFocusTextSelected = False
        Me.txtUeberweisungX.EvrovanProzentAusgabeAktivieren = False
        Me.txtUeberweisungX.EvrovanProzentText = "0,00000"
        Me.txtUeberweisungX.EvrovanWinContextMenuEnabled = True
        Me.txtUeberweisungX.TabIndex = 34
        Me.txtUeberweisungX.Visible = False
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(50, 59)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(111, 17)
        Me.Label13.TabIndex = 33
        Me.Label13.Text = "Vorlagedatei"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(47, 33)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(114, 17)
        Me.Label14.TabIndex = 32
        Me.Label14.Text = "Beschreibung"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Location = New System.Drawing.Point(441, 53)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(81, 23)
        Me.btnBearbeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBearbeiten.EvrovanClickOnEnter = False
        Me.btnBearbeiten.EvrovanImageKey = Nothing
        Me.btnBearbeiten.TabIndex = 31
        Me.btnBearbeiten.Text = "Bearbeiten..."
        Me.btnBearbeiten.UseVisualStyleBackColor = True
        '
        'btnCFGAuswahl
        '
        Me.btnCFGAuswahl.Location = New System.Drawing.Point(416, 53)
        Me.btnCFGAuswahl.Name = "btnCFGAuswahl"
        Me.btnCFGAuswahl.Size = New System.Drawing.Size(24, 23)
        Me.btnCFGAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnCFGAuswahl.EvrovanClickOnEnter = False
        Me.btnCFGAuswahl.EvrovanImageKey = Nothing
        Me.btnCFGAuswahl.TabIndex = 30
        Me.btnCFGAuswahl.Text = "..."
        Me.btnCFGAuswahl.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(44, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(141, 13)
        Me.Label12.TabIndex = 24
        Me.Label12.Text = "Eigene Bankverbindung bei:"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(273, 117)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 23
        Me.Label11.Text = "mm"
        '
        'txtUeberweisungX_Anzeige
        '
        Me.txtUeberweisungX_Anzeige.Location = New System.Drawing.Point(167, 114)
        Me.txtUeberweisungX_Anzeige.Name = "txtUeberweisungX_Anzeige"
        Me.txtUeberweisungX_Anzeige.Size = New System.Drawing.Size(100, 20)
        Me.txtUeberweisungX_Anzeige.EvrovanDataBoundProzentBox = False
        Me.txtUeberweisungX_Anzeige.EvrovanFormatEnabled = True
        Me.txtUeberweisungX_Anzeige.EvrovanFormatString = "#,#0.0"
        Me.txtUeberweisungX_Anzeige.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUeberweisungX_Anzeige.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUeberweisungX_Anzeige.EvrovanOnFocusTextSelected = False
        Me.txtUeberweisungX_Anzeige.EvrovanProzentAusgabeAktivieren = False
        Me.txtUeberweisungX_Anzeige.EvrovanProzentText = "0,00000"
        Me.txtUeberweisungX_Anzeige.EvrovanWinContextMenuEnabled = True
        Me.txtUeberweisungX_Anzeige.TabIndex = 22
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(273, 91)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 17)
        Me.Label10.TabIndex = 21
        Me.Label10.Text = "mm"
        '
        'txtUeberweisungY_Anzeige
        '
        Me.txtUeberweisungY_Anzeige.Location = New System.Drawing.Point(167, 88)
        Me.txtUeberweisungY_Anzeige.Name = "txtUeberweisungY_Anzeige"
        Me.txtUeberweisungY_Anzeige.Size = New System.Drawing.Size(100, 20)
        Me.txtUeberweisungY_Anzeige.EvrovanDataBoundProzentBox = False
        Me.txtUeberweisungY_Anzeige.EvrovanFormatEnabled = True
        Me.txtUeberweisungY_Anzeige.EvrovanFormatString = "#,#0.0"
        Me.txtUeberweisungY_Anzeige.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUeberweisungY_Anzeige.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUeberweisungY_Anzeige.EvrovanOnFocusTextSelected = False
        Me.txtUeberweisungY_Anzeige.EvrovanProzentAusgabeAktivieren = False
        Me.txtUeberweisungY_Anzeige.EvrovanProzentText = "0,00000"
        Me.txtUeberweisungY_Anzeige.EvrovanWinContextMenuEnabled = True
        Me.txtUeberweisungY_Anzeige.TabIndex = 20
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(39, 117)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 13)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Korrektur - links"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(36, 91)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(125, 17)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Korrektur - oben"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(21, 186)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(140, 14)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Debitoren ausgeben"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(24, 209)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(137, 14)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Kreditoren ausgeben"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bNavVorlagen
        '
        Me.bNavVorlagen.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavVorlagen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorlagen.AutoSize = False
        Me.bNavVorlagen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVorlagen.DeleteItem = Nothing
        Me.bNavVorlagen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorlagen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorlagen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorMoveFirstItem, Me.BindingNavigatorMovePreviousItem, Me.BindingNavigatorSeparator, Me.BindingNavigatorPositionItem, Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorMoveNextItem, Me.BindingNavigatorMoveLastItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavVorlagen.Location = New System.Drawing.Point(3, 278)
        Me.bNavVorlagen.MoveFirstItem = Me.BindingNavigatorMoveFirstItem
        Me.bNavVorlagen.MoveLastItem = Me.BindingNavigatorMoveLastItem
        Me.bNavVorlagen.MoveNextItem = Me.BindingNavigatorMoveNextItem
        Me.bNavVorlagen.MovePreviousItem = Me.BindingNavigatorMovePreviousItem
        Me.bNavVorlagen.Name = "bNavVorlagen"
        Me.bNavVorlagen.PositionItem = Me.BindingNavigatorPositionItem
        Me.bNavVorlagen.Size = New System.Drawing.Size(581, 25)
        Me.bNavVorlagen.TabIndex = 5
        Me.bNavVorlagen.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(44, 22)
        Me.BindingNavigatorCountItem.Text = "von {0}"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveFirstItem.Image = CType(resources.GetObject("BindingNavigatorMoveFirstItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveFirstItem.Text = "Erste verschieben"
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMovePreviousItem.Image = CType(resources.GetObject("BindingNavigatorMovePreviousItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMovePreviousItem.Text = "Vorherige verschieben"
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.AccessibleName = "Position"
        Me.BindingNavigatorPositionItem.AutoSize = False
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(50, 21)
        Me.BindingNavigatorPositionItem.Text = "0"
        Me.BindingNavigatorPositionItem.ToolTipText = "Aktuelle Position"
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveNextItem.Image = CType(resources.GetObject("BindingNavigatorMoveNextItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveNextItem.Text = "Nächste verschieben"
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorMoveLastItem.Image = CType(resources.GetObject("BindingNavigatorMoveLastItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.RightToLeftAutoMirrorImage = True
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorMoveLastItem.Text = "Letzte verschieben"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'chkKreditorenAusgeben
        '
        Me.chkKreditorenAusgeben.AutoSize = True
        Me.chkKreditorenAusgeben.Location = New System.Drawing.Point(167, 209)
        Me.chkKreditorenAusgeben.Name = "chkKreditorenAusgeben"
        Me.chkKreditorenAusgeben.Size = New System.Drawing.Size(15, 14)
        Me.chkKreditorenAusgeben.TabIndex = 4
        Me.chkKreditorenAusgeben.UseVisualStyleBackColor = True
        '
        'chkDebitorenAusgeben
        '
        Me.chkDebitorenAusgeben.AutoSize = True
        Me.chkDebitorenAusgeben.Location = New System.Drawing.Point(167, 186)
        Me.chkDebitorenAusgeben.Name = "chkDebitorenAusgeben"
        Me.chkDebitorenAusgeben.Size = New System.Drawing.Size(15, 14)
        Me.chkDebitorenAusgeben.TabIndex = 3
        Me.chkDebitorenAusgeben.UseVisualStyleBackColor = True
        '
        'txtVorlagedatei
        '
        Me.txtVorlagedatei.Location = New System.Drawing.Point(167, 56)
        Me.txtVorlagedatei.Name = "txtVorlagedatei"
        Me.txtVorlagedatei.Size = New System.Drawing.Size(245, 20)
        Me.txtVorlagedatei.EvrovanDataBoundProzentBox = False
        Me.txtVorlagedatei.EvrovanFormatEnabled = False
        Me.txtVorlagedatei.EvrovanFormatString = "#,##0.00"
        Me.txtVorlagedatei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorlagedatei.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorlagedatei.EvrovanOnFocusTextSelected = False
        Me.txtVorlagedatei.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorlagedatei.EvrovanProzentText = "0,00000"
        Me.txtVorlagedatei.EvrovanWinContextMenuEnabled = True
        Me.txtVorlagedatei.TabIndex = 2
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Location = New System.Drawing.Point(167, 30)
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(245, 20)
        Me.txtBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtBeschreibung.EvrovanFormatEnabled = False
        Me.txtBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschreibung.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.ctlVorlageAuswahl)
        Me.GroupBox2.Controls.Add(Me.btnFormulartypErstellen)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chkDrke)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(588, 62)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Überweisungsvorlage"
        '
        'ctlVorlageAuswahl
        '
        Me.ctlVorlageAuswahl.BackColor = System.Drawing.Color.Transparent
        Me.ctlVorlageAuswahl.Controls.Add(Me.AuswahlVorlage)
        Me.ctlVorlageAuswahl.Location = New System.Drawing.Point(189, 17)
        Me.ctlVorlageAuswahl.Name = "ctlVorlageAuswahl"
        Me.ctlVorlageAuswahl.Size = New System.Drawing.Size(215, 22)
        Me.ctlVorlageAuswahl.evrovanDatenpfad = "C:\Quatero\"
        Me.ctlVorlageAuswahl.evrovanFormNummer = 6000
        Me.ctlVorlageAuswahl.evrovanLokalerPfad = "C:\Users\Anwender\Documents\Quatero\"
        Me.ctlVorlageAuswahl.evrovanNurVorlagenDerFormNummer = False
        Me.ctlVorlageAuswahl.evrovanVorlageNr = 1
        Me.ctlVorlageAuswahl.TabIndex = 31
        '
        'AuswahlVorlage
        '
        Me.AuswahlVorlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AuswahlVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AuswahlVorlage.FormattingEnabled = True
        Me.AuswahlVorlage.Location = New System.Drawing.Point(0, 0)
        Me.AuswahlVorlage.Name = "AuswahlVorlage"
        Me.AuswahlVorlage.Size = New System.Drawing.Size(190, 21)
        Me.AuswahlVorlage.evrovanDatenpfad = Nothing
        Me.AuswahlVorlage.evrovanFormNummer = 6000
        Me.AuswahlVorlage.evrovanLokalerPfad = Nothing
        Me.AuswahlVorlage.evrovanVorlageNr = 1
        Me.AuswahlVorlage.TabIndex = 13
        '
        'btnFormulartypErstellen
        '
        Me.btnFormulartypErstellen.Image = CType(resources.GetObject("btnFormulartypErstellen.Image"), System.Drawing.Image)
        Me.btnFormulartypErstellen.Location = New System.Drawing.Point(4, 32)
        Me.btnFormulartypErstellen.Name = "btnFormulartypErstellen"
        Me.btnFormulartypErstellen.Size = New System.Drawing.Size(26, 24)
        Me.btnFormulartypErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFormulartypErstellen.EvrovanClickOnEnter = False
        Me.btnFormulartypErstellen.EvrovanImageKey = "Refresh"
        Me.btnFormulartypErstellen.TabIndex = 30
        Me.btnFormulartypErstellen.UseVisualStyleBackColor = True
        Me.btnFormulartypErstellen.Visible = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(6, 21)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 18)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Ausgabe über Druckengine"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkDrke
        '
        Me.chkDrke.AutoSize = True
        Me.chkDrke.Location = New System.Drawing.Point(168, 21)
        Me.chkDrke.Name = "chkDrke"
        Me.chkDrke.Size = New System.Drawing.Size(15, 14)
        Me.chkDrke.TabIndex = 0
        Me.chkDrke.UseVisualStyleBackColor = True
        Me.chkDrke.VorgabeDefaultValue = "0"
        Me.chkDrke.VorgabeInfoText = Nothing
        Me.chkDrke.VorgabeKey = "ÜberweisungenDruckengine"
        Me.chkDrke.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.chkDrke.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'TabBankdatei
        '
        Me.TabBankdatei.Controls.Add(Me.grpAusgabeformat)
        Me.TabBankdatei.Controls.Add(Me.grpDTAUSDateiname)
        Me.TabBankdatei.Location = New System.Drawing.Point(4, 22)
        Me.TabBankdatei.Name = "TabBankdatei"
        Me.TabBankdatei.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBankdatei.Size = New System.Drawing.Size(600, 386)
        Me.TabBankdatei.TabIndex = 2
        Me.TabBankdatei.Text = "Bankdatei"
        Me.TabBankdatei.UseVisualStyleBackColor = True
        '
        'grpAusgabeformat
        '
        Me.grpAusgabeformat.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAusgabeformat.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpAusgabeformat.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpAusgabeformat.Location = New System.Drawing.Point(6, 6)
        Me.grpAusgabeformat.Name = "grpAusgabeformat"
        Me.grpAusgabeformat.Size = New System.Drawing.Size(588, 54)
        Me.grpAusgabeformat.TabIndex = 3
        Me.grpAusgabeformat.TabStop = False
        Me.grpAusgabeformat.Text = "Ausgabeformat"
        Me.grpAusgabeformat.VorgabeDefaultValue = "0"
        Me.grpAusgabeformat.VorgabeInfoText = Nothing
        Me.grpAusgabeformat.VorgabeKey = "BankAusgabeFormatTyp"
        Me.grpAusgabeformat.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.grpAusgabeformat.VorgabeSelectedValue = -1
        Me.grpAusgabeformat.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(125, 20)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(109, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = CType(1, Short)
        Me.EvrovanRadioButton1.TabIndex = 1
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "SEPA (IBAN/BIC)"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(25, 20)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(62, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = CType(0, Short)
        Me.EvrovanRadioButton2.TabIndex = 0
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "DTAUS"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'grpDTAUSDateiname
        '
        Me.grpDTAUSDateiname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDTAUSDateiname.Controls.Add(Me.radBennenDatum)
        Me.grpDTAUSDateiname.Controls.Add(Me.radDTAUS1)
        Me.grpDTAUSDateiname.Location = New System.Drawing.Point(6, 66)
        Me.grpDTAUSDateiname.Name = "grpDTAUSDateiname"
        Me.grpDTAUSDateiname.Size = New System.Drawing.Size(588, 54)
        Me.grpDTAUSDateiname.TabIndex = 2
        Me.grpDTAUSDateiname.TabStop = False
        Me.grpDTAUSDateiname.Text = "DTAUS Dateiname"
        Me.grpDTAUSDateiname.Visible = False
        Me.grpDTAUSDateiname.VorgabeDefaultValue = "2"
        Me.grpDTAUSDateiname.VorgabeInfoText = Nothing
        Me.grpDTAUSDateiname.VorgabeKey = "optExportDateiName"
        Me.grpDTAUSDateiname.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.grpDTAUSDateiname.VorgabeSelectedValue = -1
        Me.grpDTAUSDateiname.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'radBennenDatum
        '
        Me.radBennenDatum.AutoSize = True
        Me.radBennenDatum.Location = New System.Drawing.Point(125, 20)
        Me.radBennenDatum.Name = "radBennenDatum"
        Me.radBennenDatum.Size = New System.Drawing.Size(187, 17)
        Me.radBennenDatum.EvrovanRadionButtonValue = CType(2, Short)
        Me.radBennenDatum.TabIndex = 1
        Me.radBennenDatum.TabStop = True
        Me.radBennenDatum.Text = "Benennung mit Datum und Uhrzeit"
        Me.radBennenDatum.UseVisualStyleBackColor = True
        '
        'radDTAUS1
        '
        Me.radDTAUS1.AutoSize = True
        Me.radDTAUS1.Location = New System.Drawing.Point(25, 20)
        Me.radDTAUS1.Name = "radDTAUS1"
        Me.radDTAUS1.Size = New System.Drawing.Size(68, 17)
        Me.radDTAUS1.EvrovanRadionButtonValue = CType(1, Short)
        Me.radDTAUS1.TabIndex = 0
        Me.radDTAUS1.TabStop = True
        Me.radDTAUS1.Text = "DTAUS1"
        Me.radDTAUS1.UseVisualStyleBackColor = True
        '
        'txtDebiVZ3
        '
        Me.txtDebiVZ3.Location = New System.Drawing.Point(125, 76)
        Me.txtDebiVZ3.Name = "txtDebiVZ3"
        Me.txtDebiVZ3.Size = New System.Drawing.Size(317, 20)
        Me.txtDebiVZ3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtDebiVZ3.TabIndex = 19
        Me.txtDebiVZ3.VorgabeDefaultValue = ""
        Me.txtDebiVZ3.VorgabeInfoText = Nothing
        Me.txtDebiVZ3.VorgabeKey = "txtDebiZweck3"
        Me.txtDebiVZ3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtDebiVZ3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(9, 79)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(110, 17)
        Me.Label15.TabIndex = 18
        Me.Label15.Text = "Debitor - Zweck 3:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKrediVZ3
        '
        Me.txtKrediVZ3.Location = New System.Drawing.Point(125, 171)
        Me.txtKrediVZ3.Name = "txtKrediVZ3"
        Me.txtKrediVZ3.Size = New System.Drawing.Size(317, 20)
        Me.txtKrediVZ3.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKrediVZ3.TabIndex = 21
        Me.txtKrediVZ3.VorgabeDefaultValue = ""
        Me.txtKrediVZ3.VorgabeInfoText = Nothing
        Me.txtKrediVZ3.VorgabeKey = "txtKrediZweck3"
        Me.txtKrediVZ3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtKrediVZ3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(6, 174)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(113, 17)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Kreditor - Zweck 3:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmVorgabeUeberwtraeger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(630, 426)
        Me.Controls.Add(Me.TabControl1)
        Me.MinimumSize = New System.Drawing.Size(638, 460)
        Me.Name = "frmVorgabeUeberwtraeger"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TabControl1.ResumeLayout(False)
        Me.TabAllgemein.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.tabUeberweisung.ResumeLayout(False)
        Me.grpVorlagen.ResumeLayout(False)
        Me.grpVorlagen.PerformLayout()
        CType(Me.bNavVorlagen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorlagen.ResumeLayout(False)
        Me.bNavVorlagen.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ctlVorlageAuswahl.ResumeLayout(False)
        Me.TabBankdatei.ResumeLayout(False)
        Me.grpAusgabeformat.ResumeLayout(False)
        Me.grpAusgabeformat.PerformLayout()
        Me.grpDTAUSDateiname.ResumeLayout(False)
        Me.grpDTAUSDateiname.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabAllgemein As System.Windows.Forms.TabPage
    Friend WithEvents tabUeberweisung As System.Windows.Forms.TabPage
    Friend WithEvents TabBankdatei As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlatzhalterDebi As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPlatzhalterKredi As Quatero.Controls.EvrovanButton
    Friend WithEvents txtKrediVZ2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKrediVZ1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtDebiVZ2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDebiVZ1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkDrke As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents grpDTAUSDateiname As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents radBennenDatum As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radDTAUS1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpVorlagen As System.Windows.Forms.GroupBox
    Friend WithEvents bNavVorlagen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents chkKreditorenAusgeben As System.Windows.Forms.CheckBox
    Friend WithEvents chkDebitorenAusgeben As System.Windows.Forms.CheckBox
    Friend WithEvents txtVorlagedatei As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnCFGAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtUeberweisungX_Anzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtUeberweisungY_Anzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnBearbeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents txtUeberweisungY As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUeberweisungX As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnFormulartypErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents txtFormId As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpAusgabeformat As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents ctlVorlageAuswahl As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents AuswahlVorlage As Quatero.Controls.evrovanDruckVorlageComboBox
    Friend WithEvents txtKrediVZ3 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtDebiVZ3 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
