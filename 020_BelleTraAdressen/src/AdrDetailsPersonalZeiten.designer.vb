<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsPersonalZeiten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsPersonalZeiten))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtBonusZeit_Abends = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtBonusZeit_Morgens = New Quatero.Controls.EvrovanTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.grpGebuchteZeiten = New System.Windows.Forms.GroupBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Bis_Zeiten = New System.Windows.Forms.DateTimePicker()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Von_Zeiten = New System.Windows.Forms.DateTimePicker()
        Me.grdZeiten = New System.Windows.Forms.DataGridView()
        Me.bNavPersonalZeiten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnNeuArbeit = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnNeuPause = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnZeitLoeschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.btnPwAendern = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdVorschau = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdDrucken = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdExport = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtDurchJahr = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txtDurchMonat = New Quatero.Controls.EvrovanTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblDurchWoche = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtVorJahr = New Quatero.Controls.EvrovanTextBox()
        Me.txtDurchWoche = New Quatero.Controls.EvrovanTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtVorMonat = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtVorWoche = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtAktJahr = New Quatero.Controls.EvrovanTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAktMonat = New Quatero.Controls.EvrovanTextBox()
        Me.txtAktWoche = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.grpNeu = New System.Windows.Forms.GroupBox()
        Me.txtZeitMonat = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtZeitWoche = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsPersonalZeiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.clm_BuchungsDatum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm_cmb_ZeitArt = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clm_cmbArt = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clm_Von = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm_Bis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm_Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MengeTagGes = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm_Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clm_Geprüft = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clm_Uebergeben = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.grpGebuchteZeiten.SuspendLayout()
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavPersonalZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPersonalZeiten.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpNeu.SuspendLayout()
        CType(Me.bsPersonalZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.grpGebuchteZeiten)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.grpNeu)
        Me.GroupBox2.Controls.Add(Me.btnNext)
        Me.GroupBox2.Controls.Add(Me.btnPrev)
        Me.GroupBox2.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(772, 469)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Zeiterfassung"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtBonusZeit_Abends)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.txtBonusZeit_Morgens)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label28)
        Me.GroupBox3.Location = New System.Drawing.Point(382, 19)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(375, 49)
        Me.GroupBox3.TabIndex = 50
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Bonuszeit (Start am Morgen und Ende am Abend)"
        Me.ToolTip1.SetToolTip(Me.GroupBox3, "Die Bonuszeit wird morgens und abends automatisch dazu addiert.")
        '
        'txtBonusZeit_Abends
        '
        Me.txtBonusZeit_Abends.Location = New System.Drawing.Point(231, 19)
        Me.txtBonusZeit_Abends.Name = "txtBonusZeit_Abends"
        Me.txtBonusZeit_Abends.Size = New System.Drawing.Size(56, 20)
        Me.txtBonusZeit_Abends.TabIndex = 49
        Me.txtBonusZeit_Abends.Text = "0.00"
        Me.txtBonusZeit_Abends.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBonusZeit_Abends.EvrovanDataBoundProzentBox = False
        Me.txtBonusZeit_Abends.EvrovanFormatEnabled = True
        Me.txtBonusZeit_Abends.EvrovanFormatString = ""
        Me.txtBonusZeit_Abends.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBonusZeit_Abends.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBonusZeit_Abends.EvrovanOnFocusTextSelected = True
        Me.txtBonusZeit_Abends.EvrovanProzentAusgabeAktivieren = False
        Me.txtBonusZeit_Abends.EvrovanProzentText = "0,00000"
        Me.txtBonusZeit_Abends.EvrovanSetDefaultValue = True
        Me.txtBonusZeit_Abends.EvrovanWinContextMenuEnabled = True
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(293, 22)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(59, 17)
        Me.Label25.TabIndex = 48
        Me.Label25.Text = "Minuten"
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(120, 22)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(52, 17)
        Me.Label26.TabIndex = 47
        Me.Label26.Text = "Minuten"
        '
        'txtBonusZeit_Morgens
        '
        Me.txtBonusZeit_Morgens.Location = New System.Drawing.Point(76, 19)
        Me.txtBonusZeit_Morgens.Name = "txtBonusZeit_Morgens"
        Me.txtBonusZeit_Morgens.Size = New System.Drawing.Size(38, 20)
        Me.txtBonusZeit_Morgens.TabIndex = 38
        Me.txtBonusZeit_Morgens.Text = "0.00"
        Me.txtBonusZeit_Morgens.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBonusZeit_Morgens.EvrovanDataBoundProzentBox = False
        Me.txtBonusZeit_Morgens.EvrovanFormatEnabled = True
        Me.txtBonusZeit_Morgens.EvrovanFormatString = ""
        Me.txtBonusZeit_Morgens.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBonusZeit_Morgens.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBonusZeit_Morgens.EvrovanOnFocusTextSelected = True
        Me.txtBonusZeit_Morgens.EvrovanProzentAusgabeAktivieren = False
        Me.txtBonusZeit_Morgens.EvrovanProzentText = "0,00000"
        Me.txtBonusZeit_Morgens.EvrovanSetDefaultValue = True
        Me.txtBonusZeit_Morgens.EvrovanWinContextMenuEnabled = True
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(9, 22)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(61, 17)
        Me.Label27.TabIndex = 40
        Me.Label27.Text = "Morgens"
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(178, 22)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(49, 17)
        Me.Label28.TabIndex = 46
        Me.Label28.Text = "Abends"
        '
        'grpGebuchteZeiten
        '
        Me.grpGebuchteZeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grpGebuchteZeiten.Controls.Add(Me.Label24)
        Me.grpGebuchteZeiten.Controls.Add(Me.Bis_Zeiten)
        Me.grpGebuchteZeiten.Controls.Add(Me.Label19)
        Me.grpGebuchteZeiten.Controls.Add(Me.Von_Zeiten)
        Me.grpGebuchteZeiten.Controls.Add(Me.grdZeiten)
        Me.grpGebuchteZeiten.Controls.Add(Me.bNavPersonalZeiten)
        Me.grpGebuchteZeiten.Location = New System.Drawing.Point(6, 74)
        Me.grpGebuchteZeiten.Name = "grpGebuchteZeiten"
        Me.grpGebuchteZeiten.Size = New System.Drawing.Size(757, 291)
        Me.grpGebuchteZeiten.TabIndex = 63
        Me.grpGebuchteZeiten.TabStop = False
        Me.grpGebuchteZeiten.Text = "Gebuchte Zeiten"
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(322, 31)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(38, 17)
        Me.Label24.TabIndex = 51
        Me.Label24.Text = "Bis"
        '
        'Bis_Zeiten
        '
        Me.Bis_Zeiten.Location = New System.Drawing.Point(373, 31)
        Me.Bis_Zeiten.Name = "Bis_Zeiten"
        Me.Bis_Zeiten.Size = New System.Drawing.Size(200, 20)
        Me.Bis_Zeiten.TabIndex = 50
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(10, 31)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 17)
        Me.Label19.TabIndex = 49
        Me.Label19.Text = "Von"
        '
        'Von_Zeiten
        '
        Me.Von_Zeiten.Location = New System.Drawing.Point(59, 31)
        Me.Von_Zeiten.Name = "Von_Zeiten"
        Me.Von_Zeiten.Size = New System.Drawing.Size(204, 20)
        Me.Von_Zeiten.TabIndex = 35
        '
        'grdZeiten
        '
        Me.grdZeiten.AllowUserToAddRows = False
        Me.grdZeiten.AllowUserToDeleteRows = False
        Me.grdZeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdZeiten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdZeiten.ColumnHeadersHeight = 34
        Me.grdZeiten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clm_BuchungsDatum, Me.clm_cmb_ZeitArt, Me.clm_cmbArt, Me.clm_Von, Me.clm_Bis, Me.clm_Menge, Me.MengeTagGes, Me.clm_Bemerkung, Me.clm_Geprüft, Me.clm_Uebergeben, Me.clmID})
        Me.grdZeiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdZeiten.Location = New System.Drawing.Point(0, 57)
        Me.grdZeiten.MultiSelect = False
        Me.grdZeiten.Name = "grdZeiten"
        Me.grdZeiten.RowHeadersWidth = 20
        Me.grdZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.grdZeiten.Size = New System.Drawing.Size(752, 181)
        Me.grdZeiten.TabIndex = 33
        '
        'bNavPersonalZeiten
        '
        Me.bNavPersonalZeiten.AddNewItem = Nothing
        Me.bNavPersonalZeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPersonalZeiten.AutoSize = False
        Me.bNavPersonalZeiten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavPersonalZeiten.CountItemFormat = "{0} Sätze"
        Me.bNavPersonalZeiten.DeleteItem = Nothing
        Me.bNavPersonalZeiten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPersonalZeiten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPersonalZeiten.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavPersonalZeiten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.btnNeuArbeit, Me.btnNeuPause, Me.btnZeitLoeschen, Me.btnPwAendern, Me.cmdVorschau, Me.cmdDrucken, Me.cmdExport})
        Me.bNavPersonalZeiten.Location = New System.Drawing.Point(0, 239)
        Me.bNavPersonalZeiten.MoveFirstItem = Nothing
        Me.bNavPersonalZeiten.MoveLastItem = Nothing
        Me.bNavPersonalZeiten.MoveNextItem = Nothing
        Me.bNavPersonalZeiten.MovePreviousItem = Nothing
        Me.bNavPersonalZeiten.Name = "bNavPersonalZeiten"
        Me.bNavPersonalZeiten.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.bNavPersonalZeiten.PositionItem = Nothing
        Me.bNavPersonalZeiten.Size = New System.Drawing.Size(757, 26)
        Me.bNavPersonalZeiten.TabIndex = 34
        Me.bNavPersonalZeiten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'btnNeuArbeit
        '
        Me.btnNeuArbeit.Image = CType(resources.GetObject("btnNeuArbeit.Image"), System.Drawing.Image)
        Me.btnNeuArbeit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNeuArbeit.Name = "btnNeuArbeit"
        Me.btnNeuArbeit.Size = New System.Drawing.Size(90, 23)
        Me.btnNeuArbeit.Text = "Arbeitszeit"
        Me.btnNeuArbeit.ToolTipText = "Arbeitszeit anlegen"
        Me.btnNeuArbeit.EvrovanImageKey = "plus"
        '
        'btnNeuPause
        '
        Me.btnNeuPause.Image = CType(resources.GetObject("btnNeuPause.Image"), System.Drawing.Image)
        Me.btnNeuPause.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnNeuPause.Name = "btnNeuPause"
        Me.btnNeuPause.Size = New System.Drawing.Size(66, 23)
        Me.btnNeuPause.Text = "Pause"
        Me.btnNeuPause.EvrovanImageKey = "Pause"
        '
        'btnZeitLoeschen
        '
        Me.btnZeitLoeschen.Image = CType(resources.GetObject("btnZeitLoeschen.Image"), System.Drawing.Image)
        Me.btnZeitLoeschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnZeitLoeschen.Name = "btnZeitLoeschen"
        Me.btnZeitLoeschen.Size = New System.Drawing.Size(112, 23)
        Me.btnZeitLoeschen.Text = "Zeiten löschen"
        Me.btnZeitLoeschen.ToolTipText = "Zeiten löschen"
        Me.btnZeitLoeschen.EvrovanImageKey = "minus"
        '
        'btnPwAendern
        '
        Me.btnPwAendern.Image = CType(resources.GetObject("btnPwAendern.Image"), System.Drawing.Image)
        Me.btnPwAendern.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnPwAendern.Name = "btnPwAendern"
        Me.btnPwAendern.Size = New System.Drawing.Size(93, 23)
        Me.btnPwAendern.Text = "PW ändern"
        Me.btnPwAendern.ToolTipText = "Zeiten löschen"
        Me.btnPwAendern.EvrovanImageKey = "schlüssel"
        '
        'cmdVorschau
        '
        Me.cmdVorschau.Image = CType(resources.GetObject("cmdVorschau.Image"), System.Drawing.Image)
        Me.cmdVorschau.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdVorschau.Name = "cmdVorschau"
        Me.cmdVorschau.Size = New System.Drawing.Size(83, 23)
        Me.cmdVorschau.Text = "Vorschau"
        Me.cmdVorschau.EvrovanImageKey = "vorschau"
        '
        'cmdDrucken
        '
        Me.cmdDrucken.Image = CType(resources.GetObject("cmdDrucken.Image"), System.Drawing.Image)
        Me.cmdDrucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDrucken.Name = "cmdDrucken"
        Me.cmdDrucken.Size = New System.Drawing.Size(79, 23)
        Me.cmdDrucken.Text = "Drucken"
        Me.cmdDrucken.EvrovanImageKey = "Drucken"
        '
        'cmdExport
        '
        Me.cmdExport.Image = CType(resources.GetObject("cmdExport.Image"), System.Drawing.Image)
        Me.cmdExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdExport.Name = "cmdExport"
        Me.cmdExport.Size = New System.Drawing.Size(69, 23)
        Me.cmdExport.Text = "Export"
        Me.cmdExport.EvrovanImageKey = "Excel"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label23)
        Me.GroupBox1.Controls.Add(Me.txtDurchJahr)
        Me.GroupBox1.Controls.Add(Me.Label17)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.txtDurchMonat)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Controls.Add(Me.lblDurchWoche)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.txtVorJahr)
        Me.GroupBox1.Controls.Add(Me.txtDurchWoche)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.txtVorMonat)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.txtVorWoche)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtAktJahr)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtAktMonat)
        Me.GroupBox1.Controls.Add(Me.txtAktWoche)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Location = New System.Drawing.Point(7, 371)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(606, 91)
        Me.GroupBox1.TabIndex = 49
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Ist Arbeitszeit"
        Me.ToolTip1.SetToolTip(Me.GroupBox1, "Nur wenn Wochen- oder Monatszeiten definiert sind, kann die Zeit für dieses Perso" &
        "nal erfasst werden.")
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(547, 66)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(23, 17)
        Me.Label22.TabIndex = 70
        Me.Label22.Text = "h"
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(369, 67)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(110, 17)
        Me.Label23.TabIndex = 69
        Me.Label23.Text = "Durchschnitt Jahr"
        '
        'txtDurchJahr
        '
        Me.txtDurchJahr.Enabled = False
        Me.txtDurchJahr.Location = New System.Drawing.Point(485, 64)
        Me.txtDurchJahr.Name = "txtDurchJahr"
        Me.txtDurchJahr.ReadOnly = True
        Me.txtDurchJahr.Size = New System.Drawing.Size(56, 20)
        Me.txtDurchJahr.TabIndex = 68
        Me.txtDurchJahr.Text = "0.00"
        Me.txtDurchJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDurchJahr.EvrovanDataBoundProzentBox = False
        Me.txtDurchJahr.EvrovanFormatEnabled = False
        Me.txtDurchJahr.EvrovanFormatString = "#,##0.00"
        Me.txtDurchJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDurchJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDurchJahr.EvrovanOnFocusTextSelected = False
        Me.txtDurchJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtDurchJahr.EvrovanProzentText = "0,00000"
        Me.txtDurchJahr.EvrovanSetDefaultValue = True
        Me.txtDurchJahr.EvrovanWinContextMenuEnabled = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(547, 42)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(23, 17)
        Me.Label17.TabIndex = 67
        Me.Label17.Text = "h"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(369, 43)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(110, 17)
        Me.Label21.TabIndex = 66
        Me.Label21.Text = "Durchschnitt Monat"
        '
        'txtDurchMonat
        '
        Me.txtDurchMonat.Enabled = False
        Me.txtDurchMonat.Location = New System.Drawing.Point(485, 40)
        Me.txtDurchMonat.Name = "txtDurchMonat"
        Me.txtDurchMonat.ReadOnly = True
        Me.txtDurchMonat.Size = New System.Drawing.Size(56, 20)
        Me.txtDurchMonat.TabIndex = 65
        Me.txtDurchMonat.Text = "0.00"
        Me.txtDurchMonat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDurchMonat.EvrovanDataBoundProzentBox = False
        Me.txtDurchMonat.EvrovanFormatEnabled = False
        Me.txtDurchMonat.EvrovanFormatString = "#,##0.00"
        Me.txtDurchMonat.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDurchMonat.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDurchMonat.EvrovanOnFocusTextSelected = False
        Me.txtDurchMonat.EvrovanProzentAusgabeAktivieren = False
        Me.txtDurchMonat.EvrovanProzentText = "0,00000"
        Me.txtDurchMonat.EvrovanSetDefaultValue = True
        Me.txtDurchMonat.EvrovanWinContextMenuEnabled = True
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(547, 20)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(23, 17)
        Me.Label20.TabIndex = 64
        Me.Label20.Text = "h"
        '
        'lblDurchWoche
        '
        Me.lblDurchWoche.Location = New System.Drawing.Point(369, 21)
        Me.lblDurchWoche.Name = "lblDurchWoche"
        Me.lblDurchWoche.Size = New System.Drawing.Size(110, 17)
        Me.lblDurchWoche.TabIndex = 62
        Me.lblDurchWoche.Text = "Durchschnitt Woche"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(326, 67)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(23, 17)
        Me.Label15.TabIndex = 60
        Me.Label15.Text = "h"
        '
        'txtVorJahr
        '
        Me.txtVorJahr.Enabled = False
        Me.txtVorJahr.Location = New System.Drawing.Point(264, 64)
        Me.txtVorJahr.Name = "txtVorJahr"
        Me.txtVorJahr.ReadOnly = True
        Me.txtVorJahr.Size = New System.Drawing.Size(56, 20)
        Me.txtVorJahr.TabIndex = 58
        Me.txtVorJahr.Text = "0.00"
        Me.txtVorJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVorJahr.EvrovanDataBoundProzentBox = False
        Me.txtVorJahr.EvrovanFormatEnabled = False
        Me.txtVorJahr.EvrovanFormatString = "#,##0.00"
        Me.txtVorJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorJahr.EvrovanOnFocusTextSelected = False
        Me.txtVorJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorJahr.EvrovanProzentText = "0,00000"
        Me.txtVorJahr.EvrovanSetDefaultValue = True
        Me.txtVorJahr.EvrovanWinContextMenuEnabled = True
        '
        'txtDurchWoche
        '
        Me.txtDurchWoche.Enabled = False
        Me.txtDurchWoche.Location = New System.Drawing.Point(485, 18)
        Me.txtDurchWoche.Name = "txtDurchWoche"
        Me.txtDurchWoche.ReadOnly = True
        Me.txtDurchWoche.Size = New System.Drawing.Size(56, 20)
        Me.txtDurchWoche.TabIndex = 61
        Me.txtDurchWoche.Text = "0.00"
        Me.txtDurchWoche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDurchWoche.EvrovanDataBoundProzentBox = False
        Me.txtDurchWoche.EvrovanFormatEnabled = False
        Me.txtDurchWoche.EvrovanFormatString = "#,##0.00"
        Me.txtDurchWoche.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDurchWoche.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDurchWoche.EvrovanOnFocusTextSelected = False
        Me.txtDurchWoche.EvrovanProzentAusgabeAktivieren = False
        Me.txtDurchWoche.EvrovanProzentText = "0,00000"
        Me.txtDurchWoche.EvrovanSetDefaultValue = True
        Me.txtDurchWoche.EvrovanWinContextMenuEnabled = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(195, 67)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(67, 17)
        Me.Label16.TabIndex = 59
        Me.Label16.Text = "vor Jahr"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(326, 44)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(23, 17)
        Me.Label13.TabIndex = 57
        Me.Label13.Text = "h"
        '
        'txtVorMonat
        '
        Me.txtVorMonat.Enabled = False
        Me.txtVorMonat.Location = New System.Drawing.Point(264, 41)
        Me.txtVorMonat.Name = "txtVorMonat"
        Me.txtVorMonat.ReadOnly = True
        Me.txtVorMonat.Size = New System.Drawing.Size(56, 20)
        Me.txtVorMonat.TabIndex = 55
        Me.txtVorMonat.Text = "0.00"
        Me.txtVorMonat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVorMonat.EvrovanDataBoundProzentBox = False
        Me.txtVorMonat.EvrovanFormatEnabled = False
        Me.txtVorMonat.EvrovanFormatString = "#,##0.00"
        Me.txtVorMonat.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorMonat.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorMonat.EvrovanOnFocusTextSelected = False
        Me.txtVorMonat.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorMonat.EvrovanProzentText = "0,00000"
        Me.txtVorMonat.EvrovanSetDefaultValue = True
        Me.txtVorMonat.EvrovanWinContextMenuEnabled = True
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(195, 44)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(67, 17)
        Me.Label14.TabIndex = 56
        Me.Label14.Text = "vor Monat"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(326, 22)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(23, 17)
        Me.Label11.TabIndex = 54
        Me.Label11.Text = "h"
        '
        'txtVorWoche
        '
        Me.txtVorWoche.Enabled = False
        Me.txtVorWoche.Location = New System.Drawing.Point(264, 19)
        Me.txtVorWoche.Name = "txtVorWoche"
        Me.txtVorWoche.ReadOnly = True
        Me.txtVorWoche.Size = New System.Drawing.Size(56, 20)
        Me.txtVorWoche.TabIndex = 52
        Me.txtVorWoche.Text = "0.00"
        Me.txtVorWoche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtVorWoche.EvrovanDataBoundProzentBox = False
        Me.txtVorWoche.EvrovanFormatEnabled = False
        Me.txtVorWoche.EvrovanFormatString = "#,##0.00"
        Me.txtVorWoche.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorWoche.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorWoche.EvrovanOnFocusTextSelected = False
        Me.txtVorWoche.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorWoche.EvrovanProzentText = "0,00000"
        Me.txtVorWoche.EvrovanSetDefaultValue = True
        Me.txtVorWoche.EvrovanWinContextMenuEnabled = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(195, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 17)
        Me.Label12.TabIndex = 53
        Me.Label12.Text = "vor Woche"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(159, 67)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(15, 17)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "h"
        '
        'txtAktJahr
        '
        Me.txtAktJahr.Enabled = False
        Me.txtAktJahr.Location = New System.Drawing.Point(97, 64)
        Me.txtAktJahr.Name = "txtAktJahr"
        Me.txtAktJahr.ReadOnly = True
        Me.txtAktJahr.Size = New System.Drawing.Size(56, 20)
        Me.txtAktJahr.TabIndex = 49
        Me.txtAktJahr.Text = "0.00"
        Me.txtAktJahr.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAktJahr.EvrovanDataBoundProzentBox = False
        Me.txtAktJahr.EvrovanFormatEnabled = False
        Me.txtAktJahr.EvrovanFormatString = "#,##0.00"
        Me.txtAktJahr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAktJahr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAktJahr.EvrovanOnFocusTextSelected = False
        Me.txtAktJahr.EvrovanProzentAusgabeAktivieren = False
        Me.txtAktJahr.EvrovanProzentText = "0,00000"
        Me.txtAktJahr.EvrovanSetDefaultValue = True
        Me.txtAktJahr.EvrovanWinContextMenuEnabled = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(86, 17)
        Me.Label10.TabIndex = 50
        Me.Label10.Text = "aktuelles Jahr"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(159, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(15, 17)
        Me.Label5.TabIndex = 48
        Me.Label5.Text = "h"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(159, 21)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(15, 17)
        Me.Label6.TabIndex = 47
        Me.Label6.Text = "h"
        '
        'txtAktMonat
        '
        Me.txtAktMonat.Enabled = False
        Me.txtAktMonat.Location = New System.Drawing.Point(97, 41)
        Me.txtAktMonat.Name = "txtAktMonat"
        Me.txtAktMonat.ReadOnly = True
        Me.txtAktMonat.Size = New System.Drawing.Size(56, 20)
        Me.txtAktMonat.TabIndex = 39
        Me.txtAktMonat.Text = "0,00"
        Me.txtAktMonat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAktMonat.EvrovanDataBoundProzentBox = False
        Me.txtAktMonat.EvrovanFormatEnabled = True
        Me.txtAktMonat.EvrovanFormatString = "#,##0.00"
        Me.txtAktMonat.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAktMonat.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAktMonat.EvrovanOnFocusTextSelected = False
        Me.txtAktMonat.EvrovanProzentAusgabeAktivieren = True
        Me.txtAktMonat.EvrovanProzentText = "0,00000"
        Me.txtAktMonat.EvrovanSetDefaultValue = True
        Me.txtAktMonat.EvrovanWinContextMenuEnabled = True
        '
        'txtAktWoche
        '
        Me.txtAktWoche.Enabled = False
        Me.txtAktWoche.Location = New System.Drawing.Point(97, 18)
        Me.txtAktWoche.Name = "txtAktWoche"
        Me.txtAktWoche.ReadOnly = True
        Me.txtAktWoche.Size = New System.Drawing.Size(56, 20)
        Me.txtAktWoche.TabIndex = 38
        Me.txtAktWoche.Text = "0.00"
        Me.txtAktWoche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAktWoche.EvrovanDataBoundProzentBox = False
        Me.txtAktWoche.EvrovanFormatEnabled = False
        Me.txtAktWoche.EvrovanFormatString = "#,##0.00"
        Me.txtAktWoche.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAktWoche.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAktWoche.EvrovanOnFocusTextSelected = False
        Me.txtAktWoche.EvrovanProzentAusgabeAktivieren = False
        Me.txtAktWoche.EvrovanProzentText = "0,00000"
        Me.txtAktWoche.EvrovanSetDefaultValue = True
        Me.txtAktWoche.EvrovanWinContextMenuEnabled = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(9, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 17)
        Me.Label7.TabIndex = 40
        Me.Label7.Text = "aktuelle Woche"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(9, 44)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(86, 17)
        Me.Label8.TabIndex = 46
        Me.Label8.Text = "aktueller Monat"
        '
        'grpNeu
        '
        Me.grpNeu.Controls.Add(Me.txtZeitMonat)
        Me.grpNeu.Controls.Add(Me.Label3)
        Me.grpNeu.Controls.Add(Me.Label2)
        Me.grpNeu.Controls.Add(Me.txtZeitWoche)
        Me.grpNeu.Controls.Add(Me.Label1)
        Me.grpNeu.Controls.Add(Me.Label4)
        Me.grpNeu.Location = New System.Drawing.Point(7, 19)
        Me.grpNeu.Name = "grpNeu"
        Me.grpNeu.Size = New System.Drawing.Size(359, 49)
        Me.grpNeu.TabIndex = 41
        Me.grpNeu.TabStop = False
        Me.grpNeu.Text = "Soll Arbeitszeit definieren"
        Me.ToolTip1.SetToolTip(Me.grpNeu, "Nur wenn Wochen- oder Monatszeiten dfiniert sind, kann die Zeite für dieses Perso" &
        "nal erfasst werden.")
        '
        'txtZeitMonat
        '
        Me.txtZeitMonat.Location = New System.Drawing.Point(241, 19)
        Me.txtZeitMonat.Name = "txtZeitMonat"
        Me.txtZeitMonat.Size = New System.Drawing.Size(56, 20)
        Me.txtZeitMonat.TabIndex = 49
        Me.txtZeitMonat.Text = "0.00"
        Me.txtZeitMonat.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtZeitMonat.EvrovanDataBoundProzentBox = False
        Me.txtZeitMonat.EvrovanFormatEnabled = True
        Me.txtZeitMonat.EvrovanFormatString = ""
        Me.txtZeitMonat.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZeitMonat.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeitMonat.EvrovanOnFocusTextSelected = True
        Me.txtZeitMonat.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeitMonat.EvrovanProzentText = "0,00000"
        Me.txtZeitMonat.EvrovanSetDefaultValue = True
        Me.txtZeitMonat.EvrovanWinContextMenuEnabled = True
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(303, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 17)
        Me.Label3.TabIndex = 48
        Me.Label3.Text = "Stunden"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(120, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(66, 17)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Stunden"
        '
        'txtZeitWoche
        '
        Me.txtZeitWoche.Location = New System.Drawing.Point(58, 19)
        Me.txtZeitWoche.Name = "txtZeitWoche"
        Me.txtZeitWoche.Size = New System.Drawing.Size(56, 20)
        Me.txtZeitWoche.TabIndex = 38
        Me.txtZeitWoche.Text = "0.00"
        Me.txtZeitWoche.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtZeitWoche.EvrovanDataBoundProzentBox = False
        Me.txtZeitWoche.EvrovanFormatEnabled = True
        Me.txtZeitWoche.EvrovanFormatString = ""
        Me.txtZeitWoche.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZeitWoche.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeitWoche.EvrovanOnFocusTextSelected = True
        Me.txtZeitWoche.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeitWoche.EvrovanProzentText = "0,00000"
        Me.txtZeitWoche.EvrovanSetDefaultValue = True
        Me.txtZeitWoche.EvrovanWinContextMenuEnabled = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 17)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Woche"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(197, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(40, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Monat"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(740, 440)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 30
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(710, 440)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 29
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(625, 440)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'ToolTip1
        '
        '
        'bsPersonalZeiten
        '
        '
        'clm_BuchungsDatum
        '
        Me.clm_BuchungsDatum.DataPropertyName = "BuchungsDatum"
        Me.clm_BuchungsDatum.FillWeight = 60.0!
        Me.clm_BuchungsDatum.HeaderText = "Datum"
        Me.clm_BuchungsDatum.MinimumWidth = 8
        Me.clm_BuchungsDatum.Name = "clm_BuchungsDatum"
        Me.clm_BuchungsDatum.ReadOnly = True
        '
        'clm_cmb_ZeitArt
        '
        Me.clm_cmb_ZeitArt.DataPropertyName = "Zeitart"
        Me.clm_cmb_ZeitArt.HeaderText = "Zeitart"
        Me.clm_cmb_ZeitArt.MinimumWidth = 6
        Me.clm_cmb_ZeitArt.Name = "clm_cmb_ZeitArt"
        '
        'clm_cmbArt
        '
        Me.clm_cmbArt.DataPropertyName = "Art"
        Me.clm_cmbArt.FillWeight = 60.0!
        Me.clm_cmbArt.HeaderText = "Art"
        Me.clm_cmbArt.MinimumWidth = 8
        Me.clm_cmbArt.Name = "clm_cmbArt"
        Me.clm_cmbArt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clm_cmbArt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'clm_Von
        '
        Me.clm_Von.DataPropertyName = "Von"
        DataGridViewCellStyle1.Format = "P"
        DataGridViewCellStyle1.NullValue = "0"
        Me.clm_Von.DefaultCellStyle = DataGridViewCellStyle1
        Me.clm_Von.FillWeight = 50.0!
        Me.clm_Von.HeaderText = "Von"
        Me.clm_Von.MinimumWidth = 8
        Me.clm_Von.Name = "clm_Von"
        Me.clm_Von.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'clm_Bis
        '
        Me.clm_Bis.DataPropertyName = "Bis"
        Me.clm_Bis.FillWeight = 50.0!
        Me.clm_Bis.HeaderText = "Bis"
        Me.clm_Bis.MinimumWidth = 6
        Me.clm_Bis.Name = "clm_Bis"
        '
        'clm_Menge
        '
        Me.clm_Menge.DataPropertyName = "Menge"
        Me.clm_Menge.FillWeight = 40.0!
        Me.clm_Menge.HeaderText = "Menge"
        Me.clm_Menge.MinimumWidth = 6
        Me.clm_Menge.Name = "clm_Menge"
        '
        'MengeTagGes
        '
        Me.MengeTagGes.DataPropertyName = "MengeTagGes"
        Me.MengeTagGes.FillWeight = 40.0!
        Me.MengeTagGes.HeaderText = "Menge Tag Ges."
        Me.MengeTagGes.Name = "MengeTagGes"
        '
        'clm_Bemerkung
        '
        Me.clm_Bemerkung.DataPropertyName = "Bemerkung"
        Me.clm_Bemerkung.HeaderText = "Bemerkung"
        Me.clm_Bemerkung.MinimumWidth = 6
        Me.clm_Bemerkung.Name = "clm_Bemerkung"
        '
        'clm_Geprüft
        '
        Me.clm_Geprüft.DataPropertyName = "Geprüft"
        Me.clm_Geprüft.FillWeight = 30.0!
        Me.clm_Geprüft.HeaderText = "Geprüft"
        Me.clm_Geprüft.MinimumWidth = 6
        Me.clm_Geprüft.Name = "clm_Geprüft"
        '
        'clm_Uebergeben
        '
        Me.clm_Uebergeben.DataPropertyName = "Uebergeben"
        Me.clm_Uebergeben.FillWeight = 30.0!
        Me.clm_Uebergeben.HeaderText = "Übergeben"
        Me.clm_Uebergeben.MinimumWidth = 6
        Me.clm_Uebergeben.Name = "clm_Uebergeben"
        '
        'clmID
        '
        Me.clmID.DataPropertyName = "ID"
        Me.clmID.HeaderText = "ID"
        Me.clmID.MinimumWidth = 6
        Me.clmID.Name = "clmID"
        Me.clmID.Visible = False
        '
        'AdrDetailsPersonalZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(789, 493)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "AdrDetailsPersonalZeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -52
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.grpGebuchteZeiten.ResumeLayout(False)
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavPersonalZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPersonalZeiten.ResumeLayout(False)
        Me.bNavPersonalZeiten.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpNeu.ResumeLayout(False)
        Me.grpNeu.PerformLayout()
        CType(Me.bsPersonalZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsPersonalZeiten As System.Windows.Forms.BindingSource
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents grpNeu As System.Windows.Forms.GroupBox
    Friend WithEvents txtZeitWoche As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDurchWoche As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtVorJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtDurchWoche As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtVorMonat As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtVorWoche As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtAktJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtAktMonat As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAktWoche As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents txtDurchJahr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtDurchMonat As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grpGebuchteZeiten As System.Windows.Forms.GroupBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Bis_Zeiten As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Von_Zeiten As System.Windows.Forms.DateTimePicker
    Friend WithEvents grdZeiten As System.Windows.Forms.DataGridView
    Friend WithEvents bNavPersonalZeiten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnNeuPause As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdVorschau As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdDrucken As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdExport As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnZeitLoeschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnNeuArbeit As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents txtZeitMonat As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtBonusZeit_Abends As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents Label26 As Label
    Friend WithEvents txtBonusZeit_Morgens As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents Label28 As Label
    Friend WithEvents btnPwAendern As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents clm_BuchungsDatum As DataGridViewTextBoxColumn
    Friend WithEvents clm_cmb_ZeitArt As DataGridViewComboBoxColumn
    Friend WithEvents clm_cmbArt As DataGridViewComboBoxColumn
    Friend WithEvents clm_Von As DataGridViewTextBoxColumn
    Friend WithEvents clm_Bis As DataGridViewTextBoxColumn
    Friend WithEvents clm_Menge As DataGridViewTextBoxColumn
    Friend WithEvents MengeTagGes As DataGridViewTextBoxColumn
    Friend WithEvents clm_Bemerkung As DataGridViewTextBoxColumn
    Friend WithEvents clm_Geprüft As DataGridViewCheckBoxColumn
    Friend WithEvents clm_Uebergeben As DataGridViewCheckBoxColumn
    Friend WithEvents clmID As DataGridViewTextBoxColumn
End Class
