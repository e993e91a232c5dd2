<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDSGVO
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDSGVO))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabLoeschen = New System.Windows.Forms.TabPage
        Me.btnNurPruefung = New Quatero.Controls.EvrovanButton
        Me.lblAktDatum = New System.Windows.Forms.Label
        Me.tbxDatumSystem = New Quatero.Controls.EvrovanTextBox
        Me.btnLoeschen = New Quatero.Controls.EvrovanButton
        Me.grpAnzeigeLöschInfo = New System.Windows.Forms.GroupBox
        Me.tbxDatenInfo_Loeschen = New Quatero.Controls.EvrovanTextBox
        Me.grpStapelLöschen = New System.Windows.Forms.GroupBox
        Me.chkStapelAktiv = New System.Windows.Forms.CheckBox
        Me.grpStapelLoeschen = New Quatero.Controls.EvrovanGroupBox
        Me.rdbOhneUmsatz_10 = New Quatero.Controls.EvrovanRadioButton
        Me.rdbOhneUmsatz_3 = New Quatero.Controls.EvrovanRadioButton
        Me.rdbOhneUmsatz_2 = New Quatero.Controls.EvrovanRadioButton
        Me.rdbOhneUmsatz_1 = New Quatero.Controls.EvrovanRadioButton
        Me.grpEinzel = New System.Windows.Forms.GroupBox
        Me.btnKundeSuchen = New Quatero.Controls.EvrovanButton
        Me.tbxKundeDaten = New Quatero.Controls.EvrovanTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.tabKundenInfo = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.tbxDatenInfo_Datei = New Quatero.Controls.EvrovanTextBox
        Me.btnDateiErzeugen = New Quatero.Controls.EvrovanButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnKundeSuchen_Infos = New Quatero.Controls.EvrovanButton
        Me.tbxKundeDaten_Infos = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TabControl1.SuspendLayout()
        Me.tabLoeschen.SuspendLayout()
        Me.grpAnzeigeLöschInfo.SuspendLayout()
        Me.grpStapelLöschen.SuspendLayout()
        Me.grpStapelLoeschen.SuspendLayout()
        Me.grpEinzel.SuspendLayout()
        Me.tabKundenInfo.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabLoeschen)
        Me.TabControl1.Controls.Add(Me.tabKundenInfo)
        Me.TabControl1.Location = New System.Drawing.Point(12, 12)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1025, 721)
        Me.TabControl1.TabIndex = 0
        '
        'tabLoeschen
        '
        Me.tabLoeschen.Controls.Add(Me.btnNurPruefung)
        Me.tabLoeschen.Controls.Add(Me.lblAktDatum)
        Me.tabLoeschen.Controls.Add(Me.tbxDatumSystem)
        Me.tabLoeschen.Controls.Add(Me.btnLoeschen)
        Me.tabLoeschen.Controls.Add(Me.grpAnzeigeLöschInfo)
        Me.tabLoeschen.Controls.Add(Me.grpStapelLöschen)
        Me.tabLoeschen.Controls.Add(Me.grpEinzel)
        Me.tabLoeschen.Location = New System.Drawing.Point(4, 22)
        Me.tabLoeschen.Name = "tabLoeschen"
        Me.tabLoeschen.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLoeschen.Size = New System.Drawing.Size(1017, 695)
        Me.tabLoeschen.TabIndex = 0
        Me.tabLoeschen.Text = "Daten löschen"
        Me.tabLoeschen.UseVisualStyleBackColor = True
        '
        'btnNurPruefung
        '
        Me.btnNurPruefung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNurPruefung.BackColor = System.Drawing.Color.Transparent
        Me.btnNurPruefung.Image = CType(resources.GetObject("btnNurPruefung.Image"), System.Drawing.Image)
        Me.btnNurPruefung.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNurPruefung.Location = New System.Drawing.Point(592, 434)
        Me.btnNurPruefung.Name = "btnNurPruefung"
        Me.btnNurPruefung.Size = New System.Drawing.Size(219, 32)
        Me.btnNurPruefung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNurPruefung.EvrovanClickOnEnter = False
        Me.btnNurPruefung.EvrovanImageKey = "Hilfe"
        Me.btnNurPruefung.TabIndex = 58
        Me.btnNurPruefung.Text = "Nur Prüfung - passiert noch nichts"
        Me.btnNurPruefung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNurPruefung.UseVisualStyleBackColor = False
        '
        'lblAktDatum
        '
        Me.lblAktDatum.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAktDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAktDatum.Location = New System.Drawing.Point(24, 437)
        Me.lblAktDatum.Name = "lblAktDatum"
        Me.lblAktDatum.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.lblAktDatum.Size = New System.Drawing.Size(319, 32)
        Me.lblAktDatum.TabIndex = 57
        Me.lblAktDatum.Text = "Datum / Zeit SQL Server"
        '
        'tbxDatumSystem
        '
        Me.tbxDatumSystem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDatumSystem.Enabled = False
        Me.tbxDatumSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDatumSystem.Location = New System.Drawing.Point(349, 434)
        Me.tbxDatumSystem.Multiline = True
        Me.tbxDatumSystem.Name = "tbxDatumSystem"
        Me.tbxDatumSystem.ReadOnly = True
        Me.tbxDatumSystem.Size = New System.Drawing.Size(237, 32)
        Me.tbxDatumSystem.EvrovanDataBoundProzentBox = False
        Me.tbxDatumSystem.EvrovanFormatEnabled = False
        Me.tbxDatumSystem.EvrovanFormatString = "#,##0.00"
        Me.tbxDatumSystem.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDatumSystem.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDatumSystem.EvrovanOnFocusTextSelected = False
        Me.tbxDatumSystem.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDatumSystem.EvrovanProzentText = "0,00000"
        Me.tbxDatumSystem.EvrovanSetDefaultValue = True
        Me.tbxDatumSystem.EvrovanWinContextMenuEnabled = True
        Me.tbxDatumSystem.TabIndex = 54
        '
        'btnLoeschen
        '
        Me.btnLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoeschen.BackColor = System.Drawing.Color.Transparent
        Me.btnLoeschen.Image = CType(resources.GetObject("btnLoeschen.Image"), System.Drawing.Image)
        Me.btnLoeschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLoeschen.Location = New System.Drawing.Point(875, 434)
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.Size = New System.Drawing.Size(123, 32)
        Me.btnLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLoeschen.EvrovanClickOnEnter = False
        Me.btnLoeschen.EvrovanImageKey = "Minus"
        Me.btnLoeschen.TabIndex = 56
        Me.btnLoeschen.Text = "Löschen starten"
        Me.btnLoeschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLoeschen.UseVisualStyleBackColor = False
        '
        'grpAnzeigeLöschInfo
        '
        Me.grpAnzeigeLöschInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAnzeigeLöschInfo.Controls.Add(Me.tbxDatenInfo_Loeschen)
        Me.grpAnzeigeLöschInfo.Location = New System.Drawing.Point(592, 42)
        Me.grpAnzeigeLöschInfo.Name = "grpAnzeigeLöschInfo"
        Me.grpAnzeigeLöschInfo.Size = New System.Drawing.Size(406, 386)
        Me.grpAnzeigeLöschInfo.TabIndex = 55
        Me.grpAnzeigeLöschInfo.TabStop = False
        Me.grpAnzeigeLöschInfo.Text = "Übersicht"
        '
        'tbxDatenInfo_Loeschen
        '
        Me.tbxDatenInfo_Loeschen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDatenInfo_Loeschen.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxDatenInfo_Loeschen.Location = New System.Drawing.Point(6, 33)
        Me.tbxDatenInfo_Loeschen.Multiline = True
        Me.tbxDatenInfo_Loeschen.Name = "tbxDatenInfo_Loeschen"
        Me.tbxDatenInfo_Loeschen.ReadOnly = True
        Me.tbxDatenInfo_Loeschen.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxDatenInfo_Loeschen.Size = New System.Drawing.Size(394, 347)
        Me.tbxDatenInfo_Loeschen.EvrovanDataBoundProzentBox = False
        Me.tbxDatenInfo_Loeschen.EvrovanFormatEnabled = False
        Me.tbxDatenInfo_Loeschen.EvrovanFormatString = "#,##0.00"
        Me.tbxDatenInfo_Loeschen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDatenInfo_Loeschen.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDatenInfo_Loeschen.EvrovanOnFocusTextSelected = False
        Me.tbxDatenInfo_Loeschen.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDatenInfo_Loeschen.EvrovanProzentText = "0,00000"
        Me.tbxDatenInfo_Loeschen.EvrovanSetDefaultValue = True
        Me.tbxDatenInfo_Loeschen.EvrovanWinContextMenuEnabled = True
        Me.tbxDatenInfo_Loeschen.TabIndex = 54
        '
        'grpStapelLöschen
        '
        Me.grpStapelLöschen.Controls.Add(Me.chkStapelAktiv)
        Me.grpStapelLöschen.Controls.Add(Me.grpStapelLoeschen)
        Me.grpStapelLöschen.Location = New System.Drawing.Point(50, 238)
        Me.grpStapelLöschen.Name = "grpStapelLöschen"
        Me.grpStapelLöschen.Size = New System.Drawing.Size(536, 190)
        Me.grpStapelLöschen.TabIndex = 54
        Me.grpStapelLöschen.TabStop = False
        Me.grpStapelLöschen.Text = "Kunden im Stapel mit allen Daten löschen"
        Me.grpStapelLöschen.Visible = False
        '
        'chkStapelAktiv
        '
        Me.chkStapelAktiv.AutoSize = True
        Me.chkStapelAktiv.Location = New System.Drawing.Point(16, 35)
        Me.chkStapelAktiv.Name = "chkStapelAktiv"
        Me.chkStapelAktiv.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkStapelAktiv.Size = New System.Drawing.Size(142, 17)
        Me.chkStapelAktiv.TabIndex = 16
        Me.chkStapelAktiv.TabStop = False
        Me.chkStapelAktiv.Text = "Stapellöschen aktivieren"
        Me.chkStapelAktiv.UseVisualStyleBackColor = True
        '
        'grpStapelLoeschen
        '
        Me.grpStapelLoeschen.Controls.Add(Me.rdbOhneUmsatz_10)
        Me.grpStapelLoeschen.Controls.Add(Me.rdbOhneUmsatz_3)
        Me.grpStapelLoeschen.Controls.Add(Me.rdbOhneUmsatz_2)
        Me.grpStapelLoeschen.Controls.Add(Me.rdbOhneUmsatz_1)
        Me.grpStapelLoeschen.Location = New System.Drawing.Point(6, 71)
        Me.grpStapelLoeschen.Name = "grpStapelLoeschen"
        Me.grpStapelLoeschen.Size = New System.Drawing.Size(524, 100)
        Me.grpStapelLoeschen.EvrovanScalingEnabled = True
        Me.grpStapelLoeschen.TabIndex = 0
        Me.grpStapelLoeschen.TabStop = False
        Me.grpStapelLoeschen.Text = "Lösche alle Kunden  ohne Umsatz ..."
        '
        'rdbOhneUmsatz_10
        '
        Me.rdbOhneUmsatz_10.Location = New System.Drawing.Point(58, 64)
        Me.rdbOhneUmsatz_10.Name = "rdbOhneUmsatz_10"
        Me.rdbOhneUmsatz_10.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbOhneUmsatz_10.Size = New System.Drawing.Size(405, 17)
        Me.rdbOhneUmsatz_10.EvrovanRadionButtonValue = 4
        Me.rdbOhneUmsatz_10.TabIndex = 4
        Me.rdbOhneUmsatz_10.TabStop = True
        Me.rdbOhneUmsatz_10.Text = "länger als 10 (steuerliche Aufbewahrungszeit) Jahre"
        Me.rdbOhneUmsatz_10.UseVisualStyleBackColor = True
        '
        'rdbOhneUmsatz_3
        '
        Me.rdbOhneUmsatz_3.Location = New System.Drawing.Point(343, 29)
        Me.rdbOhneUmsatz_3.Name = "rdbOhneUmsatz_3"
        Me.rdbOhneUmsatz_3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbOhneUmsatz_3.Size = New System.Drawing.Size(120, 17)
        Me.rdbOhneUmsatz_3.EvrovanRadionButtonValue = 3
        Me.rdbOhneUmsatz_3.TabIndex = 3
        Me.rdbOhneUmsatz_3.TabStop = True
        Me.rdbOhneUmsatz_3.Text = "länger als 3 Jahre"
        Me.rdbOhneUmsatz_3.UseVisualStyleBackColor = True
        '
        'rdbOhneUmsatz_2
        '
        Me.rdbOhneUmsatz_2.Location = New System.Drawing.Point(186, 29)
        Me.rdbOhneUmsatz_2.Name = "rdbOhneUmsatz_2"
        Me.rdbOhneUmsatz_2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbOhneUmsatz_2.Size = New System.Drawing.Size(117, 17)
        Me.rdbOhneUmsatz_2.EvrovanRadionButtonValue = 2
        Me.rdbOhneUmsatz_2.TabIndex = 2
        Me.rdbOhneUmsatz_2.TabStop = True
        Me.rdbOhneUmsatz_2.Text = "länger als 2 Jahre"
        Me.rdbOhneUmsatz_2.UseVisualStyleBackColor = True
        '
        'rdbOhneUmsatz_1
        '
        Me.rdbOhneUmsatz_1.Location = New System.Drawing.Point(45, 29)
        Me.rdbOhneUmsatz_1.Name = "rdbOhneUmsatz_1"
        Me.rdbOhneUmsatz_1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.rdbOhneUmsatz_1.Size = New System.Drawing.Size(107, 17)
        Me.rdbOhneUmsatz_1.EvrovanRadionButtonValue = 1
        Me.rdbOhneUmsatz_1.TabIndex = 1
        Me.rdbOhneUmsatz_1.TabStop = True
        Me.rdbOhneUmsatz_1.Text = "länger als 1 Jahr"
        Me.rdbOhneUmsatz_1.UseVisualStyleBackColor = True
        '
        'grpEinzel
        '
        Me.grpEinzel.Controls.Add(Me.btnKundeSuchen)
        Me.grpEinzel.Controls.Add(Me.tbxKundeDaten)
        Me.grpEinzel.Controls.Add(Me.Label14)
        Me.grpEinzel.Location = New System.Drawing.Point(50, 42)
        Me.grpEinzel.Name = "grpEinzel"
        Me.grpEinzel.Size = New System.Drawing.Size(536, 190)
        Me.grpEinzel.TabIndex = 53
        Me.grpEinzel.TabStop = False
        Me.grpEinzel.Text = "Einen Kunden mit allen Daten löschen"
        '
        'btnKundeSuchen
        '
        Me.btnKundeSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKundeSuchen.Image = CType(resources.GetObject("btnKundeSuchen.Image"), System.Drawing.Image)
        Me.btnKundeSuchen.Location = New System.Drawing.Point(114, 33)
        Me.btnKundeSuchen.Name = "btnKundeSuchen"
        Me.btnKundeSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnKundeSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnKundeSuchen.EvrovanClickOnEnter = False
        Me.btnKundeSuchen.EvrovanImageKey = "Suchen"
        Me.btnKundeSuchen.TabIndex = 53
        Me.btnKundeSuchen.UseVisualStyleBackColor = True
        '
        'tbxKundeDaten
        '
        Me.tbxKundeDaten.Location = New System.Drawing.Point(155, 33)
        Me.tbxKundeDaten.Multiline = True
        Me.tbxKundeDaten.Name = "tbxKundeDaten"
        Me.tbxKundeDaten.ReadOnly = True
        Me.tbxKundeDaten.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxKundeDaten.Size = New System.Drawing.Size(362, 121)
        Me.tbxKundeDaten.EvrovanDataBoundProzentBox = False
        Me.tbxKundeDaten.EvrovanFormatEnabled = False
        Me.tbxKundeDaten.EvrovanFormatString = "#,##0.00"
        Me.tbxKundeDaten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKundeDaten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKundeDaten.EvrovanOnFocusTextSelected = False
        Me.tbxKundeDaten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxKundeDaten.EvrovanProzentText = "0,00000"
        Me.tbxKundeDaten.EvrovanSetDefaultValue = True
        Me.tbxKundeDaten.EvrovanWinContextMenuEnabled = True
        Me.tbxKundeDaten.TabIndex = 51
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(16, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label14.Size = New System.Drawing.Size(92, 13)
        Me.Label14.TabIndex = 52
        Me.Label14.Text = "Kunde suchen"
        '
        'tabKundenInfo
        '
        Me.tabKundenInfo.Controls.Add(Me.GroupBox3)
        Me.tabKundenInfo.Controls.Add(Me.btnDateiErzeugen)
        Me.tabKundenInfo.Controls.Add(Me.GroupBox2)
        Me.tabKundenInfo.Location = New System.Drawing.Point(4, 22)
        Me.tabKundenInfo.Name = "tabKundenInfo"
        Me.tabKundenInfo.Padding = New System.Windows.Forms.Padding(3)
        Me.tabKundenInfo.Size = New System.Drawing.Size(1017, 695)
        Me.tabKundenInfo.TabIndex = 1
        Me.tabKundenInfo.Text = "Informationsdatei erstellen"
        Me.tabKundenInfo.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.tbxDatenInfo_Datei)
        Me.GroupBox3.Location = New System.Drawing.Point(21, 214)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(826, 475)
        Me.GroupBox3.TabIndex = 58
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Folgende Daten wurden gefunden und werden in die Datei geschrieben"
        '
        'tbxDatenInfo_Datei
        '
        Me.tbxDatenInfo_Datei.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxDatenInfo_Datei.Location = New System.Drawing.Point(6, 33)
        Me.tbxDatenInfo_Datei.Multiline = True
        Me.tbxDatenInfo_Datei.Name = "tbxDatenInfo_Datei"
        Me.tbxDatenInfo_Datei.ReadOnly = True
        Me.tbxDatenInfo_Datei.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxDatenInfo_Datei.Size = New System.Drawing.Size(814, 436)
        Me.tbxDatenInfo_Datei.EvrovanDataBoundProzentBox = False
        Me.tbxDatenInfo_Datei.EvrovanFormatEnabled = False
        Me.tbxDatenInfo_Datei.EvrovanFormatString = "#,##0.00"
        Me.tbxDatenInfo_Datei.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxDatenInfo_Datei.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxDatenInfo_Datei.EvrovanOnFocusTextSelected = False
        Me.tbxDatenInfo_Datei.EvrovanProzentAusgabeAktivieren = False
        Me.tbxDatenInfo_Datei.EvrovanProzentText = "0,00000"
        Me.tbxDatenInfo_Datei.EvrovanSetDefaultValue = True
        Me.tbxDatenInfo_Datei.EvrovanWinContextMenuEnabled = True
        Me.tbxDatenInfo_Datei.TabIndex = 54
        '
        'btnDateiErzeugen
        '
        Me.btnDateiErzeugen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateiErzeugen.BackColor = System.Drawing.Color.Transparent
        Me.btnDateiErzeugen.Image = CType(resources.GetObject("btnDateiErzeugen.Image"), System.Drawing.Image)
        Me.btnDateiErzeugen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDateiErzeugen.Location = New System.Drawing.Point(879, 657)
        Me.btnDateiErzeugen.Name = "btnDateiErzeugen"
        Me.btnDateiErzeugen.Size = New System.Drawing.Size(123, 32)
        Me.btnDateiErzeugen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDateiErzeugen.EvrovanClickOnEnter = False
        Me.btnDateiErzeugen.EvrovanImageKey = "Speichern"
        Me.btnDateiErzeugen.TabIndex = 57
        Me.btnDateiErzeugen.Text = "Datei erstellen"
        Me.btnDateiErzeugen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDateiErzeugen.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnKundeSuchen_Infos)
        Me.GroupBox2.Controls.Add(Me.tbxKundeDaten_Infos)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(21, 18)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(826, 190)
        Me.GroupBox2.TabIndex = 54
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Alle gespeicherten Daten des Kunden un eine Datei"
        '
        'btnKundeSuchen_Infos
        '
        Me.btnKundeSuchen_Infos.Image = CType(resources.GetObject("btnKundeSuchen_Infos.Image"), System.Drawing.Image)
        Me.btnKundeSuchen_Infos.Location = New System.Drawing.Point(114, 33)
        Me.btnKundeSuchen_Infos.Name = "btnKundeSuchen_Infos"
        Me.btnKundeSuchen_Infos.Size = New System.Drawing.Size(26, 24)
        Me.btnKundeSuchen_Infos.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnKundeSuchen_Infos.EvrovanClickOnEnter = False
        Me.btnKundeSuchen_Infos.EvrovanImageKey = "Suchen"
        Me.btnKundeSuchen_Infos.TabIndex = 53
        Me.btnKundeSuchen_Infos.UseVisualStyleBackColor = True
        '
        'tbxKundeDaten_Infos
        '
        Me.tbxKundeDaten_Infos.Location = New System.Drawing.Point(174, 33)
        Me.tbxKundeDaten_Infos.Multiline = True
        Me.tbxKundeDaten_Infos.Name = "tbxKundeDaten_Infos"
        Me.tbxKundeDaten_Infos.ReadOnly = True
        Me.tbxKundeDaten_Infos.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.tbxKundeDaten_Infos.Size = New System.Drawing.Size(646, 151)
        Me.tbxKundeDaten_Infos.EvrovanDataBoundProzentBox = False
        Me.tbxKundeDaten_Infos.EvrovanFormatEnabled = False
        Me.tbxKundeDaten_Infos.EvrovanFormatString = "#,##0.00"
        Me.tbxKundeDaten_Infos.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxKundeDaten_Infos.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxKundeDaten_Infos.EvrovanOnFocusTextSelected = False
        Me.tbxKundeDaten_Infos.EvrovanProzentAusgabeAktivieren = False
        Me.tbxKundeDaten_Infos.EvrovanProzentText = "0,00000"
        Me.tbxKundeDaten_Infos.EvrovanSetDefaultValue = True
        Me.tbxKundeDaten_Infos.EvrovanWinContextMenuEnabled = True
        Me.tbxKundeDaten_Infos.TabIndex = 51
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 52
        Me.Label1.Text = "Kunde suchen"
        '
        'AdrDSGVO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1049, 745)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "AdrDSGVO"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "DSGVO-Tool"
        Me.TabControl1.ResumeLayout(False)
        Me.tabLoeschen.ResumeLayout(False)
        Me.tabLoeschen.PerformLayout()
        Me.grpAnzeigeLöschInfo.ResumeLayout(False)
        Me.grpAnzeigeLöschInfo.PerformLayout()
        Me.grpStapelLöschen.ResumeLayout(False)
        Me.grpStapelLöschen.PerformLayout()
        Me.grpStapelLoeschen.ResumeLayout(False)
        Me.grpEinzel.ResumeLayout(False)
        Me.grpEinzel.PerformLayout()
        Me.tabKundenInfo.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabLoeschen As System.Windows.Forms.TabPage
    Friend WithEvents tabKundenInfo As System.Windows.Forms.TabPage
    Friend WithEvents tbxKundeDaten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpEinzel As System.Windows.Forms.GroupBox
    Friend WithEvents grpStapelLöschen As System.Windows.Forms.GroupBox
    Friend WithEvents grpStapelLoeschen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents rdbOhneUmsatz_10 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdbOhneUmsatz_3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdbOhneUmsatz_2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents rdbOhneUmsatz_1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents btnKundeSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpAnzeigeLöschInfo As System.Windows.Forms.GroupBox
    Friend WithEvents tbxDatenInfo_Loeschen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnKundeSuchen_Infos As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxKundeDaten_Infos As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkStapelAktiv As System.Windows.Forms.CheckBox
    Friend WithEvents btnDateiErzeugen As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbxDatenInfo_Datei As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAktDatum As System.Windows.Forms.Label
    Friend WithEvents tbxDatumSystem As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnNurPruefung As Quatero.Controls.EvrovanButton
End Class
