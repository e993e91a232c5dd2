<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Datanorm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Datanorm))
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn28 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn29 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Quell_DatanormPfad = New Quatero.Controls.EvrovanTextBox()
        Me.DataOptionen = New Quatero.Controls.EvrovanGroupBox()
        Me.btnProtokolle = New Quatero.Controls.EvrovanButton()
        Me.chkMitZipExe = New System.Windows.Forms.CheckBox()
        Me.Offline = New Quatero.Controls.EvrovanRadioButton()
        Me.Online = New Quatero.Controls.EvrovanRadioButton()
        Me.VorgabenÖffnen = New Quatero.Controls.EvrovanButton()
        Me.ZumEinspielenMarkiert = New System.Windows.Forms.CheckBox()
        Me.HistorieAnzeigen = New System.Windows.Forms.CheckBox()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.WebFirmenDazu = New Quatero.Controls.EvrovanButton()
        Me.chkImmerPrüfen = New System.Windows.Forms.CheckBox()
        Me.TransferStart = New Quatero.Controls.EvrovanButton()
        Me.ListeLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnDateiAufPlatteLöschen = New Quatero.Controls.EvrovanButton()
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.HauptContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.grpOnlineFirmen = New Quatero.Controls.EvrovanGroupBox()
        Me.grdZipExe = New Quatero.Controls.EvrovanDataGridView()
        Me.lblOnlineDateien = New System.Windows.Forms.Label()
        Me.grdWebFirmen = New Quatero.Controls.EvrovanDataGridView()
        Me.lblWarteAnzeigeDateien = New System.Windows.Forms.Label()
        Me.DateienBox = New Quatero.Controls.EvrovanGroupBox()
        Me.tbxFaktorLohnminuten = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblVorlaufInfo = New System.Windows.Forms.Label()
        Me.grdDatanormDateien = New Quatero.Controls.EvrovanDataGridView()
        Me.lblVerarbeitung = New System.Windows.Forms.Label()
        Me.grdWebDateien = New EvrovanDatanormDateienGridView()
        Me.DataOptionen.SuspendLayout()
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HauptContainer.Panel1.SuspendLayout()
        Me.HauptContainer.Panel2.SuspendLayout()
        Me.HauptContainer.SuspendLayout()
        Me.grpOnlineFirmen.SuspendLayout()
        CType(Me.grdZipExe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DateienBox.SuspendLayout()
        CType(Me.grdDatanormDateien, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdWebDateien, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(13, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(101, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "Einspielen von Pfad"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Quell_DatanormPfad
        '
        Me.Quell_DatanormPfad.Location = New System.Drawing.Point(120, 28)
        Me.Quell_DatanormPfad.Name = "Quell_DatanormPfad"
        Me.Quell_DatanormPfad.ReadOnly = True
        Me.Quell_DatanormPfad.Size = New System.Drawing.Size(249, 20)
        Me.Quell_DatanormPfad.EvrovanDataBoundProzentBox = False
        Me.Quell_DatanormPfad.EvrovanFormatEnabled = False
        Me.Quell_DatanormPfad.EvrovanFormatString = "#,##0.00"
        Me.Quell_DatanormPfad.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.Quell_DatanormPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.Quell_DatanormPfad.EvrovanOnFocusTextSelected = False
        Me.Quell_DatanormPfad.EvrovanProzentAusgabeAktivieren = False
        Me.Quell_DatanormPfad.EvrovanProzentText = "0,00000"
        Me.Quell_DatanormPfad.EvrovanSetDefaultValue = True
        Me.Quell_DatanormPfad.EvrovanWinContextMenuEnabled = True
        Me.Quell_DatanormPfad.TabIndex = 41
        '
        'DataOptionen
        '
        Me.DataOptionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataOptionen.Controls.Add(Me.btnProtokolle)
        Me.DataOptionen.Controls.Add(Me.chkMitZipExe)
        Me.DataOptionen.Controls.Add(Me.Offline)
        Me.DataOptionen.Controls.Add(Me.Online)
        Me.DataOptionen.Controls.Add(Me.VorgabenÖffnen)
        Me.DataOptionen.Location = New System.Drawing.Point(24, 12)
        Me.DataOptionen.Name = "DataOptionen"
        Me.DataOptionen.Size = New System.Drawing.Size(880, 76)
        Me.DataOptionen.EvrovanScalingEnabled = True
        Me.DataOptionen.TabIndex = 66
        Me.DataOptionen.TabStop = False
        Me.DataOptionen.Tag = "Felder;"
        Me.DataOptionen.Text = "Datenherkunft"
        '
        'btnProtokolle
        '
        Me.btnProtokolle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProtokolle.Image = CType(resources.GetObject("btnProtokolle.Image"), System.Drawing.Image)
        Me.btnProtokolle.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProtokolle.Location = New System.Drawing.Point(769, 35)
        Me.btnProtokolle.Name = "btnProtokolle"
        Me.btnProtokolle.Size = New System.Drawing.Size(105, 32)
        Me.btnProtokolle.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnProtokolle.EvrovanClickOnEnter = False
        Me.btnProtokolle.EvrovanImageKey = "Vorschau"
        Me.btnProtokolle.TabIndex = 67
        Me.btnProtokolle.Tag = "Felder;"
        Me.btnProtokolle.Text = "Protokolle"
        Me.btnProtokolle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnProtokolle, "Startet das Einlesen")
        Me.btnProtokolle.UseVisualStyleBackColor = True
        '
        'chkMitZipExe
        '
        Me.chkMitZipExe.AutoSize = True
        Me.chkMitZipExe.Location = New System.Drawing.Point(152, 19)
        Me.chkMitZipExe.Name = "chkMitZipExe"
        Me.chkMitZipExe.Size = New System.Drawing.Size(216, 17)
        Me.chkMitZipExe.TabIndex = 66
        Me.chkMitZipExe.Text = "Gepackte Dateien anzeigen (rar,zip,exe)"
        Me.chkMitZipExe.UseVisualStyleBackColor = True
        Me.chkMitZipExe.Visible = False
        '
        'Offline
        '
        Me.Offline.AutoSize = True
        Me.Offline.Checked = True
        Me.Offline.Location = New System.Drawing.Point(64, 19)
        Me.Offline.Name = "Offline"
        Me.Offline.Size = New System.Drawing.Size(55, 17)
        Me.Offline.EvrovanRadionButtonValue = 2
        Me.Offline.TabIndex = 65
        Me.Offline.TabStop = True
        Me.Offline.Text = "Offline"
        Me.Offline.UseVisualStyleBackColor = True
        '
        'Online
        '
        Me.Online.AutoSize = True
        Me.Online.Location = New System.Drawing.Point(64, 50)
        Me.Online.Name = "Online"
        Me.Online.Size = New System.Drawing.Size(55, 17)
        Me.Online.EvrovanRadionButtonValue = 1
        Me.Online.TabIndex = 64
        Me.Online.Text = "Online"
        Me.Online.UseVisualStyleBackColor = True
        '
        'VorgabenÖffnen
        '
        Me.VorgabenÖffnen.Image = CType(resources.GetObject("VorgabenÖffnen.Image"), System.Drawing.Image)
        Me.VorgabenÖffnen.Location = New System.Drawing.Point(10, 19)
        Me.VorgabenÖffnen.Name = "VorgabenÖffnen"
        Me.VorgabenÖffnen.Size = New System.Drawing.Size(26, 24)
        Me.VorgabenÖffnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.VorgabenÖffnen.EvrovanClickOnEnter = False
        Me.VorgabenÖffnen.EvrovanImageKey = "Einstellungen"
        Me.VorgabenÖffnen.TabIndex = 64
        Me.ToolTip1.SetToolTip(Me.VorgabenÖffnen, "Einstellungen")
        Me.VorgabenÖffnen.UseVisualStyleBackColor = True
        '
        'ZumEinspielenMarkiert
        '
        Me.ZumEinspielenMarkiert.AutoSize = True
        Me.ZumEinspielenMarkiert.Location = New System.Drawing.Point(83, 70)
        Me.ZumEinspielenMarkiert.Name = "ZumEinspielenMarkiert"
        Me.ZumEinspielenMarkiert.Size = New System.Drawing.Size(190, 17)
        Me.ZumEinspielenMarkiert.TabIndex = 67
        Me.ZumEinspielenMarkiert.Text = "Zum Einspielen markierte anzeigen"
        Me.ToolTip1.SetToolTip(Me.ZumEinspielenMarkiert, "Zeigt alle zum Einspielen markierte Dateien an")
        Me.ZumEinspielenMarkiert.UseVisualStyleBackColor = True
        '
        'HistorieAnzeigen
        '
        Me.HistorieAnzeigen.AutoSize = True
        Me.HistorieAnzeigen.Location = New System.Drawing.Point(16, 70)
        Me.HistorieAnzeigen.Name = "HistorieAnzeigen"
        Me.HistorieAnzeigen.Size = New System.Drawing.Size(61, 17)
        Me.HistorieAnzeigen.TabIndex = 66
        Me.HistorieAnzeigen.Text = "Historie"
        Me.ToolTip1.SetToolTip(Me.HistorieAnzeigen, "Zeigt bereits eingespielte Dateien an")
        Me.HistorieAnzeigen.UseVisualStyleBackColor = True
        '
        'WebFirmenDazu
        '
        Me.WebFirmenDazu.Location = New System.Drawing.Point(10, 125)
        Me.WebFirmenDazu.Name = "WebFirmenDazu"
        Me.WebFirmenDazu.Size = New System.Drawing.Size(26, 24)
        Me.WebFirmenDazu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.WebFirmenDazu.EvrovanClickOnEnter = False
        Me.WebFirmenDazu.EvrovanImageKey = ""
        Me.WebFirmenDazu.TabIndex = 70
        Me.WebFirmenDazu.Text = "+"
        Me.ToolTip1.SetToolTip(Me.WebFirmenDazu, "Fügt weitere Firmen der Liste dazu")
        Me.WebFirmenDazu.UseVisualStyleBackColor = True
        '
        'chkImmerPrüfen
        '
        Me.chkImmerPrüfen.AutoSize = True
        Me.chkImmerPrüfen.Location = New System.Drawing.Point(279, 70)
        Me.chkImmerPrüfen.Name = "chkImmerPrüfen"
        Me.chkImmerPrüfen.Size = New System.Drawing.Size(96, 17)
        Me.chkImmerPrüfen.TabIndex = 76
        Me.chkImmerPrüfen.Text = "Dateien prüfen"
        Me.ToolTip1.SetToolTip(Me.chkImmerPrüfen, "Prüft die Dateien vor dem Einspielen")
        Me.chkImmerPrüfen.UseVisualStyleBackColor = True
        '
        'TransferStart
        '
        Me.TransferStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TransferStart.Image = CType(resources.GetObject("TransferStart.Image"), System.Drawing.Image)
        Me.TransferStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TransferStart.Location = New System.Drawing.Point(413, 277)
        Me.TransferStart.Name = "TransferStart"
        Me.TransferStart.Size = New System.Drawing.Size(38, 44)
        Me.TransferStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.TransferStart.EvrovanClickOnEnter = False
        Me.TransferStart.EvrovanImageKey = "Datentransfer"
        Me.TransferStart.TabIndex = 72
        Me.TransferStart.Tag = "Online;Felder;"
        Me.TransferStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.TransferStart, "Hier klicken um die ausgewählte Datei vom Größhändler zu laden. Sie können die Da" & _
                "tei aber auch per Drag And Drop in das rechte Fenster bewegen.")
        Me.TransferStart.UseVisualStyleBackColor = True
        '
        'ListeLöschen
        '
        Me.ListeLöschen.Image = CType(resources.GetObject("ListeLöschen.Image"), System.Drawing.Image)
        Me.ListeLöschen.Location = New System.Drawing.Point(375, 63)
        Me.ListeLöschen.Name = "ListeLöschen"
        Me.ListeLöschen.Size = New System.Drawing.Size(26, 24)
        Me.ListeLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.ListeLöschen.EvrovanClickOnEnter = False
        Me.ListeLöschen.EvrovanImageKey = "Refresh"
        Me.ListeLöschen.TabIndex = 69
        Me.ToolTip1.SetToolTip(Me.ListeLöschen, "Aktualisiert die Liste")
        Me.ListeLöschen.UseVisualStyleBackColor = True
        '
        'btnDateiAufPlatteLöschen
        '
        Me.btnDateiAufPlatteLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDateiAufPlatteLöschen.Image = CType(resources.GetObject("btnDateiAufPlatteLöschen.Image"), System.Drawing.Image)
        Me.btnDateiAufPlatteLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDateiAufPlatteLöschen.Location = New System.Drawing.Point(6, 404)
        Me.btnDateiAufPlatteLöschen.Name = "btnDateiAufPlatteLöschen"
        Me.btnDateiAufPlatteLöschen.Size = New System.Drawing.Size(27, 32)
        Me.btnDateiAufPlatteLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDateiAufPlatteLöschen.EvrovanClickOnEnter = False
        Me.btnDateiAufPlatteLöschen.EvrovanImageKey = "Minus"
        Me.btnDateiAufPlatteLöschen.TabIndex = 75
        Me.btnDateiAufPlatteLöschen.Tag = "Felder;"
        Me.btnDateiAufPlatteLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.btnDateiAufPlatteLöschen, "Löscht die")
        Me.btnDateiAufPlatteLöschen.UseVisualStyleBackColor = True
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(375, 28)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "OpenFolder"
        Me.Quell_Pfad_Suchen.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.Quell_Pfad_Suchen, "Öffnet den Explorer zur Verzeichnis-Auswahl")
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
        '
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Start.Image = CType(resources.GetObject("Start.Image"), System.Drawing.Image)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(47, 404)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(87, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = "OK"
        Me.Start.TabIndex = 65
        Me.Start.Tag = "Felder;"
        Me.Start.Text = "Einspielen"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet das Einlesen")
        Me.Start.UseVisualStyleBackColor = True
        '
        'HauptContainer
        '
        Me.HauptContainer.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HauptContainer.Location = New System.Drawing.Point(24, 94)
        Me.HauptContainer.Name = "HauptContainer"
        '
        'HauptContainer.Panel1
        '
        Me.HauptContainer.Panel1.Controls.Add(Me.TransferStart)
        Me.HauptContainer.Panel1.Controls.Add(Me.grpOnlineFirmen)
        Me.HauptContainer.Panel1.Tag = "Felder;"
        '
        'HauptContainer.Panel2
        '
        Me.HauptContainer.Panel2.Controls.Add(Me.DateienBox)
        Me.HauptContainer.Panel2.Tag = "Felder;"
        Me.HauptContainer.Size = New System.Drawing.Size(880, 480)
        Me.HauptContainer.SplitterDistance = 454
        Me.HauptContainer.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.HauptContainer.EvrovanSCPanel2MinSize = 25
        Me.HauptContainer.EvrovanSCSplitterRegistryKey = "Artikel_DatanormEinspielen"
        Me.HauptContainer.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.HauptContainer.EvrovanSplitterLineEnabled = True
        Me.HauptContainer.TabIndex = 72
        '
        'grpOnlineFirmen
        '
        Me.grpOnlineFirmen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpOnlineFirmen.Controls.Add(Me.grdZipExe)
        Me.grpOnlineFirmen.Controls.Add(Me.lblOnlineDateien)
        Me.grpOnlineFirmen.Controls.Add(Me.grdWebFirmen)
        Me.grpOnlineFirmen.Controls.Add(Me.WebFirmenDazu)
        Me.grpOnlineFirmen.Controls.Add(Me.lblWarteAnzeigeDateien)
        Me.grpOnlineFirmen.Controls.Add(Me.grdWebDateien)
        Me.grpOnlineFirmen.Location = New System.Drawing.Point(11, 16)
        Me.grpOnlineFirmen.Name = "grpOnlineFirmen"
        Me.grpOnlineFirmen.Size = New System.Drawing.Size(396, 450)
        Me.grpOnlineFirmen.EvrovanScalingEnabled = True
        Me.grpOnlineFirmen.TabIndex = 71
        Me.grpOnlineFirmen.TabStop = False
        Me.grpOnlineFirmen.Tag = "Online;"
        Me.grpOnlineFirmen.Text = "Online Firmen"
        '
        'grdZipExe
        '
        Me.grdZipExe.AllowUserToAddRows = False
        Me.grdZipExe.AllowUserToDeleteRows = False
        Me.grdZipExe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdZipExe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdZipExe.Location = New System.Drawing.Point(11, 194)
        Me.grdZipExe.MultiSelect = False
        Me.grdZipExe.Name = "grdZipExe"
        Me.grdZipExe.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdZipExe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZipExe.Size = New System.Drawing.Size(369, 193)
        Me.grdZipExe.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "ID"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Datei"
        EvrovanDataGridViewDefaultColumn23.Width = 500
        Me.grdZipExe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdZipExe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdZipExe.EvrovanDGVEditColumns = Nothing
        Me.grdZipExe.EvrovanDGVRegistryKey = "EvrovanForm_grdZipExe"
        Me.grdZipExe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdZipExe.TabIndex = 72
        Me.grdZipExe.Visible = False
        '
        'lblOnlineDateien
        '
        Me.lblOnlineDateien.AutoSize = True
        Me.lblOnlineDateien.Location = New System.Drawing.Point(8, 178)
        Me.lblOnlineDateien.Name = "lblOnlineDateien"
        Me.lblOnlineDateien.Size = New System.Drawing.Size(367, 13)
        Me.lblOnlineDateien.TabIndex = 71
        Me.lblOnlineDateien.Text = "Bereitgestellte Dateien (per Drag And Drop nach ""Lokale Dateien"" kopieren)"
        '
        'grdWebFirmen
        '
        Me.grdWebFirmen.AllowDrop = True
        Me.grdWebFirmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWebFirmen.Location = New System.Drawing.Point(11, 28)
        Me.grdWebFirmen.MultiSelect = False
        Me.grdWebFirmen.Name = "grdWebFirmen"
        Me.grdWebFirmen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWebFirmen.Size = New System.Drawing.Size(369, 91)
        Me.grdWebFirmen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "ID"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn24.Width = 10
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn25.Width = 10
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Firmennummer"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        EvrovanDataGridViewDefaultColumn26.Width = 10
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Firma"
        EvrovanDataGridViewDefaultColumn27.Width = 150
        EvrovanDataGridViewDefaultColumn28.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn28.Name = "Kundennummer"
        EvrovanDataGridViewDefaultColumn29.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn29.Name = "Benutzer"
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn28)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn29)
        Me.grdWebFirmen.EvrovanDGVEditColumns = Nothing
        Me.grdWebFirmen.EvrovanDGVRegistryKey = "Datanorm_OnlineFirmen"
        Me.grdWebFirmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdWebFirmen.TabIndex = 2
        Me.grdWebFirmen.Tag = "Online;"
        '
        'lblWarteAnzeigeDateien
        '
        Me.lblWarteAnzeigeDateien.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblWarteAnzeigeDateien.BackColor = System.Drawing.Color.Yellow
        Me.lblWarteAnzeigeDateien.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarteAnzeigeDateien.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblWarteAnzeigeDateien.Location = New System.Drawing.Point(6, 420)
        Me.lblWarteAnzeigeDateien.Name = "lblWarteAnzeigeDateien"
        Me.lblWarteAnzeigeDateien.Size = New System.Drawing.Size(374, 23)
        Me.lblWarteAnzeigeDateien.TabIndex = 1
        Me.lblWarteAnzeigeDateien.Text = "lblWarteAnzeigeDateien"
        Me.lblWarteAnzeigeDateien.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateienBox
        '
        Me.DateienBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateienBox.Controls.Add(Me.tbxFaktorLohnminuten)
        Me.DateienBox.Controls.Add(Me.Label1)
        Me.DateienBox.Controls.Add(Me.chkImmerPrüfen)
        Me.DateienBox.Controls.Add(Me.ListeLöschen)
        Me.DateienBox.Controls.Add(Me.btnDateiAufPlatteLöschen)
        Me.DateienBox.Controls.Add(Me.lblVorlaufInfo)
        Me.DateienBox.Controls.Add(Me.ZumEinspielenMarkiert)
        Me.DateienBox.Controls.Add(Me.HistorieAnzeigen)
        Me.DateienBox.Controls.Add(Me.grdDatanormDateien)
        Me.DateienBox.Controls.Add(Me.Quell_DatanormPfad)
        Me.DateienBox.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.DateienBox.Controls.Add(Me.Start)
        Me.DateienBox.Controls.Add(Me.Label19)
        Me.DateienBox.Location = New System.Drawing.Point(12, 16)
        Me.DateienBox.Name = "DateienBox"
        Me.DateienBox.Size = New System.Drawing.Size(407, 450)
        Me.DateienBox.EvrovanScalingEnabled = True
        Me.DateienBox.TabIndex = 69
        Me.DateienBox.TabStop = False
        Me.DateienBox.Text = "Lokale Dateien (zum Einspielen markieren)"
        '
        'tbxFaktorLohnminuten
        '
        Me.tbxFaktorLohnminuten.BackColor = System.Drawing.SystemColors.Window
        Me.tbxFaktorLohnminuten.Location = New System.Drawing.Point(299, 99)
        Me.tbxFaktorLohnminuten.Name = "tbxFaktorLohnminuten"
        Me.tbxFaktorLohnminuten.Size = New System.Drawing.Size(70, 20)
        Me.tbxFaktorLohnminuten.EvrovanDataBoundProzentBox = False
        Me.tbxFaktorLohnminuten.EvrovanFormatEnabled = True
        Me.tbxFaktorLohnminuten.EvrovanFormatString = "#,##0.00"
        Me.tbxFaktorLohnminuten.EvrovanFormatValueTyp = CType(0, Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType)
        Me.tbxFaktorLohnminuten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxFaktorLohnminuten.EvrovanOnFocusTextSelected = True
        Me.tbxFaktorLohnminuten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxFaktorLohnminuten.EvrovanProzentText = "0,00000"
        Me.tbxFaktorLohnminuten.EvrovanSetDefaultValue = True
        Me.tbxFaktorLohnminuten.EvrovanWinContextMenuEnabled = True
        Me.tbxFaktorLohnminuten.TabIndex = 77
        Me.ToolTip1.SetToolTip(Me.tbxFaktorLohnminuten, "Geben Sie hier den Faktor an, um den die Lohnminuten angepasst werden sollen. Gilt" & _
                " nur für eine Lohnminuten-Datei")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(177, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Faktor für Lohnminuten"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVorlaufInfo
        '
        Me.lblVorlaufInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorlaufInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorlaufInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblVorlaufInfo.Location = New System.Drawing.Point(152, 404)
        Me.lblVorlaufInfo.Name = "lblVorlaufInfo"
        Me.lblVorlaufInfo.Size = New System.Drawing.Size(249, 32)
        Me.lblVorlaufInfo.TabIndex = 73
        Me.lblVorlaufInfo.Text = "Vorlaufsatz"
        Me.lblVorlaufInfo.Visible = False
        '
        'grdDatanormDateien
        '
        Me.grdDatanormDateien.AllowDrop = True
        Me.grdDatanormDateien.AllowUserToAddRows = False
        Me.grdDatanormDateien.AllowUserToDeleteRows = False
        Me.grdDatanormDateien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDatanormDateien.Location = New System.Drawing.Point(9, 125)
        Me.grdDatanormDateien.MultiSelect = False
        Me.grdDatanormDateien.Name = "grdDatanormDateien"
        Me.grdDatanormDateien.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDatanormDateien.Size = New System.Drawing.Size(392, 262)
        Me.grdDatanormDateien.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDatanormDateien.EvrovanDGVEditColumns = Nothing
        Me.grdDatanormDateien.EvrovanDGVRegistryKey = ""
        Me.grdDatanormDateien.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdDatanormDateien.TabIndex = 67
        '
        'lblVerarbeitung
        '
        Me.lblVerarbeitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVerarbeitung.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerarbeitung.ForeColor = System.Drawing.Color.Blue
        Me.lblVerarbeitung.Location = New System.Drawing.Point(24, 577)
        Me.lblVerarbeitung.Name = "lblVerarbeitung"
        Me.lblVerarbeitung.Size = New System.Drawing.Size(880, 21)
        Me.lblVerarbeitung.TabIndex = 74
        Me.lblVerarbeitung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grdWebDateien
        '
        Me.grdWebDateien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWebDateien.DateiTyp = EvrovanDatanormDateienGridView.eDateiTyp.Datanorm
        Me.grdWebDateien.Location = New System.Drawing.Point(11, 194)
        Me.grdWebDateien.MultiSelect = False
        Me.grdWebDateien.Name = "grdWebDateien"
        Me.grdWebDateien.Size = New System.Drawing.Size(369, 193)
        Me.grdWebDateien.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Dateiname"
        EvrovanDataGridViewDefaultColumn1.Width = 150
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn2.Width = 200
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Datum"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Groesse"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "URL"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn5.Width = 400
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Authentifizierung"
        EvrovanDataGridViewDefaultColumn6.Visible = False
        EvrovanDataGridViewDefaultColumn6.Width = 3
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Benutzer"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 3
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Passwort"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn8.Width = 3
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Cookie"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn9.Width = 3
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdWebDateien.EvrovanDGVEditColumns = Nothing
        Me.grdWebDateien.EvrovanDGVRegistryKey = "Datanorm_OnlineDateien"
        Me.grdWebDateien.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdWebDateien.TabIndex = 0
        '
        'Artikel_Datanorm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(911, 607)
        Me.Controls.Add(Me.lblVerarbeitung)
        Me.Controls.Add(Me.HauptContainer)
        Me.Controls.Add(Me.DataOptionen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Artikel_Datanorm"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -175
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Datanorm
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Datanorm"
        Me.DataOptionen.ResumeLayout(False)
        Me.DataOptionen.PerformLayout()
        Me.HauptContainer.Panel1.ResumeLayout(False)
        Me.HauptContainer.Panel2.ResumeLayout(False)
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.HauptContainer.ResumeLayout(False)
        Me.grpOnlineFirmen.ResumeLayout(False)
        Me.grpOnlineFirmen.PerformLayout()
        CType(Me.grdZipExe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.DateienBox.ResumeLayout(False)
        Me.DateienBox.PerformLayout()
        CType(Me.grdDatanormDateien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWebDateien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Quell_DatanormPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents VorgabenÖffnen As Quatero.Controls.EvrovanButton
    Friend WithEvents DataOptionen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Offline As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Online As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents HistorieAnzeigen As System.Windows.Forms.CheckBox
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ZumEinspielenMarkiert As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HauptContainer As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents TransferStart As Quatero.Controls.EvrovanButton
    Friend WithEvents grpOnlineFirmen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblOnlineDateien As System.Windows.Forms.Label
    Friend WithEvents grdWebFirmen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents WebFirmenDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents lblWarteAnzeigeDateien As System.Windows.Forms.Label
    Friend WithEvents grdWebDateien As EvrovanDatanormDateienGridView
    Friend WithEvents DateienBox As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdDatanormDateien As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents ListeLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkMitZipExe As System.Windows.Forms.CheckBox
    Friend WithEvents grdZipExe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lblVorlaufInfo As System.Windows.Forms.Label
    Friend WithEvents lblVerarbeitung As System.Windows.Forms.Label
    Friend WithEvents btnDateiAufPlatteLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkImmerPrüfen As System.Windows.Forms.CheckBox
    Friend WithEvents btnProtokolle As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxFaktorLohnminuten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
