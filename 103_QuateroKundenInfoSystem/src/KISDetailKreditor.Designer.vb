<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailKreditor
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
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailKreditor))
        Me.bsPositionen = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.btnKreditorAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtKommission = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSkontoSatzBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSkontoSatz = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkZahlungGesperrt = New System.Windows.Forms.CheckBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtValutaDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtKST = New Quatero.Controls.EvrovanTextBox()
        Me.txtSachbearbeiter = New Quatero.Controls.EvrovanTextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtSkontozielDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtSkontoziel = New Quatero.Controls.EvrovanTextBox()
        Me.txtZahlzielDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtZahlziel = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.txtBelegNr = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechNr = New Quatero.Controls.EvrovanTextBox()
        Me.grpBetrag = New System.Windows.Forms.GroupBox()
        Me.txtDruckwährung = New Quatero.Controls.EvrovanTextBox()
        Me.txtUstSatz = New Quatero.Controls.EvrovanTextBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.grpSicherheiten = New System.Windows.Forms.GroupBox()
        Me.txtFiBuKonto = New Quatero.Controls.EvrovanTextBox()
        Me.chkBankeinzug = New System.Windows.Forms.CheckBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.grpBetraege = New System.Windows.Forms.GroupBox()
        Me.txtRechBetragNetto = New Quatero.Controls.EvrovanTextBox()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtOPBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtZahlbetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtMinderung = New Quatero.Controls.EvrovanTextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtRechBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.KisHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.grpBetrag.SuspendLayout()
        Me.grpSicherheiten.SuspendLayout()
        Me.grpBetraege.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdBuchungen)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 353)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(754, 167)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 43
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Buchungen"
        '
        'grdBuchungen
        '
        Me.grdBuchungen.AllowUserToAddRows = False
        Me.grdBuchungen.AllowUserToDeleteRows = False
        Me.grdBuchungen.AllowUserToOrderColumns = True
        Me.grdBuchungen.AllowUserToResizeRows = False
        Me.grdBuchungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBuchungen.Location = New System.Drawing.Point(6, 19)
        Me.grdBuchungen.MultiSelect = False
        Me.grdBuchungen.Name = "grdBuchungen"
        Me.grdBuchungen.RowHeadersVisible = False
        Me.grdBuchungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBuchungen.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.White
        Me.grdBuchungen.RowTemplate.DefaultCellStyle.SelectionForeColor = System.Drawing.Color.Black
        Me.grdBuchungen.ShowCellToolTips = False
        Me.grdBuchungen.Size = New System.Drawing.Size(744, 142)
        Me.grdBuchungen.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn9.Width = 70
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn10.Width = 70
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Datum"
        EvrovanDataGridViewDefaultColumn11.Width = 69
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "S/H"
        EvrovanDataGridViewDefaultColumn12.Width = 33
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Betrag"
        EvrovanDataGridViewDefaultColumn13.Width = 74
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "FiBu Konto"
        EvrovanDataGridViewDefaultColumn14.Width = 99
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Konto intern"
        EvrovanDataGridViewDefaultColumn15.Width = 102
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn16.Width = 188
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "FiBuGebucht"
        EvrovanDataGridViewDefaultColumn17.Width = 75
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Tag"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "KST"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn19.Width = 69
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdBuchungen.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungen.EvrovanDGVRegistryKey = "KISDetailKreditor_grdBuchungen"
        Me.grdBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBuchungen.EvrovanDGVStyle = True
        Me.grdBuchungen.TabIndex = 3
        '
        'btnKreditorAnzeigen
        '
        Me.btnKreditorAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKreditorAnzeigen.Image = CType(resources.GetObject("btnKreditorAnzeigen.Image"), System.Drawing.Image)
        Me.btnKreditorAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKreditorAnzeigen.Location = New System.Drawing.Point(9, 526)
        Me.btnKreditorAnzeigen.Name = "btnKreditorAnzeigen"
        Me.btnKreditorAnzeigen.Size = New System.Drawing.Size(133, 32)
        Me.btnKreditorAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKreditorAnzeigen.EvrovanClickOnEnter = False
        Me.btnKreditorAnzeigen.EvrovanImageKey = "Kreditoren"
        Me.btnKreditorAnzeigen.TabIndex = 40
        Me.btnKreditorAnzeigen.Text = "Kreditor anzeigen"
        Me.btnKreditorAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKreditorAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtKommission)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtSkontoSatzBetrag)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtSkontoSatz)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.chkZahlungGesperrt)
        Me.GroupBox2.Controls.Add(Me.Label42)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.txtValutaDatum)
        Me.GroupBox2.Controls.Add(Me.txtKST)
        Me.GroupBox2.Controls.Add(Me.txtSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.txtSkontozielDatum)
        Me.GroupBox2.Controls.Add(Me.txtSkontoziel)
        Me.GroupBox2.Controls.Add(Me.txtZahlzielDatum)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtZahlziel)
        Me.GroupBox2.Controls.Add(Me.txtRechDatum)
        Me.GroupBox2.Controls.Add(Me.txtBelegNr)
        Me.GroupBox2.Controls.Add(Me.txtRechNr)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(272, 311)
        Me.GroupBox2.TabIndex = 44
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Daten"
        '
        'txtKommission
        '
        Me.txtKommission.Location = New System.Drawing.Point(106, 201)
        Me.txtKommission.MaxLength = 10
        Me.txtKommission.Name = "txtKommission"
        Me.txtKommission.ReadOnly = True
        Me.txtKommission.Size = New System.Drawing.Size(135, 20)
        Me.txtKommission.EvrovanDataBoundProzentBox = False
        Me.txtKommission.EvrovanFormatEnabled = False
        Me.txtKommission.EvrovanFormatString = "#,##0.00"
        Me.txtKommission.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKommission.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKommission.EvrovanOnFocusTextSelected = False
        Me.txtKommission.EvrovanProzentAusgabeAktivieren = False
        Me.txtKommission.EvrovanProzentText = "0,00000"
        Me.txtKommission.EvrovanSetDefaultValue = True
        Me.txtKommission.EvrovanWinContextMenuEnabled = True
        Me.txtKommission.TabIndex = 72
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(12, 204)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(87, 13)
        Me.Label4.TabIndex = 71
        Me.Label4.Text = "Kommission"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontoSatzBetrag
        '
        Me.txtSkontoSatzBetrag.Location = New System.Drawing.Point(172, 175)
        Me.txtSkontoSatzBetrag.Name = "txtSkontoSatzBetrag"
        Me.txtSkontoSatzBetrag.ReadOnly = True
        Me.txtSkontoSatzBetrag.Size = New System.Drawing.Size(69, 20)
        Me.txtSkontoSatzBetrag.EvrovanDataBoundProzentBox = False
        Me.txtSkontoSatzBetrag.EvrovanFormatEnabled = True
        Me.txtSkontoSatzBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoSatzBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoSatzBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoSatzBetrag.EvrovanOnFocusTextSelected = False
        Me.txtSkontoSatzBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoSatzBetrag.EvrovanProzentText = "0,00000"
        Me.txtSkontoSatzBetrag.EvrovanSetDefaultValue = True
        Me.txtSkontoSatzBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoSatzBetrag.TabIndex = 70
        Me.txtSkontoSatzBetrag.TabStop = False
        Me.txtSkontoSatzBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(151, 178)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(15, 13)
        Me.Label3.TabIndex = 69
        Me.Label3.Text = "%"
        '
        'txtSkontoSatz
        '
        Me.txtSkontoSatz.Location = New System.Drawing.Point(106, 175)
        Me.txtSkontoSatz.Name = "txtSkontoSatz"
        Me.txtSkontoSatz.ReadOnly = True
        Me.txtSkontoSatz.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontoSatz.EvrovanDataBoundProzentBox = False
        Me.txtSkontoSatz.EvrovanFormatEnabled = False
        Me.txtSkontoSatz.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoSatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoSatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoSatz.EvrovanOnFocusTextSelected = False
        Me.txtSkontoSatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoSatz.EvrovanProzentText = "0,00000"
        Me.txtSkontoSatz.EvrovanSetDefaultValue = True
        Me.txtSkontoSatz.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoSatz.TabIndex = 67
        Me.txtSkontoSatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(28, 178)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 68
        Me.Label2.Text = "Skontosatz"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkZahlungGesperrt
        '
        Me.chkZahlungGesperrt.AutoSize = True
        Me.chkZahlungGesperrt.Enabled = False
        Me.chkZahlungGesperrt.Location = New System.Drawing.Point(106, 279)
        Me.chkZahlungGesperrt.Name = "chkZahlungGesperrt"
        Me.chkZahlungGesperrt.Size = New System.Drawing.Size(15, 14)
        Me.chkZahlungGesperrt.TabIndex = 57
        Me.chkZahlungGesperrt.TabStop = False
        Me.chkZahlungGesperrt.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(6, 278)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(94, 14)
        Me.Label42.TabIndex = 56
        Me.Label42.Text = "Zahlung gesperrt"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 100)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 66
        Me.Label1.Text = "ValutaDatum"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtValutaDatum
        '
        Me.txtValutaDatum.Location = New System.Drawing.Point(106, 97)
        Me.txtValutaDatum.Name = "txtValutaDatum"
        Me.txtValutaDatum.ReadOnly = True
        Me.txtValutaDatum.Size = New System.Drawing.Size(135, 20)
        Me.txtValutaDatum.EvrovanDatumEingabe = True
        Me.txtValutaDatum.EvrovanUhrzeitEingabe = True
        Me.txtValutaDatum.TabIndex = 65
        '
        'txtKST
        '
        Me.txtKST.Location = New System.Drawing.Point(106, 252)
        Me.txtKST.MaxLength = 10
        Me.txtKST.Name = "txtKST"
        Me.txtKST.ReadOnly = True
        Me.txtKST.Size = New System.Drawing.Size(135, 20)
        Me.txtKST.EvrovanDataBoundProzentBox = False
        Me.txtKST.EvrovanFormatEnabled = False
        Me.txtKST.EvrovanFormatString = "#,##0.00"
        Me.txtKST.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKST.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKST.EvrovanOnFocusTextSelected = False
        Me.txtKST.EvrovanProzentAusgabeAktivieren = False
        Me.txtKST.EvrovanProzentText = "0,00000"
        Me.txtKST.EvrovanSetDefaultValue = True
        Me.txtKST.EvrovanWinContextMenuEnabled = True
        Me.txtKST.TabIndex = 62
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(106, 227)
        Me.txtSachbearbeiter.MaxLength = 10
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(135, 20)
        Me.txtSachbearbeiter.EvrovanDataBoundProzentBox = False
        Me.txtSachbearbeiter.EvrovanFormatEnabled = False
        Me.txtSachbearbeiter.EvrovanFormatString = "#,##0.00"
        Me.txtSachbearbeiter.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSachbearbeiter.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSachbearbeiter.EvrovanOnFocusTextSelected = False
        Me.txtSachbearbeiter.EvrovanProzentAusgabeAktivieren = False
        Me.txtSachbearbeiter.EvrovanProzentText = "0,00000"
        Me.txtSachbearbeiter.EvrovanSetDefaultValue = True
        Me.txtSachbearbeiter.EvrovanWinContextMenuEnabled = True
        Me.txtSachbearbeiter.TabIndex = 61
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(12, 230)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(87, 13)
        Me.Label23.TabIndex = 28
        Me.Label23.Text = "Sachbearbeiter"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(47, 256)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(52, 17)
        Me.Label18.TabIndex = 16
        Me.Label18.Text = "KST"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontozielDatum
        '
        Me.txtSkontozielDatum.Location = New System.Drawing.Point(152, 149)
        Me.txtSkontozielDatum.Name = "txtSkontozielDatum"
        Me.txtSkontozielDatum.ReadOnly = True
        Me.txtSkontozielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtSkontozielDatum.EvrovanDatumEingabe = True
        Me.txtSkontozielDatum.EvrovanUhrzeitEingabe = True
        Me.txtSkontozielDatum.TabIndex = 51
        '
        'txtSkontoziel
        '
        Me.txtSkontoziel.Location = New System.Drawing.Point(106, 149)
        Me.txtSkontoziel.Name = "txtSkontoziel"
        Me.txtSkontoziel.ReadOnly = True
        Me.txtSkontoziel.Size = New System.Drawing.Size(40, 20)
        Me.txtSkontoziel.EvrovanDataBoundProzentBox = False
        Me.txtSkontoziel.EvrovanFormatEnabled = False
        Me.txtSkontoziel.EvrovanFormatString = "#,##0.00"
        Me.txtSkontoziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkontoziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkontoziel.EvrovanOnFocusTextSelected = False
        Me.txtSkontoziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkontoziel.EvrovanProzentText = "0,00000"
        Me.txtSkontoziel.EvrovanSetDefaultValue = True
        Me.txtSkontoziel.EvrovanWinContextMenuEnabled = True
        Me.txtSkontoziel.TabIndex = 7
        Me.txtSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtZahlzielDatum
        '
        Me.txtZahlzielDatum.Location = New System.Drawing.Point(152, 123)
        Me.txtZahlzielDatum.Name = "txtZahlzielDatum"
        Me.txtZahlzielDatum.ReadOnly = True
        Me.txtZahlzielDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtZahlzielDatum.EvrovanDatumEingabe = True
        Me.txtZahlzielDatum.EvrovanUhrzeitEingabe = True
        Me.txtZahlzielDatum.TabIndex = 50
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(28, 152)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 12
        Me.Label14.Text = "Skontoziel"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(25, 126)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(74, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "Zahlungsziel"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(28, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(71, 13)
        Me.Label11.TabIndex = 9
        Me.Label11.Text = "RechDatum"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(33, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 13)
        Me.Label10.TabIndex = 8
        Me.Label10.Text = "BelegNr"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(36, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(63, 16)
        Me.Label9.TabIndex = 7
        Me.Label9.Text = "RechNr"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlziel
        '
        Me.txtZahlziel.Location = New System.Drawing.Point(106, 123)
        Me.txtZahlziel.Name = "txtZahlziel"
        Me.txtZahlziel.ReadOnly = True
        Me.txtZahlziel.Size = New System.Drawing.Size(40, 20)
        Me.txtZahlziel.EvrovanDataBoundProzentBox = False
        Me.txtZahlziel.EvrovanFormatEnabled = False
        Me.txtZahlziel.EvrovanFormatString = "#,##0.00"
        Me.txtZahlziel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlziel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlziel.EvrovanOnFocusTextSelected = False
        Me.txtZahlziel.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlziel.EvrovanProzentText = "0,00000"
        Me.txtZahlziel.EvrovanSetDefaultValue = True
        Me.txtZahlziel.EvrovanWinContextMenuEnabled = True
        Me.txtZahlziel.TabIndex = 6
        Me.txtZahlziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRechDatum
        '
        Me.txtRechDatum.Location = New System.Drawing.Point(106, 71)
        Me.txtRechDatum.Name = "txtRechDatum"
        Me.txtRechDatum.ReadOnly = True
        Me.txtRechDatum.Size = New System.Drawing.Size(135, 20)
        Me.txtRechDatum.EvrovanDatumEingabe = True
        Me.txtRechDatum.EvrovanUhrzeitEingabe = True
        Me.txtRechDatum.TabIndex = 4
        '
        'txtBelegNr
        '
        Me.txtBelegNr.Location = New System.Drawing.Point(106, 45)
        Me.txtBelegNr.MaxLength = 10
        Me.txtBelegNr.Name = "txtBelegNr"
        Me.txtBelegNr.ReadOnly = True
        Me.txtBelegNr.Size = New System.Drawing.Size(100, 20)
        Me.txtBelegNr.EvrovanDataBoundProzentBox = False
        Me.txtBelegNr.EvrovanFormatEnabled = False
        Me.txtBelegNr.EvrovanFormatString = "#,##0.00"
        Me.txtBelegNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBelegNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBelegNr.EvrovanOnFocusTextSelected = False
        Me.txtBelegNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBelegNr.EvrovanProzentText = "0,00000"
        Me.txtBelegNr.EvrovanSetDefaultValue = True
        Me.txtBelegNr.EvrovanWinContextMenuEnabled = True
        Me.txtBelegNr.TabIndex = 3
        '
        'txtRechNr
        '
        Me.txtRechNr.Location = New System.Drawing.Point(106, 19)
        Me.txtRechNr.MaxLength = 10
        Me.txtRechNr.Name = "txtRechNr"
        Me.txtRechNr.ReadOnly = True
        Me.txtRechNr.Size = New System.Drawing.Size(100, 20)
        Me.txtRechNr.EvrovanDataBoundProzentBox = False
        Me.txtRechNr.EvrovanFormatEnabled = False
        Me.txtRechNr.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr.EvrovanOnFocusTextSelected = False
        Me.txtRechNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr.EvrovanProzentText = "0,00000"
        Me.txtRechNr.EvrovanSetDefaultValue = True
        Me.txtRechNr.EvrovanWinContextMenuEnabled = True
        Me.txtRechNr.TabIndex = 2
        '
        'grpBetrag
        '
        Me.grpBetrag.Controls.Add(Me.txtDruckwährung)
        Me.grpBetrag.Controls.Add(Me.txtUstSatz)
        Me.grpBetrag.Controls.Add(Me.Label32)
        Me.grpBetrag.Controls.Add(Me.Label22)
        Me.grpBetrag.Controls.Add(Me.Label21)
        Me.grpBetrag.Location = New System.Drawing.Point(287, 115)
        Me.grpBetrag.Name = "grpBetrag"
        Me.grpBetrag.Size = New System.Drawing.Size(241, 86)
        Me.grpBetrag.TabIndex = 45
        Me.grpBetrag.TabStop = False
        Me.grpBetrag.Text = "Betrag"
        '
        'txtDruckwährung
        '
        Me.txtDruckwährung.Location = New System.Drawing.Point(106, 48)
        Me.txtDruckwährung.MaxLength = 10
        Me.txtDruckwährung.Name = "txtDruckwährung"
        Me.txtDruckwährung.ReadOnly = True
        Me.txtDruckwährung.Size = New System.Drawing.Size(61, 20)
        Me.txtDruckwährung.EvrovanDataBoundProzentBox = False
        Me.txtDruckwährung.EvrovanFormatEnabled = False
        Me.txtDruckwährung.EvrovanFormatString = "#,##0.00"
        Me.txtDruckwährung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDruckwährung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDruckwährung.EvrovanOnFocusTextSelected = False
        Me.txtDruckwährung.EvrovanProzentAusgabeAktivieren = False
        Me.txtDruckwährung.EvrovanProzentText = "0,00000"
        Me.txtDruckwährung.EvrovanSetDefaultValue = True
        Me.txtDruckwährung.EvrovanWinContextMenuEnabled = True
        Me.txtDruckwährung.TabIndex = 69
        '
        'txtUstSatz
        '
        Me.txtUstSatz.Location = New System.Drawing.Point(106, 22)
        Me.txtUstSatz.MaxLength = 10
        Me.txtUstSatz.Name = "txtUstSatz"
        Me.txtUstSatz.ReadOnly = True
        Me.txtUstSatz.Size = New System.Drawing.Size(61, 20)
        Me.txtUstSatz.EvrovanDataBoundProzentBox = False
        Me.txtUstSatz.EvrovanFormatEnabled = True
        Me.txtUstSatz.EvrovanFormatString = "#,##0.00"
        Me.txtUstSatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUstSatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUstSatz.EvrovanOnFocusTextSelected = False
        Me.txtUstSatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtUstSatz.EvrovanProzentText = "0,00000"
        Me.txtUstSatz.EvrovanSetDefaultValue = True
        Me.txtUstSatz.EvrovanWinContextMenuEnabled = True
        Me.txtUstSatz.TabIndex = 68
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(15, 53)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(84, 18)
        Me.Label32.TabIndex = 67
        Me.Label32.Text = "Druckwährung"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(173, 26)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(15, 13)
        Me.Label22.TabIndex = 66
        Me.Label22.Text = "%"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(50, 26)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(49, 13)
        Me.Label21.TabIndex = 65
        Me.Label21.Text = "UstSatz"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpSicherheiten
        '
        Me.grpSicherheiten.Controls.Add(Me.txtFiBuKonto)
        Me.grpSicherheiten.Controls.Add(Me.chkBankeinzug)
        Me.grpSicherheiten.Controls.Add(Me.Label17)
        Me.grpSicherheiten.Controls.Add(Me.Label16)
        Me.grpSicherheiten.Location = New System.Drawing.Point(287, 37)
        Me.grpSicherheiten.Name = "grpSicherheiten"
        Me.grpSicherheiten.Size = New System.Drawing.Size(241, 70)
        Me.grpSicherheiten.TabIndex = 46
        Me.grpSicherheiten.TabStop = False
        Me.grpSicherheiten.Text = "Lieferant"
        '
        'txtFiBuKonto
        '
        Me.txtFiBuKonto.Location = New System.Drawing.Point(85, 22)
        Me.txtFiBuKonto.MaxLength = 12
        Me.txtFiBuKonto.Name = "txtFiBuKonto"
        Me.txtFiBuKonto.ReadOnly = True
        Me.txtFiBuKonto.Size = New System.Drawing.Size(135, 20)
        Me.txtFiBuKonto.EvrovanDataBoundProzentBox = False
        Me.txtFiBuKonto.EvrovanFormatEnabled = False
        Me.txtFiBuKonto.EvrovanFormatString = "#,##0.00"
        Me.txtFiBuKonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFiBuKonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFiBuKonto.EvrovanOnFocusTextSelected = False
        Me.txtFiBuKonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtFiBuKonto.EvrovanProzentText = "0,00000"
        Me.txtFiBuKonto.EvrovanSetDefaultValue = True
        Me.txtFiBuKonto.EvrovanWinContextMenuEnabled = True
        Me.txtFiBuKonto.TabIndex = 56
        '
        'chkBankeinzug
        '
        Me.chkBankeinzug.AutoSize = True
        Me.chkBankeinzug.Enabled = False
        Me.chkBankeinzug.Location = New System.Drawing.Point(85, 49)
        Me.chkBankeinzug.Name = "chkBankeinzug"
        Me.chkBankeinzug.Size = New System.Drawing.Size(15, 14)
        Me.chkBankeinzug.TabIndex = 59
        Me.chkBankeinzug.TabStop = False
        Me.chkBankeinzug.UseVisualStyleBackColor = True
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(14, 25)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(65, 17)
        Me.Label17.TabIndex = 58
        Me.Label17.Text = "FiBu-Konto"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(16, 48)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(63, 13)
        Me.Label16.TabIndex = 57
        Me.Label16.Text = "Bankeinzug"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpBetraege
        '
        Me.grpBetraege.Controls.Add(Me.txtRechBetragNetto)
        Me.grpBetraege.Controls.Add(Me.Label46)
        Me.grpBetraege.Controls.Add(Me.Label31)
        Me.grpBetraege.Controls.Add(Me.Label30)
        Me.grpBetraege.Controls.Add(Me.txtOPBetrag)
        Me.grpBetraege.Controls.Add(Me.Label29)
        Me.grpBetraege.Controls.Add(Me.txtZahlbetrag)
        Me.grpBetraege.Controls.Add(Me.Label28)
        Me.grpBetraege.Controls.Add(Me.txtGutschrift)
        Me.grpBetraege.Controls.Add(Me.Label27)
        Me.grpBetraege.Controls.Add(Me.txtMinderung)
        Me.grpBetraege.Controls.Add(Me.Label26)
        Me.grpBetraege.Controls.Add(Me.txtSkonto)
        Me.grpBetraege.Controls.Add(Me.Label25)
        Me.grpBetraege.Controls.Add(Me.txtRechBetrag)
        Me.grpBetraege.Controls.Add(Me.Label24)
        Me.grpBetraege.Location = New System.Drawing.Point(534, 36)
        Me.grpBetraege.Name = "grpBetraege"
        Me.grpBetraege.Size = New System.Drawing.Size(229, 221)
        Me.grpBetraege.TabIndex = 47
        Me.grpBetraege.TabStop = False
        Me.grpBetraege.Text = "Beträge"
        '
        'txtRechBetragNetto
        '
        Me.txtRechBetragNetto.Location = New System.Drawing.Point(91, 19)
        Me.txtRechBetragNetto.Name = "txtRechBetragNetto"
        Me.txtRechBetragNetto.ReadOnly = True
        Me.txtRechBetragNetto.Size = New System.Drawing.Size(118, 20)
        Me.txtRechBetragNetto.EvrovanDataBoundProzentBox = False
        Me.txtRechBetragNetto.EvrovanFormatEnabled = True
        Me.txtRechBetragNetto.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetragNetto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetragNetto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetragNetto.EvrovanOnFocusTextSelected = False
        Me.txtRechBetragNetto.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetragNetto.EvrovanProzentText = "0,00000"
        Me.txtRechBetragNetto.EvrovanSetDefaultValue = True
        Me.txtRechBetragNetto.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetragNetto.TabIndex = 21
        Me.txtRechBetragNetto.TabStop = False
        Me.txtRechBetragNetto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(15, 22)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(70, 18)
        Me.Label46.TabIndex = 20
        Me.Label46.Text = "Nettobetrag"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(9, 44)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(212, 1)
        Me.Label31.TabIndex = 13
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(9, 180)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(212, 1)
        Me.Label30.TabIndex = 12
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOPBetrag.Location = New System.Drawing.Point(91, 186)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.ReadOnly = True
        Me.txtOPBetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtOPBetrag.EvrovanDataBoundProzentBox = False
        Me.txtOPBetrag.EvrovanFormatEnabled = True
        Me.txtOPBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtOPBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOPBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOPBetrag.EvrovanOnFocusTextSelected = False
        Me.txtOPBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtOPBetrag.EvrovanProzentText = "0,00000"
        Me.txtOPBetrag.EvrovanSetDefaultValue = True
        Me.txtOPBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtOPBetrag.TabIndex = 11
        Me.txtOPBetrag.TabStop = False
        Me.txtOPBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(18, 188)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(67, 13)
        Me.Label29.TabIndex = 10
        Me.Label29.Text = "OP-Betrag"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtZahlbetrag
        '
        Me.txtZahlbetrag.Location = New System.Drawing.Point(91, 155)
        Me.txtZahlbetrag.Name = "txtZahlbetrag"
        Me.txtZahlbetrag.ReadOnly = True
        Me.txtZahlbetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtZahlbetrag.EvrovanDataBoundProzentBox = False
        Me.txtZahlbetrag.EvrovanFormatEnabled = True
        Me.txtZahlbetrag.EvrovanFormatString = "#,##0.00"
        Me.txtZahlbetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZahlbetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZahlbetrag.EvrovanOnFocusTextSelected = False
        Me.txtZahlbetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtZahlbetrag.EvrovanProzentText = "0,00000"
        Me.txtZahlbetrag.EvrovanSetDefaultValue = True
        Me.txtZahlbetrag.EvrovanWinContextMenuEnabled = True
        Me.txtZahlbetrag.TabIndex = 9
        Me.txtZahlbetrag.TabStop = False
        Me.txtZahlbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.Location = New System.Drawing.Point(9, 158)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(76, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "- Zahlbetrag"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(91, 129)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(118, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschrift.EvrovanOnFocusTextSelected = False
        Me.txtGutschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschrift.EvrovanProzentText = "0,00000"
        Me.txtGutschrift.EvrovanSetDefaultValue = True
        Me.txtGutschrift.EvrovanWinContextMenuEnabled = True
        Me.txtGutschrift.TabIndex = 7
        Me.txtGutschrift.TabStop = False
        Me.txtGutschrift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(6, 132)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(79, 13)
        Me.Label27.TabIndex = 6
        Me.Label27.Text = "- Gutschrift"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtMinderung
        '
        Me.txtMinderung.Location = New System.Drawing.Point(91, 103)
        Me.txtMinderung.Name = "txtMinderung"
        Me.txtMinderung.ReadOnly = True
        Me.txtMinderung.Size = New System.Drawing.Size(118, 20)
        Me.txtMinderung.EvrovanDataBoundProzentBox = False
        Me.txtMinderung.EvrovanFormatEnabled = True
        Me.txtMinderung.EvrovanFormatString = "#,##0.00"
        Me.txtMinderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMinderung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMinderung.EvrovanOnFocusTextSelected = False
        Me.txtMinderung.EvrovanProzentAusgabeAktivieren = False
        Me.txtMinderung.EvrovanProzentText = "0,00000"
        Me.txtMinderung.EvrovanSetDefaultValue = True
        Me.txtMinderung.EvrovanWinContextMenuEnabled = True
        Me.txtMinderung.TabIndex = 5
        Me.txtMinderung.TabStop = False
        Me.txtMinderung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(6, 106)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(79, 13)
        Me.Label26.TabIndex = 4
        Me.Label26.Text = "- Minderung"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(91, 77)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.ReadOnly = True
        Me.txtSkonto.Size = New System.Drawing.Size(118, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkonto.EvrovanOnFocusTextSelected = False
        Me.txtSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkonto.EvrovanProzentText = "0,00000"
        Me.txtSkonto.EvrovanSetDefaultValue = True
        Me.txtSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtSkonto.TabIndex = 3
        Me.txtSkonto.TabStop = False
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(9, 80)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(76, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Text = "- Skonto"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRechBetrag
        '
        Me.txtRechBetrag.Location = New System.Drawing.Point(91, 51)
        Me.txtRechBetrag.Name = "txtRechBetrag"
        Me.txtRechBetrag.ReadOnly = True
        Me.txtRechBetrag.Size = New System.Drawing.Size(118, 20)
        Me.txtRechBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRechBetrag.EvrovanFormatEnabled = True
        Me.txtRechBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRechBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechBetrag.EvrovanOnFocusTextSelected = False
        Me.txtRechBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechBetrag.EvrovanProzentText = "0,00000"
        Me.txtRechBetrag.EvrovanSetDefaultValue = True
        Me.txtRechBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtRechBetrag.TabIndex = 1
        Me.txtRechBetrag.TabStop = False
        Me.txtRechBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(15, 54)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(70, 13)
        Me.Label24.TabIndex = 0
        Me.Label24.Text = "Bruttobetrag"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = My.Resources.Resources.Maennle_MitEuro_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(777, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Kreditor"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailKreditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(775, 568)
        Me.Controls.Add(Me.grpBetraege)
        Me.Controls.Add(Me.grpSicherheiten)
        Me.Controls.Add(Me.grpBetrag)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnKreditorAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailKreditor"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Vorgang"
        CType(Me.bsPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.grpBetrag.ResumeLayout(False)
        Me.grpBetrag.PerformLayout()
        Me.grpSicherheiten.ResumeLayout(False)
        Me.grpSicherheiten.PerformLayout()
        Me.grpBetraege.ResumeLayout(False)
        Me.grpBetraege.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents btnKreditorAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsPositionen As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkZahlungGesperrt As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtSkontozielDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtSkontoziel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZahlzielDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtZahlziel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtBelegNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRechNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpBetrag As System.Windows.Forms.GroupBox
    Friend WithEvents grpSicherheiten As System.Windows.Forms.GroupBox
    Friend WithEvents grpBetraege As System.Windows.Forms.GroupBox
    Friend WithEvents txtRechBetragNetto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtOPBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtZahlbetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtGutschrift As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMinderung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txtRechBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents txtKST As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSachbearbeiter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtValutaDatum As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents txtFiBuKonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkBankeinzug As System.Windows.Forms.CheckBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtKommission As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSkontoSatzBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSkontoSatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtDruckwährung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUstSatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
End Class
