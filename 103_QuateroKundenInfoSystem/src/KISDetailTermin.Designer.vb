<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailTermin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailTermin))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtSachbearbeiter = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtProjekt = New Quatero.Controls.EvrovanTextBox()
        Me.txtErinnerungFür = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtErinnerung = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTerminart = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtBeschreibung = New Quatero.Controls.EvrovanTextBox()
        Me.btnTerminAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grdArbeitsmittel = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkSerientermin = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.chkGanztägig = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDauer = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtEnde = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtBeginn = New Quatero.Controls.EvrovanTextBox()
        Me.KisHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdArbeitsmittel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtSachbearbeiter)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtProjekt)
        Me.GroupBox1.Controls.Add(Me.txtErinnerungFür)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.txtErinnerung)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtVorgang)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTerminart)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(727, 142)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eigenschaften"
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(425, 45)
        Me.txtSachbearbeiter.MaxLength = 250
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(156, 20)
        Me.txtSachbearbeiter.EvrovanDataBoundProzentBox = False
        Me.txtSachbearbeiter.EvrovanFormatEnabled = False
        Me.txtSachbearbeiter.EvrovanFormatString = "#,##0.00"
        Me.txtSachbearbeiter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtSachbearbeiter.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSachbearbeiter.EvrovanOnFocusTextSelected = False
        Me.txtSachbearbeiter.EvrovanProzentAusgabeAktivieren = False
        Me.txtSachbearbeiter.EvrovanProzentText = "0,00000"
        Me.txtSachbearbeiter.EvrovanSetDefaultValue = True
        Me.txtSachbearbeiter.EvrovanWinContextMenuEnabled = True
        Me.txtSachbearbeiter.TabIndex = 56
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(342, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(79, 13)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Sachbearbeiter"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(345, 22)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 13)
        Me.Label6.TabIndex = 54
        Me.Label6.Text = "Projekt"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtProjekt
        '
        Me.txtProjekt.Location = New System.Drawing.Point(425, 19)
        Me.txtProjekt.MaxLength = 250
        Me.txtProjekt.Name = "txtProjekt"
        Me.txtProjekt.ReadOnly = True
        Me.txtProjekt.Size = New System.Drawing.Size(156, 20)
        Me.txtProjekt.EvrovanDataBoundProzentBox = False
        Me.txtProjekt.EvrovanFormatEnabled = False
        Me.txtProjekt.EvrovanFormatString = "#,##0.00"
        Me.txtProjekt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtProjekt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProjekt.EvrovanOnFocusTextSelected = False
        Me.txtProjekt.EvrovanProzentAusgabeAktivieren = False
        Me.txtProjekt.EvrovanProzentText = "0,00000"
        Me.txtProjekt.EvrovanSetDefaultValue = True
        Me.txtProjekt.EvrovanWinContextMenuEnabled = True
        Me.txtProjekt.TabIndex = 53
        '
        'txtErinnerungFür
        '
        Me.txtErinnerungFür.Location = New System.Drawing.Point(100, 109)
        Me.txtErinnerungFür.MaxLength = 250
        Me.txtErinnerungFür.Name = "txtErinnerungFür"
        Me.txtErinnerungFür.ReadOnly = True
        Me.txtErinnerungFür.Size = New System.Drawing.Size(156, 20)
        Me.txtErinnerungFür.EvrovanDataBoundProzentBox = False
        Me.txtErinnerungFür.EvrovanFormatEnabled = False
        Me.txtErinnerungFür.EvrovanFormatString = "#,##0.00"
        Me.txtErinnerungFür.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtErinnerungFür.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtErinnerungFür.EvrovanOnFocusTextSelected = False
        Me.txtErinnerungFür.EvrovanProzentAusgabeAktivieren = False
        Me.txtErinnerungFür.EvrovanProzentText = "0,00000"
        Me.txtErinnerungFür.EvrovanSetDefaultValue = True
        Me.txtErinnerungFür.EvrovanWinContextMenuEnabled = True
        Me.txtErinnerungFür.TabIndex = 52
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 51
        Me.Label4.Text = "Erinnerung für"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtErinnerung
        '
        Me.txtErinnerung.Location = New System.Drawing.Point(100, 83)
        Me.txtErinnerung.MaxLength = 250
        Me.txtErinnerung.Name = "txtErinnerung"
        Me.txtErinnerung.ReadOnly = True
        Me.txtErinnerung.Size = New System.Drawing.Size(156, 20)
        Me.txtErinnerung.EvrovanDataBoundProzentBox = False
        Me.txtErinnerung.EvrovanFormatEnabled = False
        Me.txtErinnerung.EvrovanFormatString = "#,##0.00"
        Me.txtErinnerung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtErinnerung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtErinnerung.EvrovanOnFocusTextSelected = False
        Me.txtErinnerung.EvrovanProzentAusgabeAktivieren = False
        Me.txtErinnerung.EvrovanProzentText = "0,00000"
        Me.txtErinnerung.EvrovanSetDefaultValue = True
        Me.txtErinnerung.EvrovanWinContextMenuEnabled = True
        Me.txtErinnerung.TabIndex = 50
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 49
        Me.Label1.Text = "Erinnerung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVorgang
        '
        Me.txtVorgang.Location = New System.Drawing.Point(100, 45)
        Me.txtVorgang.MaxLength = 250
        Me.txtVorgang.Name = "txtVorgang"
        Me.txtVorgang.ReadOnly = True
        Me.txtVorgang.Size = New System.Drawing.Size(156, 20)
        Me.txtVorgang.EvrovanDataBoundProzentBox = False
        Me.txtVorgang.EvrovanFormatEnabled = False
        Me.txtVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgang.EvrovanOnFocusTextSelected = False
        Me.txtVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgang.EvrovanProzentText = "0,00000"
        Me.txtVorgang.EvrovanSetDefaultValue = True
        Me.txtVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtVorgang.TabIndex = 48
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(17, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 13)
        Me.Label2.TabIndex = 47
        Me.Label2.Text = "Vorgang"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(20, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 43
        Me.Label3.Text = "Terminart"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTerminart
        '
        Me.txtTerminart.Location = New System.Drawing.Point(100, 19)
        Me.txtTerminart.MaxLength = 250
        Me.txtTerminart.Name = "txtTerminart"
        Me.txtTerminart.ReadOnly = True
        Me.txtTerminart.Size = New System.Drawing.Size(156, 20)
        Me.txtTerminart.EvrovanDataBoundProzentBox = False
        Me.txtTerminart.EvrovanFormatEnabled = False
        Me.txtTerminart.EvrovanFormatString = "#,##0.00"
        Me.txtTerminart.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtTerminart.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTerminart.EvrovanOnFocusTextSelected = False
        Me.txtTerminart.EvrovanProzentAusgabeAktivieren = False
        Me.txtTerminart.EvrovanProzentText = "0,00000"
        Me.txtTerminart.EvrovanSetDefaultValue = True
        Me.txtTerminart.EvrovanWinContextMenuEnabled = True
        Me.txtTerminart.TabIndex = 42
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtBeschreibung)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 417)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(727, 101)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 43
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Beschreibung"
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeschreibung.Location = New System.Drawing.Point(6, 19)
        Me.txtBeschreibung.MaxLength = 250
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.ReadOnly = True
        Me.txtBeschreibung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBeschreibung.Size = New System.Drawing.Size(715, 76)
        Me.txtBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtBeschreibung.EvrovanFormatEnabled = False
        Me.txtBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtBeschreibung.EvrovanSetDefaultValue = True
        Me.txtBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschreibung.TabIndex = 47
        '
        'btnTerminAnzeigen
        '
        Me.btnTerminAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTerminAnzeigen.Image = CType(resources.GetObject("btnTerminAnzeigen.Image"), System.Drawing.Image)
        Me.btnTerminAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTerminAnzeigen.Location = New System.Drawing.Point(9, 524)
        Me.btnTerminAnzeigen.Name = "btnTerminAnzeigen"
        Me.btnTerminAnzeigen.Size = New System.Drawing.Size(127, 32)
        Me.btnTerminAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTerminAnzeigen.EvrovanClickOnEnter = False
        Me.btnTerminAnzeigen.EvrovanImageKey = "Terminplaner"
        Me.btnTerminAnzeigen.TabIndex = 40
        Me.btnTerminAnzeigen.Text = "Termin anzeigen"
        Me.btnTerminAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnTerminAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.grdArbeitsmittel)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 295)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(727, 116)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Personal / Arbeitsmittel"
        '
        'grdArbeitsmittel
        '
        Me.grdArbeitsmittel.AllowUserToAddRows = False
        Me.grdArbeitsmittel.AllowUserToDeleteRows = False
        Me.grdArbeitsmittel.AllowUserToOrderColumns = True
        Me.grdArbeitsmittel.AllowUserToResizeRows = False
        Me.grdArbeitsmittel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArbeitsmittel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdArbeitsmittel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArbeitsmittel.Location = New System.Drawing.Point(6, 19)
        Me.grdArbeitsmittel.MultiSelect = False
        Me.grdArbeitsmittel.Name = "grdArbeitsmittel"
        Me.grdArbeitsmittel.RowHeadersVisible = False
        Me.grdArbeitsmittel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArbeitsmittel.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.grdArbeitsmittel.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdArbeitsmittel.ShowCellToolTips = False
        Me.grdArbeitsmittel.Size = New System.Drawing.Size(717, 91)
        Me.grdArbeitsmittel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn1.Width = 200
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Typ"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "PersonalNr"
        EvrovanDataGridViewDefaultColumn3.Width = 80
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArbeitsmittel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArbeitsmittel.EvrovanDGVEditColumns = Nothing
        Me.grdArbeitsmittel.EvrovanDGVRegistryKey = "KISDetailTermin_grdArbeitsmittel"
        Me.grdArbeitsmittel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdArbeitsmittel.EvrovanDGVStyle = True
        Me.grdArbeitsmittel.TabIndex = 4
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkSerientermin)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.chkGanztägig)
        Me.GroupBox3.Controls.Add(Me.Label16)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.txtDauer)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtEnde)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.txtBeginn)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 184)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(727, 105)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Zeitraum"
        '
        'chkSerientermin
        '
        Me.chkSerientermin.AutoSize = True
        Me.chkSerientermin.Enabled = False
        Me.chkSerientermin.Location = New System.Drawing.Point(425, 48)
        Me.chkSerientermin.Name = "chkSerientermin"
        Me.chkSerientermin.Size = New System.Drawing.Size(15, 14)
        Me.chkSerientermin.TabIndex = 63
        Me.chkSerientermin.TabStop = False
        Me.chkSerientermin.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(334, 47)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(85, 13)
        Me.Label10.TabIndex = 62
        Me.Label10.Text = "Serientermin"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkGanztägig
        '
        Me.chkGanztägig.AutoSize = True
        Me.chkGanztägig.Enabled = False
        Me.chkGanztägig.Location = New System.Drawing.Point(425, 22)
        Me.chkGanztägig.Name = "chkGanztägig"
        Me.chkGanztägig.Size = New System.Drawing.Size(15, 14)
        Me.chkGanztägig.TabIndex = 61
        Me.chkGanztägig.TabStop = False
        Me.chkGanztägig.Tag = ""
        Me.chkGanztägig.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(345, 21)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(74, 13)
        Me.Label16.TabIndex = 60
        Me.Label16.Tag = "ZeitraumEinzelFelder"
        Me.Label16.Text = "Ganztägig"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(20, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(76, 13)
        Me.Label9.TabIndex = 49
        Me.Label9.Tag = "ZeitraumEinzelFelder"
        Me.Label9.Text = "Dauer"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtDauer
        '
        Me.txtDauer.Location = New System.Drawing.Point(100, 71)
        Me.txtDauer.MaxLength = 250
        Me.txtDauer.Name = "txtDauer"
        Me.txtDauer.ReadOnly = True
        Me.txtDauer.Size = New System.Drawing.Size(59, 20)
        Me.txtDauer.EvrovanDataBoundProzentBox = False
        Me.txtDauer.EvrovanFormatEnabled = False
        Me.txtDauer.EvrovanFormatString = "#,##0.00"
        Me.txtDauer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtDauer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDauer.EvrovanOnFocusTextSelected = False
        Me.txtDauer.EvrovanProzentAusgabeAktivieren = False
        Me.txtDauer.EvrovanProzentText = "0,00000"
        Me.txtDauer.EvrovanSetDefaultValue = True
        Me.txtDauer.EvrovanWinContextMenuEnabled = True
        Me.txtDauer.TabIndex = 48
        Me.txtDauer.Tag = ""
        Me.txtDauer.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(20, 48)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 13)
        Me.Label8.TabIndex = 47
        Me.Label8.Tag = "ZeitraumEinzelFelder"
        Me.Label8.Text = "Ende"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtEnde
        '
        Me.txtEnde.Location = New System.Drawing.Point(100, 45)
        Me.txtEnde.MaxLength = 250
        Me.txtEnde.Name = "txtEnde"
        Me.txtEnde.ReadOnly = True
        Me.txtEnde.Size = New System.Drawing.Size(156, 20)
        Me.txtEnde.EvrovanDataBoundProzentBox = False
        Me.txtEnde.EvrovanFormatEnabled = False
        Me.txtEnde.EvrovanFormatString = "#,##0.00"
        Me.txtEnde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtEnde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEnde.EvrovanOnFocusTextSelected = False
        Me.txtEnde.EvrovanProzentAusgabeAktivieren = False
        Me.txtEnde.EvrovanProzentText = "0,00000"
        Me.txtEnde.EvrovanSetDefaultValue = True
        Me.txtEnde.EvrovanWinContextMenuEnabled = True
        Me.txtEnde.TabIndex = 46
        Me.txtEnde.Tag = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 22)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 13)
        Me.Label7.TabIndex = 45
        Me.Label7.Tag = "ZeitraumEinzelFelder"
        Me.Label7.Text = "Beginn"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBeginn
        '
        Me.txtBeginn.Location = New System.Drawing.Point(100, 19)
        Me.txtBeginn.MaxLength = 250
        Me.txtBeginn.Name = "txtBeginn"
        Me.txtBeginn.ReadOnly = True
        Me.txtBeginn.Size = New System.Drawing.Size(156, 20)
        Me.txtBeginn.EvrovanDataBoundProzentBox = False
        Me.txtBeginn.EvrovanFormatEnabled = False
        Me.txtBeginn.EvrovanFormatString = "#,##0.00"
        Me.txtBeginn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtBeginn.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeginn.EvrovanOnFocusTextSelected = False
        Me.txtBeginn.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeginn.EvrovanProzentText = "0,00000"
        Me.txtBeginn.EvrovanSetDefaultValue = True
        Me.txtBeginn.EvrovanWinContextMenuEnabled = True
        Me.txtBeginn.TabIndex = 44
        Me.txtBeginn.Tag = ""
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = My.Resources.Resources.Kalender_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(750, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Termin"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailTermin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(748, 566)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnTerminAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailTermin"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = CType(2400, Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs)
        Me.Text = "Vorgang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.grdArbeitsmittel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As KISHeaderLabel
    Friend WithEvents btnTerminAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTerminart As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSachbearbeiter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtProjekt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtErinnerungFür As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtErinnerung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtDauer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtEnde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtBeginn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkSerientermin As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkGanztägig As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents grdArbeitsmittel As Quatero.Controls.EvrovanDataGridView
End Class
