<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UGLDateiAuswahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UGLDateiAuswahl))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Quell_GCPfad = New Quatero.Controls.EvrovanTextBox()
        Me.Quell_Pfad_Suchen = New Quatero.Controls.EvrovanButton()
        Me.VorgabenÖffnen = New Quatero.Controls.EvrovanButton()
        Me.DataOptionen = New Quatero.Controls.EvrovanGroupBox()
        Me.Offline = New Quatero.Controls.EvrovanRadioButton()
        Me.Online = New Quatero.Controls.EvrovanRadioButton()
        Me.OrdnerSuchen = New System.Windows.Forms.FolderBrowserDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.TransferStart = New Quatero.Controls.EvrovanButton()
        Me.WebFirmenDazu = New Quatero.Controls.EvrovanButton()
        Me.Start = New Quatero.Controls.EvrovanButton()
        Me.ListeLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnDateiAufPlatteLöschen = New Quatero.Controls.EvrovanButton()
        Me.HauptContainer = New Quatero.Controls.EvrovanSplitContainer()
        Me.grpOnlineFirmen = New Quatero.Controls.EvrovanGroupBox()
        Me.grdZipExe = New Quatero.Controls.EvrovanDataGridView()
        Me.lblOnlineDateien = New System.Windows.Forms.Label()
        Me.grdWebFirmen = New Quatero.Controls.EvrovanDataGridView()
        Me.lblWarteAnzeigeDateien = New System.Windows.Forms.Label()
        Me.DateienBox = New Quatero.Controls.EvrovanGroupBox()
        Me.lblVorlaufInfo = New System.Windows.Forms.Label()
        Me.grdGCDateien = New Quatero.Controls.EvrovanDataGridView()
        Me.lblVerarbeitung = New System.Windows.Forms.Label()
        Me.chkPdfAusblenden = New System.Windows.Forms.CheckBox()
        Me.grdWebDateien = New Quatero.Artikel.EvrovanDatanormDateienGridView()
        Me.DataOptionen.SuspendLayout()
        CType(Me.HauptContainer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.HauptContainer.Panel1.SuspendLayout()
        Me.HauptContainer.Panel2.SuspendLayout()
        Me.HauptContainer.SuspendLayout()
        Me.grpOnlineFirmen.SuspendLayout()
        CType(Me.grdZipExe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdWebFirmen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.DateienBox.SuspendLayout()
        CType(Me.grdGCDateien, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'Quell_GCPfad
        '
        Me.Quell_GCPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_GCPfad.Location = New System.Drawing.Point(120, 28)
        Me.Quell_GCPfad.Name = "Quell_GCPfad"
        Me.Quell_GCPfad.ReadOnly = True
        Me.Quell_GCPfad.Size = New System.Drawing.Size(339, 20)
        Me.Quell_GCPfad.EvrovanDataBoundProzentBox = False
        Me.Quell_GCPfad.EvrovanFormatEnabled = False
        Me.Quell_GCPfad.EvrovanFormatString = "#,##0.00"
        Me.Quell_GCPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.Quell_GCPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.Quell_GCPfad.EvrovanOnFocusTextSelected = False
        Me.Quell_GCPfad.EvrovanProzentAusgabeAktivieren = False
        Me.Quell_GCPfad.EvrovanProzentText = "0,00000"
        Me.Quell_GCPfad.EvrovanSetDefaultValue = True
        Me.Quell_GCPfad.EvrovanWinContextMenuEnabled = True
        Me.Quell_GCPfad.TabIndex = 41
        '
        'Quell_Pfad_Suchen
        '
        Me.Quell_Pfad_Suchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Quell_Pfad_Suchen.Image = CType(resources.GetObject("Quell_Pfad_Suchen.Image"), System.Drawing.Image)
        Me.Quell_Pfad_Suchen.Location = New System.Drawing.Point(475, 24)
        Me.Quell_Pfad_Suchen.Name = "Quell_Pfad_Suchen"
        Me.Quell_Pfad_Suchen.Size = New System.Drawing.Size(26, 24)
        Me.Quell_Pfad_Suchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.Quell_Pfad_Suchen.EvrovanClickOnEnter = False
        Me.Quell_Pfad_Suchen.EvrovanImageKey = "Suchen"
        Me.Quell_Pfad_Suchen.TabIndex = 63
        Me.ToolTip1.SetToolTip(Me.Quell_Pfad_Suchen, "Öffnet den Explorer zur Verzeichnis-Auswahl")
        Me.Quell_Pfad_Suchen.UseVisualStyleBackColor = True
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
        'DataOptionen
        '
        Me.DataOptionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataOptionen.Controls.Add(Me.Offline)
        Me.DataOptionen.Controls.Add(Me.Online)
        Me.DataOptionen.Controls.Add(Me.VorgabenÖffnen)
        Me.DataOptionen.Location = New System.Drawing.Point(24, 12)
        Me.DataOptionen.Name = "DataOptionen"
        Me.DataOptionen.Size = New System.Drawing.Size(1064, 76)
        Me.DataOptionen.EvrovanScalingEnabled = True
        Me.DataOptionen.TabIndex = 66
        Me.DataOptionen.TabStop = False
        Me.DataOptionen.Tag = "Felder;"
        Me.DataOptionen.Text = "Datenherkunft"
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
        'TransferStart
        '
        Me.TransferStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TransferStart.Image = CType(resources.GetObject("TransferStart.Image"), System.Drawing.Image)
        Me.TransferStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.TransferStart.Location = New System.Drawing.Point(486, 279)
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
        'Start
        '
        Me.Start.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Start.Image = CType(resources.GetObject("Start.Image"), System.Drawing.Image)
        Me.Start.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Start.Location = New System.Drawing.Point(53, 404)
        Me.Start.Name = "Start"
        Me.Start.Size = New System.Drawing.Size(105, 32)
        Me.Start.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.Start.EvrovanClickOnEnter = False
        Me.Start.EvrovanImageKey = "OK"
        Me.Start.TabIndex = 65
        Me.Start.Tag = "Felder;"
        Me.Start.Text = "Einspielen"
        Me.Start.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.ToolTip1.SetToolTip(Me.Start, "Startet das Einlesen")
        Me.Start.UseVisualStyleBackColor = True
        '
        'ListeLöschen
        '
        Me.ListeLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListeLöschen.Image = CType(resources.GetObject("ListeLöschen.Image"), System.Drawing.Image)
        Me.ListeLöschen.Location = New System.Drawing.Point(475, 63)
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
        Me.btnDateiAufPlatteLöschen.Location = New System.Drawing.Point(9, 404)
        Me.btnDateiAufPlatteLöschen.Name = "btnDateiAufPlatteLöschen"
        Me.btnDateiAufPlatteLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnDateiAufPlatteLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDateiAufPlatteLöschen.EvrovanClickOnEnter = False
        Me.btnDateiAufPlatteLöschen.EvrovanImageKey = "Minus"
        Me.btnDateiAufPlatteLöschen.TabIndex = 75
        Me.btnDateiAufPlatteLöschen.Tag = "Felder;"
        Me.ToolTip1.SetToolTip(Me.btnDateiAufPlatteLöschen, "Löscht die")
        Me.btnDateiAufPlatteLöschen.UseVisualStyleBackColor = True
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
        Me.HauptContainer.Size = New System.Drawing.Size(1070, 480)
        Me.HauptContainer.SplitterDistance = 541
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
        Me.grpOnlineFirmen.Controls.Add(Me.chkPdfAusblenden)
        Me.grpOnlineFirmen.Controls.Add(Me.grdZipExe)
        Me.grpOnlineFirmen.Controls.Add(Me.lblOnlineDateien)
        Me.grpOnlineFirmen.Controls.Add(Me.grdWebFirmen)
        Me.grpOnlineFirmen.Controls.Add(Me.WebFirmenDazu)
        Me.grpOnlineFirmen.Controls.Add(Me.lblWarteAnzeigeDateien)
        Me.grpOnlineFirmen.Controls.Add(Me.grdWebDateien)
        Me.grpOnlineFirmen.Location = New System.Drawing.Point(11, 16)
        Me.grpOnlineFirmen.Name = "grpOnlineFirmen"
        Me.grpOnlineFirmen.Size = New System.Drawing.Size(469, 450)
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
        Me.grdZipExe.Location = New System.Drawing.Point(11, 225)
        Me.grdZipExe.MultiSelect = False
        Me.grdZipExe.Name = "grdZipExe"
        Me.grdZipExe.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdZipExe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZipExe.Size = New System.Drawing.Size(442, 162)
        Me.grdZipExe.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "ID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Datei"
        EvrovanDataGridViewDefaultColumn2.Width = 500
        Me.grdZipExe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdZipExe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdZipExe.EvrovanDGVEditColumns = Nothing
        Me.grdZipExe.EvrovanDGVRegistryKey = "UGL_grdZipExe"
        Me.grdZipExe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdZipExe.TabIndex = 72
        Me.grdZipExe.Visible = False
        '
        'lblOnlineDateien
        '
        Me.lblOnlineDateien.AutoSize = True
        Me.lblOnlineDateien.Location = New System.Drawing.Point(8, 209)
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
        Me.grdWebFirmen.Size = New System.Drawing.Size(442, 91)
        Me.grdWebFirmen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ID"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn3.Width = 10
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        EvrovanDataGridViewDefaultColumn4.Width = 10
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Firmennummer"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn5.Width = 10
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Firma"
        EvrovanDataGridViewDefaultColumn6.Width = 150
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Kundennummer"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Benutzer"
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdWebFirmen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdWebFirmen.EvrovanDGVEditColumns = Nothing
        Me.grdWebFirmen.EvrovanDGVRegistryKey = "UGL_OnlineFirmen"
        Me.grdWebFirmen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdWebFirmen.TabIndex = 2
        Me.grdWebFirmen.Tag = "Online;"
        '
        'lblWarteAnzeigeDateien
        '
        Me.lblWarteAnzeigeDateien.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblWarteAnzeigeDateien.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWarteAnzeigeDateien.ForeColor = System.Drawing.Color.RoyalBlue
        Me.lblWarteAnzeigeDateien.Location = New System.Drawing.Point(6, 420)
        Me.lblWarteAnzeigeDateien.Name = "lblWarteAnzeigeDateien"
        Me.lblWarteAnzeigeDateien.Size = New System.Drawing.Size(465, 23)
        Me.lblWarteAnzeigeDateien.TabIndex = 1
        Me.lblWarteAnzeigeDateien.Text = "lblWarteAnzeigeDateien"
        Me.lblWarteAnzeigeDateien.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DateienBox
        '
        Me.DateienBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DateienBox.Controls.Add(Me.lblVorlaufInfo)
        Me.DateienBox.Controls.Add(Me.ListeLöschen)
        Me.DateienBox.Controls.Add(Me.btnDateiAufPlatteLöschen)
        Me.DateienBox.Controls.Add(Me.grdGCDateien)
        Me.DateienBox.Controls.Add(Me.Quell_GCPfad)
        Me.DateienBox.Controls.Add(Me.Quell_Pfad_Suchen)
        Me.DateienBox.Controls.Add(Me.Start)
        Me.DateienBox.Controls.Add(Me.Label19)
        Me.DateienBox.Location = New System.Drawing.Point(12, 16)
        Me.DateienBox.Name = "DateienBox"
        Me.DateienBox.Size = New System.Drawing.Size(507, 450)
        Me.DateienBox.EvrovanScalingEnabled = True
        Me.DateienBox.TabIndex = 69
        Me.DateienBox.TabStop = False
        Me.DateienBox.Text = "Lokale Dateien (zum Einspielen markieren)"
        '
        'lblVorlaufInfo
        '
        Me.lblVorlaufInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVorlaufInfo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVorlaufInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblVorlaufInfo.Location = New System.Drawing.Point(164, 400)
        Me.lblVorlaufInfo.Name = "lblVorlaufInfo"
        Me.lblVorlaufInfo.Size = New System.Drawing.Size(337, 36)
        Me.lblVorlaufInfo.TabIndex = 76
        Me.lblVorlaufInfo.Text = "Vorlaufsatz"
        Me.lblVorlaufInfo.Visible = False
        '
        'grdGCDateien
        '
        Me.grdGCDateien.AllowDrop = True
        Me.grdGCDateien.AllowUserToAddRows = False
        Me.grdGCDateien.AllowUserToDeleteRows = False
        Me.grdGCDateien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdGCDateien.Location = New System.Drawing.Point(9, 93)
        Me.grdGCDateien.MultiSelect = False
        Me.grdGCDateien.Name = "grdGCDateien"
        Me.grdGCDateien.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdGCDateien.Size = New System.Drawing.Size(492, 294)
        Me.grdGCDateien.EvrovanDGVColsNotInvisible = Nothing
        Me.grdGCDateien.EvrovanDGVEditColumns = Nothing
        Me.grdGCDateien.EvrovanDGVRegistryKey = "UGL__DateiListe"
        Me.grdGCDateien.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdGCDateien.TabIndex = 67
        '
        'lblVerarbeitung
        '
        Me.lblVerarbeitung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblVerarbeitung.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVerarbeitung.ForeColor = System.Drawing.Color.Blue
        Me.lblVerarbeitung.Location = New System.Drawing.Point(12, 577)
        Me.lblVerarbeitung.Name = "lblVerarbeitung"
        Me.lblVerarbeitung.Size = New System.Drawing.Size(1080, 21)
        Me.lblVerarbeitung.TabIndex = 74
        Me.lblVerarbeitung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkPdfAusblenden
        '
        Me.chkPdfAusblenden.AutoSize = True
        Me.chkPdfAusblenden.Location = New System.Drawing.Point(9, 189)
        Me.chkPdfAusblenden.Name = "chkPdfAusblenden"
        Me.chkPdfAusblenden.Size = New System.Drawing.Size(145, 17)
        Me.chkPdfAusblenden.TabIndex = 73
        Me.chkPdfAusblenden.Text = "PDF-Dateien ausblenden"
        Me.chkPdfAusblenden.UseVisualStyleBackColor = True
        '
        'grdWebDateien
        '
        Me.grdWebDateien.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWebDateien.DateiTyp = Quatero.Artikel.EvrovanDatanormDateienGridView.eDateiTyp.Offline
        Me.grdWebDateien.Location = New System.Drawing.Point(11, 225)
        Me.grdWebDateien.MultiSelect = False
        Me.grdWebDateien.Name = "grdWebDateien"
        Me.grdWebDateien.Size = New System.Drawing.Size(442, 162)
        Me.grdWebDateien.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Dateiname"
        EvrovanDataGridViewDefaultColumn9.Width = 150
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn10.Width = 200
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Datum"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Groesse"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "URL"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn13.Width = 200
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Authentifizierung"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn14.Width = 3
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Benutzer"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn15.Width = 3
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Passwort"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn16.Width = 3
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Cookie"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn17.Width = 3
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdWebDateien.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdWebDateien.EvrovanDGVEditColumns = Nothing
        Me.grdWebDateien.EvrovanDGVRegistryKey = "Datanorm_OnlineDateien"
        Me.grdWebDateien.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdWebDateien.TabIndex = 0
        '
        'UGLDateiAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1107, 607)
        Me.Controls.Add(Me.lblVerarbeitung)
        Me.Controls.Add(Me.HauptContainer)
        Me.Controls.Add(Me.DataOptionen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "UGLDateiAuswahl"
        Me.EvrovanFormBackupLeft = -126
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "UGL Dateien"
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
        CType(Me.grdGCDateien, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdWebDateien, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Quell_GCPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Quell_Pfad_Suchen As Quatero.Controls.EvrovanButton
    Friend WithEvents VorgabenÖffnen As Quatero.Controls.EvrovanButton
    Friend WithEvents DataOptionen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Offline As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Online As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents OrdnerSuchen As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents HauptContainer As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents TransferStart As Quatero.Controls.EvrovanButton
    Friend WithEvents grpOnlineFirmen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblOnlineDateien As System.Windows.Forms.Label
    Friend WithEvents grdWebFirmen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents WebFirmenDazu As Quatero.Controls.EvrovanButton
    Friend WithEvents lblWarteAnzeigeDateien As System.Windows.Forms.Label
    Friend WithEvents grdWebDateien As Quatero.Artikel.EvrovanDatanormDateienGridView
    Friend WithEvents DateienBox As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdGCDateien As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Start As Quatero.Controls.EvrovanButton
    Friend WithEvents ListeLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents grdZipExe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lblVerarbeitung As System.Windows.Forms.Label
    Friend WithEvents btnDateiAufPlatteLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblVorlaufInfo As System.Windows.Forms.Label
    Friend WithEvents chkPdfAusblenden As System.Windows.Forms.CheckBox

End Class
