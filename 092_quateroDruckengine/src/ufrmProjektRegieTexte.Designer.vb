<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmProjektRegieTexte
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmProjektRegieTexte))
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.AbsenderSichtfenster = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.GewerkText = New Quatero.Controls.EvrovanTextBox()
        Me.AngebotNrText = New Quatero.Controls.EvrovanTextBox()
        Me.KundenNrText = New Quatero.Controls.EvrovanTextBox()
        Me.ProjektNrText = New Quatero.Controls.EvrovanTextBox()
        Me.DatumText = New Quatero.Controls.EvrovanTextBox()
        Me.SachbearbeiterText = New Quatero.Controls.EvrovanTextBox()
        Me.DatumAnzeige = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanTextBox2 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanTextBox3 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanTextBox4 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanTextBox5 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanTextBox6 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.AllgemeinerSchlussText = New evrovanPlatzhalterRTFTextBox()
        Me.EvrovanButton1 = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EinheitFormat = New System.Windows.Forms.RichTextBox()
        Me.blnZusatzSchlußtext2 = New System.Windows.Forms.CheckBox()
        Me.blnZusatzSchlußtext1 = New System.Windows.Forms.CheckBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EndBetragText = New Quatero.Controls.EvrovanTextBox()
        Me.MWSTText = New Quatero.Controls.EvrovanTextBox()
        Me.NettoBetragText = New Quatero.Controls.EvrovanTextBox()
        Me.FontDialog = New System.Windows.Forms.FontDialog()
        Me.ÜberschriftText = New evrovanPlatzhalterRTFTextBox()
        Me.BetreffText = New evrovanPlatzhalterRTFTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AbsenderGleicheVorlageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 9)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(52, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Absender"
        '
        'AbsenderSichtfenster
        '
        Me.AbsenderSichtfenster.ContextMenuStrip = Me.ContextMenuStrip1
        Me.AbsenderSichtfenster.Location = New System.Drawing.Point(15, 25)
        Me.AbsenderSichtfenster.Name = "AbsenderSichtfenster"
        Me.AbsenderSichtfenster.Size = New System.Drawing.Size(277, 20)
        Me.AbsenderSichtfenster.EvrovanDataBoundProzentBox = False
        Me.AbsenderSichtfenster.EvrovanFormatEnabled = False
        Me.AbsenderSichtfenster.EvrovanFormatString = "#,##0.00"
        Me.AbsenderSichtfenster.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AbsenderSichtfenster.EvrovanOnFocusCursorOnTextEnd = False
        Me.AbsenderSichtfenster.EvrovanOnFocusTextSelected = False
        Me.AbsenderSichtfenster.EvrovanProzentAusgabeAktivieren = False
        Me.AbsenderSichtfenster.EvrovanProzentText = "0,00000"
        Me.AbsenderSichtfenster.EvrovanWinContextMenuEnabled = True
        Me.AbsenderSichtfenster.TabIndex = 1
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 87)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(58, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 2
        Me.EvrovanLabel2.Text = "Überschrift"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(318, 9)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 4
        Me.EvrovanLabel3.Text = "Kopftext"
        '
        'GewerkText
        '
        Me.GewerkText.Location = New System.Drawing.Point(3, 20)
        Me.GewerkText.Name = "GewerkText"
        Me.GewerkText.Size = New System.Drawing.Size(93, 20)
        Me.GewerkText.EvrovanDataBoundProzentBox = False
        Me.GewerkText.EvrovanFormatEnabled = False
        Me.GewerkText.EvrovanFormatString = "#,##0.00"
        Me.GewerkText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.GewerkText.EvrovanOnFocusCursorOnTextEnd = False
        Me.GewerkText.EvrovanOnFocusTextSelected = False
        Me.GewerkText.EvrovanProzentAusgabeAktivieren = False
        Me.GewerkText.EvrovanProzentText = "0,00000"
        Me.GewerkText.EvrovanWinContextMenuEnabled = True
        Me.GewerkText.TabIndex = 7
        '
        'AngebotNrText
        '
        Me.AngebotNrText.Location = New System.Drawing.Point(101, 20)
        Me.AngebotNrText.Name = "AngebotNrText"
        Me.AngebotNrText.Size = New System.Drawing.Size(93, 20)
        Me.AngebotNrText.EvrovanDataBoundProzentBox = False
        Me.AngebotNrText.EvrovanFormatEnabled = False
        Me.AngebotNrText.EvrovanFormatString = "#,##0.00"
        Me.AngebotNrText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AngebotNrText.EvrovanOnFocusCursorOnTextEnd = False
        Me.AngebotNrText.EvrovanOnFocusTextSelected = False
        Me.AngebotNrText.EvrovanProzentAusgabeAktivieren = False
        Me.AngebotNrText.EvrovanProzentText = "0,00000"
        Me.AngebotNrText.EvrovanWinContextMenuEnabled = True
        Me.AngebotNrText.TabIndex = 8
        '
        'KundenNrText
        '
        Me.KundenNrText.Location = New System.Drawing.Point(297, 20)
        Me.KundenNrText.Name = "KundenNrText"
        Me.KundenNrText.Size = New System.Drawing.Size(93, 20)
        Me.KundenNrText.EvrovanDataBoundProzentBox = False
        Me.KundenNrText.EvrovanFormatEnabled = False
        Me.KundenNrText.EvrovanFormatString = "#,##0.00"
        Me.KundenNrText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.KundenNrText.EvrovanOnFocusCursorOnTextEnd = False
        Me.KundenNrText.EvrovanOnFocusTextSelected = False
        Me.KundenNrText.EvrovanProzentAusgabeAktivieren = False
        Me.KundenNrText.EvrovanProzentText = "0,00000"
        Me.KundenNrText.EvrovanWinContextMenuEnabled = True
        Me.KundenNrText.TabIndex = 10
        '
        'ProjektNrText
        '
        Me.ProjektNrText.Location = New System.Drawing.Point(199, 20)
        Me.ProjektNrText.Name = "ProjektNrText"
        Me.ProjektNrText.Size = New System.Drawing.Size(93, 20)
        Me.ProjektNrText.EvrovanDataBoundProzentBox = False
        Me.ProjektNrText.EvrovanFormatEnabled = False
        Me.ProjektNrText.EvrovanFormatString = "#,##0.00"
        Me.ProjektNrText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ProjektNrText.EvrovanOnFocusCursorOnTextEnd = False
        Me.ProjektNrText.EvrovanOnFocusTextSelected = False
        Me.ProjektNrText.EvrovanProzentAusgabeAktivieren = False
        Me.ProjektNrText.EvrovanProzentText = "0,00000"
        Me.ProjektNrText.EvrovanWinContextMenuEnabled = True
        Me.ProjektNrText.TabIndex = 9
        '
        'DatumText
        '
        Me.DatumText.Location = New System.Drawing.Point(493, 20)
        Me.DatumText.Name = "DatumText"
        Me.DatumText.Size = New System.Drawing.Size(93, 20)
        Me.DatumText.EvrovanDataBoundProzentBox = False
        Me.DatumText.EvrovanFormatEnabled = False
        Me.DatumText.EvrovanFormatString = "#,##0.00"
        Me.DatumText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.DatumText.EvrovanOnFocusCursorOnTextEnd = False
        Me.DatumText.EvrovanOnFocusTextSelected = False
        Me.DatumText.EvrovanProzentAusgabeAktivieren = False
        Me.DatumText.EvrovanProzentText = "0,00000"
        Me.DatumText.EvrovanWinContextMenuEnabled = True
        Me.DatumText.TabIndex = 12
        '
        'SachbearbeiterText
        '
        Me.SachbearbeiterText.Location = New System.Drawing.Point(395, 20)
        Me.SachbearbeiterText.Name = "SachbearbeiterText"
        Me.SachbearbeiterText.Size = New System.Drawing.Size(93, 20)
        Me.SachbearbeiterText.EvrovanDataBoundProzentBox = False
        Me.SachbearbeiterText.EvrovanFormatEnabled = False
        Me.SachbearbeiterText.EvrovanFormatString = "#,##0.00"
        Me.SachbearbeiterText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SachbearbeiterText.EvrovanOnFocusCursorOnTextEnd = False
        Me.SachbearbeiterText.EvrovanOnFocusTextSelected = False
        Me.SachbearbeiterText.EvrovanProzentAusgabeAktivieren = False
        Me.SachbearbeiterText.EvrovanProzentText = "0,00000"
        Me.SachbearbeiterText.EvrovanWinContextMenuEnabled = True
        Me.SachbearbeiterText.TabIndex = 11
        '
        'DatumAnzeige
        '
        Me.DatumAnzeige.Enabled = False
        Me.DatumAnzeige.Location = New System.Drawing.Point(493, 46)
        Me.DatumAnzeige.Name = "DatumAnzeige"
        Me.DatumAnzeige.Size = New System.Drawing.Size(93, 20)
        Me.DatumAnzeige.EvrovanDataBoundProzentBox = False
        Me.DatumAnzeige.EvrovanFormatEnabled = False
        Me.DatumAnzeige.EvrovanFormatString = "#,##0.00"
        Me.DatumAnzeige.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.DatumAnzeige.EvrovanOnFocusCursorOnTextEnd = False
        Me.DatumAnzeige.EvrovanOnFocusTextSelected = False
        Me.DatumAnzeige.EvrovanProzentAusgabeAktivieren = False
        Me.DatumAnzeige.EvrovanProzentText = "0,00000"
        Me.DatumAnzeige.EvrovanWinContextMenuEnabled = True
        Me.DatumAnzeige.TabIndex = 18
        '
        'EvrovanTextBox2
        '
        Me.EvrovanTextBox2.Enabled = False
        Me.EvrovanTextBox2.Location = New System.Drawing.Point(395, 46)
        Me.EvrovanTextBox2.Name = "EvrovanTextBox2"
        Me.EvrovanTextBox2.Size = New System.Drawing.Size(93, 20)
        Me.EvrovanTextBox2.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox2.EvrovanFormatEnabled = False
        Me.EvrovanTextBox2.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox2.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox2.EvrovanOnFocusTextSelected = False
        Me.EvrovanTextBox2.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox2.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox2.EvrovanWinContextMenuEnabled = True
        Me.EvrovanTextBox2.TabIndex = 17
        Me.EvrovanTextBox2.Text = "Sachbearbeiter"
        '
        'EvrovanTextBox3
        '
        Me.EvrovanTextBox3.Enabled = False
        Me.EvrovanTextBox3.Location = New System.Drawing.Point(297, 46)
        Me.EvrovanTextBox3.Name = "EvrovanTextBox3"
        Me.EvrovanTextBox3.Size = New System.Drawing.Size(93, 20)
        Me.EvrovanTextBox3.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox3.EvrovanFormatEnabled = False
        Me.EvrovanTextBox3.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox3.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox3.EvrovanOnFocusTextSelected = False
        Me.EvrovanTextBox3.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox3.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox3.EvrovanWinContextMenuEnabled = True
        Me.EvrovanTextBox3.TabIndex = 16
        Me.EvrovanTextBox3.Text = "234"
        '
        'EvrovanTextBox4
        '
        Me.EvrovanTextBox4.Enabled = False
        Me.EvrovanTextBox4.Location = New System.Drawing.Point(199, 46)
        Me.EvrovanTextBox4.Name = "EvrovanTextBox4"
        Me.EvrovanTextBox4.Size = New System.Drawing.Size(93, 20)
        Me.EvrovanTextBox4.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox4.EvrovanFormatEnabled = False
        Me.EvrovanTextBox4.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox4.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox4.EvrovanOnFocusTextSelected = False
        Me.EvrovanTextBox4.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox4.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox4.EvrovanWinContextMenuEnabled = True
        Me.EvrovanTextBox4.TabIndex = 15
        Me.EvrovanTextBox4.Text = "XYZ"
        '
        'EvrovanTextBox5
        '
        Me.EvrovanTextBox5.Enabled = False
        Me.EvrovanTextBox5.Location = New System.Drawing.Point(101, 46)
        Me.EvrovanTextBox5.Name = "EvrovanTextBox5"
        Me.EvrovanTextBox5.Size = New System.Drawing.Size(93, 20)
        Me.EvrovanTextBox5.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox5.EvrovanFormatEnabled = False
        Me.EvrovanTextBox5.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox5.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox5.EvrovanOnFocusTextSelected = False
        Me.EvrovanTextBox5.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox5.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox5.EvrovanWinContextMenuEnabled = True
        Me.EvrovanTextBox5.TabIndex = 14
        Me.EvrovanTextBox5.Text = "1234567890"
        '
        'EvrovanTextBox6
        '
        Me.EvrovanTextBox6.Enabled = False
        Me.EvrovanTextBox6.Location = New System.Drawing.Point(3, 46)
        Me.EvrovanTextBox6.Name = "EvrovanTextBox6"
        Me.EvrovanTextBox6.Size = New System.Drawing.Size(93, 20)
        Me.EvrovanTextBox6.EvrovanDataBoundProzentBox = False
        Me.EvrovanTextBox6.EvrovanFormatEnabled = False
        Me.EvrovanTextBox6.EvrovanFormatString = "#,##0.00"
        Me.EvrovanTextBox6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EvrovanTextBox6.EvrovanOnFocusCursorOnTextEnd = False
        Me.EvrovanTextBox6.EvrovanOnFocusTextSelected = False
        Me.EvrovanTextBox6.EvrovanProzentAusgabeAktivieren = False
        Me.EvrovanTextBox6.EvrovanProzentText = "0,00000"
        Me.EvrovanTextBox6.EvrovanWinContextMenuEnabled = True
        Me.EvrovanTextBox6.TabIndex = 13
        Me.EvrovanTextBox6.Text = "Heizung"
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.DatumAnzeige)
        Me.EvrovanGroupBox1.Controls.Add(Me.GewerkText)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanTextBox2)
        Me.EvrovanGroupBox1.Controls.Add(Me.AngebotNrText)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanTextBox3)
        Me.EvrovanGroupBox1.Controls.Add(Me.ProjektNrText)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanTextBox4)
        Me.EvrovanGroupBox1.Controls.Add(Me.KundenNrText)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanTextBox5)
        Me.EvrovanGroupBox1.Controls.Add(Me.SachbearbeiterText)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanTextBox6)
        Me.EvrovanGroupBox1.Controls.Add(Me.DatumText)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 148)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(596, 72)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 19
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Bezugsblock"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.AllgemeinerSchlussText)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanButton1)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel8)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox2.Controls.Add(Me.EinheitFormat)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnZusatzSchlußtext2)
        Me.EvrovanGroupBox2.Controls.Add(Me.blnZusatzSchlußtext1)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox2.Controls.Add(Me.EndBetragText)
        Me.EvrovanGroupBox2.Controls.Add(Me.MWSTText)
        Me.EvrovanGroupBox2.Controls.Add(Me.NettoBetragText)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 234)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(595, 240)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 20
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Ausgabe der Endbeträge"
        '
        'AllgemeinerSchlussText
        '
        Me.AllgemeinerSchlussText.ASCIIMode = True
        Me.AllgemeinerSchlussText.DateinamenErzeugung = False
        Me.AllgemeinerSchlussText.DatenProvider = Nothing
        Me.AllgemeinerSchlussText.IntellisenseBox = Nothing
        Me.AllgemeinerSchlussText.Location = New System.Drawing.Point(6, 119)
        Me.AllgemeinerSchlussText.Name = "AllgemeinerSchlussText"
        Me.AllgemeinerSchlussText.ShowIntellisenseBoxOnKeyPress = False
        Me.AllgemeinerSchlussText.Size = New System.Drawing.Size(579, 69)
        Me.AllgemeinerSchlussText.TabIndex = 13
        Me.AllgemeinerSchlussText.Text = ""
        Me.AllgemeinerSchlussText.Variablen = Nothing
        '
        'EvrovanButton1
        '
        Me.EvrovanButton1.Image = CType(resources.GetObject("EvrovanButton1.Image"), System.Drawing.Image)
        Me.EvrovanButton1.Location = New System.Drawing.Point(145, 17)
        Me.EvrovanButton1.Name = "EvrovanButton1"
        Me.EvrovanButton1.Size = New System.Drawing.Size(26, 24)
        Me.EvrovanButton1.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.EvrovanButton1.EvrovanClickOnEnter = False
        Me.EvrovanButton1.EvrovanImageKey = "Eigenschaften"
        Me.EvrovanButton1.TabIndex = 12
        Me.EvrovanButton1.Text = "EvrovanButton1"
        Me.EvrovanButton1.UseVisualStyleBackColor = True
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(55, 22)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 11
        Me.EvrovanLabel8.Text = "16,0"
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(15, 22)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(31, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 10
        Me.EvrovanLabel7.Text = "0001"
        '
        'EinheitFormat
        '
        Me.EinheitFormat.Location = New System.Drawing.Point(89, 19)
        Me.EinheitFormat.Name = "EinheitFormat"
        Me.EinheitFormat.Size = New System.Drawing.Size(55, 22)
        Me.EinheitFormat.TabIndex = 9
        Me.EinheitFormat.Text = "Stk"
        '
        'blnZusatzSchlußtext2
        '
        Me.blnZusatzSchlußtext2.AutoSize = True
        Me.blnZusatzSchlußtext2.Location = New System.Drawing.Point(6, 217)
        Me.blnZusatzSchlußtext2.Name = "blnZusatzSchlußtext2"
        Me.blnZusatzSchlußtext2.Size = New System.Drawing.Size(290, 17)
        Me.blnZusatzSchlußtext2.TabIndex = 7
        Me.blnZusatzSchlußtext2.Text = "zusätzlicher Schlußtext über Vorlage mit Seitenvorschub"
        Me.blnZusatzSchlußtext2.UseVisualStyleBackColor = True
        '
        'blnZusatzSchlußtext1
        '
        Me.blnZusatzSchlußtext1.AutoSize = True
        Me.blnZusatzSchlußtext1.Location = New System.Drawing.Point(6, 194)
        Me.blnZusatzSchlußtext1.Name = "blnZusatzSchlußtext1"
        Me.blnZusatzSchlußtext1.Size = New System.Drawing.Size(301, 17)
        Me.blnZusatzSchlußtext1.TabIndex = 6
        Me.blnZusatzSchlußtext1.Text = "zusätzlicher Schlußtext über Vorlage ohne Seitenvorschub"
        Me.blnZusatzSchlußtext1.UseVisualStyleBackColor = True
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel6.Location = New System.Drawing.Point(515, 96)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(71, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 5
        Me.EvrovanLabel6.Text = "269.753,48"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel5.Location = New System.Drawing.Point(521, 75)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(64, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 4
        Me.EvrovanLabel5.Text = "37.207,38"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel4.Location = New System.Drawing.Point(515, 54)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(71, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 3
        Me.EvrovanLabel4.Text = "232.546,10"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EndBetragText
        '
        Me.EndBetragText.Location = New System.Drawing.Point(317, 93)
        Me.EndBetragText.Name = "EndBetragText"
        Me.EndBetragText.Size = New System.Drawing.Size(171, 20)
        Me.EndBetragText.EvrovanDataBoundProzentBox = False
        Me.EndBetragText.EvrovanFormatEnabled = False
        Me.EndBetragText.EvrovanFormatString = "#,##0.00"
        Me.EndBetragText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EndBetragText.EvrovanOnFocusCursorOnTextEnd = False
        Me.EndBetragText.EvrovanOnFocusTextSelected = False
        Me.EndBetragText.EvrovanProzentAusgabeAktivieren = False
        Me.EndBetragText.EvrovanProzentText = "0,00000"
        Me.EndBetragText.EvrovanWinContextMenuEnabled = True
        Me.EndBetragText.TabIndex = 2
        '
        'MWSTText
        '
        Me.MWSTText.Location = New System.Drawing.Point(317, 72)
        Me.MWSTText.Name = "MWSTText"
        Me.MWSTText.Size = New System.Drawing.Size(171, 20)
        Me.MWSTText.EvrovanDataBoundProzentBox = False
        Me.MWSTText.EvrovanFormatEnabled = False
        Me.MWSTText.EvrovanFormatString = "#,##0.00"
        Me.MWSTText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.MWSTText.EvrovanOnFocusCursorOnTextEnd = False
        Me.MWSTText.EvrovanOnFocusTextSelected = False
        Me.MWSTText.EvrovanProzentAusgabeAktivieren = False
        Me.MWSTText.EvrovanProzentText = "0,00000"
        Me.MWSTText.EvrovanWinContextMenuEnabled = True
        Me.MWSTText.TabIndex = 1
        '
        'NettoBetragText
        '
        Me.NettoBetragText.Location = New System.Drawing.Point(317, 51)
        Me.NettoBetragText.Name = "NettoBetragText"
        Me.NettoBetragText.Size = New System.Drawing.Size(171, 20)
        Me.NettoBetragText.EvrovanDataBoundProzentBox = False
        Me.NettoBetragText.EvrovanFormatEnabled = False
        Me.NettoBetragText.EvrovanFormatString = "#,##0.00"
        Me.NettoBetragText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.NettoBetragText.EvrovanOnFocusCursorOnTextEnd = False
        Me.NettoBetragText.EvrovanOnFocusTextSelected = False
        Me.NettoBetragText.EvrovanProzentAusgabeAktivieren = False
        Me.NettoBetragText.EvrovanProzentText = "0,00000"
        Me.NettoBetragText.EvrovanWinContextMenuEnabled = True
        Me.NettoBetragText.TabIndex = 0
        '
        'ÜberschriftText
        '
        Me.ÜberschriftText.ASCIIMode = True
        Me.ÜberschriftText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ÜberschriftText.DateinamenErzeugung = False
        Me.ÜberschriftText.DatenProvider = Nothing
        Me.ÜberschriftText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ÜberschriftText.IntellisenseBox = Nothing
        Me.ÜberschriftText.Location = New System.Drawing.Point(15, 102)
        Me.ÜberschriftText.Name = "ÜberschriftText"
        Me.ÜberschriftText.ShowIntellisenseBoxOnKeyPress = False
        Me.ÜberschriftText.Size = New System.Drawing.Size(277, 27)
        Me.ÜberschriftText.TabIndex = 3
        Me.ÜberschriftText.Text = ""
        Me.ÜberschriftText.Variablen = Nothing
        '
        'BetreffText
        '
        Me.BetreffText.ASCIIMode = True
        Me.BetreffText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BetreffText.DateinamenErzeugung = False
        Me.BetreffText.DatenProvider = Nothing
        Me.BetreffText.IntellisenseBox = Nothing
        Me.BetreffText.Location = New System.Drawing.Point(323, 25)
        Me.BetreffText.Name = "BetreffText"
        Me.BetreffText.ShowIntellisenseBoxOnKeyPress = False
        Me.BetreffText.Size = New System.Drawing.Size(274, 104)
        Me.BetreffText.TabIndex = 21
        Me.BetreffText.Text = ""
        Me.BetreffText.Variablen = Nothing
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem, Me.AbsenderGleicheVorlageToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(384, 70)
        '
        'AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem
        '
        Me.AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem.Name = "AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem"
        Me.AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem.Size = New System.Drawing.Size(383, 22)
        Me.AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem.Text = "Absender für alle Formulare übernehmen"
        '
        'AbsenderGleicheVorlageToolStripMenuItem
        '
        Me.AbsenderGleicheVorlageToolStripMenuItem.Name = "AbsenderGleicheVorlageToolStripMenuItem"
        Me.AbsenderGleicheVorlageToolStripMenuItem.Size = New System.Drawing.Size(383, 22)
        Me.AbsenderGleicheVorlageToolStripMenuItem.Text = "Absender für alle Formulare (gleiche Vorlage) übernehmen"
        '
        'ufrmProjektRegieTexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 528)
        Me.Controls.Add(Me.ÜberschriftText)
        Me.Controls.Add(Me.BetreffText)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.AbsenderSichtfenster)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Name = "ufrmProjektRegieTexte"
        Me.Text = "ufrmProjektRegieTexte"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents AbsenderSichtfenster As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents GewerkText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents AngebotNrText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents KundenNrText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ProjektNrText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents DatumText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents SachbearbeiterText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents DatumAnzeige As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanTextBox2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanTextBox3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanTextBox4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanTextBox5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanTextBox6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EndBetragText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents MWSTText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents NettoBetragText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents blnZusatzSchlußtext2 As System.Windows.Forms.CheckBox
    Friend WithEvents blnZusatzSchlußtext1 As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanButton1 As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EinheitFormat As System.Windows.Forms.RichTextBox
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents BetreffText As evrovanPlatzhalterRTFTextBox
    Friend WithEvents AllgemeinerSchlussText As evrovanPlatzhalterRTFTextBox
    Friend WithEvents ÜberschriftText As evrovanPlatzhalterRTFTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AbsenderFürAlleFormulareÜbernehmenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AbsenderGleicheVorlageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
