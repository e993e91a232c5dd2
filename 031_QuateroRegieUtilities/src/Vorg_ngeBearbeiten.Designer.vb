Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VorgängeBearbeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VorgängeBearbeiten))
        Me.TabBearbeiten = New System.Windows.Forms.TabControl()
        Me.TabEingrenzung = New System.Windows.Forms.TabPage()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.grpVomMonteur = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpVomBüro = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton()
        Me.grpAbgeschlossen = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton5 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton6 = New Quatero.Controls.EvrovanRadioButton()
        Me.chk_OK_Status = New System.Windows.Forms.CheckBox()
        Me.chk_OK_Abgeschlossen = New System.Windows.Forms.CheckBox()
        Me.chk_OK_BüroFrei = New System.Windows.Forms.CheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chk_OK_MontFrei = New System.Windows.Forms.CheckBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cbxAufStatus = New Quatero.Controls.EvrovanComboBox()
        Me.btnWerteEintragen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.chk_AlleDatum = New System.Windows.Forms.CheckBox()
        Me.rdErfassung = New Quatero.Controls.EvrovanRadioButton()
        Me.rdDruckdatum = New Quatero.Controls.EvrovanRadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxArt = New Quatero.Controls.EvrovanComboBox()
        Me.cbxBisVorgang = New Quatero.Controls.EvrovanComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cbxVonVorgang = New Quatero.Controls.EvrovanComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Zeitraum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.BisDatum = New System.Windows.Forms.DateTimePicker()
        Me.VonDatum = New System.Windows.Forms.DateTimePicker()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.cbxStatus = New Quatero.Controls.EvrovanComboBox()
        Me.cbxMitarbeiter = New Quatero.Controls.EvrovanComboBox()
        Me.lblMonteur = New System.Windows.Forms.Label()
        Me.TabVorschau = New System.Windows.Forms.TabPage()
        Me.bNavVorschau = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdVorschau = New Quatero.Controls.EvrovanDataGridView()
        Me.bsVorschau = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblFilter = New System.Windows.Forms.Label()
        Me.TabBearbeiten.SuspendLayout()
        Me.TabEingrenzung.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.grpVomMonteur.SuspendLayout()
        Me.grpVomBüro.SuspendLayout()
        Me.grpAbgeschlossen.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.TabVorschau.SuspendLayout()
        CType(Me.bNavVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorschau.SuspendLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabBearbeiten
        '
        Me.TabBearbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabBearbeiten.Controls.Add(Me.TabEingrenzung)
        Me.TabBearbeiten.Controls.Add(Me.TabVorschau)
        Me.TabBearbeiten.Location = New System.Drawing.Point(12, 12)
        Me.TabBearbeiten.Name = "TabBearbeiten"
        Me.TabBearbeiten.SelectedIndex = 0
        Me.TabBearbeiten.Size = New System.Drawing.Size(710, 574)
        Me.TabBearbeiten.TabIndex = 1
        '
        'TabEingrenzung
        '
        Me.TabEingrenzung.Controls.Add(Me.EvrovanGroupBox2)
        Me.TabEingrenzung.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.TabEingrenzung.Name = "TabEingrenzung"
        Me.TabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEingrenzung.Size = New System.Drawing.Size(702, 570)
        Me.TabEingrenzung.TabIndex = 0
        Me.TabEingrenzung.Text = "Aufträge eingrenzen"
        Me.TabEingrenzung.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanGroupBox4)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanGroupBox3)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(6, 256)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(684, 308)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 1
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Werte eintragen / löschen"
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox4.Controls.Add(Me.btnLöschen)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(364, 31)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(306, 271)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 1
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Regieaufträge löschen - Datensicherung vorhanden?"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(19, 78)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(281, 78)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Alle oben eingegrenzten Aufträge werden unwiderruflich gelöscht!"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLöschen
        '
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschen.Location = New System.Drawing.Point(23, 216)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(258, 46)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 0
        Me.btnLöschen.Text = "Aufträge aus Datenbank löschen"
        Me.btnLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.grpVomMonteur)
        Me.EvrovanGroupBox3.Controls.Add(Me.grpVomBüro)
        Me.EvrovanGroupBox3.Controls.Add(Me.grpAbgeschlossen)
        Me.EvrovanGroupBox3.Controls.Add(Me.chk_OK_Status)
        Me.EvrovanGroupBox3.Controls.Add(Me.chk_OK_Abgeschlossen)
        Me.EvrovanGroupBox3.Controls.Add(Me.chk_OK_BüroFrei)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label8)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox3.Controls.Add(Me.chk_OK_MontFrei)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label7)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxAufStatus)
        Me.EvrovanGroupBox3.Controls.Add(Me.btnWerteEintragen)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 31)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(352, 271)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 0
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Regieaufträge Werte setzen"
        '
        'grpVomMonteur
        '
        Me.grpVomMonteur.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpVomMonteur.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpVomMonteur.Location = New System.Drawing.Point(13, 41)
        Me.grpVomMonteur.Name = "grpVomMonteur"
        Me.grpVomMonteur.Size = New System.Drawing.Size(268, 45)
        Me.grpVomMonteur.EvrovanScalingEnabled = True
        Me.grpVomMonteur.TabIndex = 2
        Me.grpVomMonteur.TabStop = False
        Me.grpVomMonteur.Tag = ""
        Me.grpVomMonteur.Text = "Vom Monteur ..."
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(143, 19)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(107, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "nicht freigegeben"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(31, 19)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(84, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Freigegeben"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'grpVomBüro
        '
        Me.grpVomBüro.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpVomBüro.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpVomBüro.Location = New System.Drawing.Point(13, 90)
        Me.grpVomBüro.Name = "grpVomBüro"
        Me.grpVomBüro.Size = New System.Drawing.Size(268, 45)
        Me.grpVomBüro.EvrovanScalingEnabled = True
        Me.grpVomBüro.TabIndex = 3
        Me.grpVomBüro.TabStop = False
        Me.grpVomBüro.Tag = ""
        Me.grpVomBüro.Text = "Vom Büro ..."
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(143, 19)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(107, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton3.TabIndex = 1
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "nicht freigegeben"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.AutoSize = True
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(31, 19)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(84, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton4.TabIndex = 0
        Me.EvrovanRadioButton4.TabStop = True
        Me.EvrovanRadioButton4.Text = "Freigegeben"
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'grpAbgeschlossen
        '
        Me.grpAbgeschlossen.Controls.Add(Me.EvrovanRadioButton5)
        Me.grpAbgeschlossen.Controls.Add(Me.EvrovanRadioButton6)
        Me.grpAbgeschlossen.Location = New System.Drawing.Point(13, 138)
        Me.grpAbgeschlossen.Name = "grpAbgeschlossen"
        Me.grpAbgeschlossen.Size = New System.Drawing.Size(268, 45)
        Me.grpAbgeschlossen.EvrovanScalingEnabled = True
        Me.grpAbgeschlossen.TabIndex = 4
        Me.grpAbgeschlossen.TabStop = False
        Me.grpAbgeschlossen.Tag = ""
        Me.grpAbgeschlossen.Text = "Vorgang ..."
        '
        'EvrovanRadioButton5
        '
        Me.EvrovanRadioButton5.AutoSize = True
        Me.EvrovanRadioButton5.Location = New System.Drawing.Point(128, 19)
        Me.EvrovanRadioButton5.Name = "EvrovanRadioButton5"
        Me.EvrovanRadioButton5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton5.Size = New System.Drawing.Size(122, 17)
        Me.EvrovanRadioButton5.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton5.TabIndex = 1
        Me.EvrovanRadioButton5.TabStop = True
        Me.EvrovanRadioButton5.Text = "nicht abgeschlossen"
        Me.EvrovanRadioButton5.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton6
        '
        Me.EvrovanRadioButton6.AutoSize = True
        Me.EvrovanRadioButton6.Location = New System.Drawing.Point(18, 19)
        Me.EvrovanRadioButton6.Name = "EvrovanRadioButton6"
        Me.EvrovanRadioButton6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanRadioButton6.Size = New System.Drawing.Size(97, 17)
        Me.EvrovanRadioButton6.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton6.TabIndex = 0
        Me.EvrovanRadioButton6.TabStop = True
        Me.EvrovanRadioButton6.Text = "Abgeschlossen"
        Me.EvrovanRadioButton6.UseVisualStyleBackColor = True
        '
        'chk_OK_Status
        '
        Me.chk_OK_Status.AutoSize = True
        Me.chk_OK_Status.Location = New System.Drawing.Point(321, 196)
        Me.chk_OK_Status.Name = "chk_OK_Status"
        Me.chk_OK_Status.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OK_Status.Size = New System.Drawing.Size(15, 14)
        Me.chk_OK_Status.TabIndex = 95
        Me.chk_OK_Status.UseVisualStyleBackColor = True
        '
        'chk_OK_Abgeschlossen
        '
        Me.chk_OK_Abgeschlossen.AutoSize = True
        Me.chk_OK_Abgeschlossen.Location = New System.Drawing.Point(321, 160)
        Me.chk_OK_Abgeschlossen.Name = "chk_OK_Abgeschlossen"
        Me.chk_OK_Abgeschlossen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OK_Abgeschlossen.Size = New System.Drawing.Size(15, 14)
        Me.chk_OK_Abgeschlossen.TabIndex = 94
        Me.chk_OK_Abgeschlossen.UseVisualStyleBackColor = True
        '
        'chk_OK_BüroFrei
        '
        Me.chk_OK_BüroFrei.AutoSize = True
        Me.chk_OK_BüroFrei.Location = New System.Drawing.Point(321, 111)
        Me.chk_OK_BüroFrei.Name = "chk_OK_BüroFrei"
        Me.chk_OK_BüroFrei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OK_BüroFrei.Size = New System.Drawing.Size(15, 14)
        Me.chk_OK_BüroFrei.TabIndex = 93
        Me.chk_OK_BüroFrei.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(265, 16)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(81, 18)
        Me.Label8.TabIndex = 92
        Me.Label8.Text = "in DB setzen"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(110, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(81, 18)
        Me.Label2.TabIndex = 91
        Me.Label2.Text = "Feld"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk_OK_MontFrei
        '
        Me.chk_OK_MontFrei.AutoSize = True
        Me.chk_OK_MontFrei.Location = New System.Drawing.Point(321, 63)
        Me.chk_OK_MontFrei.Name = "chk_OK_MontFrei"
        Me.chk_OK_MontFrei.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chk_OK_MontFrei.Size = New System.Drawing.Size(15, 14)
        Me.chk_OK_MontFrei.TabIndex = 89
        Me.chk_OK_MontFrei.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label7.Location = New System.Drawing.Point(28, 189)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(79, 18)
        Me.Label7.TabIndex = 88
        Me.Label7.Text = "Status"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxAufStatus
        '
        Me.cbxAufStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxAufStatus.FormattingEnabled = True
        Me.cbxAufStatus.Location = New System.Drawing.Point(113, 189)
        Me.cbxAufStatus.Name = "cbxAufStatus"
        Me.cbxAufStatus.Size = New System.Drawing.Size(168, 21)
        Me.cbxAufStatus.TabIndex = 87
        '
        'btnWerteEintragen
        '
        Me.btnWerteEintragen.Image = CType(resources.GetObject("btnWerteEintragen.Image"), System.Drawing.Image)
        Me.btnWerteEintragen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWerteEintragen.Location = New System.Drawing.Point(13, 216)
        Me.btnWerteEintragen.Name = "btnWerteEintragen"
        Me.btnWerteEintragen.Size = New System.Drawing.Size(323, 46)
        Me.btnWerteEintragen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnWerteEintragen.EvrovanClickOnEnter = False
        Me.btnWerteEintragen.EvrovanImageKey = "OK"
        Me.btnWerteEintragen.TabIndex = 3
        Me.btnWerteEintragen.Text = "Werte in Datenbank eintragen"
        Me.btnWerteEintragen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnWerteEintragen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.chk_AlleDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.rdErfassung)
        Me.EvrovanGroupBox1.Controls.Add(Me.rdDruckdatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label6)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxArt)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxBisVorgang)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label5)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxVonVorgang)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.Zeitraum)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblStatus)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxStatus)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxMitarbeiter)
        Me.EvrovanGroupBox1.Controls.Add(Me.VonDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.BisDatum)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMonteur)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(684, 244)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Regievorgänge eingrenzen"
        '
        'chk_AlleDatum
        '
        Me.chk_AlleDatum.Location = New System.Drawing.Point(364, 125)
        Me.chk_AlleDatum.Name = "chk_AlleDatum"
        Me.chk_AlleDatum.Size = New System.Drawing.Size(104, 24)
        Me.chk_AlleDatum.TabIndex = 97
        Me.chk_AlleDatum.Text = "Alle"
        Me.chk_AlleDatum.UseVisualStyleBackColor = True
        '
        'rdErfassung
        '
        Me.rdErfassung.AutoSize = True
        Me.rdErfassung.Location = New System.Drawing.Point(125, 104)
        Me.rdErfassung.Name = "rdErfassung"
        Me.rdErfassung.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdErfassung.Size = New System.Drawing.Size(106, 17)
        Me.rdErfassung.EvrovanRadionButtonValue = 1
        Me.rdErfassung.TabIndex = 96
        Me.rdErfassung.TabStop = True
        Me.rdErfassung.Text = "Erfassungsdatum"
        Me.rdErfassung.UseVisualStyleBackColor = True
        '
        'rdDruckdatum
        '
        Me.rdDruckdatum.AutoSize = True
        Me.rdDruckdatum.Location = New System.Drawing.Point(275, 104)
        Me.rdDruckdatum.Name = "rdDruckdatum"
        Me.rdDruckdatum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdDruckdatum.Size = New System.Drawing.Size(83, 17)
        Me.rdDruckdatum.EvrovanRadionButtonValue = 1
        Me.rdDruckdatum.TabIndex = 95
        Me.rdDruckdatum.TabStop = True
        Me.rdDruckdatum.Text = "Druckdatum"
        Me.rdDruckdatum.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label6.Location = New System.Drawing.Point(133, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(81, 18)
        Me.Label6.TabIndex = 94
        Me.Label6.Text = "Vorgangsart"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxArt
        '
        Me.cbxArt.FormattingEnabled = True
        Me.cbxArt.Location = New System.Drawing.Point(220, 37)
        Me.cbxArt.Name = "cbxArt"
        Me.cbxArt.Size = New System.Drawing.Size(138, 21)
        Me.cbxArt.TabIndex = 93
        '
        'cbxBisVorgang
        '
        Me.cbxBisVorgang.FormattingEnabled = True
        Me.cbxBisVorgang.Location = New System.Drawing.Point(364, 64)
        Me.cbxBisVorgang.Name = "cbxBisVorgang"
        Me.cbxBisVorgang.Size = New System.Drawing.Size(138, 21)
        Me.cbxBisVorgang.TabIndex = 92
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(383, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 18)
        Me.Label5.TabIndex = 91
        Me.Label5.Text = "Bis"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(251, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(81, 18)
        Me.Label4.TabIndex = 90
        Me.Label4.Text = "Von"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(133, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(81, 18)
        Me.Label1.TabIndex = 89
        Me.Label1.Text = "Vorgang"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxVonVorgang
        '
        Me.cbxVonVorgang.FormattingEnabled = True
        Me.cbxVonVorgang.Location = New System.Drawing.Point(220, 64)
        Me.cbxVonVorgang.Name = "cbxVonVorgang"
        Me.cbxVonVorgang.Size = New System.Drawing.Size(138, 21)
        Me.cbxVonVorgang.TabIndex = 88
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label3.Location = New System.Drawing.Point(133, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 18)
        Me.Label3.TabIndex = 87
        Me.Label3.Text = "Zeitraum"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Zeitraum
        '
        Me.Zeitraum.CtlEingrenzDtpBis = Me.BisDatum
        Me.Zeitraum.CtlEingrenzDtpVon = Me.VonDatum
        Me.Zeitraum.FormattingEnabled = True
        Me.Zeitraum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.Zeitraum.Location = New System.Drawing.Point(220, 127)
        Me.Zeitraum.Name = "Zeitraum"
        Me.Zeitraum.Size = New System.Drawing.Size(138, 21)
        Me.Zeitraum.TabIndex = 79
        '
        'BisDatum
        '
        Me.BisDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.BisDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BisDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.BisDatum.Location = New System.Drawing.Point(364, 154)
        Me.BisDatum.Name = "BisDatum"
        Me.BisDatum.Size = New System.Drawing.Size(138, 20)
        Me.BisDatum.TabIndex = 81
        Me.BisDatum.Value = New Date(2016, 10, 24, 0, 0, 0, 0)
        '
        'VonDatum
        '
        Me.VonDatum.CalendarFont = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VonDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.VonDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VonDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.VonDatum.Location = New System.Drawing.Point(220, 154)
        Me.VonDatum.Name = "VonDatum"
        Me.VonDatum.Size = New System.Drawing.Size(138, 20)
        Me.VonDatum.TabIndex = 80
        Me.VonDatum.Value = New Date(2016, 10, 24, 0, 0, 0, 0)
        '
        'lblStatus
        '
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblStatus.Location = New System.Drawing.Point(120, 213)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(94, 18)
        Me.lblStatus.TabIndex = 86
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxStatus
        '
        Me.cbxStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxStatus.FormattingEnabled = True
        Me.cbxStatus.Location = New System.Drawing.Point(220, 212)
        Me.cbxStatus.Name = "cbxStatus"
        Me.cbxStatus.Size = New System.Drawing.Size(138, 21)
        Me.cbxStatus.TabIndex = 83
        '
        'cbxMitarbeiter
        '
        Me.cbxMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxMitarbeiter.FormattingEnabled = True
        Me.cbxMitarbeiter.Location = New System.Drawing.Point(220, 182)
        Me.cbxMitarbeiter.Name = "cbxMitarbeiter"
        Me.cbxMitarbeiter.Size = New System.Drawing.Size(138, 21)
        Me.cbxMitarbeiter.TabIndex = 82
        '
        'lblMonteur
        '
        Me.lblMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMonteur.Location = New System.Drawing.Point(133, 185)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(81, 18)
        Me.lblMonteur.TabIndex = 84
        Me.lblMonteur.Text = "Monteur"
        Me.lblMonteur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TabVorschau
        '
        Me.TabVorschau.Controls.Add(Me.bNavVorschau)
        Me.TabVorschau.Controls.Add(Me.grdVorschau)
        Me.TabVorschau.Location = New System.Drawing.Point(4, 22)
        Me.TabVorschau.Name = "TabVorschau"
        Me.TabVorschau.Padding = New System.Windows.Forms.Padding(3)
        Me.TabVorschau.Size = New System.Drawing.Size(702, 548)
        Me.TabVorschau.TabIndex = 1
        Me.TabVorschau.Text = "Datenvorschau"
        Me.TabVorschau.UseVisualStyleBackColor = True
        '
        'bNavVorschau
        '
        Me.bNavVorschau.AddNewItem = Nothing
        Me.bNavVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorschau.AutoSize = False
        Me.bNavVorschau.CountItem = Me.ToolStripLabel2
        Me.bNavVorschau.CountItemFormat = "{0} Sätze"
        Me.bNavVorschau.DeleteItem = Nothing
        Me.bNavVorschau.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorschau.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorschau.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavVorschau.Location = New System.Drawing.Point(6, 508)
        Me.bNavVorschau.MoveFirstItem = Nothing
        Me.bNavVorschau.MoveLastItem = Nothing
        Me.bNavVorschau.MoveNextItem = Nothing
        Me.bNavVorschau.MovePreviousItem = Nothing
        Me.bNavVorschau.Name = "bNavVorschau"
        Me.bNavVorschau.PositionItem = Nothing
        Me.bNavVorschau.Size = New System.Drawing.Size(690, 30)
        Me.bNavVorschau.TabIndex = 63
        Me.bNavVorschau.Text = "Vorschaudaten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 27)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'grdVorschau
        '
        Me.grdVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdVorschau.Location = New System.Drawing.Point(6, 6)
        Me.grdVorschau.Name = "grdVorschau"
        Me.grdVorschau.Size = New System.Drawing.Size(690, 494)
        Me.grdVorschau.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVorschau.EvrovanDGVEditColumns = Nothing
        Me.grdVorschau.EvrovanDGVRegistryKey = ""
        Me.grdVorschau.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdVorschau.TabIndex = 0
        '
        'lblFilter
        '
        Me.lblFilter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFilter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFilter.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.lblFilter.Location = New System.Drawing.Point(9, 589)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(709, 28)
        Me.lblFilter.TabIndex = 37
        Me.lblFilter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VorgängeBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(725, 620)
        Me.Controls.Add(Me.lblFilter)
        Me.Controls.Add(Me.TabBearbeiten)
        Me.Name = "VorgängeBearbeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -1
        Me.Text = "Regievorgänge bearbeiten"
        Me.TabBearbeiten.ResumeLayout(False)
        Me.TabEingrenzung.ResumeLayout(False)
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.grpVomMonteur.ResumeLayout(False)
        Me.grpVomMonteur.PerformLayout()
        Me.grpVomBüro.ResumeLayout(False)
        Me.grpVomBüro.PerformLayout()
        Me.grpAbgeschlossen.ResumeLayout(False)
        Me.grpAbgeschlossen.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.TabVorschau.ResumeLayout(False)
        CType(Me.bNavVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorschau.ResumeLayout(False)
        Me.bNavVorschau.PerformLayout()
        CType(Me.grdVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabBearbeiten As System.Windows.Forms.TabControl
    Friend WithEvents TabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents TabVorschau As System.Windows.Forms.TabPage
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Zeitraum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents BisDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents VonDatum As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblStatus As System.Windows.Forms.Label
    Friend WithEvents cbxStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxMitarbeiter As Quatero.Controls.EvrovanComboBox
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cbxAufStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnWerteEintragen As Quatero.Controls.EvrovanButton
    Friend WithEvents rdErfassung As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdDruckdatum As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxBisVorgang As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxVonVorgang As Quatero.Controls.EvrovanComboBox
    Friend WithEvents chk_AlleDatum As System.Windows.Forms.CheckBox
    Friend WithEvents grdVorschau As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents chk_OK_Status As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OK_Abgeschlossen As System.Windows.Forms.CheckBox
    Friend WithEvents chk_OK_BüroFrei As System.Windows.Forms.CheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chk_OK_MontFrei As System.Windows.Forms.CheckBox
    Friend WithEvents bNavVorschau As EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsVorschau As System.Windows.Forms.BindingSource
    Friend WithEvents grpVomMonteur As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpVomBüro As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpAbgeschlossen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton5 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton6 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents lblFilter As System.Windows.Forms.Label

End Class
