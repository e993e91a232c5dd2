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
        Me.btnFormulartypErstellen = New Quatero.Controls.EvrovanButton()
        Me.btnFormualrassisten = New Quatero.Controls.EvrovanButton()
        Me.cmbDrkeVorlage = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkDrke = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.TabBankdatei = New System.Windows.Forms.TabPage()
        Me.VorgabeRadGroup2 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.radBennenDatum = New Quatero.Controls.EvrovanRadioButton()
        Me.radDTAUS1 = New Quatero.Controls.EvrovanRadioButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabAllgemein.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tabUeberweisung.SuspendLayout()
        Me.grpVorlagen.SuspendLayout()
        CType(Me.bNavVorlagen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorlagen.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabBankdatei.SuspendLayout()
        Me.VorgabeRadGroup2.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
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
        Me.GroupBox1.Size = New System.Drawing.Size(588, 139)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verwendungszweck - Texte"
        '
        'btnPlatzhalterDebi
        '
        Me.btnPlatzhalterDebi.Location = New System.Drawing.Point(448, 47)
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
        Me.btnPlatzhalterKredi.Location = New System.Drawing.Point(448, 99)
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
        Me.txtKrediVZ2.Location = New System.Drawing.Point(125, 102)
        Me.txtKrediVZ2.Name = "txtKrediVZ2"
        Me.txtKrediVZ2.Size = New System.Drawing.Size(317, 20)
        Me.txtKrediVZ2.TabIndex = 15
        Me.txtKrediVZ2.VorgabeDefaultValue = ""
        Me.txtKrediVZ2.VorgabeInfoText = Nothing
        Me.txtKrediVZ2.VorgabeKey = "txtKrediZweck2"
        Me.txtKrediVZ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.txtKrediVZ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(113, 17)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Kreditor - Zweck 2:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKrediVZ1
        '
        Me.txtKrediVZ1.Location = New System.Drawing.Point(125, 76)
        Me.txtKrediVZ1.Name = "txtKrediVZ1"
        Me.txtKrediVZ1.Size = New System.Drawing.Size(317, 20)
        Me.txtKrediVZ1.TabIndex = 13
        Me.txtKrediVZ1.VorgabeDefaultValue = ""
        Me.txtKrediVZ1.VorgabeInfoText = Nothing
        Me.txtKrediVZ1.VorgabeKey = "txtKrediZweck1"
        Me.txtKrediVZ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.txtKrediVZ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 79)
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
        Me.txtDebiVZ2.TabIndex = 11
        Me.txtDebiVZ2.VorgabeDefaultValue = ""
        Me.txtDebiVZ2.VorgabeInfoText = Nothing
        Me.txtDebiVZ2.VorgabeKey = "txtDebiZweck2"
        Me.txtDebiVZ2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.txtDebiVZ2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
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
        Me.txtDebiVZ1.TabIndex = 9
        Me.txtDebiVZ1.VorgabeDefaultValue = ""
        Me.txtDebiVZ1.VorgabeInfoText = Nothing
        Me.txtDebiVZ1.VorgabeKey = "txtDebiZweck1"
        Me.txtDebiVZ1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.txtDebiVZ1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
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
        Me.GroupBox2.Controls.Add(Me.btnFormulartypErstellen)
        Me.GroupBox2.Controls.Add(Me.btnFormualrassisten)
        Me.GroupBox2.Controls.Add(Me.cmbDrkeVorlage)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.chkDrke)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(588, 62)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Überweisungsvorlage"
        '
        'btnFormulartypErstellen
        '
        Me.btnFormulartypErstellen.Image = CType(resources.GetObject("btnFormulartypErstellen.Image"), System.Drawing.Image)
        Me.btnFormulartypErstellen.Location = New System.Drawing.Point(386, 17)
        Me.btnFormulartypErstellen.Name = "btnFormulartypErstellen"
        Me.btnFormulartypErstellen.Size = New System.Drawing.Size(26, 24)
        Me.btnFormulartypErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFormulartypErstellen.EvrovanClickOnEnter = False
        Me.btnFormulartypErstellen.EvrovanImageKey = "Refresh"
        Me.btnFormulartypErstellen.TabIndex = 30
        Me.btnFormulartypErstellen.UseVisualStyleBackColor = True
        '
        'btnFormualrassisten
        '
        Me.btnFormualrassisten.Location = New System.Drawing.Point(358, 17)
        Me.btnFormualrassisten.Name = "btnFormualrassisten"
        Me.btnFormualrassisten.Size = New System.Drawing.Size(24, 23)
        Me.btnFormualrassisten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFormualrassisten.EvrovanClickOnEnter = False
        Me.btnFormualrassisten.EvrovanImageKey = Nothing
        Me.btnFormualrassisten.TabIndex = 29
        Me.btnFormualrassisten.Text = "..."
        Me.btnFormualrassisten.UseVisualStyleBackColor = True
        '
        'cmbDrkeVorlage
        '
        Me.cmbDrkeVorlage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDrkeVorlage.FormattingEnabled = True
        Me.cmbDrkeVorlage.Location = New System.Drawing.Point(198, 18)
        Me.cmbDrkeVorlage.Name = "cmbDrkeVorlage"
        Me.cmbDrkeVorlage.Size = New System.Drawing.Size(157, 21)
        Me.cmbDrkeVorlage.TabIndex = 28
        Me.cmbDrkeVorlage.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbDrkeVorlage.VorgabeDefaultValue = "1"
        Me.cmbDrkeVorlage.VorgabeInfoText = Nothing
        Me.cmbDrkeVorlage.VorgabeKey = "ueberwVorlageNummer"
        Me.cmbDrkeVorlage.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.cmbDrkeVorlage.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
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
        Me.chkDrke.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.chkDrke.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'TabBankdatei
        '
        Me.TabBankdatei.Controls.Add(Me.VorgabeRadGroup2)
        Me.TabBankdatei.Controls.Add(Me.VorgabeRadGroup1)
        Me.TabBankdatei.Location = New System.Drawing.Point(4, 22)
        Me.TabBankdatei.Name = "TabBankdatei"
        Me.TabBankdatei.Padding = New System.Windows.Forms.Padding(3)
        Me.TabBankdatei.Size = New System.Drawing.Size(600, 386)
        Me.TabBankdatei.TabIndex = 2
        Me.TabBankdatei.Text = "Bankdatei"
        Me.TabBankdatei.UseVisualStyleBackColor = True
        '
        'VorgabeRadGroup2
        '
        Me.VorgabeRadGroup2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup2.Controls.Add(Me.EvrovanRadioButton1)
        Me.VorgabeRadGroup2.Controls.Add(Me.EvrovanRadioButton2)
        Me.VorgabeRadGroup2.Location = New System.Drawing.Point(6, 66)
        Me.VorgabeRadGroup2.Name = "VorgabeRadGroup2"
        Me.VorgabeRadGroup2.Size = New System.Drawing.Size(588, 54)
        Me.VorgabeRadGroup2.TabIndex = 3
        Me.VorgabeRadGroup2.TabStop = False
        Me.VorgabeRadGroup2.Text = "Ausgabeformat"
        Me.VorgabeRadGroup2.Visible = False
        Me.VorgabeRadGroup2.VorgabeDefaultValue = "0"
        Me.VorgabeRadGroup2.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup2.VorgabeKey = "BankAusgabeFormatTyp"
        Me.VorgabeRadGroup2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.VorgabeRadGroup2.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(125, 20)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(109, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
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
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton2.TabIndex = 0
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "DTAUS"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.radBennenDatum)
        Me.VorgabeRadGroup1.Controls.Add(Me.radDTAUS1)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(6, 6)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(588, 54)
        Me.VorgabeRadGroup1.TabIndex = 2
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "DTAUS Dateiname"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = "2"
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = "optExportDateiName"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormularvorgabenAllgemein
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'radBennenDatum
        '
        Me.radBennenDatum.AutoSize = True
        Me.radBennenDatum.Location = New System.Drawing.Point(125, 20)
        Me.radBennenDatum.Name = "radBennenDatum"
        Me.radBennenDatum.Size = New System.Drawing.Size(187, 17)
        Me.radBennenDatum.EvrovanRadionButtonValue = 2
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
        Me.radDTAUS1.EvrovanRadionButtonValue = 1
        Me.radDTAUS1.TabIndex = 0
        Me.radDTAUS1.TabStop = True
        Me.radDTAUS1.Text = "DTAUS1"
        Me.radDTAUS1.UseVisualStyleBackColor = True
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
        Me.TabBankdatei.ResumeLayout(False)
        Me.VorgabeRadGroup2.ResumeLayout(False)
        Me.VorgabeRadGroup2.PerformLayout()
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.VorgabeRadGroup1.PerformLayout()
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
    Friend WithEvents btnFormualrassisten As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbDrkeVorlage As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkDrke As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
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
    Friend WithEvents VorgabeRadGroup2 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
End Class
