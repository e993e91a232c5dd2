<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailAdresse
    Inherits Basis.Forms.EvrovanForm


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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailAdresse))
        Me.grpSelektion = New Quatero.Controls.EvrovanGroupBox()
        Me.txtUserdef12 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef11 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef10 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef9 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef8 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef7 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef6 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef5 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef4 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtUserdef1 = New Quatero.Controls.EvrovanTextBox()
        Me.lblUserdef12Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef11Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef10Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef9Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef8Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef7Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef6Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef5Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef4Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef3Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef2Anzeige = New System.Windows.Forms.Label()
        Me.lblUserdef1Anzeige = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.lblUserdef12 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblUserdef11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblUserdef10 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.lblUserdef9 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblUserdef8 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblUserdef7 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblUserdef6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.lblUserdef5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblUserdef4 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUserdef3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblUserdef2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblUserdef1 = New System.Windows.Forms.Label()
        Me.btnAdresseAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.EvrovanGroupBox5 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtInterneBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtEMail = New Quatero.Controls.EvrovanTextBox()
        Me.txtMobil = New Quatero.Controls.EvrovanTextBox()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.txtTelefon = New Quatero.Controls.EvrovanTextBox()
        Me.lblEMailAnzeige = New System.Windows.Forms.Label()
        Me.lblMobilAnzeige = New System.Windows.Forms.Label()
        Me.lblFaxAnzeige = New System.Windows.Forms.Label()
        Me.lblTelefonAnzeige = New System.Windows.Forms.Label()
        Me.lblMobil = New System.Windows.Forms.Label()
        Me.lbleMail = New System.Windows.Forms.Label()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtPLZOrt = New Quatero.Controls.EvrovanTextBox()
        Me.txtStrasse = New Quatero.Controls.EvrovanTextBox()
        Me.txtZuHänden = New Quatero.Controls.EvrovanTextBox()
        Me.txtName3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtAnrede = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkMarkiert = New System.Windows.Forms.CheckBox()
        Me.lblLandPLZOrtAnzeige = New System.Windows.Forms.Label()
        Me.lblStrasseAnzeige = New System.Windows.Forms.Label()
        Me.lblZuHändenAnzeige = New System.Windows.Forms.Label()
        Me.lblName3Anzeige = New System.Windows.Forms.Label()
        Me.lblName2Anzeige = New System.Windows.Forms.Label()
        Me.lblName1Anzeige = New System.Windows.Forms.Label()
        Me.lblAnredeAnzeige = New System.Windows.Forms.Label()
        Me.lblName3 = New System.Windows.Forms.Label()
        Me.lblPLZOrt = New System.Windows.Forms.Label()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.lblzuHd = New System.Windows.Forms.Label()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtUntergruppe = New Quatero.Controls.EvrovanTextBox()
        Me.txtSuchname = New Quatero.Controls.EvrovanTextBox()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.picBoxBonität = New Quatero.Adressen.Allgemein.BonitätPictureBox()
        Me.lblSuchnameAnzeige = New System.Windows.Forms.Label()
        Me.lblUnterGruppeAnzeige = New System.Windows.Forms.Label()
        Me.lblNummerAnzeige = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox6 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtExterneBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.KdHeaderLabel1 = New Quatero.Kundendienst.KDHeaderLabel()
        Me.grpSelektion.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.EvrovanGroupBox5.SuspendLayout()
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.picBoxBonität, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox6.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSelektion
        '
        Me.grpSelektion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpSelektion.Controls.Add(Me.txtUserdef12)
        Me.grpSelektion.Controls.Add(Me.txtUserdef11)
        Me.grpSelektion.Controls.Add(Me.txtUserdef10)
        Me.grpSelektion.Controls.Add(Me.txtUserdef9)
        Me.grpSelektion.Controls.Add(Me.txtUserdef8)
        Me.grpSelektion.Controls.Add(Me.txtUserdef7)
        Me.grpSelektion.Controls.Add(Me.txtUserdef6)
        Me.grpSelektion.Controls.Add(Me.txtUserdef5)
        Me.grpSelektion.Controls.Add(Me.txtUserdef4)
        Me.grpSelektion.Controls.Add(Me.txtUserdef3)
        Me.grpSelektion.Controls.Add(Me.txtUserdef2)
        Me.grpSelektion.Controls.Add(Me.txtUserdef1)
        Me.grpSelektion.Controls.Add(Me.lblUserdef12Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef11Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef10Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef9Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef8Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef7Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef6Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef5Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef4Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef3Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef2Anzeige)
        Me.grpSelektion.Controls.Add(Me.lblUserdef1Anzeige)
        Me.grpSelektion.Controls.Add(Me.Label22)
        Me.grpSelektion.Controls.Add(Me.lblUserdef12)
        Me.grpSelektion.Controls.Add(Me.Label20)
        Me.grpSelektion.Controls.Add(Me.lblUserdef11)
        Me.grpSelektion.Controls.Add(Me.Label18)
        Me.grpSelektion.Controls.Add(Me.lblUserdef10)
        Me.grpSelektion.Controls.Add(Me.Label16)
        Me.grpSelektion.Controls.Add(Me.lblUserdef9)
        Me.grpSelektion.Controls.Add(Me.Label14)
        Me.grpSelektion.Controls.Add(Me.lblUserdef8)
        Me.grpSelektion.Controls.Add(Me.Label12)
        Me.grpSelektion.Controls.Add(Me.lblUserdef7)
        Me.grpSelektion.Controls.Add(Me.Label10)
        Me.grpSelektion.Controls.Add(Me.lblUserdef6)
        Me.grpSelektion.Controls.Add(Me.Label8)
        Me.grpSelektion.Controls.Add(Me.lblUserdef5)
        Me.grpSelektion.Controls.Add(Me.Label6)
        Me.grpSelektion.Controls.Add(Me.lblUserdef4)
        Me.grpSelektion.Controls.Add(Me.Label4)
        Me.grpSelektion.Controls.Add(Me.lblUserdef3)
        Me.grpSelektion.Controls.Add(Me.Label5)
        Me.grpSelektion.Controls.Add(Me.lblUserdef2)
        Me.grpSelektion.Controls.Add(Me.Label7)
        Me.grpSelektion.Controls.Add(Me.lblUserdef1)
        Me.grpSelektion.Location = New System.Drawing.Point(292, 3)
        Me.grpSelektion.Name = "grpSelektion"
        Me.TableLayoutPanel1.SetRowSpan(Me.grpSelektion, 3)
        Me.grpSelektion.Size = New System.Drawing.Size(283, 420)
        Me.grpSelektion.EvrovanScalingEnabled = True
        Me.grpSelektion.TabIndex = 2
        Me.grpSelektion.TabStop = False
        Me.grpSelektion.Text = "Selektionsfelder"
        '
        'txtUserdef12
        '
        Me.txtUserdef12.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef12.Location = New System.Drawing.Point(182, 337)
        Me.txtUserdef12.MaxLength = 2147483646
        Me.txtUserdef12.Name = "txtUserdef12"
        Me.txtUserdef12.ReadOnly = True
        Me.txtUserdef12.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef12.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef12.EvrovanDataBoundProzentBox = False
        Me.txtUserdef12.EvrovanFormatEnabled = False
        Me.txtUserdef12.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef12.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef12.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef12.EvrovanOnFocusTextSelected = False
        Me.txtUserdef12.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef12.EvrovanProzentText = "0,00000"
        Me.txtUserdef12.EvrovanSetDefaultValue = True
        Me.txtUserdef12.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef12.TabIndex = 83
        Me.txtUserdef12.TabStop = False
        '
        'txtUserdef11
        '
        Me.txtUserdef11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef11.Location = New System.Drawing.Point(182, 310)
        Me.txtUserdef11.MaxLength = 2147483646
        Me.txtUserdef11.Name = "txtUserdef11"
        Me.txtUserdef11.ReadOnly = True
        Me.txtUserdef11.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef11.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef11.EvrovanDataBoundProzentBox = False
        Me.txtUserdef11.EvrovanFormatEnabled = False
        Me.txtUserdef11.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef11.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef11.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef11.EvrovanOnFocusTextSelected = False
        Me.txtUserdef11.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef11.EvrovanProzentText = "0,00000"
        Me.txtUserdef11.EvrovanSetDefaultValue = True
        Me.txtUserdef11.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef11.TabIndex = 82
        Me.txtUserdef11.TabStop = False
        '
        'txtUserdef10
        '
        Me.txtUserdef10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef10.Location = New System.Drawing.Point(182, 283)
        Me.txtUserdef10.MaxLength = 2147483646
        Me.txtUserdef10.Name = "txtUserdef10"
        Me.txtUserdef10.ReadOnly = True
        Me.txtUserdef10.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef10.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef10.EvrovanDataBoundProzentBox = False
        Me.txtUserdef10.EvrovanFormatEnabled = False
        Me.txtUserdef10.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef10.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef10.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef10.EvrovanOnFocusTextSelected = False
        Me.txtUserdef10.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef10.EvrovanProzentText = "0,00000"
        Me.txtUserdef10.EvrovanSetDefaultValue = True
        Me.txtUserdef10.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef10.TabIndex = 81
        Me.txtUserdef10.TabStop = False
        '
        'txtUserdef9
        '
        Me.txtUserdef9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef9.Location = New System.Drawing.Point(182, 256)
        Me.txtUserdef9.MaxLength = 2147483646
        Me.txtUserdef9.Name = "txtUserdef9"
        Me.txtUserdef9.ReadOnly = True
        Me.txtUserdef9.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef9.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef9.EvrovanDataBoundProzentBox = False
        Me.txtUserdef9.EvrovanFormatEnabled = False
        Me.txtUserdef9.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef9.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef9.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef9.EvrovanOnFocusTextSelected = False
        Me.txtUserdef9.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef9.EvrovanProzentText = "0,00000"
        Me.txtUserdef9.EvrovanSetDefaultValue = True
        Me.txtUserdef9.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef9.TabIndex = 80
        Me.txtUserdef9.TabStop = False
        '
        'txtUserdef8
        '
        Me.txtUserdef8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef8.Location = New System.Drawing.Point(182, 229)
        Me.txtUserdef8.MaxLength = 2147483646
        Me.txtUserdef8.Name = "txtUserdef8"
        Me.txtUserdef8.ReadOnly = True
        Me.txtUserdef8.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef8.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef8.EvrovanDataBoundProzentBox = False
        Me.txtUserdef8.EvrovanFormatEnabled = False
        Me.txtUserdef8.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef8.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef8.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef8.EvrovanOnFocusTextSelected = False
        Me.txtUserdef8.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef8.EvrovanProzentText = "0,00000"
        Me.txtUserdef8.EvrovanSetDefaultValue = True
        Me.txtUserdef8.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef8.TabIndex = 79
        Me.txtUserdef8.TabStop = False
        '
        'txtUserdef7
        '
        Me.txtUserdef7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef7.Location = New System.Drawing.Point(182, 202)
        Me.txtUserdef7.MaxLength = 2147483646
        Me.txtUserdef7.Name = "txtUserdef7"
        Me.txtUserdef7.ReadOnly = True
        Me.txtUserdef7.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef7.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef7.EvrovanDataBoundProzentBox = False
        Me.txtUserdef7.EvrovanFormatEnabled = False
        Me.txtUserdef7.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef7.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef7.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef7.EvrovanOnFocusTextSelected = False
        Me.txtUserdef7.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef7.EvrovanProzentText = "0,00000"
        Me.txtUserdef7.EvrovanSetDefaultValue = True
        Me.txtUserdef7.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef7.TabIndex = 78
        Me.txtUserdef7.TabStop = False
        '
        'txtUserdef6
        '
        Me.txtUserdef6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef6.Location = New System.Drawing.Point(182, 175)
        Me.txtUserdef6.MaxLength = 2147483646
        Me.txtUserdef6.Name = "txtUserdef6"
        Me.txtUserdef6.ReadOnly = True
        Me.txtUserdef6.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef6.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef6.EvrovanDataBoundProzentBox = False
        Me.txtUserdef6.EvrovanFormatEnabled = False
        Me.txtUserdef6.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef6.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef6.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef6.EvrovanOnFocusTextSelected = False
        Me.txtUserdef6.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef6.EvrovanProzentText = "0,00000"
        Me.txtUserdef6.EvrovanSetDefaultValue = True
        Me.txtUserdef6.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef6.TabIndex = 77
        Me.txtUserdef6.TabStop = False
        '
        'txtUserdef5
        '
        Me.txtUserdef5.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef5.Location = New System.Drawing.Point(182, 148)
        Me.txtUserdef5.MaxLength = 2147483646
        Me.txtUserdef5.Name = "txtUserdef5"
        Me.txtUserdef5.ReadOnly = True
        Me.txtUserdef5.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef5.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef5.EvrovanDataBoundProzentBox = False
        Me.txtUserdef5.EvrovanFormatEnabled = False
        Me.txtUserdef5.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef5.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef5.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef5.EvrovanOnFocusTextSelected = False
        Me.txtUserdef5.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef5.EvrovanProzentText = "0,00000"
        Me.txtUserdef5.EvrovanSetDefaultValue = True
        Me.txtUserdef5.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef5.TabIndex = 76
        Me.txtUserdef5.TabStop = False
        '
        'txtUserdef4
        '
        Me.txtUserdef4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef4.Location = New System.Drawing.Point(182, 121)
        Me.txtUserdef4.MaxLength = 2147483646
        Me.txtUserdef4.Name = "txtUserdef4"
        Me.txtUserdef4.ReadOnly = True
        Me.txtUserdef4.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef4.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef4.EvrovanDataBoundProzentBox = False
        Me.txtUserdef4.EvrovanFormatEnabled = False
        Me.txtUserdef4.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef4.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef4.EvrovanOnFocusTextSelected = False
        Me.txtUserdef4.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef4.EvrovanProzentText = "0,00000"
        Me.txtUserdef4.EvrovanSetDefaultValue = True
        Me.txtUserdef4.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef4.TabIndex = 75
        Me.txtUserdef4.TabStop = False
        '
        'txtUserdef3
        '
        Me.txtUserdef3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef3.Location = New System.Drawing.Point(182, 94)
        Me.txtUserdef3.MaxLength = 2147483646
        Me.txtUserdef3.Name = "txtUserdef3"
        Me.txtUserdef3.ReadOnly = True
        Me.txtUserdef3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef3.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef3.EvrovanDataBoundProzentBox = False
        Me.txtUserdef3.EvrovanFormatEnabled = False
        Me.txtUserdef3.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef3.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef3.EvrovanOnFocusTextSelected = False
        Me.txtUserdef3.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef3.EvrovanProzentText = "0,00000"
        Me.txtUserdef3.EvrovanSetDefaultValue = True
        Me.txtUserdef3.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef3.TabIndex = 74
        Me.txtUserdef3.TabStop = False
        '
        'txtUserdef2
        '
        Me.txtUserdef2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef2.Location = New System.Drawing.Point(182, 67)
        Me.txtUserdef2.MaxLength = 2147483646
        Me.txtUserdef2.Name = "txtUserdef2"
        Me.txtUserdef2.ReadOnly = True
        Me.txtUserdef2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef2.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef2.EvrovanDataBoundProzentBox = False
        Me.txtUserdef2.EvrovanFormatEnabled = False
        Me.txtUserdef2.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef2.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef2.EvrovanOnFocusTextSelected = False
        Me.txtUserdef2.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef2.EvrovanProzentText = "0,00000"
        Me.txtUserdef2.EvrovanSetDefaultValue = True
        Me.txtUserdef2.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef2.TabIndex = 73
        Me.txtUserdef2.TabStop = False
        '
        'txtUserdef1
        '
        Me.txtUserdef1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUserdef1.Location = New System.Drawing.Point(182, 40)
        Me.txtUserdef1.MaxLength = 2147483646
        Me.txtUserdef1.Name = "txtUserdef1"
        Me.txtUserdef1.ReadOnly = True
        Me.txtUserdef1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUserdef1.Size = New System.Drawing.Size(70, 20)
        Me.txtUserdef1.EvrovanDataBoundProzentBox = False
        Me.txtUserdef1.EvrovanFormatEnabled = False
        Me.txtUserdef1.EvrovanFormatString = "#,##0.00"
        Me.txtUserdef1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUserdef1.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUserdef1.EvrovanOnFocusTextSelected = False
        Me.txtUserdef1.EvrovanProzentAusgabeAktivieren = False
        Me.txtUserdef1.EvrovanProzentText = "0,00000"
        Me.txtUserdef1.EvrovanSetDefaultValue = True
        Me.txtUserdef1.EvrovanWinContextMenuEnabled = True
        Me.txtUserdef1.TabIndex = 72
        Me.txtUserdef1.TabStop = False
        '
        'lblUserdef12Anzeige
        '
        Me.lblUserdef12Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef12Anzeige.Location = New System.Drawing.Point(182, 340)
        Me.lblUserdef12Anzeige.Name = "lblUserdef12Anzeige"
        Me.lblUserdef12Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef12Anzeige.TabIndex = 71
        '
        'lblUserdef11Anzeige
        '
        Me.lblUserdef11Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef11Anzeige.Location = New System.Drawing.Point(182, 313)
        Me.lblUserdef11Anzeige.Name = "lblUserdef11Anzeige"
        Me.lblUserdef11Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef11Anzeige.TabIndex = 70
        '
        'lblUserdef10Anzeige
        '
        Me.lblUserdef10Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef10Anzeige.Location = New System.Drawing.Point(182, 286)
        Me.lblUserdef10Anzeige.Name = "lblUserdef10Anzeige"
        Me.lblUserdef10Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef10Anzeige.TabIndex = 69
        '
        'lblUserdef9Anzeige
        '
        Me.lblUserdef9Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef9Anzeige.Location = New System.Drawing.Point(182, 259)
        Me.lblUserdef9Anzeige.Name = "lblUserdef9Anzeige"
        Me.lblUserdef9Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef9Anzeige.TabIndex = 68
        '
        'lblUserdef8Anzeige
        '
        Me.lblUserdef8Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef8Anzeige.Location = New System.Drawing.Point(182, 232)
        Me.lblUserdef8Anzeige.Name = "lblUserdef8Anzeige"
        Me.lblUserdef8Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef8Anzeige.TabIndex = 67
        '
        'lblUserdef7Anzeige
        '
        Me.lblUserdef7Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef7Anzeige.Location = New System.Drawing.Point(182, 205)
        Me.lblUserdef7Anzeige.Name = "lblUserdef7Anzeige"
        Me.lblUserdef7Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef7Anzeige.TabIndex = 66
        '
        'lblUserdef6Anzeige
        '
        Me.lblUserdef6Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef6Anzeige.Location = New System.Drawing.Point(182, 178)
        Me.lblUserdef6Anzeige.Name = "lblUserdef6Anzeige"
        Me.lblUserdef6Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef6Anzeige.TabIndex = 65
        '
        'lblUserdef5Anzeige
        '
        Me.lblUserdef5Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef5Anzeige.Location = New System.Drawing.Point(182, 151)
        Me.lblUserdef5Anzeige.Name = "lblUserdef5Anzeige"
        Me.lblUserdef5Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef5Anzeige.TabIndex = 64
        '
        'lblUserdef4Anzeige
        '
        Me.lblUserdef4Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef4Anzeige.Location = New System.Drawing.Point(182, 124)
        Me.lblUserdef4Anzeige.Name = "lblUserdef4Anzeige"
        Me.lblUserdef4Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef4Anzeige.TabIndex = 63
        '
        'lblUserdef3Anzeige
        '
        Me.lblUserdef3Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef3Anzeige.Location = New System.Drawing.Point(182, 97)
        Me.lblUserdef3Anzeige.Name = "lblUserdef3Anzeige"
        Me.lblUserdef3Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef3Anzeige.TabIndex = 62
        '
        'lblUserdef2Anzeige
        '
        Me.lblUserdef2Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef2Anzeige.Location = New System.Drawing.Point(182, 70)
        Me.lblUserdef2Anzeige.Name = "lblUserdef2Anzeige"
        Me.lblUserdef2Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef2Anzeige.TabIndex = 61
        '
        'lblUserdef1Anzeige
        '
        Me.lblUserdef1Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUserdef1Anzeige.Location = New System.Drawing.Point(182, 43)
        Me.lblUserdef1Anzeige.Name = "lblUserdef1Anzeige"
        Me.lblUserdef1Anzeige.Size = New System.Drawing.Size(84, 18)
        Me.lblUserdef1Anzeige.TabIndex = 60
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(12, 340)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(19, 13)
        Me.Label22.TabIndex = 59
        Me.Label22.Text = "12"
        '
        'lblUserdef12
        '
        Me.lblUserdef12.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef12.Location = New System.Drawing.Point(43, 340)
        Me.lblUserdef12.Name = "lblUserdef12"
        Me.lblUserdef12.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef12.TabIndex = 58
        Me.lblUserdef12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 313)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(19, 13)
        Me.Label20.TabIndex = 57
        Me.Label20.Text = "11"
        '
        'lblUserdef11
        '
        Me.lblUserdef11.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef11.Location = New System.Drawing.Point(43, 313)
        Me.lblUserdef11.Name = "lblUserdef11"
        Me.lblUserdef11.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef11.TabIndex = 56
        Me.lblUserdef11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(12, 286)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(19, 13)
        Me.Label18.TabIndex = 55
        Me.Label18.Text = "10"
        '
        'lblUserdef10
        '
        Me.lblUserdef10.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef10.Location = New System.Drawing.Point(43, 286)
        Me.lblUserdef10.Name = "lblUserdef10"
        Me.lblUserdef10.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef10.TabIndex = 54
        Me.lblUserdef10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(12, 259)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 53
        Me.Label16.Text = "9"
        '
        'lblUserdef9
        '
        Me.lblUserdef9.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef9.Location = New System.Drawing.Point(43, 259)
        Me.lblUserdef9.Name = "lblUserdef9"
        Me.lblUserdef9.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef9.TabIndex = 52
        Me.lblUserdef9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(12, 232)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(13, 13)
        Me.Label14.TabIndex = 51
        Me.Label14.Text = "8"
        '
        'lblUserdef8
        '
        Me.lblUserdef8.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef8.Location = New System.Drawing.Point(43, 232)
        Me.lblUserdef8.Name = "lblUserdef8"
        Me.lblUserdef8.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef8.TabIndex = 50
        Me.lblUserdef8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(12, 205)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(13, 13)
        Me.Label12.TabIndex = 49
        Me.Label12.Text = "7"
        '
        'lblUserdef7
        '
        Me.lblUserdef7.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef7.Location = New System.Drawing.Point(43, 205)
        Me.lblUserdef7.Name = "lblUserdef7"
        Me.lblUserdef7.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef7.TabIndex = 48
        Me.lblUserdef7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 178)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(13, 13)
        Me.Label10.TabIndex = 47
        Me.Label10.Text = "6"
        '
        'lblUserdef6
        '
        Me.lblUserdef6.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef6.Location = New System.Drawing.Point(43, 178)
        Me.lblUserdef6.Name = "lblUserdef6"
        Me.lblUserdef6.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef6.TabIndex = 46
        Me.lblUserdef6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(12, 151)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 45
        Me.Label8.Text = "5"
        '
        'lblUserdef5
        '
        Me.lblUserdef5.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef5.Location = New System.Drawing.Point(43, 151)
        Me.lblUserdef5.Name = "lblUserdef5"
        Me.lblUserdef5.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef5.TabIndex = 44
        Me.lblUserdef5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 124)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "4"
        '
        'lblUserdef4
        '
        Me.lblUserdef4.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef4.Location = New System.Drawing.Point(43, 124)
        Me.lblUserdef4.Name = "lblUserdef4"
        Me.lblUserdef4.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef4.TabIndex = 42
        Me.lblUserdef4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 41
        Me.Label4.Text = "3"
        '
        'lblUserdef3
        '
        Me.lblUserdef3.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef3.Location = New System.Drawing.Point(43, 97)
        Me.lblUserdef3.Name = "lblUserdef3"
        Me.lblUserdef3.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef3.TabIndex = 40
        Me.lblUserdef3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 70)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 39
        Me.Label5.Text = "2"
        '
        'lblUserdef2
        '
        Me.lblUserdef2.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef2.Location = New System.Drawing.Point(43, 70)
        Me.lblUserdef2.Name = "lblUserdef2"
        Me.lblUserdef2.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef2.TabIndex = 38
        Me.lblUserdef2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 43)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 37
        Me.Label7.Text = "1"
        '
        'lblUserdef1
        '
        Me.lblUserdef1.BackColor = System.Drawing.Color.Transparent
        Me.lblUserdef1.Location = New System.Drawing.Point(43, 43)
        Me.lblUserdef1.Name = "lblUserdef1"
        Me.lblUserdef1.Size = New System.Drawing.Size(133, 18)
        Me.lblUserdef1.TabIndex = 36
        Me.lblUserdef1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAdresseAnzeigen
        '
        Me.btnAdresseAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAdresseAnzeigen.Image = CType(resources.GetObject("btnAdresseAnzeigen.Image"), System.Drawing.Image)
        Me.btnAdresseAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdresseAnzeigen.Location = New System.Drawing.Point(12, 554)
        Me.btnAdresseAnzeigen.Name = "btnAdresseAnzeigen"
        Me.btnAdresseAnzeigen.Size = New System.Drawing.Size(146, 32)
        Me.btnAdresseAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdresseAnzeigen.EvrovanClickOnEnter = False
        Me.btnAdresseAnzeigen.EvrovanImageKey = "Adressen"
        Me.btnAdresseAnzeigen.TabIndex = 5
        Me.btnAdresseAnzeigen.Text = "Adresse anzeigen"
        Me.btnAdresseAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAdresseAnzeigen.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.grpSelektion, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox5, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox4, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.EvrovanGroupBox6, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 33)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 4
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 215.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 136.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(578, 515)
        Me.TableLayoutPanel1.TabIndex = 9
        '
        'EvrovanGroupBox5
        '
        Me.EvrovanGroupBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox5.Controls.Add(Me.txtInterneBemerkung)
        Me.EvrovanGroupBox5.Location = New System.Drawing.Point(3, 429)
        Me.EvrovanGroupBox5.Name = "EvrovanGroupBox5"
        Me.EvrovanGroupBox5.Size = New System.Drawing.Size(283, 83)
        Me.EvrovanGroupBox5.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox5.TabIndex = 10
        Me.EvrovanGroupBox5.TabStop = False
        Me.EvrovanGroupBox5.Text = "Interne Bemerkung"
        '
        'txtInterneBemerkung
        '
        Me.txtInterneBemerkung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInterneBemerkung.Location = New System.Drawing.Point(6, 19)
        Me.txtInterneBemerkung.MaxLength = 2147483646
        Me.txtInterneBemerkung.Multiline = True
        Me.txtInterneBemerkung.Name = "txtInterneBemerkung"
        Me.txtInterneBemerkung.ReadOnly = True
        Me.txtInterneBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInterneBemerkung.Size = New System.Drawing.Size(271, 58)
        Me.txtInterneBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtInterneBemerkung.EvrovanFormatEnabled = False
        Me.txtInterneBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtInterneBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtInterneBemerkung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtInterneBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtInterneBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtInterneBemerkung.EvrovanProzentText = "0,00000"
        Me.txtInterneBemerkung.EvrovanSetDefaultValue = True
        Me.txtInterneBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtInterneBemerkung.TabIndex = 31
        Me.txtInterneBemerkung.TabStop = False
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtEMail)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtMobil)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtFax)
        Me.EvrovanGroupBox4.Controls.Add(Me.txtTelefon)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblEMailAnzeige)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblMobilAnzeige)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblFaxAnzeige)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblTelefonAnzeige)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblMobil)
        Me.EvrovanGroupBox4.Controls.Add(Me.lbleMail)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblFax)
        Me.EvrovanGroupBox4.Controls.Add(Me.lblTel)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(3, 293)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(283, 130)
        Me.EvrovanGroupBox4.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox4.TabIndex = 9
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Kontakt"
        '
        'txtEMail
        '
        Me.txtEMail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEMail.Location = New System.Drawing.Point(85, 101)
        Me.txtEMail.MaxLength = 2147483646
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.ReadOnly = True
        Me.txtEMail.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtEMail.Size = New System.Drawing.Size(167, 20)
        Me.txtEMail.EvrovanDataBoundProzentBox = False
        Me.txtEMail.EvrovanFormatEnabled = False
        Me.txtEMail.EvrovanFormatString = "#,##0.00"
        Me.txtEMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtEMail.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtEMail.EvrovanOnFocusTextSelected = False
        Me.txtEMail.EvrovanProzentAusgabeAktivieren = False
        Me.txtEMail.EvrovanProzentText = "0,00000"
        Me.txtEMail.EvrovanSetDefaultValue = True
        Me.txtEMail.EvrovanWinContextMenuEnabled = True
        Me.txtEMail.TabIndex = 84
        Me.txtEMail.TabStop = False
        '
        'txtMobil
        '
        Me.txtMobil.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMobil.Location = New System.Drawing.Point(85, 75)
        Me.txtMobil.MaxLength = 2147483646
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.ReadOnly = True
        Me.txtMobil.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMobil.Size = New System.Drawing.Size(167, 20)
        Me.txtMobil.EvrovanDataBoundProzentBox = False
        Me.txtMobil.EvrovanFormatEnabled = False
        Me.txtMobil.EvrovanFormatString = "#,##0.00"
        Me.txtMobil.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtMobil.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtMobil.EvrovanOnFocusTextSelected = False
        Me.txtMobil.EvrovanProzentAusgabeAktivieren = False
        Me.txtMobil.EvrovanProzentText = "0,00000"
        Me.txtMobil.EvrovanSetDefaultValue = True
        Me.txtMobil.EvrovanWinContextMenuEnabled = True
        Me.txtMobil.TabIndex = 83
        Me.txtMobil.TabStop = False
        '
        'txtFax
        '
        Me.txtFax.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFax.Location = New System.Drawing.Point(85, 49)
        Me.txtFax.MaxLength = 2147483646
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtFax.Size = New System.Drawing.Size(167, 20)
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = True
        Me.txtFax.TabIndex = 82
        Me.txtFax.TabStop = False
        '
        'txtTelefon
        '
        Me.txtTelefon.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTelefon.Location = New System.Drawing.Point(85, 23)
        Me.txtTelefon.MaxLength = 2147483646
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.ReadOnly = True
        Me.txtTelefon.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtTelefon.Size = New System.Drawing.Size(167, 20)
        Me.txtTelefon.EvrovanDataBoundProzentBox = False
        Me.txtTelefon.EvrovanFormatEnabled = False
        Me.txtTelefon.EvrovanFormatString = "#,##0.00"
        Me.txtTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTelefon.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtTelefon.EvrovanOnFocusTextSelected = False
        Me.txtTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.txtTelefon.EvrovanProzentText = "0,00000"
        Me.txtTelefon.EvrovanSetDefaultValue = True
        Me.txtTelefon.EvrovanWinContextMenuEnabled = True
        Me.txtTelefon.TabIndex = 81
        Me.txtTelefon.TabStop = False
        '
        'lblEMailAnzeige
        '
        Me.lblEMailAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblEMailAnzeige.Location = New System.Drawing.Point(85, 104)
        Me.lblEMailAnzeige.Name = "lblEMailAnzeige"
        Me.lblEMailAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblEMailAnzeige.TabIndex = 41
        Me.lblEMailAnzeige.Text = "[EMail]"
        '
        'lblMobilAnzeige
        '
        Me.lblMobilAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMobilAnzeige.Location = New System.Drawing.Point(85, 78)
        Me.lblMobilAnzeige.Name = "lblMobilAnzeige"
        Me.lblMobilAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblMobilAnzeige.TabIndex = 40
        Me.lblMobilAnzeige.Text = "[Mobil]"
        '
        'lblFaxAnzeige
        '
        Me.lblFaxAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFaxAnzeige.Location = New System.Drawing.Point(85, 52)
        Me.lblFaxAnzeige.Name = "lblFaxAnzeige"
        Me.lblFaxAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblFaxAnzeige.TabIndex = 39
        Me.lblFaxAnzeige.Text = "[Fax]"
        '
        'lblTelefonAnzeige
        '
        Me.lblTelefonAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTelefonAnzeige.Location = New System.Drawing.Point(85, 26)
        Me.lblTelefonAnzeige.Name = "lblTelefonAnzeige"
        Me.lblTelefonAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblTelefonAnzeige.TabIndex = 38
        Me.lblTelefonAnzeige.Text = "[Telefon]"
        '
        'lblMobil
        '
        Me.lblMobil.Location = New System.Drawing.Point(39, 78)
        Me.lblMobil.Name = "lblMobil"
        Me.lblMobil.Size = New System.Drawing.Size(37, 13)
        Me.lblMobil.TabIndex = 36
        Me.lblMobil.Text = "Mobil"
        Me.lblMobil.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lbleMail
        '
        Me.lbleMail.Location = New System.Drawing.Point(35, 104)
        Me.lbleMail.Name = "lbleMail"
        Me.lbleMail.Size = New System.Drawing.Size(41, 13)
        Me.lbleMail.TabIndex = 35
        Me.lbleMail.Text = "E-Mail"
        Me.lbleMail.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(47, 52)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(29, 13)
        Me.lblFax.TabIndex = 34
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(28, 26)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(48, 13)
        Me.lblTel.TabIndex = 33
        Me.lblTel.Text = "Telefon"
        Me.lblTel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtPLZOrt)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtStrasse)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtZuHänden)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName3)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName2)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtName1)
        Me.EvrovanGroupBox3.Controls.Add(Me.txtAnrede)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox3.Controls.Add(Me.chkMarkiert)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblLandPLZOrtAnzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblStrasseAnzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblZuHändenAnzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName3Anzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName2Anzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName1Anzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblAnredeAnzeige)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName3)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblPLZOrt)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblStraße)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblzuHd)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName2)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblName1)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblAnrede)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(3, 78)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(283, 209)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 8
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Anschrift"
        '
        'txtPLZOrt
        '
        Me.txtPLZOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPLZOrt.Location = New System.Drawing.Point(85, 178)
        Me.txtPLZOrt.MaxLength = 2147483646
        Me.txtPLZOrt.Name = "txtPLZOrt"
        Me.txtPLZOrt.ReadOnly = True
        Me.txtPLZOrt.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPLZOrt.Size = New System.Drawing.Size(167, 20)
        Me.txtPLZOrt.EvrovanDataBoundProzentBox = False
        Me.txtPLZOrt.EvrovanFormatEnabled = False
        Me.txtPLZOrt.EvrovanFormatString = "#,##0.00"
        Me.txtPLZOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZOrt.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtPLZOrt.EvrovanOnFocusTextSelected = False
        Me.txtPLZOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZOrt.EvrovanProzentText = "0,00000"
        Me.txtPLZOrt.EvrovanSetDefaultValue = True
        Me.txtPLZOrt.EvrovanWinContextMenuEnabled = True
        Me.txtPLZOrt.TabIndex = 80
        Me.txtPLZOrt.TabStop = False
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStrasse.Location = New System.Drawing.Point(85, 152)
        Me.txtStrasse.MaxLength = 2147483646
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.ReadOnly = True
        Me.txtStrasse.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtStrasse.Size = New System.Drawing.Size(167, 20)
        Me.txtStrasse.EvrovanDataBoundProzentBox = False
        Me.txtStrasse.EvrovanFormatEnabled = False
        Me.txtStrasse.EvrovanFormatString = "#,##0.00"
        Me.txtStrasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStrasse.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtStrasse.EvrovanOnFocusTextSelected = False
        Me.txtStrasse.EvrovanProzentAusgabeAktivieren = False
        Me.txtStrasse.EvrovanProzentText = "0,00000"
        Me.txtStrasse.EvrovanSetDefaultValue = True
        Me.txtStrasse.EvrovanWinContextMenuEnabled = True
        Me.txtStrasse.TabIndex = 79
        Me.txtStrasse.TabStop = False
        '
        'txtZuHänden
        '
        Me.txtZuHänden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZuHänden.Location = New System.Drawing.Point(85, 127)
        Me.txtZuHänden.MaxLength = 2147483646
        Me.txtZuHänden.Name = "txtZuHänden"
        Me.txtZuHänden.ReadOnly = True
        Me.txtZuHänden.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtZuHänden.Size = New System.Drawing.Size(167, 20)
        Me.txtZuHänden.EvrovanDataBoundProzentBox = False
        Me.txtZuHänden.EvrovanFormatEnabled = False
        Me.txtZuHänden.EvrovanFormatString = "#,##0.00"
        Me.txtZuHänden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZuHänden.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtZuHänden.EvrovanOnFocusTextSelected = False
        Me.txtZuHänden.EvrovanProzentAusgabeAktivieren = False
        Me.txtZuHänden.EvrovanProzentText = "0,00000"
        Me.txtZuHänden.EvrovanSetDefaultValue = True
        Me.txtZuHänden.EvrovanWinContextMenuEnabled = True
        Me.txtZuHänden.TabIndex = 78
        Me.txtZuHänden.TabStop = False
        '
        'txtName3
        '
        Me.txtName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName3.Location = New System.Drawing.Point(85, 100)
        Me.txtName3.MaxLength = 2147483646
        Me.txtName3.Name = "txtName3"
        Me.txtName3.ReadOnly = True
        Me.txtName3.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName3.Size = New System.Drawing.Size(167, 20)
        Me.txtName3.EvrovanDataBoundProzentBox = False
        Me.txtName3.EvrovanFormatEnabled = False
        Me.txtName3.EvrovanFormatString = "#,##0.00"
        Me.txtName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName3.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName3.EvrovanOnFocusTextSelected = False
        Me.txtName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtName3.EvrovanProzentText = "0,00000"
        Me.txtName3.EvrovanSetDefaultValue = True
        Me.txtName3.EvrovanWinContextMenuEnabled = True
        Me.txtName3.TabIndex = 77
        Me.txtName3.TabStop = False
        '
        'txtName2
        '
        Me.txtName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName2.Location = New System.Drawing.Point(85, 75)
        Me.txtName2.MaxLength = 2147483646
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName2.Size = New System.Drawing.Size(167, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        Me.txtName2.TabIndex = 76
        Me.txtName2.TabStop = False
        '
        'txtName1
        '
        Me.txtName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName1.Location = New System.Drawing.Point(85, 49)
        Me.txtName1.MaxLength = 2147483646
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtName1.Size = New System.Drawing.Size(167, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 75
        Me.txtName1.TabStop = False
        '
        'txtAnrede
        '
        Me.txtAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnrede.Location = New System.Drawing.Point(85, 22)
        Me.txtAnrede.MaxLength = 2147483646
        Me.txtAnrede.Name = "txtAnrede"
        Me.txtAnrede.ReadOnly = True
        Me.txtAnrede.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAnrede.Size = New System.Drawing.Size(46, 20)
        Me.txtAnrede.EvrovanDataBoundProzentBox = False
        Me.txtAnrede.EvrovanFormatEnabled = False
        Me.txtAnrede.EvrovanFormatString = "#,##0.00"
        Me.txtAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAnrede.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtAnrede.EvrovanOnFocusTextSelected = False
        Me.txtAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnrede.EvrovanProzentText = "0,00000"
        Me.txtAnrede.EvrovanSetDefaultValue = True
        Me.txtAnrede.EvrovanWinContextMenuEnabled = True
        Me.txtAnrede.TabIndex = 74
        Me.txtAnrede.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Location = New System.Drawing.Point(137, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 45
        Me.Label3.Text = "Markiert"
        '
        'chkMarkiert
        '
        Me.chkMarkiert.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkMarkiert.Enabled = False
        Me.chkMarkiert.Location = New System.Drawing.Point(192, 25)
        Me.chkMarkiert.Name = "chkMarkiert"
        Me.chkMarkiert.Size = New System.Drawing.Size(15, 14)
        Me.chkMarkiert.TabIndex = 44
        Me.chkMarkiert.UseVisualStyleBackColor = True
        '
        'lblLandPLZOrtAnzeige
        '
        Me.lblLandPLZOrtAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblLandPLZOrtAnzeige.Location = New System.Drawing.Point(85, 181)
        Me.lblLandPLZOrtAnzeige.Name = "lblLandPLZOrtAnzeige"
        Me.lblLandPLZOrtAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblLandPLZOrtAnzeige.TabIndex = 43
        Me.lblLandPLZOrtAnzeige.Text = "[Land PLZ Ort]"
        '
        'lblStrasseAnzeige
        '
        Me.lblStrasseAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStrasseAnzeige.Location = New System.Drawing.Point(85, 155)
        Me.lblStrasseAnzeige.Name = "lblStrasseAnzeige"
        Me.lblStrasseAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblStrasseAnzeige.TabIndex = 42
        Me.lblStrasseAnzeige.Text = "[Strasse]"
        '
        'lblZuHändenAnzeige
        '
        Me.lblZuHändenAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZuHändenAnzeige.Location = New System.Drawing.Point(85, 130)
        Me.lblZuHändenAnzeige.Name = "lblZuHändenAnzeige"
        Me.lblZuHändenAnzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblZuHändenAnzeige.TabIndex = 41
        Me.lblZuHändenAnzeige.Text = "[ZuHänden]"
        '
        'lblName3Anzeige
        '
        Me.lblName3Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName3Anzeige.Location = New System.Drawing.Point(85, 103)
        Me.lblName3Anzeige.Name = "lblName3Anzeige"
        Me.lblName3Anzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblName3Anzeige.TabIndex = 40
        Me.lblName3Anzeige.Text = "[Name3]"
        '
        'lblName2Anzeige
        '
        Me.lblName2Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName2Anzeige.Location = New System.Drawing.Point(85, 78)
        Me.lblName2Anzeige.Name = "lblName2Anzeige"
        Me.lblName2Anzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblName2Anzeige.TabIndex = 39
        Me.lblName2Anzeige.Text = "[Name2]"
        '
        'lblName1Anzeige
        '
        Me.lblName1Anzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblName1Anzeige.Location = New System.Drawing.Point(85, 52)
        Me.lblName1Anzeige.Name = "lblName1Anzeige"
        Me.lblName1Anzeige.Size = New System.Drawing.Size(182, 13)
        Me.lblName1Anzeige.TabIndex = 38
        Me.lblName1Anzeige.Text = "[Name1]"
        '
        'lblAnredeAnzeige
        '
        Me.lblAnredeAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAnredeAnzeige.Location = New System.Drawing.Point(85, 25)
        Me.lblAnredeAnzeige.Name = "lblAnredeAnzeige"
        Me.lblAnredeAnzeige.Size = New System.Drawing.Size(60, 13)
        Me.lblAnredeAnzeige.TabIndex = 37
        Me.lblAnredeAnzeige.Text = "[Anrede]"
        '
        'lblName3
        '
        Me.lblName3.Location = New System.Drawing.Point(7, 103)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(69, 13)
        Me.lblName3.TabIndex = 35
        Me.lblName3.Text = "Name 3"
        Me.lblName3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPLZOrt
        '
        Me.lblPLZOrt.Location = New System.Drawing.Point(7, 181)
        Me.lblPLZOrt.Name = "lblPLZOrt"
        Me.lblPLZOrt.Size = New System.Drawing.Size(69, 13)
        Me.lblPLZOrt.TabIndex = 34
        Me.lblPLZOrt.Text = "PLZ Ort"
        Me.lblPLZOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(13, 155)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(63, 13)
        Me.lblStraße.TabIndex = 33
        Me.lblStraße.Text = "Straße"
        Me.lblStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblzuHd
        '
        Me.lblzuHd.Location = New System.Drawing.Point(16, 130)
        Me.lblzuHd.Name = "lblzuHd"
        Me.lblzuHd.Size = New System.Drawing.Size(60, 13)
        Me.lblzuHd.TabIndex = 32
        Me.lblzuHd.Text = "zu Hd"
        Me.lblzuHd.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(7, 78)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(69, 13)
        Me.lblName2.TabIndex = 31
        Me.lblName2.Text = "Name 2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(7, 52)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(69, 13)
        Me.lblName1.TabIndex = 30
        Me.lblName1.Text = "Name 1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(10, 25)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(66, 13)
        Me.lblAnrede.TabIndex = 29
        Me.lblAnrede.Text = "Anrede"
        Me.lblAnrede.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtUntergruppe)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtSuchname)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtNummer)
        Me.EvrovanGroupBox1.Controls.Add(Me.picBoxBonität)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblSuchnameAnzeige)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblUnterGruppeAnzeige)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblNummerAnzeige)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(283, 69)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 7
        Me.EvrovanGroupBox1.TabStop = False
        '
        'txtUntergruppe
        '
        Me.txtUntergruppe.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtUntergruppe.Location = New System.Drawing.Point(137, 13)
        Me.txtUntergruppe.MaxLength = 2147483646
        Me.txtUntergruppe.Name = "txtUntergruppe"
        Me.txtUntergruppe.ReadOnly = True
        Me.txtUntergruppe.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtUntergruppe.Size = New System.Drawing.Size(115, 20)
        Me.txtUntergruppe.EvrovanDataBoundProzentBox = False
        Me.txtUntergruppe.EvrovanFormatEnabled = False
        Me.txtUntergruppe.EvrovanFormatString = "#,##0.00"
        Me.txtUntergruppe.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUntergruppe.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtUntergruppe.EvrovanOnFocusTextSelected = False
        Me.txtUntergruppe.EvrovanProzentAusgabeAktivieren = False
        Me.txtUntergruppe.EvrovanProzentText = "0,00000"
        Me.txtUntergruppe.EvrovanSetDefaultValue = True
        Me.txtUntergruppe.EvrovanWinContextMenuEnabled = True
        Me.txtUntergruppe.TabIndex = 75
        Me.txtUntergruppe.TabStop = False
        '
        'txtSuchname
        '
        Me.txtSuchname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchname.Location = New System.Drawing.Point(85, 40)
        Me.txtSuchname.MaxLength = 2147483646
        Me.txtSuchname.Name = "txtSuchname"
        Me.txtSuchname.ReadOnly = True
        Me.txtSuchname.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSuchname.Size = New System.Drawing.Size(167, 20)
        Me.txtSuchname.EvrovanDataBoundProzentBox = False
        Me.txtSuchname.EvrovanFormatEnabled = False
        Me.txtSuchname.EvrovanFormatString = "#,##0.00"
        Me.txtSuchname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchname.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtSuchname.EvrovanOnFocusTextSelected = False
        Me.txtSuchname.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchname.EvrovanProzentText = "0,00000"
        Me.txtSuchname.EvrovanSetDefaultValue = True
        Me.txtSuchname.EvrovanWinContextMenuEnabled = True
        Me.txtSuchname.TabIndex = 74
        Me.txtSuchname.TabStop = False
        '
        'txtNummer
        '
        Me.txtNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNummer.Location = New System.Drawing.Point(85, 13)
        Me.txtNummer.MaxLength = 2147483646
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNummer.Size = New System.Drawing.Size(46, 20)
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtNummer.EvrovanOnFocusTextSelected = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.EvrovanSetDefaultValue = True
        Me.txtNummer.EvrovanWinContextMenuEnabled = True
        Me.txtNummer.TabIndex = 73
        Me.txtNummer.TabStop = False
        '
        'picBoxBonität
        '
        Me.picBoxBonität.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBoxBonität.Bonität = 0
        Me.picBoxBonität.Location = New System.Drawing.Point(258, 13)
        Me.picBoxBonität.Name = "picBoxBonität"
        Me.picBoxBonität.Size = New System.Drawing.Size(20, 20)
        Me.picBoxBonität.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picBoxBonität.TabIndex = 37
        Me.picBoxBonität.TabStop = False
        '
        'lblSuchnameAnzeige
        '
        Me.lblSuchnameAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSuchnameAnzeige.Location = New System.Drawing.Point(85, 43)
        Me.lblSuchnameAnzeige.Name = "lblSuchnameAnzeige"
        Me.lblSuchnameAnzeige.Size = New System.Drawing.Size(193, 13)
        Me.lblSuchnameAnzeige.TabIndex = 36
        Me.lblSuchnameAnzeige.Text = "[Suchname]"
        '
        'lblUnterGruppeAnzeige
        '
        Me.lblUnterGruppeAnzeige.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUnterGruppeAnzeige.Location = New System.Drawing.Point(151, 16)
        Me.lblUnterGruppeAnzeige.Name = "lblUnterGruppeAnzeige"
        Me.lblUnterGruppeAnzeige.Size = New System.Drawing.Size(101, 13)
        Me.lblUnterGruppeAnzeige.TabIndex = 35
        Me.lblUnterGruppeAnzeige.Text = "[UnterGruppe]"
        '
        'lblNummerAnzeige
        '
        Me.lblNummerAnzeige.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNummerAnzeige.Location = New System.Drawing.Point(85, 16)
        Me.lblNummerAnzeige.Name = "lblNummerAnzeige"
        Me.lblNummerAnzeige.Size = New System.Drawing.Size(60, 13)
        Me.lblNummerAnzeige.TabIndex = 34
        Me.lblNummerAnzeige.Text = "[Nummer]"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 43)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Suchname"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(7, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Nummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox6
        '
        Me.EvrovanGroupBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox6.Controls.Add(Me.txtExterneBemerkung)
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(292, 429)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(283, 83)
        Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox6.TabIndex = 11
        Me.EvrovanGroupBox6.TabStop = False
        Me.EvrovanGroupBox6.Text = "Externe Bemerkung"
        '
        'txtExterneBemerkung
        '
        Me.txtExterneBemerkung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExterneBemerkung.Location = New System.Drawing.Point(6, 19)
        Me.txtExterneBemerkung.MaxLength = 2147483646
        Me.txtExterneBemerkung.Multiline = True
        Me.txtExterneBemerkung.Name = "txtExterneBemerkung"
        Me.txtExterneBemerkung.ReadOnly = True
        Me.txtExterneBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtExterneBemerkung.Size = New System.Drawing.Size(271, 58)
        Me.txtExterneBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtExterneBemerkung.EvrovanFormatEnabled = False
        Me.txtExterneBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtExterneBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtExterneBemerkung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtExterneBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtExterneBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtExterneBemerkung.EvrovanProzentText = "0,00000"
        Me.txtExterneBemerkung.EvrovanSetDefaultValue = True
        Me.txtExterneBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtExterneBemerkung.TabIndex = 31
        Me.txtExterneBemerkung.TabStop = False
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Haus_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(579, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Adresse"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KDDetailAdresse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(577, 598)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.btnAdresseAnzeigen)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailAdresse"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.KundendienstAdresse
        Me.Text = "Adresse"
        Me.grpSelektion.ResumeLayout(False)
        Me.grpSelektion.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.EvrovanGroupBox5.ResumeLayout(False)
        Me.EvrovanGroupBox5.PerformLayout()
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox4.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.picBoxBonität, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox6.ResumeLayout(False)
        Me.EvrovanGroupBox6.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.Kundendienst.KDHeaderLabel
    Friend WithEvents grpSelektion As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnAdresseAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblUserdef12Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef11Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef10Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef9Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef8Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef7Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef6Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef5Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef4Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef3Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef2Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblUserdef1Anzeige As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef12 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef10 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef9 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef7 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef4 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblUserdef1 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EvrovanGroupBox5 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtInterneBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox4 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblEMailAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblMobilAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblFaxAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblTelefonAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblMobil As System.Windows.Forms.Label
    Friend WithEvents lbleMail As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkMarkiert As System.Windows.Forms.CheckBox
    Friend WithEvents lblLandPLZOrtAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblStrasseAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblZuHändenAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblName3Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblName2Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblName1Anzeige As System.Windows.Forms.Label
    Friend WithEvents lblAnredeAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents lblPLZOrt As System.Windows.Forms.Label
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents lblzuHd As System.Windows.Forms.Label
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblSuchnameAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblUnterGruppeAnzeige As System.Windows.Forms.Label
    Friend WithEvents lblNummerAnzeige As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox6 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtExterneBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents picBoxBonität As Quatero.Adressen.Allgemein.BonitätPictureBox
    Friend WithEvents txtUserdef1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef12 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef11 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef10 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef9 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef8 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef7 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef6 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef5 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef4 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUserdef2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSuchname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUntergruppe As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPLZOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtStrasse As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtZuHänden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtEMail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMobil As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtTelefon As Quatero.Controls.EvrovanTextBox
End Class
