<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmHaupt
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmHaupt))
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.Label2 = New System.Windows.Forms.Label
        Me.EvrovanSplitContainer2 = New Quatero.Controls.EvrovanSplitContainer
        Me.ContainerSuchenBaum = New Quatero.Controls.EvrovanSplitContainer
        Me.strSuchbegriff = New System.Windows.Forms.TextBox
        Me.trvLeistungen = New Quatero.RALDEREL.evrovanRALDERELTreeView
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.EvrovanSplitContainer3 = New Quatero.Controls.EvrovanSplitContainer
        Me.SumMinutenGesamt = New Quatero.Controls.EvrovanTextBox
        Me.SumMinutenGewählt = New Quatero.Controls.EvrovanTextBox
        Me.txtBauelement = New Quatero.Controls.EvrovanTextBox
        Me.txtBaugruppe = New Quatero.Controls.EvrovanTextBox
        Me.txtKapitel = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PanelLeistungen = New Quatero.RALDEREL.evrovanRALDERELFlowLayoutPanel(Me.components)
        Me.lvwLeistungen = New Quatero.RALDEREL.evrovanRALDERELGridView
        Me.KapitelTeilID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BaugruppeTeilID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BauelementTeilID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LeistungID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Zyklus = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Ausführung = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Grundlohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FaktorGrundlohnminuten = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LohnminutenErgebnis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Qualifikationen = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.mnuMain = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuMain_Export = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuMain_AnEvrovan = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDBAuswählen = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.DatenbankAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.DateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.BearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QualifikationenAnlegenUndBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenbankWählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgrammeinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RALDERELElementeBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuateroExcelformatToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.DatenexportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QuateroExcelformatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.EvrovanSplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer2.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer2.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer2.SuspendLayout()
        CType(Me.ContainerSuchenBaum, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContainerSuchenBaum.Panel1.SuspendLayout()
        Me.ContainerSuchenBaum.Panel2.SuspendLayout()
        Me.ContainerSuchenBaum.SuspendLayout()
        CType(Me.EvrovanSplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanSplitContainer3.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer3.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer3.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.lvwLeistungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuMain.SuspendLayout()
        Me.mnuDBAuswählen.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.IsSplitterFixed = True
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        Me.EvrovanSplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(116, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.Label2)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.EvrovanSplitContainer2)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(1068, 563)
        Me.EvrovanSplitContainer1.SplitterDistance = 48
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(3, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(304, 15)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Bearbeiten und Exportieren von RALDEREL-Leistungstexten"
        '
        'EvrovanSplitContainer2
        '
        Me.EvrovanSplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer2.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer2.Name = "EvrovanSplitContainer2"
        '
        'EvrovanSplitContainer2.Panel1
        '
        Me.EvrovanSplitContainer2.Panel1.Controls.Add(Me.ContainerSuchenBaum)
        '
        'EvrovanSplitContainer2.Panel2
        '
        Me.EvrovanSplitContainer2.Panel2.Controls.Add(Me.EvrovanSplitContainer3)
        Me.EvrovanSplitContainer2.Size = New System.Drawing.Size(1068, 511)
        Me.EvrovanSplitContainer2.SplitterDistance = 342
        Me.EvrovanSplitContainer2.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer2.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer2.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer2.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer2.TabIndex = 0
        '
        'ContainerSuchenBaum
        '
        Me.ContainerSuchenBaum.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ContainerSuchenBaum.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerSuchenBaum.IsSplitterFixed = True
        Me.ContainerSuchenBaum.Location = New System.Drawing.Point(0, 0)
        Me.ContainerSuchenBaum.Name = "ContainerSuchenBaum"
        Me.ContainerSuchenBaum.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'ContainerSuchenBaum.Panel1
        '
        Me.ContainerSuchenBaum.Panel1.Controls.Add(Me.strSuchbegriff)
        '
        'ContainerSuchenBaum.Panel2
        '
        Me.ContainerSuchenBaum.Panel2.Controls.Add(Me.trvLeistungen)
        Me.ContainerSuchenBaum.Size = New System.Drawing.Size(342, 511)
        Me.ContainerSuchenBaum.SplitterDistance = 26
        Me.ContainerSuchenBaum.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.ContainerSuchenBaum.EvrovanSCPanel2MinSize = 25
        Me.ContainerSuchenBaum.EvrovanSCSplitterRegistryKey = Nothing
        Me.ContainerSuchenBaum.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.ContainerSuchenBaum.TabIndex = 0
        '
        'strSuchbegriff
        '
        Me.strSuchbegriff.Dock = System.Windows.Forms.DockStyle.Fill
        Me.strSuchbegriff.Location = New System.Drawing.Point(0, 0)
        Me.strSuchbegriff.Name = "strSuchbegriff"
        Me.strSuchbegriff.Size = New System.Drawing.Size(342, 20)
        Me.strSuchbegriff.TabIndex = 0
        '
        'trvLeistungen
        '
        Me.trvLeistungen.CheckBoxes = True
        Me.trvLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.trvLeistungen.FullRowSelect = True
        Me.trvLeistungen.ImageIndex = 0
        Me.trvLeistungen.ImageList = Me.ImageList1
        Me.trvLeistungen.Location = New System.Drawing.Point(0, 0)
        Me.trvLeistungen.Name = "trvLeistungen"
        Me.trvLeistungen.SelectedImageIndex = 0
        Me.trvLeistungen.Size = New System.Drawing.Size(342, 481)
        Me.trvLeistungen.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Kapitel")
        Me.ImageList1.Images.SetKeyName(1, "Bauelement")
        Me.ImageList1.Images.SetKeyName(2, "Loeschen")
        Me.ImageList1.Images.SetKeyName(3, "PlusUntermenu")
        Me.ImageList1.Images.SetKeyName(4, "Plus1")
        Me.ImageList1.Images.SetKeyName(5, "Plus")
        Me.ImageList1.Images.SetKeyName(6, "Baugruppe")
        Me.ImageList1.Images.SetKeyName(7, "Notiz")
        Me.ImageList1.Images.SetKeyName(8, "Leistung1")
        Me.ImageList1.Images.SetKeyName(9, "Leistung")
        Me.ImageList1.Images.SetKeyName(10, "Minus")
        '
        'EvrovanSplitContainer3
        '
        Me.EvrovanSplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanSplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer3.IsSplitterFixed = True
        Me.EvrovanSplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanSplitContainer3.Margin = New System.Windows.Forms.Padding(0)
        Me.EvrovanSplitContainer3.Name = "EvrovanSplitContainer3"
        Me.EvrovanSplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'EvrovanSplitContainer3.Panel1
        '
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.SumMinutenGesamt)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.SumMinutenGewählt)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.txtBauelement)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.txtBaugruppe)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.txtKapitel)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanSplitContainer3.Panel1.Controls.Add(Me.EvrovanLabel1)
        '
        'EvrovanSplitContainer3.Panel2
        '
        Me.EvrovanSplitContainer3.Panel2.Controls.Add(Me.SplitContainer1)
        Me.EvrovanSplitContainer3.Panel2.Controls.Add(Me.lvwLeistungen)
        Me.EvrovanSplitContainer3.Size = New System.Drawing.Size(722, 511)
        Me.EvrovanSplitContainer3.SplitterDistance = 89
        Me.EvrovanSplitContainer3.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer3.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer3.EvrovanSCSplitterRegistryKey = Nothing
        Me.EvrovanSplitContainer3.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer3.TabIndex = 0
        '
        'SumMinutenGesamt
        '
        Me.SumMinutenGesamt.Location = New System.Drawing.Point(623, 64)
        Me.SumMinutenGesamt.Name = "SumMinutenGesamt"
        Me.SumMinutenGesamt.Size = New System.Drawing.Size(53, 20)
        Me.SumMinutenGesamt.EvrovanDataBoundProzentBox = False
        Me.SumMinutenGesamt.EvrovanFormatEnabled = False
        Me.SumMinutenGesamt.EvrovanFormatString = "#,##0.00"
        Me.SumMinutenGesamt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SumMinutenGesamt.EvrovanOnFocusCursorOnTextEnd = False
        Me.SumMinutenGesamt.EvrovanOnFocusTextSelected = False
        Me.SumMinutenGesamt.EvrovanProzentAusgabeAktivieren = False
        Me.SumMinutenGesamt.EvrovanProzentText = "0,00000"
        Me.SumMinutenGesamt.EvrovanSetDefaultValue = True
        Me.SumMinutenGesamt.EvrovanWinContextMenuEnabled = True
        Me.SumMinutenGesamt.TabIndex = 9
        '
        'SumMinutenGewählt
        '
        Me.SumMinutenGewählt.Location = New System.Drawing.Point(564, 64)
        Me.SumMinutenGewählt.Name = "SumMinutenGewählt"
        Me.SumMinutenGewählt.Size = New System.Drawing.Size(53, 20)
        Me.SumMinutenGewählt.EvrovanDataBoundProzentBox = False
        Me.SumMinutenGewählt.EvrovanFormatEnabled = False
        Me.SumMinutenGewählt.EvrovanFormatString = "#,##0.00"
        Me.SumMinutenGewählt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SumMinutenGewählt.EvrovanOnFocusCursorOnTextEnd = False
        Me.SumMinutenGewählt.EvrovanOnFocusTextSelected = False
        Me.SumMinutenGewählt.EvrovanProzentAusgabeAktivieren = False
        Me.SumMinutenGewählt.EvrovanProzentText = "0,00000"
        Me.SumMinutenGewählt.EvrovanSetDefaultValue = True
        Me.SumMinutenGewählt.EvrovanWinContextMenuEnabled = True
        Me.SumMinutenGewählt.TabIndex = 8
        '
        'txtBauelement
        '
        Me.txtBauelement.Location = New System.Drawing.Point(113, 64)
        Me.txtBauelement.Name = "txtBauelement"
        Me.txtBauelement.Size = New System.Drawing.Size(435, 20)
        Me.txtBauelement.EvrovanDataBoundProzentBox = False
        Me.txtBauelement.EvrovanFormatEnabled = False
        Me.txtBauelement.EvrovanFormatString = "#,##0.00"
        Me.txtBauelement.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBauelement.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBauelement.EvrovanOnFocusTextSelected = False
        Me.txtBauelement.EvrovanProzentAusgabeAktivieren = False
        Me.txtBauelement.EvrovanProzentText = "0,00000"
        Me.txtBauelement.EvrovanSetDefaultValue = True
        Me.txtBauelement.EvrovanWinContextMenuEnabled = True
        Me.txtBauelement.TabIndex = 7
        '
        'txtBaugruppe
        '
        Me.txtBaugruppe.Location = New System.Drawing.Point(113, 38)
        Me.txtBaugruppe.Name = "txtBaugruppe"
        Me.txtBaugruppe.Size = New System.Drawing.Size(435, 20)
        Me.txtBaugruppe.EvrovanDataBoundProzentBox = False
        Me.txtBaugruppe.EvrovanFormatEnabled = False
        Me.txtBaugruppe.EvrovanFormatString = "#,##0.00"
        Me.txtBaugruppe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBaugruppe.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBaugruppe.EvrovanOnFocusTextSelected = False
        Me.txtBaugruppe.EvrovanProzentAusgabeAktivieren = False
        Me.txtBaugruppe.EvrovanProzentText = "0,00000"
        Me.txtBaugruppe.EvrovanSetDefaultValue = True
        Me.txtBaugruppe.EvrovanWinContextMenuEnabled = True
        Me.txtBaugruppe.TabIndex = 5
        '
        'txtKapitel
        '
        Me.txtKapitel.Location = New System.Drawing.Point(113, 12)
        Me.txtKapitel.Name = "txtKapitel"
        Me.txtKapitel.Size = New System.Drawing.Size(435, 20)
        Me.txtKapitel.EvrovanDataBoundProzentBox = False
        Me.txtKapitel.EvrovanFormatEnabled = False
        Me.txtKapitel.EvrovanFormatString = "#,##0.00"
        Me.txtKapitel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKapitel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKapitel.EvrovanOnFocusTextSelected = False
        Me.txtKapitel.EvrovanProzentAusgabeAktivieren = False
        Me.txtKapitel.EvrovanProzentText = "0,00000"
        Me.txtKapitel.EvrovanSetDefaultValue = True
        Me.txtKapitel.EvrovanWinContextMenuEnabled = True
        Me.txtKapitel.TabIndex = 4
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(33, 67)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(63, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 3
        Me.EvrovanLabel4.Text = "Bauelement"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(37, 41)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(59, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Baugruppe"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(57, 15)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(39, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Kapitel"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.PanelLeistungen)
        Me.SplitContainer1.Size = New System.Drawing.Size(722, 418)
        Me.SplitContainer1.SplitterDistance = 25
        Me.SplitContainer1.TabIndex = 2
        '
        'PanelLeistungen
        '
        Me.PanelLeistungen.AutoScroll = True
        Me.PanelLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelLeistungen.Location = New System.Drawing.Point(0, 0)
        Me.PanelLeistungen.Margin = New System.Windows.Forms.Padding(0)
        Me.PanelLeistungen.Name = "PanelLeistungen"
        Me.PanelLeistungen.Size = New System.Drawing.Size(722, 389)
        Me.PanelLeistungen.TabIndex = 0
        '
        'lvwLeistungen
        '
        Me.lvwLeistungen.AllowUserToAddRows = False
        Me.lvwLeistungen.AllowUserToDeleteRows = False
        Me.lvwLeistungen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.KapitelTeilID, Me.BaugruppeTeilID, Me.BauelementTeilID, Me.LeistungID, Me.Nummer, Me.Bezeichnung, Me.Zyklus, Me.Ausführung, Me.Grundlohnminuten, Me.Lohnminuten, Me.FaktorGrundlohnminuten, Me.LohnminutenErgebnis, Me.Qualifikationen})
        Me.lvwLeistungen.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvwLeistungen.Location = New System.Drawing.Point(0, 0)
        Me.lvwLeistungen.Name = "lvwLeistungen"
        Me.lvwLeistungen.ReadOnly = True
        Me.lvwLeistungen.Size = New System.Drawing.Size(722, 418)
        Me.lvwLeistungen.evrovanAllowRowMove = False
        Me.lvwLeistungen.EvrovanAllowUsersToSortColumns = False
        Me.lvwLeistungen.EvrovanDGVColsNotInvisible = Nothing
        Me.lvwLeistungen.EvrovanDGVEditColumns = Nothing
        Me.lvwLeistungen.EvrovanDGVRegistryKey = "RALDERELLeistungAnzeige"
        Me.lvwLeistungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.lvwLeistungen.EvrovanDGVShowColumnsMenue = False
        Me.lvwLeistungen.evrovanFormatSortColumn = Nothing
        Me.lvwLeistungen.evrovanSortColumn = Nothing
        Me.lvwLeistungen.TabIndex = 1
        Me.lvwLeistungen.TeilNodes = Nothing
        '
        'KapitelTeilID
        '
        Me.KapitelTeilID.HeaderText = "K"
        Me.KapitelTeilID.Name = "KapitelTeilID"
        Me.KapitelTeilID.ReadOnly = True
        Me.KapitelTeilID.Visible = False
        '
        'BaugruppeTeilID
        '
        Me.BaugruppeTeilID.HeaderText = "B"
        Me.BaugruppeTeilID.Name = "BaugruppeTeilID"
        Me.BaugruppeTeilID.ReadOnly = True
        Me.BaugruppeTeilID.Visible = False
        '
        'BauelementTeilID
        '
        Me.BauelementTeilID.HeaderText = "BE"
        Me.BauelementTeilID.Name = "BauelementTeilID"
        Me.BauelementTeilID.ReadOnly = True
        Me.BauelementTeilID.Visible = False
        '
        'LeistungID
        '
        Me.LeistungID.HeaderText = "L"
        Me.LeistungID.Name = "LeistungID"
        Me.LeistungID.ReadOnly = True
        Me.LeistungID.Visible = False
        '
        'Nummer
        '
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        '
        'Bezeichnung
        '
        Me.Bezeichnung.HeaderText = "Leistungstext"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.ReadOnly = True
        '
        'Zyklus
        '
        Me.Zyklus.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Zyklus.DisplayStyleForCurrentCellOnly = True
        Me.Zyklus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Zyklus.HeaderText = "Zyklus"
        Me.Zyklus.Name = "Zyklus"
        Me.Zyklus.ReadOnly = True
        '
        'Ausführung
        '
        Me.Ausführung.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.ComboBox
        Me.Ausführung.DisplayStyleForCurrentCellOnly = True
        Me.Ausführung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Ausführung.HeaderText = "Ausführung"
        Me.Ausführung.Name = "Ausführung"
        Me.Ausführung.ReadOnly = True
        '
        'Grundlohnminuten
        '
        DataGridViewCellStyle5.Format = "N2"
        Me.Grundlohnminuten.DefaultCellStyle = DataGridViewCellStyle5
        Me.Grundlohnminuten.HeaderText = "G.Lohnm."
        Me.Grundlohnminuten.Name = "Grundlohnminuten"
        Me.Grundlohnminuten.ReadOnly = True
        '
        'Lohnminuten
        '
        DataGridViewCellStyle6.Format = "N2"
        Me.Lohnminuten.DefaultCellStyle = DataGridViewCellStyle6
        Me.Lohnminuten.HeaderText = "Lohnm."
        Me.Lohnminuten.Name = "Lohnminuten"
        Me.Lohnminuten.ReadOnly = True
        '
        'FaktorGrundlohnminuten
        '
        DataGridViewCellStyle7.Format = "N4"
        Me.FaktorGrundlohnminuten.DefaultCellStyle = DataGridViewCellStyle7
        Me.FaktorGrundlohnminuten.HeaderText = "Multi"
        Me.FaktorGrundlohnminuten.Name = "FaktorGrundlohnminuten"
        Me.FaktorGrundlohnminuten.ReadOnly = True
        '
        'LohnminutenErgebnis
        '
        DataGridViewCellStyle8.Format = "N2"
        Me.LohnminutenErgebnis.DefaultCellStyle = DataGridViewCellStyle8
        Me.LohnminutenErgebnis.HeaderText = "Lohnm.Erg."
        Me.LohnminutenErgebnis.Name = "LohnminutenErgebnis"
        Me.LohnminutenErgebnis.ReadOnly = True
        '
        'Qualifikationen
        '
        Me.Qualifikationen.HeaderText = "Quali"
        Me.Qualifikationen.Name = "Qualifikationen"
        Me.Qualifikationen.ReadOnly = True
        '
        'mnuMain
        '
        Me.mnuMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuMain_Export, Me.mnuMain_AnEvrovan})
        Me.mnuMain.Name = "mnuMain"
        Me.mnuMain.Size = New System.Drawing.Size(308, 48)
        '
        'mnuMain_Export
        '
        Me.mnuMain_Export.Image = CType(resources.GetObject("mnuMain_Export.Image"), System.Drawing.Image)
        Me.mnuMain_Export.Name = "mnuMain_Export"
        Me.mnuMain_Export.Size = New System.Drawing.Size(307, 22)
        Me.mnuMain_Export.Text = "markierte Datensätze exportieren"
        '
        'mnuMain_AnEvrovan
        '
        Me.mnuMain_AnEvrovan.Image = CType(resources.GetObject("mnuMain_AnEvrovan.Image"), System.Drawing.Image)
        Me.mnuMain_AnEvrovan.Name = "mnuMain_AnEvrovan"
        Me.mnuMain_AnEvrovan.Size = New System.Drawing.Size(307, 22)
        Me.mnuMain_AnEvrovan.Text = "markierte Datensätze an Quatero übergeben"
        Me.mnuMain_AnEvrovan.Visible = False
        '
        'mnuDBAuswählen
        '
        Me.mnuDBAuswählen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenbankAuswählenToolStripMenuItem})
        Me.mnuDBAuswählen.Name = "mnuDBAuswählen"
        Me.mnuDBAuswählen.Size = New System.Drawing.Size(191, 26)
        '
        'DatenbankAuswählenToolStripMenuItem
        '
        Me.DatenbankAuswählenToolStripMenuItem.Name = "DatenbankAuswählenToolStripMenuItem"
        Me.DatenbankAuswählenToolStripMenuItem.Size = New System.Drawing.Size(190, 22)
        Me.DatenbankAuswählenToolStripMenuItem.Text = "Datenbank auswählen"
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DateiToolStripMenuItem, Me.BearbeitenToolStripMenuItem, Me.ExtrasToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1068, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'DateiToolStripMenuItem
        '
        Me.DateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BeendenToolStripMenuItem})
        Me.DateiToolStripMenuItem.Name = "DateiToolStripMenuItem"
        Me.DateiToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.DateiToolStripMenuItem.Text = "Datei"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'BearbeitenToolStripMenuItem
        '
        Me.BearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QualifikationenAnlegenUndBearbeitenToolStripMenuItem})
        Me.BearbeitenToolStripMenuItem.Name = "BearbeitenToolStripMenuItem"
        Me.BearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 20)
        Me.BearbeitenToolStripMenuItem.Text = "Bearbeiten"
        '
        'QualifikationenAnlegenUndBearbeitenToolStripMenuItem
        '
        Me.QualifikationenAnlegenUndBearbeitenToolStripMenuItem.Name = "QualifikationenAnlegenUndBearbeitenToolStripMenuItem"
        Me.QualifikationenAnlegenUndBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(283, 22)
        Me.QualifikationenAnlegenUndBearbeitenToolStripMenuItem.Text = "Qualifikationen anlegen und bearbeiten"
        '
        'ExtrasToolStripMenuItem
        '
        Me.ExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DatenbankWählenToolStripMenuItem, Me.ProgrammeinstellungenToolStripMenuItem, Me.RALDERELElementeBearbeitenToolStripMenuItem, Me.RALDERELElementbearbeitungBeendenToolStripMenuItem, Me.ImportToolStripMenuItem, Me.DatenexportToolStripMenuItem})
        Me.ExtrasToolStripMenuItem.Name = "ExtrasToolStripMenuItem"
        Me.ExtrasToolStripMenuItem.Size = New System.Drawing.Size(49, 20)
        Me.ExtrasToolStripMenuItem.Text = "Extras"
        '
        'DatenbankWählenToolStripMenuItem
        '
        Me.DatenbankWählenToolStripMenuItem.Name = "DatenbankWählenToolStripMenuItem"
        Me.DatenbankWählenToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatenbankWählenToolStripMenuItem.Text = "Datenbank wählen"
        '
        'ProgrammeinstellungenToolStripMenuItem
        '
        Me.ProgrammeinstellungenToolStripMenuItem.Name = "ProgrammeinstellungenToolStripMenuItem"
        Me.ProgrammeinstellungenToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ProgrammeinstellungenToolStripMenuItem.Text = "Programmeinstellungen"
        '
        'RALDERELElementeBearbeitenToolStripMenuItem
        '
        Me.RALDERELElementeBearbeitenToolStripMenuItem.Name = "RALDERELElementeBearbeitenToolStripMenuItem"
        Me.RALDERELElementeBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.RALDERELElementeBearbeitenToolStripMenuItem.Text = "RALDEREL Bearbeitungsmodus aktivieren"
        '
        'RALDERELElementbearbeitungBeendenToolStripMenuItem
        '
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Name = "RALDERELElementbearbeitungBeendenToolStripMenuItem"
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Text = "RALDEREL Auswahlmodus aktivieren"
        Me.RALDERELElementbearbeitungBeendenToolStripMenuItem.Visible = False
        '
        'ImportToolStripMenuItem
        '
        Me.ImportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuateroExcelformatToolStripMenuItem1})
        Me.ImportToolStripMenuItem.Name = "ImportToolStripMenuItem"
        Me.ImportToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.ImportToolStripMenuItem.Text = "Datenimport"
        '
        'QuateroExcelformatToolStripMenuItem1
        '
        Me.QuateroExcelformatToolStripMenuItem1.Name = "QuateroExcelformatToolStripMenuItem1"
        Me.QuateroExcelformatToolStripMenuItem1.Size = New System.Drawing.Size(182, 22)
        Me.QuateroExcelformatToolStripMenuItem1.Text = "quatero Excelformat"
        '
        'DatenexportToolStripMenuItem
        '
        Me.DatenexportToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.QuateroExcelformatToolStripMenuItem})
        Me.DatenexportToolStripMenuItem.Name = "DatenexportToolStripMenuItem"
        Me.DatenexportToolStripMenuItem.Size = New System.Drawing.Size(271, 22)
        Me.DatenexportToolStripMenuItem.Text = "Datenexport"
        '
        'QuateroExcelformatToolStripMenuItem
        '
        Me.QuateroExcelformatToolStripMenuItem.Name = "QuateroExcelformatToolStripMenuItem"
        Me.QuateroExcelformatToolStripMenuItem.Size = New System.Drawing.Size(182, 22)
        Me.QuateroExcelformatToolStripMenuItem.Text = "quatero Excelformat"
        '
        'frmHaupt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1068, 563)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmHaupt"
        Me.Text = "quatero - RALDEREL Converter - V 13"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.PerformLayout()
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer2.ResumeLayout(False)
        Me.ContainerSuchenBaum.Panel1.ResumeLayout(False)
        Me.ContainerSuchenBaum.Panel1.PerformLayout()
        Me.ContainerSuchenBaum.Panel2.ResumeLayout(False)
        CType(Me.ContainerSuchenBaum, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContainerSuchenBaum.ResumeLayout(False)
        Me.EvrovanSplitContainer3.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer3.Panel1.PerformLayout()
        Me.EvrovanSplitContainer3.Panel2.ResumeLayout(False)
        CType(Me.EvrovanSplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanSplitContainer3.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.lvwLeistungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuMain.ResumeLayout(False)
        Me.mnuDBAuswählen.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanSplitContainer2 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents ContainerSuchenBaum As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents trvLeistungen As Quatero.RALDEREL.evrovanRALDERELTreeView
    Friend WithEvents EvrovanSplitContainer3 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents txtBauelement As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBaugruppe As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtKapitel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents mnuMain As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuMain_Export As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMain_AnEvrovan As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents strSuchbegriff As System.Windows.Forms.TextBox
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents mnuDBAuswählen As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DatenbankAuswählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents DateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QualifikationenAnlegenUndBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DatenbankWählenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProgrammeinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RALDERELElementeBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RALDERELElementbearbeitungBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PanelLeistungen As Quatero.RALDEREL.evrovanRALDERELFlowLayoutPanel
    Friend WithEvents lvwLeistungen As Quatero.RALDEREL.evrovanRALDERELGridView
    Friend WithEvents KapitelTeilID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaugruppeTeilID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BauelementTeilID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LeistungID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Zyklus As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Ausführung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Grundlohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FaktorGrundlohnminuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LohnminutenErgebnis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Qualifikationen As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SumMinutenGewählt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents SumMinutenGesamt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DatenexportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuateroExcelformatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuateroExcelformatToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem

End Class
