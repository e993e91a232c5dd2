<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelEingrVorschau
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelEingrVorschau))
        Dim EvrovanDataGridViewDefaultColumn401 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn402 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn403 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn404 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn405 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn406 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn407 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn408 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn409 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn410 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn411 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn412 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn413 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn414 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn415 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn416 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn417 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn418 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn419 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn420 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn421 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn422 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn423 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn424 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn425 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn426 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn427 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn428 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn429 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn430 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn431 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn432 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn433 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn434 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn435 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn436 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn437 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn438 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn439 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn440 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn441 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn442 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn443 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn444 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn445 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn446 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn447 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn448 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn449 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn450 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn451 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn452 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn453 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn454 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn455 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn456 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn457 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn458 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn459 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn460 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn461 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn462 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn463 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn464 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn465 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn466 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn467 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn468 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn469 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn470 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn471 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn472 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn473 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn474 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn475 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn476 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn477 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn478 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn479 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn480 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn481 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn482 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn483 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn484 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn485 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn486 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn487 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn488 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn489 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn490 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn491 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn492 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn493 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn494 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn495 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn496 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn497 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn498 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn499 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn500 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn501 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn502 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn503 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn504 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.tabCtl = New System.Windows.Forms.TabControl
        Me.TabEingrenzung = New System.Windows.Forms.TabPage
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.btnStapelErstellen = New Quatero.Controls.EvrovanButton
        Me.lblAnzDatensätzeStapel = New Quatero.Controls.evrovanLabel
        Me.lblAnzDatensätzeGefunden = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.btnAnzahlErmitteln = New Quatero.Controls.EvrovanButton
        Me.radStapelÜberschreiben = New Quatero.Controls.EvrovanRadioButton
        Me.radStapelAnhängen = New Quatero.Controls.EvrovanRadioButton
        Me.grpTyp = New Quatero.Controls.EvrovanGroupBox
        Me.radTypWartungsRechnungenFälligkeit = New Quatero.Controls.EvrovanRadioButton
        Me.radTypFilternNachVerträge = New Quatero.Controls.EvrovanRadioButton
        Me.radTypWartungsaufträgeFälligkeit = New Quatero.Controls.EvrovanRadioButton
        Me.radTypWartungsAufträgeSelektion = New Quatero.Controls.EvrovanRadioButton
        Me.radTypFilternAusstattung = New Quatero.Controls.EvrovanRadioButton
        Me.grpOptionen = New System.Windows.Forms.GroupBox
        Me.cmbErweitertFilterTyp = New Quatero.Controls.EvrovanComboBox
        Me.btnDeleteFilter = New Quatero.Controls.EvrovanButton
        Me.btnErweitert = New Quatero.Controls.EvrovanButton
        Me.grpDruck = New System.Windows.Forms.GroupBox
        Me.cmbSortierrichtung = New Quatero.Controls.EvrovanComboBox
        Me.cmbSortiertNach = New Quatero.Controls.EvrovanComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder
        Me.TabStapel = New System.Windows.Forms.TabPage
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.tabCtl.SuspendLayout()
        Me.TabEingrenzung.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.grpTyp.SuspendLayout()
        Me.grpOptionen.SuspendLayout()
        Me.grpDruck.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabStapel.SuspendLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabCtl
        '
        Me.tabCtl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tabCtl.Controls.Add(Me.TabEingrenzung)
        Me.tabCtl.Controls.Add(Me.TabStapel)
        Me.tabCtl.Location = New System.Drawing.Point(12, 4)
        Me.tabCtl.Name = "tabCtl"
        Me.tabCtl.SelectedIndex = 0
        Me.tabCtl.Size = New System.Drawing.Size(667, 529)
        Me.tabCtl.TabIndex = 29
        '
        'TabEingrenzung
        '
        Me.TabEingrenzung.AutoScroll = True
        Me.TabEingrenzung.AutoScrollMinSize = New System.Drawing.Size(655, 460)
        Me.TabEingrenzung.Controls.Add(Me.EvrovanGroupBox1)
        Me.TabEingrenzung.Controls.Add(Me.grpTyp)
        Me.TabEingrenzung.Controls.Add(Me.grpOptionen)
        Me.TabEingrenzung.Controls.Add(Me.grpDruck)
        Me.TabEingrenzung.Controls.Add(Me.GroupBox1)
        Me.TabEingrenzung.Location = New System.Drawing.Point(4, 22)
        Me.TabEingrenzung.Name = "TabEingrenzung"
        Me.TabEingrenzung.Padding = New System.Windows.Forms.Padding(3)
        Me.TabEingrenzung.Size = New System.Drawing.Size(659, 503)
        Me.TabEingrenzung.TabIndex = 0
        Me.TabEingrenzung.Text = "Eingrenzung"
        Me.TabEingrenzung.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnStapelErstellen)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblAnzDatensätzeStapel)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblAnzDatensätzeGefunden)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnAnzahlErmitteln)
        Me.EvrovanGroupBox1.Controls.Add(Me.radStapelÜberschreiben)
        Me.EvrovanGroupBox1.Controls.Add(Me.radStapelAnhängen)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(6, 416)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(650, 78)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 7
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Stapeloption"
        '
        'btnStapelErstellen
        '
        Me.btnStapelErstellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStapelErstellen.Image = CType(resources.GetObject("btnStapelErstellen.Image"), System.Drawing.Image)
        Me.btnStapelErstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStapelErstellen.Location = New System.Drawing.Point(529, 40)
        Me.btnStapelErstellen.Name = "btnStapelErstellen"
        Me.btnStapelErstellen.Size = New System.Drawing.Size(114, 32)
        Me.btnStapelErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStapelErstellen.EvrovanClickOnEnter = False
        Me.btnStapelErstellen.EvrovanImageKey = "OK"
        Me.btnStapelErstellen.TabIndex = 3
        Me.btnStapelErstellen.Text = "Stapel erstellen"
        Me.btnStapelErstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStapelErstellen.UseVisualStyleBackColor = True
        '
        'lblAnzDatensätzeStapel
        '
        Me.lblAnzDatensätzeStapel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzDatensätzeStapel.Location = New System.Drawing.Point(355, 22)
        Me.lblAnzDatensätzeStapel.Name = "lblAnzDatensätzeStapel"
        Me.lblAnzDatensätzeStapel.Size = New System.Drawing.Size(53, 18)
        Me.lblAnzDatensätzeStapel.EvrovanWährungAnzeigen = False
        Me.lblAnzDatensätzeStapel.TabIndex = 8
        Me.lblAnzDatensätzeStapel.Text = "0"
        Me.lblAnzDatensätzeStapel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnzDatensätzeGefunden
        '
        Me.lblAnzDatensätzeGefunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnzDatensätzeGefunden.Location = New System.Drawing.Point(355, 51)
        Me.lblAnzDatensätzeGefunden.Name = "lblAnzDatensätzeGefunden"
        Me.lblAnzDatensätzeGefunden.Size = New System.Drawing.Size(53, 18)
        Me.lblAnzDatensätzeGefunden.EvrovanWährungAnzeigen = False
        Me.lblAnzDatensätzeGefunden.TabIndex = 7
        Me.lblAnzDatensätzeGefunden.Text = "0"
        Me.lblAnzDatensätzeGefunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(408, 54)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(113, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 6
        Me.EvrovanLabel2.Text = "Datensätze gefunden"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(408, 25)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(113, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 5
        Me.EvrovanLabel1.Text = "Datensätze im Stapel"
        '
        'btnAnzahlErmitteln
        '
        Me.btnAnzahlErmitteln.Image = CType(resources.GetObject("btnAnzahlErmitteln.Image"), System.Drawing.Image)
        Me.btnAnzahlErmitteln.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnzahlErmitteln.Location = New System.Drawing.Point(226, 40)
        Me.btnAnzahlErmitteln.Name = "btnAnzahlErmitteln"
        Me.btnAnzahlErmitteln.Size = New System.Drawing.Size(123, 32)
        Me.btnAnzahlErmitteln.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnzahlErmitteln.EvrovanClickOnEnter = False
        Me.btnAnzahlErmitteln.EvrovanImageKey = "Refresh"
        Me.btnAnzahlErmitteln.TabIndex = 4
        Me.btnAnzahlErmitteln.Text = "Anzahl ermitteln"
        Me.btnAnzahlErmitteln.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnzahlErmitteln.UseVisualStyleBackColor = True
        '
        'radStapelÜberschreiben
        '
        Me.radStapelÜberschreiben.Checked = True
        Me.radStapelÜberschreiben.Location = New System.Drawing.Point(23, 48)
        Me.radStapelÜberschreiben.Name = "radStapelÜberschreiben"
        Me.radStapelÜberschreiben.Size = New System.Drawing.Size(198, 24)
        Me.radStapelÜberschreiben.EvrovanRadionButtonValue = 0
        Me.radStapelÜberschreiben.TabIndex = 2
        Me.radStapelÜberschreiben.TabStop = True
        Me.radStapelÜberschreiben.Text = "bestehenden Stapel überschreiben"
        Me.radStapelÜberschreiben.UseVisualStyleBackColor = True
        '
        'radStapelAnhängen
        '
        Me.radStapelAnhängen.Location = New System.Drawing.Point(23, 19)
        Me.radStapelAnhängen.Name = "radStapelAnhängen"
        Me.radStapelAnhängen.Size = New System.Drawing.Size(198, 24)
        Me.radStapelAnhängen.EvrovanRadionButtonValue = 1
        Me.radStapelAnhängen.TabIndex = 1
        Me.radStapelAnhängen.Text = "an bestehenden Stapel anhängen"
        Me.radStapelAnhängen.UseVisualStyleBackColor = True
        '
        'grpTyp
        '
        Me.grpTyp.Controls.Add(Me.radTypWartungsRechnungenFälligkeit)
        Me.grpTyp.Controls.Add(Me.radTypFilternNachVerträge)
        Me.grpTyp.Controls.Add(Me.radTypWartungsaufträgeFälligkeit)
        Me.grpTyp.Controls.Add(Me.radTypWartungsAufträgeSelektion)
        Me.grpTyp.Controls.Add(Me.radTypFilternAusstattung)
        Me.grpTyp.Location = New System.Drawing.Point(6, 6)
        Me.grpTyp.Name = "grpTyp"
        Me.grpTyp.Size = New System.Drawing.Size(235, 191)
        Me.grpTyp.EvrovanScalingEnabled = True
        Me.grpTyp.TabIndex = 6
        Me.grpTyp.TabStop = False
        Me.grpTyp.Text = "Typ"
        '
        'radTypWartungsRechnungenFälligkeit
        '
        Me.radTypWartungsRechnungenFälligkeit.Location = New System.Drawing.Point(17, 113)
        Me.radTypWartungsRechnungenFälligkeit.Name = "radTypWartungsRechnungenFälligkeit"
        Me.radTypWartungsRechnungenFälligkeit.Size = New System.Drawing.Size(212, 35)
        Me.radTypWartungsRechnungenFälligkeit.EvrovanRadionButtonValue = 3
        Me.radTypWartungsRechnungenFälligkeit.TabIndex = 3
        Me.radTypWartungsRechnungenFälligkeit.TabStop = True
        Me.radTypWartungsRechnungenFälligkeit.Text = "Wartungs-Rechnungen nach Fälligkeit"
        Me.radTypWartungsRechnungenFälligkeit.UseVisualStyleBackColor = True
        '
        'radTypFilternNachVerträge
        '
        Me.radTypFilternNachVerträge.Location = New System.Drawing.Point(17, 151)
        Me.radTypFilternNachVerträge.Name = "radTypFilternNachVerträge"
        Me.radTypFilternNachVerträge.Size = New System.Drawing.Size(212, 24)
        Me.radTypFilternNachVerträge.EvrovanRadionButtonValue = 6
        Me.radTypFilternNachVerträge.TabIndex = 4
        Me.radTypFilternNachVerträge.TabStop = True
        Me.radTypFilternNachVerträge.Text = "Filtern nach Verträge"
        Me.radTypFilternNachVerträge.UseVisualStyleBackColor = True
        '
        'radTypWartungsaufträgeFälligkeit
        '
        Me.radTypWartungsaufträgeFälligkeit.Location = New System.Drawing.Point(17, 85)
        Me.radTypWartungsaufträgeFälligkeit.Name = "radTypWartungsaufträgeFälligkeit"
        Me.radTypWartungsaufträgeFälligkeit.Size = New System.Drawing.Size(212, 24)
        Me.radTypWartungsaufträgeFälligkeit.EvrovanRadionButtonValue = 1
        Me.radTypWartungsaufträgeFälligkeit.TabIndex = 2
        Me.radTypWartungsaufträgeFälligkeit.Text = "Wartungs-Aufträge nach Fälligkeit"
        Me.radTypWartungsaufträgeFälligkeit.UseVisualStyleBackColor = True
        '
        'radTypWartungsAufträgeSelektion
        '
        Me.radTypWartungsAufträgeSelektion.Location = New System.Drawing.Point(17, 52)
        Me.radTypWartungsAufträgeSelektion.Name = "radTypWartungsAufträgeSelektion"
        Me.radTypWartungsAufträgeSelektion.Size = New System.Drawing.Size(212, 24)
        Me.radTypWartungsAufträgeSelektion.EvrovanRadionButtonValue = 2
        Me.radTypWartungsAufträgeSelektion.TabIndex = 1
        Me.radTypWartungsAufträgeSelektion.TabStop = True
        Me.radTypWartungsAufträgeSelektion.Text = "Wartungs-Aufträge nach Selektion"
        Me.radTypWartungsAufträgeSelektion.UseVisualStyleBackColor = True
        '
        'radTypFilternAusstattung
        '
        Me.radTypFilternAusstattung.Location = New System.Drawing.Point(17, 19)
        Me.radTypFilternAusstattung.Name = "radTypFilternAusstattung"
        Me.radTypFilternAusstattung.Size = New System.Drawing.Size(212, 24)
        Me.radTypFilternAusstattung.EvrovanRadionButtonValue = 4
        Me.radTypFilternAusstattung.TabIndex = 0
        Me.radTypFilternAusstattung.Text = "Filtern nach Ausstattung"
        Me.radTypFilternAusstattung.UseVisualStyleBackColor = True
        '
        'grpOptionen
        '
        Me.grpOptionen.Controls.Add(Me.cmbErweitertFilterTyp)
        Me.grpOptionen.Controls.Add(Me.btnDeleteFilter)
        Me.grpOptionen.Controls.Add(Me.btnErweitert)
        Me.grpOptionen.Location = New System.Drawing.Point(6, 334)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(235, 79)
        Me.grpOptionen.TabIndex = 5
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Adressen Filter"
        '
        'cmbErweitertFilterTyp
        '
        Me.cmbErweitertFilterTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbErweitertFilterTyp.FormattingEnabled = True
        Me.cmbErweitertFilterTyp.Location = New System.Drawing.Point(19, 19)
        Me.cmbErweitertFilterTyp.Name = "cmbErweitertFilterTyp"
        Me.cmbErweitertFilterTyp.Size = New System.Drawing.Size(121, 21)
        Me.cmbErweitertFilterTyp.TabIndex = 23
        '
        'btnDeleteFilter
        '
        Me.btnDeleteFilter.Image = CType(resources.GetObject("btnDeleteFilter.Image"), System.Drawing.Image)
        Me.btnDeleteFilter.Location = New System.Drawing.Point(118, 45)
        Me.btnDeleteFilter.Name = "btnDeleteFilter"
        Me.btnDeleteFilter.Size = New System.Drawing.Size(26, 24)
        Me.btnDeleteFilter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDeleteFilter.EvrovanClickOnEnter = False
        Me.btnDeleteFilter.EvrovanImageKey = "FilterLoeschen"
        Me.btnDeleteFilter.TabIndex = 22
        Me.btnDeleteFilter.TabStop = False
        Me.btnDeleteFilter.UseVisualStyleBackColor = True
        Me.btnDeleteFilter.Visible = False
        '
        'btnErweitert
        '
        Me.btnErweitert.Location = New System.Drawing.Point(18, 45)
        Me.btnErweitert.Name = "btnErweitert"
        Me.btnErweitert.Size = New System.Drawing.Size(100, 24)
        Me.btnErweitert.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnErweitert.EvrovanClickOnEnter = False
        Me.btnErweitert.EvrovanImageKey = Nothing
        Me.btnErweitert.TabIndex = 21
        Me.btnErweitert.TabStop = False
        Me.btnErweitert.Text = "&Erweitert..."
        Me.btnErweitert.UseVisualStyleBackColor = True
        '
        'grpDruck
        '
        Me.grpDruck.Controls.Add(Me.cmbSortierrichtung)
        Me.grpDruck.Controls.Add(Me.cmbSortiertNach)
        Me.grpDruck.Controls.Add(Me.Label3)
        Me.grpDruck.Controls.Add(Me.Label4)
        Me.grpDruck.Location = New System.Drawing.Point(6, 203)
        Me.grpDruck.Name = "grpDruck"
        Me.grpDruck.Size = New System.Drawing.Size(235, 125)
        Me.grpDruck.TabIndex = 4
        Me.grpDruck.TabStop = False
        Me.grpDruck.Text = "Druck Sortierung"
        '
        'cmbSortierrichtung
        '
        Me.cmbSortierrichtung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortierrichtung.FormattingEnabled = True
        Me.cmbSortierrichtung.Location = New System.Drawing.Point(19, 88)
        Me.cmbSortierrichtung.Name = "cmbSortierrichtung"
        Me.cmbSortierrichtung.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortierrichtung.TabIndex = 5
        '
        'cmbSortiertNach
        '
        Me.cmbSortiertNach.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSortiertNach.DropDownWidth = 160
        Me.cmbSortiertNach.FormattingEnabled = True
        Me.cmbSortiertNach.Location = New System.Drawing.Point(19, 37)
        Me.cmbSortiertNach.Name = "cmbSortiertNach"
        Me.cmbSortiertNach.Size = New System.Drawing.Size(121, 21)
        Me.cmbSortiertNach.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 20)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Sortiert nach"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(19, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Sortierrichtung"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(247, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(408, 407)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung zum Typ"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(6, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(396, 378)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'TabStapel
        '
        Me.TabStapel.Controls.Add(Me.bNavAuswahl)
        Me.TabStapel.Controls.Add(Me.grdAuswahl)
        Me.TabStapel.Location = New System.Drawing.Point(4, 22)
        Me.TabStapel.Name = "TabStapel"
        Me.TabStapel.Padding = New System.Windows.Forms.Padding(3)
        Me.TabStapel.Size = New System.Drawing.Size(659, 503)
        Me.TabStapel.TabIndex = 1
        Me.TabStapel.Text = "Stapel (0)"
        Me.TabStapel.UseVisualStyleBackColor = True
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 467)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(647, 25)
        Me.bNavAuswahl.TabIndex = 11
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
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 22)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 6)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(647, 458)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn401.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn401.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn401.Width = 66
        EvrovanDataGridViewDefaultColumn402.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn402.Name = "Übergeben"
        EvrovanDataGridViewDefaultColumn402.Width = 72
        EvrovanDataGridViewDefaultColumn403.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn403.Name = "Fälligkeit"
        EvrovanDataGridViewDefaultColumn403.Width = 78
        EvrovanDataGridViewDefaultColumn404.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn404.Name = "Intervall"
        EvrovanDataGridViewDefaultColumn405.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn405.Name = "Neue_Fälligkeit"
        EvrovanDataGridViewDefaultColumn405.Width = 98
        EvrovanDataGridViewDefaultColumn406.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn406.Name = "Rechnung"
        EvrovanDataGridViewDefaultColumn406.Width = 68
        EvrovanDataGridViewDefaultColumn407.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn407.Name = "Wartung"
        EvrovanDataGridViewDefaultColumn407.Width = 61
        EvrovanDataGridViewDefaultColumn408.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn408.Name = "Ausstattung"
        EvrovanDataGridViewDefaultColumn408.Width = 152
        EvrovanDataGridViewDefaultColumn409.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn409.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn409.Width = 80
        EvrovanDataGridViewDefaultColumn410.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn410.Name = "Name1"
        EvrovanDataGridViewDefaultColumn410.Width = 132
        EvrovanDataGridViewDefaultColumn411.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn411.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn411.Width = 70
        EvrovanDataGridViewDefaultColumn412.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn412.Name = "Ort"
        EvrovanDataGridViewDefaultColumn412.Width = 109
        EvrovanDataGridViewDefaultColumn413.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn413.Name = "Straße"
        EvrovanDataGridViewDefaultColumn414.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn414.Name = "FälligkeitsBezeichnung"
        EvrovanDataGridViewDefaultColumn414.Width = 150
        EvrovanDataGridViewDefaultColumn415.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn415.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumn416.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn416.Name = "Monteur"
        EvrovanDataGridViewDefaultColumn417.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn417.Name = "FälligkeitHochzählen"
        EvrovanDataGridViewDefaultColumn417.Visible = False
        EvrovanDataGridViewDefaultColumn418.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn418.Name = "Arbeitsauftrag"
        EvrovanDataGridViewDefaultColumn418.Visible = False
        EvrovanDataGridViewDefaultColumn419.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn419.Name = "Suchname"
        EvrovanDataGridViewDefaultColumn419.Visible = False
        EvrovanDataGridViewDefaultColumn420.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn420.Name = "Gruppe"
        EvrovanDataGridViewDefaultColumn420.Visible = False
        EvrovanDataGridViewDefaultColumn421.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn421.Name = "Anrede"
        EvrovanDataGridViewDefaultColumn421.Visible = False
        EvrovanDataGridViewDefaultColumn422.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn422.Name = "Name2"
        EvrovanDataGridViewDefaultColumn422.Visible = False
        EvrovanDataGridViewDefaultColumn423.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn423.Name = "Name3"
        EvrovanDataGridViewDefaultColumn423.Visible = False
        EvrovanDataGridViewDefaultColumn424.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn424.Name = "Land"
        EvrovanDataGridViewDefaultColumn424.Visible = False
        EvrovanDataGridViewDefaultColumn425.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn425.Name = "Telefon"
        EvrovanDataGridViewDefaultColumn425.Visible = False
        EvrovanDataGridViewDefaultColumn426.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn426.Name = "Fax"
        EvrovanDataGridViewDefaultColumn426.Visible = False
        EvrovanDataGridViewDefaultColumn427.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn427.Name = "eMail"
        EvrovanDataGridViewDefaultColumn427.Visible = False
        EvrovanDataGridViewDefaultColumn428.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn428.Name = "SMS"
        EvrovanDataGridViewDefaultColumn428.Visible = False
        EvrovanDataGridViewDefaultColumn429.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn429.Name = "Website"
        EvrovanDataGridViewDefaultColumn429.Visible = False
        EvrovanDataGridViewDefaultColumn430.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn430.Name = "Briefanrede"
        EvrovanDataGridViewDefaultColumn430.Visible = False
        EvrovanDataGridViewDefaultColumn431.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn431.Name = "zuHänden"
        EvrovanDataGridViewDefaultColumn431.Visible = False
        EvrovanDataGridViewDefaultColumn432.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn432.Name = "BankName"
        EvrovanDataGridViewDefaultColumn432.Visible = False
        EvrovanDataGridViewDefaultColumn433.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn433.Name = "IBAN"
        EvrovanDataGridViewDefaultColumn433.Visible = False
        EvrovanDataGridViewDefaultColumn434.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn434.Name = "BIC"
        EvrovanDataGridViewDefaultColumn434.Visible = False
        EvrovanDataGridViewDefaultColumn435.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn435.Name = "BLZ"
        EvrovanDataGridViewDefaultColumn435.Visible = False
        EvrovanDataGridViewDefaultColumn436.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn436.Name = "BankKontoNummer"
        EvrovanDataGridViewDefaultColumn436.Visible = False
        EvrovanDataGridViewDefaultColumn437.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn437.Name = "KontoInhaber"
        EvrovanDataGridViewDefaultColumn437.Visible = False
        EvrovanDataGridViewDefaultColumn438.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn438.Name = "Bankeinzug"
        EvrovanDataGridViewDefaultColumn438.Visible = False
        EvrovanDataGridViewDefaultColumn439.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn439.Name = "Userdef1"
        EvrovanDataGridViewDefaultColumn439.Visible = False
        EvrovanDataGridViewDefaultColumn440.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn440.Name = "Userdef2"
        EvrovanDataGridViewDefaultColumn440.Visible = False
        EvrovanDataGridViewDefaultColumn441.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn441.Name = "Userdef3"
        EvrovanDataGridViewDefaultColumn441.Visible = False
        EvrovanDataGridViewDefaultColumn442.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn442.Name = "Userdef4"
        EvrovanDataGridViewDefaultColumn442.Visible = False
        EvrovanDataGridViewDefaultColumn443.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn443.Name = "Userdef5"
        EvrovanDataGridViewDefaultColumn443.Visible = False
        EvrovanDataGridViewDefaultColumn444.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn444.Name = "Userdef6"
        EvrovanDataGridViewDefaultColumn444.Visible = False
        EvrovanDataGridViewDefaultColumn445.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn445.Name = "Userdef7"
        EvrovanDataGridViewDefaultColumn445.Visible = False
        EvrovanDataGridViewDefaultColumn446.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn446.Name = "Userdef8"
        EvrovanDataGridViewDefaultColumn446.Visible = False
        EvrovanDataGridViewDefaultColumn447.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn447.Name = "Userdef9"
        EvrovanDataGridViewDefaultColumn447.Visible = False
        EvrovanDataGridViewDefaultColumn448.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn448.Name = "Userdef10"
        EvrovanDataGridViewDefaultColumn448.Visible = False
        EvrovanDataGridViewDefaultColumn449.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn449.Name = "Userdef11"
        EvrovanDataGridViewDefaultColumn449.Visible = False
        EvrovanDataGridViewDefaultColumn450.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn450.Name = "Userdef12"
        EvrovanDataGridViewDefaultColumn450.Visible = False
        EvrovanDataGridViewDefaultColumn451.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn451.Name = "VertragsBezeichnung"
        EvrovanDataGridViewDefaultColumn451.Visible = False
        EvrovanDataGridViewDefaultColumn452.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn452.Name = "VertragsAbschluss"
        EvrovanDataGridViewDefaultColumn452.Visible = False
        EvrovanDataGridViewDefaultColumn453.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn453.Name = "VertragsEnde"
        EvrovanDataGridViewDefaultColumn453.Visible = False
        EvrovanDataGridViewDefaultColumn454.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn454.Name = "WartungszeitraumVon"
        EvrovanDataGridViewDefaultColumn454.Visible = False
        EvrovanDataGridViewDefaultColumn455.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn455.Name = "WartungszeitraumBis"
        EvrovanDataGridViewDefaultColumn455.Visible = False
        EvrovanDataGridViewDefaultColumn456.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn456.Name = "AuftragsNr"
        EvrovanDataGridViewDefaultColumn456.Visible = False
        EvrovanDataGridViewDefaultColumn457.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn457.Name = "ABA_Status"
        EvrovanDataGridViewDefaultColumn457.Visible = False
        EvrovanDataGridViewDefaultColumn458.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn458.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn458.Visible = False
        EvrovanDataGridViewDefaultColumn459.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn459.Name = "Rech_AdrNummer"
        EvrovanDataGridViewDefaultColumn459.Visible = False
        EvrovanDataGridViewDefaultColumn460.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn460.Name = "Rech_Suchname"
        EvrovanDataGridViewDefaultColumn460.Visible = False
        EvrovanDataGridViewDefaultColumn461.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn461.Name = "Rech_Anrede"
        EvrovanDataGridViewDefaultColumn461.Visible = False
        EvrovanDataGridViewDefaultColumn462.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn462.Name = "Rech_Name1"
        EvrovanDataGridViewDefaultColumn462.Visible = False
        EvrovanDataGridViewDefaultColumn463.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn463.Name = "Rech_Name2"
        EvrovanDataGridViewDefaultColumn463.Visible = False
        EvrovanDataGridViewDefaultColumn464.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn464.Name = "Rech_Straße"
        EvrovanDataGridViewDefaultColumn464.Visible = False
        EvrovanDataGridViewDefaultColumn465.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn465.Name = "Rech_Land"
        EvrovanDataGridViewDefaultColumn465.Visible = False
        EvrovanDataGridViewDefaultColumn466.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn466.Name = "Rech_PLZ"
        EvrovanDataGridViewDefaultColumn466.Visible = False
        EvrovanDataGridViewDefaultColumn467.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn467.Name = "Rech_Ort"
        EvrovanDataGridViewDefaultColumn467.Visible = False
        EvrovanDataGridViewDefaultColumn468.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn468.Name = "Rech_Telefon"
        EvrovanDataGridViewDefaultColumn468.Visible = False
        EvrovanDataGridViewDefaultColumn469.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn469.Name = "Rech_Fax"
        EvrovanDataGridViewDefaultColumn469.Visible = False
        EvrovanDataGridViewDefaultColumn470.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn470.Name = "Rech_eMail"
        EvrovanDataGridViewDefaultColumn470.Visible = False
        EvrovanDataGridViewDefaultColumn471.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn471.Name = "Rech_SMS"
        EvrovanDataGridViewDefaultColumn471.Visible = False
        EvrovanDataGridViewDefaultColumn472.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn472.Name = "VorherAnrufen"
        EvrovanDataGridViewDefaultColumn472.Visible = False
        EvrovanDataGridViewDefaultColumn473.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn473.Name = "IntervallNr"
        EvrovanDataGridViewDefaultColumn473.Visible = False
        EvrovanDataGridViewDefaultColumn474.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn474.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn474.Visible = False
        EvrovanDataGridViewDefaultColumn475.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn475.Name = "SonderBemerkung"
        EvrovanDataGridViewDefaultColumn475.Visible = False
        EvrovanDataGridViewDefaultColumn476.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn476.Name = "Post_AdrNummer"
        EvrovanDataGridViewDefaultColumn476.Visible = False
        EvrovanDataGridViewDefaultColumn477.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn477.Name = "Post_Suchname"
        EvrovanDataGridViewDefaultColumn477.Visible = False
        EvrovanDataGridViewDefaultColumn478.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn478.Name = "Post_Anrede"
        EvrovanDataGridViewDefaultColumn478.Visible = False
        EvrovanDataGridViewDefaultColumn479.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn479.Name = "Post_Name1"
        EvrovanDataGridViewDefaultColumn479.Visible = False
        EvrovanDataGridViewDefaultColumn480.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn480.Name = "Post_Name2"
        EvrovanDataGridViewDefaultColumn480.Visible = False
        EvrovanDataGridViewDefaultColumn481.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn481.Name = "Post_Straße"
        EvrovanDataGridViewDefaultColumn481.Visible = False
        EvrovanDataGridViewDefaultColumn482.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn482.Name = "Post_Land"
        EvrovanDataGridViewDefaultColumn482.Visible = False
        EvrovanDataGridViewDefaultColumn483.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn483.Name = "Post_PLZ"
        EvrovanDataGridViewDefaultColumn483.Visible = False
        EvrovanDataGridViewDefaultColumn484.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn484.Name = "Post_Ort"
        EvrovanDataGridViewDefaultColumn484.Visible = False
        EvrovanDataGridViewDefaultColumn485.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn485.Name = "Post_Telefon"
        EvrovanDataGridViewDefaultColumn485.Visible = False
        EvrovanDataGridViewDefaultColumn486.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn486.Name = "Post_Fax"
        EvrovanDataGridViewDefaultColumn486.Visible = False
        EvrovanDataGridViewDefaultColumn487.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn487.Name = "Post_eMail"
        EvrovanDataGridViewDefaultColumn487.Visible = False
        EvrovanDataGridViewDefaultColumn488.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn488.Name = "Post_SMS"
        EvrovanDataGridViewDefaultColumn488.Visible = False
        EvrovanDataGridViewDefaultColumn489.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn489.Name = "WoBau_AdrGruppe"
        EvrovanDataGridViewDefaultColumn489.Visible = False
        EvrovanDataGridViewDefaultColumn490.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn490.Name = "WoBau_AdrNummer"
        EvrovanDataGridViewDefaultColumn490.Visible = False
        EvrovanDataGridViewDefaultColumn491.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn491.Name = "WoBau_Suchname"
        EvrovanDataGridViewDefaultColumn491.Visible = False
        EvrovanDataGridViewDefaultColumn492.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn492.Name = "WoBau_Anrede"
        EvrovanDataGridViewDefaultColumn492.Visible = False
        EvrovanDataGridViewDefaultColumn493.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn493.Name = "WoBau_Name1"
        EvrovanDataGridViewDefaultColumn493.Visible = False
        EvrovanDataGridViewDefaultColumn494.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn494.Name = "WoBau_Name2"
        EvrovanDataGridViewDefaultColumn494.Visible = False
        EvrovanDataGridViewDefaultColumn495.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn495.Name = "WoBau_Straße"
        EvrovanDataGridViewDefaultColumn495.Visible = False
        EvrovanDataGridViewDefaultColumn496.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn496.Name = "WoBau_Land"
        EvrovanDataGridViewDefaultColumn496.Visible = False
        EvrovanDataGridViewDefaultColumn497.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn497.Name = "WoBau_PLZ"
        EvrovanDataGridViewDefaultColumn497.Visible = False
        EvrovanDataGridViewDefaultColumn498.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn498.Name = "WoBau_Ort"
        EvrovanDataGridViewDefaultColumn498.Visible = False
        EvrovanDataGridViewDefaultColumn499.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn499.Name = "WoBau_Telefon"
        EvrovanDataGridViewDefaultColumn499.Visible = False
        EvrovanDataGridViewDefaultColumn500.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn500.Name = "WoBau_Fax"
        EvrovanDataGridViewDefaultColumn500.Visible = False
        EvrovanDataGridViewDefaultColumn501.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn501.Name = "WoBau_eMail"
        EvrovanDataGridViewDefaultColumn501.Visible = False
        EvrovanDataGridViewDefaultColumn502.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn502.Name = "WoBau_SMS"
        EvrovanDataGridViewDefaultColumn502.Visible = False
        EvrovanDataGridViewDefaultColumn503.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn503.Name = "Vertreten"
        EvrovanDataGridViewDefaultColumn503.Visible = False
        EvrovanDataGridViewDefaultColumn504.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn504.Name = "PlanDauer"
        EvrovanDataGridViewDefaultColumn504.Visible = False
        EvrovanDataGridViewDefaultColumn504.Width = 80
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn401)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn402)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn403)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn404)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn405)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn406)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn407)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn408)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn409)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn410)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn411)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn412)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn413)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn414)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn415)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn416)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn417)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn418)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn419)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn420)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn421)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn422)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn423)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn424)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn425)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn426)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn427)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn428)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn429)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn430)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn431)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn432)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn433)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn434)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn435)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn436)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn437)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn438)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn439)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn440)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn441)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn442)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn443)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn444)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn445)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn446)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn447)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn448)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn449)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn450)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn451)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn452)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn453)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn454)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn455)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn456)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn457)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn458)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn459)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn460)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn461)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn462)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn463)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn464)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn465)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn466)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn467)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn468)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn469)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn470)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn471)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn472)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn473)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn474)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn475)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn476)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn477)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn478)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn479)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn480)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn481)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn482)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn483)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn484)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn485)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn486)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn487)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn488)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn489)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn490)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn491)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn492)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn493)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn494)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn495)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn496)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn497)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn498)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn499)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn500)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn501)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn502)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn503)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn504)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "KDStapelverarbeitung_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.EvrovanDGVStyle = True
        Me.grdAuswahl.TabIndex = 0
        '
        'bs
        '
        '
        'KDStapelEingrVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(691, 545)
        Me.Controls.Add(Me.tabCtl)
        Me.Name = "KDStapelEingrVorschau"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.tabCtl.ResumeLayout(False)
        Me.TabEingrenzung.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.grpTyp.ResumeLayout(False)
        Me.grpOptionen.ResumeLayout(False)
        Me.grpDruck.ResumeLayout(False)
        Me.grpDruck.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.TabStapel.ResumeLayout(False)
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tabCtl As System.Windows.Forms.TabControl
    Friend WithEvents TabEingrenzung As System.Windows.Forms.TabPage
    Friend WithEvents grpDruck As System.Windows.Forms.GroupBox
    Friend WithEvents cmbSortierrichtung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbSortiertNach As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents TabStapel As System.Windows.Forms.TabPage
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents grpOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteFilter As Quatero.Controls.EvrovanButton
    Friend WithEvents btnErweitert As Quatero.Controls.EvrovanButton
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents grpTyp As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents radTypFilternAusstattung As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radTypFilternNachVerträge As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radTypWartungsRechnungenFälligkeit As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radTypWartungsaufträgeFälligkeit As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radTypWartungsAufträgeSelektion As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents radStapelÜberschreiben As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radStapelAnhängen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents btnStapelErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAnzahlErmitteln As Quatero.Controls.EvrovanButton
    Friend WithEvents lblAnzDatensätzeStapel As Quatero.Controls.evrovanLabel
    Friend WithEvents lblAnzDatensätzeGefunden As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbErweitertFilterTyp As Quatero.Controls.EvrovanComboBox
End Class
