<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Export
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Export))
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.Quell_DatanormPfad = New Quatero.Controls.EvrovanTextBox()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.BisBestSuchen = New Quatero.Controls.EvrovanButton()
        Me.VonBestSuchen = New Quatero.Controls.EvrovanButton()
        Me.Bis = New Quatero.Controls.EvrovanTextBox()
        Me.Von = New Quatero.Controls.EvrovanTextBox()
        Me.lblFaktor = New System.Windows.Forms.Label()
        Me.Faktor = New System.Windows.Forms.NumericUpDown()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Erstellen = New System.Windows.Forms.TabControl()
        Me.Lohnminuten = New System.Windows.Forms.TabPage()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.grpFremdEigen = New Quatero.Controls.EvrovanGroupBox()
        Me.rdEigen = New Quatero.Controls.EvrovanRadioButton()
        Me.rdFremd = New Quatero.Controls.EvrovanRadioButton()
        Me.Datanormdatei = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorZeile3 = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.VorZeile2 = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VorZeile1 = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.AlleArtikel = New System.Windows.Forms.CheckBox()
        Me.Export = New System.Windows.Forms.TabPage()
        Me.Markieren = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.AlleArtikel_Export = New System.Windows.Forms.CheckBox()
        Me.Bis_Exp = New Quatero.Controls.EvrovanTextBox()
        Me.BisBestSuchen_Exp = New Quatero.Controls.EvrovanButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Von_Exp = New Quatero.Controls.EvrovanTextBox()
        Me.VonBestSuchen_Exp = New Quatero.Controls.EvrovanButton()
        Me.lblExportWahl = New System.Windows.Forms.Label()
        Me.ExportWahl = New Quatero.Controls.EvrovanComboBox()
        Me.ExportLöschen = New Quatero.Controls.EvrovanButton()
        Me.ExportDazu = New Quatero.Controls.EvrovanButton()
        Me.ExportDazu_a = New Quatero.Controls.EvrovanButton()
        Me.grdArtikelFelder = New Quatero.Controls.EvrovanDataGridView()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Erstellen.SuspendLayout()
        Me.Lohnminuten.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpFremdEigen.SuspendLayout()
        Me.Datanormdatei.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Export.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.grdArtikelFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.Quell_DatanormPfad)
        Me.EvrovanGroupBox1.Controls.Add(Me.Start)
        Me.EvrovanGroupBox1.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label19)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(3, 406)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(443, 106)
        Me.EvrovanGroupBox1.TabIndex = 7
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Datei"
        '
        'Quell_DatanormPfad
        '
        Me.Quell_DatanormPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_DatanormPfad.Location = New System.Drawing.Point(92, 32)
        Me.Quell_DatanormPfad.Name = "Quell_DatanormPfad"
        Me.Quell_DatanormPfad.ReadOnly = True
        Me.Quell_DatanormPfad.Size = New System.Drawing.Size(298, 20)
        Me.Quell_DatanormPfad.EvrovanDataBoundProzentBox = False
        Me.Quell_DatanormPfad.EvrovanFormatEnabled = False
        Me.Quell_DatanormPfad.EvrovanFormatString = "#,##0.00"
        Me.Quell_DatanormPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Quell_DatanormPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.Quell_DatanormPfad.EvrovanOnFocusTextSelected = False
        Me.Quell_DatanormPfad.EvrovanProzentAusgabeAktivieren = False
        Me.Quell_DatanormPfad.EvrovanProzentText = "0,00000"
        Me.Quell_DatanormPfad.TabIndex = 64
        '
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(318, 58)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = ""
        Me.Start.TabIndex = 26
        Me.Start.Text = "Erstellen"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet den Export")
        Me.Start.UseVisualStyleBackColor = True
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(397, 28)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Quell_Pfad_Suchen.TabIndex = 66
        Me.ToolTip1.SetToolTip(Me.Quell_Pfad_Suchen, "Öffent den Explorer zur Verzeichnis-Auswahl")
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(6, 33)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 17)
        Me.Label19.TabIndex = 65
        Me.Label19.Text = "Dateiname"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BisBestSuchen
        '
        Me.BisBestSuchen.Image = CType(resources.GetObject("BisBestSuchen.Image"), System.Drawing.Image)
        Me.BisBestSuchen.Location = New System.Drawing.Point(392, 46)
        Me.BisBestSuchen.Name = "BisBestSuchen"
        Me.BisBestSuchen.Size = New System.Drawing.Size(26, 24)
        Me.BisBestSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.BisBestSuchen.EvrovanClickOnEnter = False
        Me.BisBestSuchen.EvrovanImageKey = "DropDown"
        Me.BisBestSuchen.TabIndex = 72
        Me.BisBestSuchen.UseVisualStyleBackColor = True
        '
        'VonBestSuchen
        '
        Me.VonBestSuchen.Image = CType(resources.GetObject("VonBestSuchen.Image"), System.Drawing.Image)
        Me.VonBestSuchen.Location = New System.Drawing.Point(232, 46)
        Me.VonBestSuchen.Name = "VonBestSuchen"
        Me.VonBestSuchen.Size = New System.Drawing.Size(26, 24)
        Me.VonBestSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.VonBestSuchen.EvrovanClickOnEnter = False
        Me.VonBestSuchen.EvrovanImageKey = "DropDown"
        Me.VonBestSuchen.TabIndex = 71
        Me.VonBestSuchen.UseVisualStyleBackColor = True
        '
        'Bis
        '
        Me.Bis.Enabled = False
        Me.Bis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Bis.Location = New System.Drawing.Point(271, 50)
        Me.Bis.Name = "Bis"
        Me.Bis.Size = New System.Drawing.Size(114, 20)
        Me.Bis.EvrovanDataBoundProzentBox = False
        Me.Bis.EvrovanFormatEnabled = False
        Me.Bis.EvrovanFormatString = "#,##0.00"
        Me.Bis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Bis.EvrovanOnFocusCursorOnTextEnd = False
        Me.Bis.EvrovanOnFocusTextSelected = False
        Me.Bis.EvrovanProzentAusgabeAktivieren = False
        Me.Bis.EvrovanProzentText = "0,00000"
        Me.Bis.TabIndex = 70
        '
        'Von
        '
        Me.Von.Enabled = False
        Me.Von.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Von.Location = New System.Drawing.Point(112, 50)
        Me.Von.Name = "Von"
        Me.Von.Size = New System.Drawing.Size(114, 20)
        Me.Von.EvrovanDataBoundProzentBox = False
        Me.Von.EvrovanFormatEnabled = False
        Me.Von.EvrovanFormatString = "#,##0.00"
        Me.Von.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Von.EvrovanOnFocusCursorOnTextEnd = False
        Me.Von.EvrovanOnFocusTextSelected = False
        Me.Von.EvrovanProzentAusgabeAktivieren = False
        Me.Von.EvrovanProzentText = "0,00000"
        Me.Von.TabIndex = 69
        '
        'lblFaktor
        '
        Me.lblFaktor.AutoSize = True
        Me.lblFaktor.Location = New System.Drawing.Point(138, 21)
        Me.lblFaktor.Name = "lblFaktor"
        Me.lblFaktor.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblFaktor.Size = New System.Drawing.Size(37, 13)
        Me.lblFaktor.TabIndex = 68
        Me.lblFaktor.Text = "Faktor"
        Me.lblFaktor.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Faktor
        '
        Me.Faktor.DecimalPlaces = 2
        Me.Faktor.Increment = New Decimal(New Integer() {10, 0, 0, 131072})
        Me.Faktor.Location = New System.Drawing.Point(181, 19)
        Me.Faktor.Name = "Faktor"
        Me.Faktor.Size = New System.Drawing.Size(49, 20)
        Me.Faktor.TabIndex = 67
        Me.ToolTip1.SetToolTip(Me.Faktor, "Faktor mit dem die ")
        Me.Faktor.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 20)
        Me.Label1.TabIndex = 69
        Me.Label1.Text = "Bestellnummer"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Erstellen
        '
        Me.Erstellen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Erstellen.Controls.Add(Me.Lohnminuten)
        Me.Erstellen.Controls.Add(Me.Datanormdatei)
        Me.Erstellen.Controls.Add(Me.Export)
        Me.Erstellen.Location = New System.Drawing.Point(3, 3)
        Me.Erstellen.Name = "Erstellen"
        Me.Erstellen.SelectedIndex = 0
        Me.Erstellen.Size = New System.Drawing.Size(450, 395)
        Me.Erstellen.TabIndex = 73
        '
        'Lohnminuten
        '
        Me.Lohnminuten.Controls.Add(Me.GroupBox3)
        Me.Lohnminuten.Location = New System.Drawing.Point(4, 22)
        Me.Lohnminuten.Name = "Lohnminuten"
        Me.Lohnminuten.Padding = New System.Windows.Forms.Padding(3)
        Me.Lohnminuten.Size = New System.Drawing.Size(428, 369)
        Me.Lohnminuten.TabIndex = 0
        Me.Lohnminuten.Text = "Lohnminuten"
        Me.Lohnminuten.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.grpFremdEigen)
        Me.GroupBox3.Controls.Add(Me.Faktor)
        Me.GroupBox3.Controls.Add(Me.lblFaktor)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(398, 143)
        Me.GroupBox3.TabIndex = 69
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Optionen"
        '
        'grpFremdEigen
        '
        Me.grpFremdEigen.Controls.Add(Me.rdEigen)
        Me.grpFremdEigen.Controls.Add(Me.rdFremd)
        Me.grpFremdEigen.Location = New System.Drawing.Point(113, 56)
        Me.grpFremdEigen.Name = "grpFremdEigen"
        Me.grpFremdEigen.Size = New System.Drawing.Size(188, 81)
        Me.grpFremdEigen.TabIndex = 69
        Me.grpFremdEigen.TabStop = False
        Me.grpFremdEigen.Text = "Welches Minuten Feld"
        '
        'rdEigen
        '
        Me.rdEigen.AutoSize = True
        Me.rdEigen.Location = New System.Drawing.Point(25, 44)
        Me.rdEigen.Name = "rdEigen"
        Me.rdEigen.Size = New System.Drawing.Size(122, 17)
        Me.rdEigen.EvrovanRadionButtonValue = 0
        Me.rdEigen.TabIndex = 1
        Me.rdEigen.TabStop = True
        Me.rdEigen.Text = "Eigene Lohnminuten"
        Me.ToolTip1.SetToolTip(Me.rdEigen, "Exportiert die Minuten aus dem Feld ""Eigene Lohnminuten""")
        Me.rdEigen.UseVisualStyleBackColor = True
        '
        'rdFremd
        '
        Me.rdFremd.AutoSize = True
        Me.rdFremd.Location = New System.Drawing.Point(25, 20)
        Me.rdFremd.Name = "rdFremd"
        Me.rdFremd.Size = New System.Drawing.Size(118, 17)
        Me.rdFremd.EvrovanRadionButtonValue = 0
        Me.rdFremd.TabIndex = 0
        Me.rdFremd.TabStop = True
        Me.rdFremd.Text = "Fremd Lohnminuten"
        Me.ToolTip1.SetToolTip(Me.rdFremd, "Exportiert die Minuten aus dem Feld ""Fremd Lohnminuten""")
        Me.rdFremd.UseVisualStyleBackColor = True
        '
        'Datanormdatei
        '
        Me.Datanormdatei.Controls.Add(Me.GroupBox2)
        Me.Datanormdatei.Controls.Add(Me.GroupBox1)
        Me.Datanormdatei.Location = New System.Drawing.Point(4, 22)
        Me.Datanormdatei.Name = "Datanormdatei"
        Me.Datanormdatei.Padding = New System.Windows.Forms.Padding(3)
        Me.Datanormdatei.Size = New System.Drawing.Size(442, 369)
        Me.Datanormdatei.TabIndex = 1
        Me.Datanormdatei.Text = "Datanormdatei"
        Me.Datanormdatei.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.VorZeile3)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.VorZeile2)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.VorZeile1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 107)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(430, 123)
        Me.GroupBox2.TabIndex = 74
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Vorlaufdatensatz"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 88)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 17)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "Zeile 3"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorZeile3
        '
        Me.VorZeile3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VorZeile3.Location = New System.Drawing.Point(85, 85)
        Me.VorZeile3.Name = "VorZeile3"
        Me.VorZeile3.Size = New System.Drawing.Size(273, 20)
        Me.VorZeile3.EvrovanDataBoundProzentBox = False
        Me.VorZeile3.EvrovanFormatEnabled = False
        Me.VorZeile3.EvrovanFormatString = "#,##0.00"
        Me.VorZeile3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.VorZeile3.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorZeile3.EvrovanOnFocusTextSelected = False
        Me.VorZeile3.EvrovanProzentAusgabeAktivieren = False
        Me.VorZeile3.EvrovanProzentText = "0,00000"
        Me.VorZeile3.TabIndex = 74
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(9, 62)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 17)
        Me.Label3.TabIndex = 73
        Me.Label3.Text = "Zeile 2"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorZeile2
        '
        Me.VorZeile2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VorZeile2.Location = New System.Drawing.Point(85, 59)
        Me.VorZeile2.Name = "VorZeile2"
        Me.VorZeile2.Size = New System.Drawing.Size(273, 20)
        Me.VorZeile2.EvrovanDataBoundProzentBox = False
        Me.VorZeile2.EvrovanFormatEnabled = False
        Me.VorZeile2.EvrovanFormatString = "#,##0.00"
        Me.VorZeile2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.VorZeile2.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorZeile2.EvrovanOnFocusTextSelected = False
        Me.VorZeile2.EvrovanProzentAusgabeAktivieren = False
        Me.VorZeile2.EvrovanProzentText = "0,00000"
        Me.VorZeile2.TabIndex = 72
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 17)
        Me.Label2.TabIndex = 71
        Me.Label2.Text = "Zeile 1"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorZeile1
        '
        Me.VorZeile1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VorZeile1.Location = New System.Drawing.Point(85, 33)
        Me.VorZeile1.Name = "VorZeile1"
        Me.VorZeile1.Size = New System.Drawing.Size(273, 20)
        Me.VorZeile1.EvrovanDataBoundProzentBox = False
        Me.VorZeile1.EvrovanFormatEnabled = False
        Me.VorZeile1.EvrovanFormatString = "#,##0.00"
        Me.VorZeile1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.VorZeile1.EvrovanOnFocusCursorOnTextEnd = False
        Me.VorZeile1.EvrovanOnFocusTextSelected = False
        Me.VorZeile1.EvrovanProzentAusgabeAktivieren = False
        Me.VorZeile1.EvrovanProzentText = "0,00000"
        Me.VorZeile1.TabIndex = 70
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.AlleArtikel)
        Me.GroupBox1.Controls.Add(Me.Bis)
        Me.GroupBox1.Controls.Add(Me.BisBestSuchen)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Von)
        Me.GroupBox1.Controls.Add(Me.VonBestSuchen)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(430, 85)
        Me.GroupBox1.TabIndex = 73
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzen"
        '
        'AlleArtikel
        '
        Me.AlleArtikel.Checked = True
        Me.AlleArtikel.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlleArtikel.Location = New System.Drawing.Point(115, 19)
        Me.AlleArtikel.Name = "AlleArtikel"
        Me.AlleArtikel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AlleArtikel.Size = New System.Drawing.Size(111, 20)
        Me.AlleArtikel.TabIndex = 73
        Me.AlleArtikel.Text = "Alle Artikel"
        Me.ToolTip1.SetToolTip(Me.AlleArtikel, "Alle Artikel werden ausgegeben")
        Me.AlleArtikel.UseVisualStyleBackColor = True
        '
        'Export
        '
        Me.Export.Controls.Add(Me.Markieren)
        Me.Export.Controls.Add(Me.GroupBox4)
        Me.Export.Controls.Add(Me.lblExportWahl)
        Me.Export.Controls.Add(Me.ExportWahl)
        Me.Export.Controls.Add(Me.ExportLöschen)
        Me.Export.Controls.Add(Me.ExportDazu)
        Me.Export.Controls.Add(Me.ExportDazu_a)
        Me.Export.Controls.Add(Me.grdArtikelFelder)
        Me.Export.Location = New System.Drawing.Point(4, 22)
        Me.Export.Name = "Export"
        Me.Export.Size = New System.Drawing.Size(428, 369)
        Me.Export.TabIndex = 2
        Me.Export.Text = "allgemeiner Export"
        Me.Export.UseVisualStyleBackColor = True
        '
        'Markieren
        '
        Me.Markieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Markieren.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Markieren.Location = New System.Drawing.Point(294, 92)
        Me.Markieren.Name = "Markieren"
        Me.Markieren.Size = New System.Drawing.Size(123, 24)
        Me.Markieren.TabIndex = 75
        Me.Markieren.Text = "markieren"
        Me.Markieren.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Markieren, "Alle Felder markieren / demarkieren")
        Me.Markieren.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.AlleArtikel_Export)
        Me.GroupBox4.Controls.Add(Me.Bis_Exp)
        Me.GroupBox4.Controls.Add(Me.BisBestSuchen_Exp)
        Me.GroupBox4.Controls.Add(Me.Label5)
        Me.GroupBox4.Controls.Add(Me.Von_Exp)
        Me.GroupBox4.Controls.Add(Me.VonBestSuchen_Exp)
        Me.GroupBox4.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(420, 85)
        Me.GroupBox4.TabIndex = 74
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Eingrenzen"
        '
        'AlleArtikel_Export
        '
        Me.AlleArtikel_Export.AutoSize = True
        Me.AlleArtikel_Export.Checked = True
        Me.AlleArtikel_Export.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlleArtikel_Export.Location = New System.Drawing.Point(151, 19)
        Me.AlleArtikel_Export.Name = "AlleArtikel_Export"
        Me.AlleArtikel_Export.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.AlleArtikel_Export.Size = New System.Drawing.Size(75, 17)
        Me.AlleArtikel_Export.TabIndex = 73
        Me.AlleArtikel_Export.Text = "Alle Artikel"
        Me.ToolTip1.SetToolTip(Me.AlleArtikel_Export, "Alle Artikel werden ausgegeben")
        Me.AlleArtikel_Export.UseVisualStyleBackColor = True
        '
        'Bis_Exp
        '
        Me.Bis_Exp.Enabled = False
        Me.Bis_Exp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Bis_Exp.Location = New System.Drawing.Point(267, 49)
        Me.Bis_Exp.Name = "Bis_Exp"
        Me.Bis_Exp.Size = New System.Drawing.Size(114, 20)
        Me.Bis_Exp.EvrovanDataBoundProzentBox = False
        Me.Bis_Exp.EvrovanFormatEnabled = False
        Me.Bis_Exp.EvrovanFormatString = "#,##0.00"
        Me.Bis_Exp.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Bis_Exp.EvrovanOnFocusCursorOnTextEnd = False
        Me.Bis_Exp.EvrovanOnFocusTextSelected = False
        Me.Bis_Exp.EvrovanProzentAusgabeAktivieren = False
        Me.Bis_Exp.EvrovanProzentText = "0,00000"
        Me.Bis_Exp.TabIndex = 70
        '
        'BisBestSuchen_Exp
        '
        Me.BisBestSuchen_Exp.Image = CType(resources.GetObject("BisBestSuchen_Exp.Image"), System.Drawing.Image)
        Me.BisBestSuchen_Exp.Location = New System.Drawing.Point(388, 45)
        Me.BisBestSuchen_Exp.Name = "BisBestSuchen_Exp"
        Me.BisBestSuchen_Exp.Size = New System.Drawing.Size(26, 24)
        Me.BisBestSuchen_Exp.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.BisBestSuchen_Exp.EvrovanClickOnEnter = False
        Me.BisBestSuchen_Exp.EvrovanImageKey = "DropDown"
        Me.BisBestSuchen_Exp.TabIndex = 72
        Me.BisBestSuchen_Exp.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(5, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 20)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Bestellnummer"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Von_Exp
        '
        Me.Von_Exp.Enabled = False
        Me.Von_Exp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Von_Exp.Location = New System.Drawing.Point(108, 49)
        Me.Von_Exp.Name = "Von_Exp"
        Me.Von_Exp.Size = New System.Drawing.Size(114, 20)
        Me.Von_Exp.EvrovanDataBoundProzentBox = False
        Me.Von_Exp.EvrovanFormatEnabled = False
        Me.Von_Exp.EvrovanFormatString = "#,##0.00"
        Me.Von_Exp.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Von_Exp.EvrovanOnFocusCursorOnTextEnd = False
        Me.Von_Exp.EvrovanOnFocusTextSelected = False
        Me.Von_Exp.EvrovanProzentAusgabeAktivieren = False
        Me.Von_Exp.EvrovanProzentText = "0,00000"
        Me.Von_Exp.TabIndex = 69
        '
        'VonBestSuchen_Exp
        '
        Me.VonBestSuchen_Exp.Image = CType(resources.GetObject("VonBestSuchen_Exp.Image"), System.Drawing.Image)
        Me.VonBestSuchen_Exp.Location = New System.Drawing.Point(228, 45)
        Me.VonBestSuchen_Exp.Name = "VonBestSuchen_Exp"
        Me.VonBestSuchen_Exp.Size = New System.Drawing.Size(26, 24)
        Me.VonBestSuchen_Exp.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.VonBestSuchen_Exp.EvrovanClickOnEnter = False
        Me.VonBestSuchen_Exp.EvrovanImageKey = "DropDown"
        Me.VonBestSuchen_Exp.TabIndex = 71
        Me.VonBestSuchen_Exp.UseVisualStyleBackColor = True
        '
        'lblExportWahl
        '
        Me.lblExportWahl.Location = New System.Drawing.Point(5, 94)
        Me.lblExportWahl.Name = "lblExportWahl"
        Me.lblExportWahl.Size = New System.Drawing.Size(100, 19)
        Me.lblExportWahl.TabIndex = 66
        Me.lblExportWahl.Text = "Exportvorlage"
        Me.lblExportWahl.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExportWahl
        '
        Me.ExportWahl.FormattingEnabled = True
        Me.ExportWahl.Location = New System.Drawing.Point(111, 92)
        Me.ExportWahl.Name = "ExportWahl"
        Me.ExportWahl.Size = New System.Drawing.Size(114, 21)
        Me.ExportWahl.TabIndex = 25
        '
        'ExportLöschen
        '
        Me.ExportLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportLöschen.Image = CType(resources.GetObject("ExportLöschen.Image"), System.Drawing.Image)
        Me.ExportLöschen.Location = New System.Drawing.Point(35, 339)
        Me.ExportLöschen.Name = "ExportLöschen"
        Me.ExportLöschen.Size = New System.Drawing.Size(26, 24)
        Me.ExportLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ExportLöschen.EvrovanClickOnEnter = False
        Me.ExportLöschen.EvrovanImageKey = "Minus"
        Me.ExportLöschen.TabIndex = 24
        Me.ExportLöschen.UseVisualStyleBackColor = True
        '
        'ExportDazu
        '
        Me.ExportDazu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportDazu.Image = CType(resources.GetObject("ExportDazu.Image"), System.Drawing.Image)
        Me.ExportDazu.Location = New System.Drawing.Point(3, 339)
        Me.ExportDazu.Name = "ExportDazu"
        Me.ExportDazu.Size = New System.Drawing.Size(26, 24)
        Me.ExportDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ExportDazu.EvrovanClickOnEnter = False
        Me.ExportDazu.EvrovanImageKey = "Plus"
        Me.ExportDazu.TabIndex = 22
        Me.ExportDazu.UseVisualStyleBackColor = True
        '
        'ExportDazu_a
        '
        Me.ExportDazu_a.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ExportDazu_a.Location = New System.Drawing.Point(3, 339)
        Me.ExportDazu_a.Name = "ExportDazu_a"
        Me.ExportDazu_a.Size = New System.Drawing.Size(26, 24)
        Me.ExportDazu_a.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ExportDazu_a.EvrovanClickOnEnter = False
        Me.ExportDazu_a.EvrovanImageKey = ""
        Me.ExportDazu_a.TabIndex = 23
        Me.ExportDazu_a.Text = "&a"
        Me.ExportDazu_a.UseVisualStyleBackColor = True
        '
        'grdArtikelFelder
        '
        Me.grdArtikelFelder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikelFelder.Location = New System.Drawing.Point(3, 119)
        Me.grdArtikelFelder.Name = "grdArtikelFelder"
        Me.grdArtikelFelder.Size = New System.Drawing.Size(420, 211)
        Me.grdArtikelFelder.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikelFelder.EvrovanDGVEditColumns = Nothing
        Me.grdArtikelFelder.EvrovanDGVRegistryKey = ""
        Me.grdArtikelFelder.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikelFelder.TabIndex = 0
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.ctlHändlerGrid)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.Erstellen)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanGroupBox1)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(703, 548)
        Me.EvrovanSplitContainer1.SplitterDistance = 233
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "splitArtikel_Datanorm_Export"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 75
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(3, 3)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(227, 542)
        Me.ctlHändlerGrid.TabIndex = 74
        '
        'Artikel_Export
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(718, 572)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "Artikel_Export"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -149
        Me.Text = "Datanorm / Lohnminuten / Exportdatei erstellen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.Faktor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Erstellen.ResumeLayout(False)
        Me.Lohnminuten.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpFremdEigen.ResumeLayout(False)
        Me.grpFremdEigen.PerformLayout()
        Me.Datanormdatei.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Export.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.grdArtikelFelder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Quell_DatanormPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblFaktor As System.Windows.Forms.Label
    Friend WithEvents Faktor As System.Windows.Forms.NumericUpDown
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents BisBestSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents VonBestSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents Bis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Von As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Erstellen As System.Windows.Forms.TabControl
    Friend WithEvents Lohnminuten As System.Windows.Forms.TabPage
    Friend WithEvents Datanormdatei As System.Windows.Forms.TabPage
    Friend WithEvents Export As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorZeile1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents AlleArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorZeile3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorZeile2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grdArtikelFelder As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ExportLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents ExportDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents ExportDazu_a As Quatero.Controls.EvrovanButton
    Friend WithEvents lblExportWahl As System.Windows.Forms.Label
    Friend WithEvents ExportWahl As Quatero.Controls.EvrovanComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents AlleArtikel_Export As System.Windows.Forms.CheckBox
    Friend WithEvents Bis_Exp As Quatero.Controls.EvrovanTextBox
    Friend WithEvents BisBestSuchen_Exp As Quatero.Controls.EvrovanButton
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Von_Exp As Quatero.Controls.EvrovanTextBox
    Friend WithEvents VonBestSuchen_Exp As Quatero.Controls.EvrovanButton
    Friend WithEvents Markieren As System.Windows.Forms.CheckBox
    Friend WithEvents ctlHändlerGrid As Quatero.Artikel.Suchen.EvrovanHändlerCtrl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grpFremdEigen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents rdEigen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdFremd As Quatero.Controls.EvrovanRadioButton
End Class
