<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainFormProg
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormProg))
        Me.StatusBar = New System.Windows.Forms.StatusStrip
        Me.lblProgrammTicker = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenüGroß = New Quatero.Controls.EvrovanToolStrip
        Me.btnHauptmenü = New System.Windows.Forms.ToolStripButton
        Me.btnAbmelden = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOptionenMenue = New System.Windows.Forms.ToolStripDropDownButton
        Me.mItem_Datenbank = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Datenbankstandort = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_AbfrageWizard = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_TabellenBearbeiten = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Einstellungen = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Formularassistent = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Benutzerverwaltung = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_BenutzerBearbeiten = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Zugriffsrechte = New System.Windows.Forms.ToolStripMenuItem
        Me.SeperatorOptionen = New System.Windows.Forms.ToolStripSeparator
        Me.btnDiensteMenue = New System.Windows.Forms.ToolStripDropDownButton
        Me.mItem_Fernwartung = New System.Windows.Forms.ToolStripMenuItem
        Me.mItem_Registrierung = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnHilfe = New System.Windows.Forms.ToolStripButton
        Me.MenüKlein_Module = New Quatero.Controls.EvrovanToolStrip
        Me.ToolStripButton32 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton31 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton30 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton29 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton28 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton27 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton26 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton25 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton24 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton23 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton22 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton21 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton20 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton19 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton18 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton17 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton16 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton15 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton14 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton13 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton12 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton11 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton10 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton9 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton8 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton7 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton6 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton5 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton4 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton3 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton2 = New System.Windows.Forms.ToolStripButton
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripButton
        Me.SubFormHolderMain = New Quatero.Controls.SubFormHolder
        Me.mItem_Programmlog = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusBar.SuspendLayout()
        Me.MenüGroß.SuspendLayout()
        Me.MenüKlein_Module.SuspendLayout()
        Me.SuspendLayout()
        '
        'StatusBar
        '
        Me.StatusBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblProgrammTicker})
        Me.StatusBar.Location = New System.Drawing.Point(0, 929)
        Me.StatusBar.Name = "StatusBar"
        Me.StatusBar.Size = New System.Drawing.Size(1239, 22)
        Me.StatusBar.TabIndex = 0
        Me.StatusBar.Text = "StatusStrip1"
        '
        'lblProgrammTicker
        '
        Me.lblProgrammTicker.Name = "lblProgrammTicker"
        Me.lblProgrammTicker.Size = New System.Drawing.Size(70, 17)
        Me.lblProgrammTicker.Text = "Ticker aktiv."
        Me.lblProgrammTicker.Visible = False
        '
        'MenüGroß
        '
        Me.MenüGroß.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MenüGroß.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnHauptmenü, Me.btnAbmelden, Me.ToolStripSeparator2, Me.btnOptionenMenue, Me.SeperatorOptionen, Me.btnDiensteMenue, Me.ToolStripSeparator1, Me.btnHilfe})
        Me.MenüGroß.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.MenüGroß.Location = New System.Drawing.Point(0, 0)
        Me.MenüGroß.Name = "MenüGroß"
        Me.MenüGroß.Size = New System.Drawing.Size(1239, 54)
        Me.MenüGroß.TabIndex = 10
        '
        'btnHauptmenü
        '
        Me.btnHauptmenü.AutoToolTip = False
        Me.btnHauptmenü.Image = CType(resources.GetObject("btnHauptmenü.Image"), System.Drawing.Image)
        Me.btnHauptmenü.ImageAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnHauptmenü.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHauptmenü.Name = "btnHauptmenü"
        Me.btnHauptmenü.Size = New System.Drawing.Size(75, 51)
        Me.btnHauptmenü.Text = "Hauptmenü"
        Me.btnHauptmenü.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'btnAbmelden
        '
        Me.btnAbmelden.AutoToolTip = False
        Me.btnAbmelden.Image = CType(resources.GetObject("btnAbmelden.Image"), System.Drawing.Image)
        Me.btnAbmelden.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnAbmelden.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAbmelden.Name = "btnAbmelden"
        Me.btnAbmelden.Size = New System.Drawing.Size(66, 51)
        Me.btnAbmelden.Text = "Abmelden"
        Me.btnAbmelden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 54)
        '
        'btnOptionenMenue
        '
        Me.btnOptionenMenue.AutoSize = False
        Me.btnOptionenMenue.AutoToolTip = False
        Me.btnOptionenMenue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_Datenbank, Me.mItem_Einstellungen, Me.mItem_Formularassistent, Me.mItem_Benutzerverwaltung})
        Me.btnOptionenMenue.Image = CType(resources.GetObject("btnOptionenMenue.Image"), System.Drawing.Image)
        Me.btnOptionenMenue.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnOptionenMenue.Name = "btnOptionenMenue"
        Me.btnOptionenMenue.Size = New System.Drawing.Size(92, 51)
        Me.btnOptionenMenue.Text = "Optionen"
        Me.btnOptionenMenue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mItem_Datenbank
        '
        Me.mItem_Datenbank.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_Datenbankstandort, Me.mItem_AbfrageWizard, Me.mItem_TabellenBearbeiten, Me.mItem_Programmlog})
        Me.mItem_Datenbank.Image = CType(resources.GetObject("mItem_Datenbank.Image"), System.Drawing.Image)
        Me.mItem_Datenbank.Name = "mItem_Datenbank"
        Me.mItem_Datenbank.Size = New System.Drawing.Size(202, 22)
        Me.mItem_Datenbank.Text = "Datenbank"
        '
        'mItem_Datenbankstandort
        '
        Me.mItem_Datenbankstandort.Image = CType(resources.GetObject("mItem_Datenbankstandort.Image"), System.Drawing.Image)
        Me.mItem_Datenbankstandort.Name = "mItem_Datenbankstandort"
        Me.mItem_Datenbankstandort.Size = New System.Drawing.Size(178, 22)
        Me.mItem_Datenbankstandort.Text = "Datenbankstandort"
        '
        'mItem_AbfrageWizard
        '
        Me.mItem_AbfrageWizard.Name = "mItem_AbfrageWizard"
        Me.mItem_AbfrageWizard.Size = New System.Drawing.Size(178, 22)
        Me.mItem_AbfrageWizard.Text = "Abfragen Wizard"
        '
        'mItem_TabellenBearbeiten
        '
        Me.mItem_TabellenBearbeiten.Image = CType(resources.GetObject("mItem_TabellenBearbeiten.Image"), System.Drawing.Image)
        Me.mItem_TabellenBearbeiten.Name = "mItem_TabellenBearbeiten"
        Me.mItem_TabellenBearbeiten.Size = New System.Drawing.Size(178, 22)
        Me.mItem_TabellenBearbeiten.Text = "Tabellen bearbeiten"
        '
        'mItem_Einstellungen
        '
        Me.mItem_Einstellungen.Image = CType(resources.GetObject("mItem_Einstellungen.Image"), System.Drawing.Image)
        Me.mItem_Einstellungen.Name = "mItem_Einstellungen"
        Me.mItem_Einstellungen.Size = New System.Drawing.Size(202, 22)
        Me.mItem_Einstellungen.Text = "Programmeinstellungen"
        '
        'mItem_Formularassistent
        '
        Me.mItem_Formularassistent.Name = "mItem_Formularassistent"
        Me.mItem_Formularassistent.Size = New System.Drawing.Size(202, 22)
        Me.mItem_Formularassistent.Text = "Formularassistent"
        '
        'mItem_Benutzerverwaltung
        '
        Me.mItem_Benutzerverwaltung.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_BenutzerBearbeiten, Me.mItem_Zugriffsrechte})
        Me.mItem_Benutzerverwaltung.Name = "mItem_Benutzerverwaltung"
        Me.mItem_Benutzerverwaltung.Size = New System.Drawing.Size(202, 22)
        Me.mItem_Benutzerverwaltung.Text = "Benutzerverwaltung"
        '
        'mItem_BenutzerBearbeiten
        '
        Me.mItem_BenutzerBearbeiten.Image = CType(resources.GetObject("mItem_BenutzerBearbeiten.Image"), System.Drawing.Image)
        Me.mItem_BenutzerBearbeiten.Name = "mItem_BenutzerBearbeiten"
        Me.mItem_BenutzerBearbeiten.Size = New System.Drawing.Size(179, 22)
        Me.mItem_BenutzerBearbeiten.Text = "Benutzer bearbeiten"
        '
        'mItem_Zugriffsrechte
        '
        Me.mItem_Zugriffsrechte.Image = CType(resources.GetObject("mItem_Zugriffsrechte.Image"), System.Drawing.Image)
        Me.mItem_Zugriffsrechte.Name = "mItem_Zugriffsrechte"
        Me.mItem_Zugriffsrechte.Size = New System.Drawing.Size(179, 22)
        Me.mItem_Zugriffsrechte.Text = "Zugriffsrechte"
        '
        'SeperatorOptionen
        '
        Me.SeperatorOptionen.Name = "SeperatorOptionen"
        Me.SeperatorOptionen.Size = New System.Drawing.Size(6, 54)
        '
        'btnDiensteMenue
        '
        Me.btnDiensteMenue.AutoToolTip = False
        Me.btnDiensteMenue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mItem_Fernwartung, Me.mItem_Registrierung})
        Me.btnDiensteMenue.Image = CType(resources.GetObject("btnDiensteMenue.Image"), System.Drawing.Image)
        Me.btnDiensteMenue.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnDiensteMenue.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnDiensteMenue.Name = "btnDiensteMenue"
        Me.btnDiensteMenue.Size = New System.Drawing.Size(59, 51)
        Me.btnDiensteMenue.Text = "Dienste"
        Me.btnDiensteMenue.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'mItem_Fernwartung
        '
        Me.mItem_Fernwartung.Image = CType(resources.GetObject("mItem_Fernwartung.Image"), System.Drawing.Image)
        Me.mItem_Fernwartung.Name = "mItem_Fernwartung"
        Me.mItem_Fernwartung.Size = New System.Drawing.Size(152, 22)
        Me.mItem_Fernwartung.Text = "Fernwartung"
        '
        'mItem_Registrierung
        '
        Me.mItem_Registrierung.Name = "mItem_Registrierung"
        Me.mItem_Registrierung.Size = New System.Drawing.Size(152, 22)
        Me.mItem_Registrierung.Text = "Registrierung"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 54)
        '
        'btnHilfe
        '
        Me.btnHilfe.AutoToolTip = False
        Me.btnHilfe.Image = CType(resources.GetObject("btnHilfe.Image"), System.Drawing.Image)
        Me.btnHilfe.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.btnHilfe.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnHilfe.Name = "btnHilfe"
        Me.btnHilfe.Size = New System.Drawing.Size(36, 51)
        Me.btnHilfe.Text = "Hilfe"
        Me.btnHilfe.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'MenüKlein_Module
        '
        Me.MenüKlein_Module.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.MenüKlein_Module.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton32, Me.ToolStripButton31, Me.ToolStripButton30, Me.ToolStripButton29, Me.ToolStripButton28, Me.ToolStripButton27, Me.ToolStripButton26, Me.ToolStripButton25, Me.ToolStripButton24, Me.ToolStripButton23, Me.ToolStripButton22, Me.ToolStripButton21, Me.ToolStripButton20, Me.ToolStripButton19, Me.ToolStripButton18, Me.ToolStripButton17, Me.ToolStripButton16, Me.ToolStripButton15, Me.ToolStripButton14, Me.ToolStripButton13, Me.ToolStripButton12, Me.ToolStripButton11, Me.ToolStripButton10, Me.ToolStripButton9, Me.ToolStripButton8, Me.ToolStripButton7, Me.ToolStripButton6, Me.ToolStripButton5, Me.ToolStripButton4, Me.ToolStripButton3, Me.ToolStripButton2, Me.ToolStripButton1})
        Me.MenüKlein_Module.Location = New System.Drawing.Point(0, 54)
        Me.MenüKlein_Module.Name = "MenüKlein_Module"
        Me.MenüKlein_Module.Size = New System.Drawing.Size(1239, 25)
        Me.MenüKlein_Module.TabIndex = 11
        '
        'ToolStripButton32
        '
        Me.ToolStripButton32.AutoToolTip = False
        Me.ToolStripButton32.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton32.Image = CType(resources.GetObject("ToolStripButton32.Image"), System.Drawing.Image)
        Me.ToolStripButton32.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton32.Name = "ToolStripButton32"
        Me.ToolStripButton32.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton32.Text = "ToolStripButton1"
        Me.ToolStripButton32.Visible = False
        '
        'ToolStripButton31
        '
        Me.ToolStripButton31.AutoToolTip = False
        Me.ToolStripButton31.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton31.Image = CType(resources.GetObject("ToolStripButton31.Image"), System.Drawing.Image)
        Me.ToolStripButton31.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton31.Name = "ToolStripButton31"
        Me.ToolStripButton31.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton31.Text = "ToolStripButton1"
        Me.ToolStripButton31.Visible = False
        '
        'ToolStripButton30
        '
        Me.ToolStripButton30.AutoToolTip = False
        Me.ToolStripButton30.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton30.Image = CType(resources.GetObject("ToolStripButton30.Image"), System.Drawing.Image)
        Me.ToolStripButton30.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton30.Name = "ToolStripButton30"
        Me.ToolStripButton30.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton30.Text = "ToolStripButton1"
        Me.ToolStripButton30.Visible = False
        '
        'ToolStripButton29
        '
        Me.ToolStripButton29.AutoToolTip = False
        Me.ToolStripButton29.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton29.Image = CType(resources.GetObject("ToolStripButton29.Image"), System.Drawing.Image)
        Me.ToolStripButton29.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton29.Name = "ToolStripButton29"
        Me.ToolStripButton29.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton29.Text = "ToolStripButton1"
        Me.ToolStripButton29.Visible = False
        '
        'ToolStripButton28
        '
        Me.ToolStripButton28.AutoToolTip = False
        Me.ToolStripButton28.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton28.Image = CType(resources.GetObject("ToolStripButton28.Image"), System.Drawing.Image)
        Me.ToolStripButton28.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton28.Name = "ToolStripButton28"
        Me.ToolStripButton28.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton28.Text = "ToolStripButton1"
        Me.ToolStripButton28.Visible = False
        '
        'ToolStripButton27
        '
        Me.ToolStripButton27.AutoToolTip = False
        Me.ToolStripButton27.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton27.Image = CType(resources.GetObject("ToolStripButton27.Image"), System.Drawing.Image)
        Me.ToolStripButton27.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton27.Name = "ToolStripButton27"
        Me.ToolStripButton27.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton27.Text = "ToolStripButton1"
        Me.ToolStripButton27.Visible = False
        '
        'ToolStripButton26
        '
        Me.ToolStripButton26.AutoToolTip = False
        Me.ToolStripButton26.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton26.Image = CType(resources.GetObject("ToolStripButton26.Image"), System.Drawing.Image)
        Me.ToolStripButton26.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton26.Name = "ToolStripButton26"
        Me.ToolStripButton26.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton26.Text = "ToolStripButton1"
        Me.ToolStripButton26.Visible = False
        '
        'ToolStripButton25
        '
        Me.ToolStripButton25.AutoToolTip = False
        Me.ToolStripButton25.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton25.Image = CType(resources.GetObject("ToolStripButton25.Image"), System.Drawing.Image)
        Me.ToolStripButton25.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton25.Name = "ToolStripButton25"
        Me.ToolStripButton25.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton25.Text = "ToolStripButton1"
        Me.ToolStripButton25.Visible = False
        '
        'ToolStripButton24
        '
        Me.ToolStripButton24.AutoToolTip = False
        Me.ToolStripButton24.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton24.Image = CType(resources.GetObject("ToolStripButton24.Image"), System.Drawing.Image)
        Me.ToolStripButton24.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton24.Name = "ToolStripButton24"
        Me.ToolStripButton24.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton24.Text = "ToolStripButton1"
        Me.ToolStripButton24.Visible = False
        '
        'ToolStripButton23
        '
        Me.ToolStripButton23.AutoToolTip = False
        Me.ToolStripButton23.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton23.Image = CType(resources.GetObject("ToolStripButton23.Image"), System.Drawing.Image)
        Me.ToolStripButton23.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton23.Name = "ToolStripButton23"
        Me.ToolStripButton23.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton23.Text = "ToolStripButton1"
        Me.ToolStripButton23.Visible = False
        '
        'ToolStripButton22
        '
        Me.ToolStripButton22.AutoToolTip = False
        Me.ToolStripButton22.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton22.Image = CType(resources.GetObject("ToolStripButton22.Image"), System.Drawing.Image)
        Me.ToolStripButton22.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton22.Name = "ToolStripButton22"
        Me.ToolStripButton22.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton22.Text = "ToolStripButton1"
        Me.ToolStripButton22.Visible = False
        '
        'ToolStripButton21
        '
        Me.ToolStripButton21.AutoToolTip = False
        Me.ToolStripButton21.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton21.Image = CType(resources.GetObject("ToolStripButton21.Image"), System.Drawing.Image)
        Me.ToolStripButton21.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton21.Name = "ToolStripButton21"
        Me.ToolStripButton21.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton21.Text = "ToolStripButton1"
        Me.ToolStripButton21.Visible = False
        '
        'ToolStripButton20
        '
        Me.ToolStripButton20.AutoToolTip = False
        Me.ToolStripButton20.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton20.Image = CType(resources.GetObject("ToolStripButton20.Image"), System.Drawing.Image)
        Me.ToolStripButton20.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton20.Name = "ToolStripButton20"
        Me.ToolStripButton20.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton20.Text = "ToolStripButton1"
        Me.ToolStripButton20.Visible = False
        '
        'ToolStripButton19
        '
        Me.ToolStripButton19.AutoToolTip = False
        Me.ToolStripButton19.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton19.Image = CType(resources.GetObject("ToolStripButton19.Image"), System.Drawing.Image)
        Me.ToolStripButton19.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton19.Name = "ToolStripButton19"
        Me.ToolStripButton19.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton19.Text = "ToolStripButton1"
        Me.ToolStripButton19.Visible = False
        '
        'ToolStripButton18
        '
        Me.ToolStripButton18.AutoToolTip = False
        Me.ToolStripButton18.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton18.Image = CType(resources.GetObject("ToolStripButton18.Image"), System.Drawing.Image)
        Me.ToolStripButton18.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton18.Name = "ToolStripButton18"
        Me.ToolStripButton18.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton18.Text = "ToolStripButton1"
        Me.ToolStripButton18.Visible = False
        '
        'ToolStripButton17
        '
        Me.ToolStripButton17.AutoToolTip = False
        Me.ToolStripButton17.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton17.Image = CType(resources.GetObject("ToolStripButton17.Image"), System.Drawing.Image)
        Me.ToolStripButton17.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton17.Name = "ToolStripButton17"
        Me.ToolStripButton17.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton17.Text = "ToolStripButton1"
        Me.ToolStripButton17.Visible = False
        '
        'ToolStripButton16
        '
        Me.ToolStripButton16.AutoToolTip = False
        Me.ToolStripButton16.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton16.Image = CType(resources.GetObject("ToolStripButton16.Image"), System.Drawing.Image)
        Me.ToolStripButton16.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton16.Name = "ToolStripButton16"
        Me.ToolStripButton16.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton16.Text = "ToolStripButton1"
        Me.ToolStripButton16.Visible = False
        '
        'ToolStripButton15
        '
        Me.ToolStripButton15.AutoToolTip = False
        Me.ToolStripButton15.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton15.Image = CType(resources.GetObject("ToolStripButton15.Image"), System.Drawing.Image)
        Me.ToolStripButton15.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton15.Name = "ToolStripButton15"
        Me.ToolStripButton15.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton15.Text = "ToolStripButton1"
        Me.ToolStripButton15.Visible = False
        '
        'ToolStripButton14
        '
        Me.ToolStripButton14.AutoToolTip = False
        Me.ToolStripButton14.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton14.Image = CType(resources.GetObject("ToolStripButton14.Image"), System.Drawing.Image)
        Me.ToolStripButton14.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton14.Name = "ToolStripButton14"
        Me.ToolStripButton14.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton14.Text = "ToolStripButton1"
        Me.ToolStripButton14.Visible = False
        '
        'ToolStripButton13
        '
        Me.ToolStripButton13.AutoToolTip = False
        Me.ToolStripButton13.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton13.Image = CType(resources.GetObject("ToolStripButton13.Image"), System.Drawing.Image)
        Me.ToolStripButton13.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton13.Name = "ToolStripButton13"
        Me.ToolStripButton13.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton13.Text = "ToolStripButton1"
        Me.ToolStripButton13.Visible = False
        '
        'ToolStripButton12
        '
        Me.ToolStripButton12.AutoToolTip = False
        Me.ToolStripButton12.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton12.Image = CType(resources.GetObject("ToolStripButton12.Image"), System.Drawing.Image)
        Me.ToolStripButton12.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton12.Name = "ToolStripButton12"
        Me.ToolStripButton12.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton12.Text = "ToolStripButton1"
        Me.ToolStripButton12.Visible = False
        '
        'ToolStripButton11
        '
        Me.ToolStripButton11.AutoToolTip = False
        Me.ToolStripButton11.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton11.Image = CType(resources.GetObject("ToolStripButton11.Image"), System.Drawing.Image)
        Me.ToolStripButton11.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton11.Name = "ToolStripButton11"
        Me.ToolStripButton11.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton11.Text = "ToolStripButton1"
        Me.ToolStripButton11.Visible = False
        '
        'ToolStripButton10
        '
        Me.ToolStripButton10.AutoToolTip = False
        Me.ToolStripButton10.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton10.Image = CType(resources.GetObject("ToolStripButton10.Image"), System.Drawing.Image)
        Me.ToolStripButton10.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton10.Name = "ToolStripButton10"
        Me.ToolStripButton10.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton10.Text = "ToolStripButton1"
        Me.ToolStripButton10.Visible = False
        '
        'ToolStripButton9
        '
        Me.ToolStripButton9.AutoToolTip = False
        Me.ToolStripButton9.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton9.Image = CType(resources.GetObject("ToolStripButton9.Image"), System.Drawing.Image)
        Me.ToolStripButton9.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton9.Name = "ToolStripButton9"
        Me.ToolStripButton9.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton9.Text = "ToolStripButton1"
        Me.ToolStripButton9.Visible = False
        '
        'ToolStripButton8
        '
        Me.ToolStripButton8.AutoToolTip = False
        Me.ToolStripButton8.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton8.Image = CType(resources.GetObject("ToolStripButton8.Image"), System.Drawing.Image)
        Me.ToolStripButton8.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton8.Name = "ToolStripButton8"
        Me.ToolStripButton8.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton8.Text = "ToolStripButton1"
        Me.ToolStripButton8.Visible = False
        '
        'ToolStripButton7
        '
        Me.ToolStripButton7.AutoToolTip = False
        Me.ToolStripButton7.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton7.Image = CType(resources.GetObject("ToolStripButton7.Image"), System.Drawing.Image)
        Me.ToolStripButton7.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton7.Name = "ToolStripButton7"
        Me.ToolStripButton7.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton7.Text = "ToolStripButton1"
        Me.ToolStripButton7.Visible = False
        '
        'ToolStripButton6
        '
        Me.ToolStripButton6.AutoToolTip = False
        Me.ToolStripButton6.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton6.Image = CType(resources.GetObject("ToolStripButton6.Image"), System.Drawing.Image)
        Me.ToolStripButton6.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton6.Name = "ToolStripButton6"
        Me.ToolStripButton6.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton6.Text = "ToolStripButton1"
        Me.ToolStripButton6.Visible = False
        '
        'ToolStripButton5
        '
        Me.ToolStripButton5.AutoToolTip = False
        Me.ToolStripButton5.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton5.Image = CType(resources.GetObject("ToolStripButton5.Image"), System.Drawing.Image)
        Me.ToolStripButton5.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton5.Name = "ToolStripButton5"
        Me.ToolStripButton5.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton5.Text = "ToolStripButton1"
        Me.ToolStripButton5.Visible = False
        '
        'ToolStripButton4
        '
        Me.ToolStripButton4.AutoToolTip = False
        Me.ToolStripButton4.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton4.Image = CType(resources.GetObject("ToolStripButton4.Image"), System.Drawing.Image)
        Me.ToolStripButton4.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton4.Name = "ToolStripButton4"
        Me.ToolStripButton4.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton4.Text = "ToolStripButton1"
        Me.ToolStripButton4.Visible = False
        '
        'ToolStripButton3
        '
        Me.ToolStripButton3.AutoToolTip = False
        Me.ToolStripButton3.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton3.Image = CType(resources.GetObject("ToolStripButton3.Image"), System.Drawing.Image)
        Me.ToolStripButton3.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton3.Name = "ToolStripButton3"
        Me.ToolStripButton3.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton3.Text = "ToolStripButton1"
        Me.ToolStripButton3.Visible = False
        '
        'ToolStripButton2
        '
        Me.ToolStripButton2.AutoToolTip = False
        Me.ToolStripButton2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton2.Image = CType(resources.GetObject("ToolStripButton2.Image"), System.Drawing.Image)
        Me.ToolStripButton2.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton2.Name = "ToolStripButton2"
        Me.ToolStripButton2.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton2.Text = "ToolStripButton1"
        Me.ToolStripButton2.Visible = False
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.AutoToolTip = False
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.Image = CType(resources.GetObject("ToolStripButton1.Image"), System.Drawing.Image)
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.Visible = False
        '
        'SubFormHolderMain
        '
        Me.SubFormHolderMain.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolderMain.Location = New System.Drawing.Point(0, 80)
        Me.SubFormHolderMain.Name = "SubFormHolderMain"
        Me.SubFormHolderMain.Size = New System.Drawing.Size(1239, 848)
        Me.SubFormHolderMain.SubForm = Nothing
        Me.SubFormHolderMain.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolderMain.SubFormOhneClose = Nothing
        Me.SubFormHolderMain.TabIndex = 12
        Me.SubFormHolderMain.Visible = False
        '
        'mItem_Programmlog
        '
        Me.mItem_Programmlog.Name = "mItem_Programmlog"
        Me.mItem_Programmlog.Size = New System.Drawing.Size(178, 22)
        Me.mItem_Programmlog.Text = "Programmlog"
        '
        'MainFormProg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1239, 951)
        Me.Controls.Add(Me.SubFormHolderMain)
        Me.Controls.Add(Me.MenüKlein_Module)
        Me.Controls.Add(Me.MenüGroß)
        Me.Controls.Add(Me.StatusBar)
        Me.IsMdiContainer = True
        Me.Name = "MainFormProg"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.StatusBar.ResumeLayout(False)
        Me.StatusBar.PerformLayout()
        Me.MenüGroß.ResumeLayout(False)
        Me.MenüGroß.PerformLayout()
        Me.MenüKlein_Module.ResumeLayout(False)
        Me.MenüKlein_Module.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StatusBar As System.Windows.Forms.StatusStrip
    Friend WithEvents MenüGroß As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents btnHauptmenü As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnOptionenMenue As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mItem_Datenbank As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Formularassistent As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Benutzerverwaltung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenüKlein_Module As Quatero.Controls.EvrovanToolStrip
    Friend WithEvents mItem_BenutzerBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Zugriffsrechte As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Datenbankstandort As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_AbfrageWizard As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_TabellenBearbeiten As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Einstellungen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnDiensteMenue As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents mItem_Fernwartung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnHilfe As System.Windows.Forms.ToolStripButton
    Friend WithEvents SeperatorOptionen As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SubFormHolderMain As Quatero.Controls.SubFormHolder
    Friend WithEvents ToolStripButton32 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton31 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton30 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton29 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton28 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton27 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton26 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton25 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton24 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton23 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton22 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton21 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton20 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton19 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton18 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton17 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton16 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton15 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton14 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton13 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton12 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton11 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton10 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnAbmelden As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblProgrammTicker As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents mItem_Registrierung As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mItem_Programmlog As System.Windows.Forms.ToolStripMenuItem

End Class
