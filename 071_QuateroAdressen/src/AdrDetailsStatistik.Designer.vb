<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsStatistik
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsStatistik))
        Dim DataGridViewCellStyle1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewCellStyle17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnEingrenzStatistikAktualisieren = New Quatero.Controls.EvrovanButton()
        Me.grpSummen = New Quatero.Controls.EvrovanGroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtMahnstufeDs = New Quatero.Controls.EvrovanTextBox()
        Me.txtUmsatzJahre = New Quatero.Controls.EvrovanTextBox()
        Me.txtAnzahlFremd = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeFälligFremd = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeOffenFremd = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeBruttoFremd = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeNettoFremd = New Quatero.Controls.EvrovanTextBox()
        Me.txtJährlUmsatz = New Quatero.Controls.EvrovanTextBox()
        Me.txtAnzahlEigen = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeFälligEigen = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeOffenEigen = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeBruttoEigen = New Quatero.Controls.EvrovanTextBox()
        Me.txtSummeNettoEigen = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpAdressVorschau = New Quatero.Controls.EvrovanGroupBox()
        Me.btnVorschauAdrÖffnen = New Quatero.Controls.EvrovanButton()
        Me.txtAdrVorschau_Ort = New Quatero.Controls.EvrovanTextBox()
        Me.txtAdrVorschau_PLZ = New Quatero.Controls.EvrovanTextBox()
        Me.txtAdrVorschau_Land = New Quatero.Controls.EvrovanTextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtAdrVorschau_Straße = New Quatero.Controls.EvrovanTextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtAdrVorschau_Name2 = New Quatero.Controls.EvrovanTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtAdrVorschau_Name1 = New Quatero.Controls.EvrovanTextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtAdrVorschau_Nummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ctlDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.bNavStatistik = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grdStatistik = New Quatero.Controls.EvrovanDataGridView()
        Me.bsStatistik = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.grpSummen.SuspendLayout()
        Me.grpAdressVorschau.SuspendLayout()
        CType(Me.bNavStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavStatistik.SuspendLayout()
        CType(Me.grdStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnEingrenzStatistikAktualisieren)
        Me.GroupBox1.Controls.Add(Me.grpSummen)
        Me.GroupBox1.Controls.Add(Me.grpAdressVorschau)
        Me.GroupBox1.Controls.Add(Me.ctlDatum)
        Me.GroupBox1.Controls.Add(Me.dtpDatumVon)
        Me.GroupBox1.Controls.Add(Me.dtpDatumBis)
        Me.GroupBox1.Controls.Add(Me.Label15)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.bNavStatistik)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.grdStatistik)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(791, 474)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Statistik"
        '
        'btnEingrenzStatistikAktualisieren
        '
        Me.btnEingrenzStatistikAktualisieren.Location = New System.Drawing.Point(480, 17)
        Me.btnEingrenzStatistikAktualisieren.Name = "btnEingrenzStatistikAktualisieren"
        Me.btnEingrenzStatistikAktualisieren.Size = New System.Drawing.Size(141, 24)
        Me.btnEingrenzStatistikAktualisieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEingrenzStatistikAktualisieren.EvrovanClickOnEnter = False
        Me.btnEingrenzStatistikAktualisieren.EvrovanImageKey = ""
        Me.btnEingrenzStatistikAktualisieren.TabIndex = 68
        Me.btnEingrenzStatistikAktualisieren.TabStop = False
        Me.btnEingrenzStatistikAktualisieren.Text = "Statistik aktualisieren"
        Me.btnEingrenzStatistikAktualisieren.UseVisualStyleBackColor = True
        Me.btnEingrenzStatistikAktualisieren.Visible = False
        '
        'grpSummen
        '
        Me.grpSummen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpSummen.Controls.Add(Me.Label10)
        Me.grpSummen.Controls.Add(Me.txtMahnstufeDs)
        Me.grpSummen.Controls.Add(Me.txtUmsatzJahre)
        Me.grpSummen.Controls.Add(Me.txtAnzahlFremd)
        Me.grpSummen.Controls.Add(Me.txtSummeFälligFremd)
        Me.grpSummen.Controls.Add(Me.txtSummeOffenFremd)
        Me.grpSummen.Controls.Add(Me.txtSummeBruttoFremd)
        Me.grpSummen.Controls.Add(Me.txtSummeNettoFremd)
        Me.grpSummen.Controls.Add(Me.txtJährlUmsatz)
        Me.grpSummen.Controls.Add(Me.txtAnzahlEigen)
        Me.grpSummen.Controls.Add(Me.txtSummeFälligEigen)
        Me.grpSummen.Controls.Add(Me.txtSummeOffenEigen)
        Me.grpSummen.Controls.Add(Me.txtSummeBruttoEigen)
        Me.grpSummen.Controls.Add(Me.txtSummeNettoEigen)
        Me.grpSummen.Controls.Add(Me.Label9)
        Me.grpSummen.Controls.Add(Me.Label8)
        Me.grpSummen.Controls.Add(Me.Label7)
        Me.grpSummen.Controls.Add(Me.Label6)
        Me.grpSummen.Controls.Add(Me.Label5)
        Me.grpSummen.Controls.Add(Me.Label4)
        Me.grpSummen.Controls.Add(Me.Label3)
        Me.grpSummen.Controls.Add(Me.Label2)
        Me.grpSummen.Controls.Add(Me.Label1)
        Me.grpSummen.Location = New System.Drawing.Point(10, 237)
        Me.grpSummen.Name = "grpSummen"
        Me.grpSummen.Size = New System.Drawing.Size(391, 221)
        Me.grpSummen.EvrovanScalingEnabled = True
        Me.grpSummen.TabIndex = 67
        Me.grpSummen.TabStop = False
        Me.grpSummen.Text = "Summen"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.Label10.Location = New System.Drawing.Point(9, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(363, 1)
        Me.Label10.TabIndex = 47
        '
        'txtMahnstufeDs
        '
        Me.txtMahnstufeDs.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtMahnstufeDs.Location = New System.Drawing.Point(100, 188)
        Me.txtMahnstufeDs.Name = "txtMahnstufeDs"
        Me.txtMahnstufeDs.ReadOnly = True
        Me.txtMahnstufeDs.Size = New System.Drawing.Size(100, 20)
        Me.txtMahnstufeDs.EvrovanDataBoundProzentBox = False
        Me.txtMahnstufeDs.EvrovanFormatEnabled = True
        Me.txtMahnstufeDs.EvrovanFormatString = "#,##0.00"
        Me.txtMahnstufeDs.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMahnstufeDs.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtMahnstufeDs.EvrovanOnFocusTextSelected = False
        Me.txtMahnstufeDs.EvrovanProzentAusgabeAktivieren = False
        Me.txtMahnstufeDs.EvrovanProzentText = "0,00000"
        Me.txtMahnstufeDs.EvrovanSetDefaultValue = True
        Me.txtMahnstufeDs.EvrovanWinContextMenuEnabled = True
        Me.txtMahnstufeDs.TabIndex = 46
        Me.txtMahnstufeDs.TabStop = False
        Me.txtMahnstufeDs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtUmsatzJahre
        '
        Me.txtUmsatzJahre.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtUmsatzJahre.Location = New System.Drawing.Point(247, 162)
        Me.txtUmsatzJahre.Name = "txtUmsatzJahre"
        Me.txtUmsatzJahre.ReadOnly = True
        Me.txtUmsatzJahre.Size = New System.Drawing.Size(100, 20)
        Me.txtUmsatzJahre.EvrovanDataBoundProzentBox = False
        Me.txtUmsatzJahre.EvrovanFormatEnabled = False
        Me.txtUmsatzJahre.EvrovanFormatString = "#,##0.00"
        Me.txtUmsatzJahre.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtUmsatzJahre.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUmsatzJahre.EvrovanOnFocusTextSelected = False
        Me.txtUmsatzJahre.EvrovanProzentAusgabeAktivieren = False
        Me.txtUmsatzJahre.EvrovanProzentText = "0,00000"
        Me.txtUmsatzJahre.EvrovanSetDefaultValue = True
        Me.txtUmsatzJahre.EvrovanWinContextMenuEnabled = True
        Me.txtUmsatzJahre.TabIndex = 45
        Me.txtUmsatzJahre.TabStop = False
        Me.txtUmsatzJahre.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAnzahlFremd
        '
        Me.txtAnzahlFremd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAnzahlFremd.Location = New System.Drawing.Point(247, 133)
        Me.txtAnzahlFremd.Name = "txtAnzahlFremd"
        Me.txtAnzahlFremd.ReadOnly = True
        Me.txtAnzahlFremd.Size = New System.Drawing.Size(100, 20)
        Me.txtAnzahlFremd.EvrovanDataBoundProzentBox = False
        Me.txtAnzahlFremd.EvrovanFormatEnabled = False
        Me.txtAnzahlFremd.EvrovanFormatString = "#,##0.00"
        Me.txtAnzahlFremd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAnzahlFremd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnzahlFremd.EvrovanOnFocusTextSelected = False
        Me.txtAnzahlFremd.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnzahlFremd.EvrovanProzentText = "0,00000"
        Me.txtAnzahlFremd.EvrovanSetDefaultValue = True
        Me.txtAnzahlFremd.EvrovanWinContextMenuEnabled = True
        Me.txtAnzahlFremd.TabIndex = 44
        Me.txtAnzahlFremd.TabStop = False
        Me.txtAnzahlFremd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeFälligFremd
        '
        Me.txtSummeFälligFremd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeFälligFremd.Location = New System.Drawing.Point(247, 107)
        Me.txtSummeFälligFremd.Name = "txtSummeFälligFremd"
        Me.txtSummeFälligFremd.ReadOnly = True
        Me.txtSummeFälligFremd.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeFälligFremd.EvrovanDataBoundProzentBox = False
        Me.txtSummeFälligFremd.EvrovanFormatEnabled = True
        Me.txtSummeFälligFremd.EvrovanFormatString = "#,##0.00"
        Me.txtSummeFälligFremd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeFälligFremd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeFälligFremd.EvrovanOnFocusTextSelected = False
        Me.txtSummeFälligFremd.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeFälligFremd.EvrovanProzentText = "0,00000"
        Me.txtSummeFälligFremd.EvrovanSetDefaultValue = True
        Me.txtSummeFälligFremd.EvrovanWinContextMenuEnabled = True
        Me.txtSummeFälligFremd.TabIndex = 43
        Me.txtSummeFälligFremd.TabStop = False
        Me.txtSummeFälligFremd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeOffenFremd
        '
        Me.txtSummeOffenFremd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeOffenFremd.Location = New System.Drawing.Point(247, 81)
        Me.txtSummeOffenFremd.Name = "txtSummeOffenFremd"
        Me.txtSummeOffenFremd.ReadOnly = True
        Me.txtSummeOffenFremd.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeOffenFremd.EvrovanDataBoundProzentBox = False
        Me.txtSummeOffenFremd.EvrovanFormatEnabled = True
        Me.txtSummeOffenFremd.EvrovanFormatString = "#,##0.00"
        Me.txtSummeOffenFremd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeOffenFremd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeOffenFremd.EvrovanOnFocusTextSelected = False
        Me.txtSummeOffenFremd.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeOffenFremd.EvrovanProzentText = "0,00000"
        Me.txtSummeOffenFremd.EvrovanSetDefaultValue = True
        Me.txtSummeOffenFremd.EvrovanWinContextMenuEnabled = True
        Me.txtSummeOffenFremd.TabIndex = 42
        Me.txtSummeOffenFremd.TabStop = False
        Me.txtSummeOffenFremd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeBruttoFremd
        '
        Me.txtSummeBruttoFremd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeBruttoFremd.Location = New System.Drawing.Point(247, 55)
        Me.txtSummeBruttoFremd.Name = "txtSummeBruttoFremd"
        Me.txtSummeBruttoFremd.ReadOnly = True
        Me.txtSummeBruttoFremd.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeBruttoFremd.EvrovanDataBoundProzentBox = False
        Me.txtSummeBruttoFremd.EvrovanFormatEnabled = True
        Me.txtSummeBruttoFremd.EvrovanFormatString = "#,##0.00"
        Me.txtSummeBruttoFremd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeBruttoFremd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeBruttoFremd.EvrovanOnFocusTextSelected = False
        Me.txtSummeBruttoFremd.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeBruttoFremd.EvrovanProzentText = "0,00000"
        Me.txtSummeBruttoFremd.EvrovanSetDefaultValue = True
        Me.txtSummeBruttoFremd.EvrovanWinContextMenuEnabled = True
        Me.txtSummeBruttoFremd.TabIndex = 41
        Me.txtSummeBruttoFremd.TabStop = False
        Me.txtSummeBruttoFremd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeNettoFremd
        '
        Me.txtSummeNettoFremd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeNettoFremd.Location = New System.Drawing.Point(247, 29)
        Me.txtSummeNettoFremd.Name = "txtSummeNettoFremd"
        Me.txtSummeNettoFremd.ReadOnly = True
        Me.txtSummeNettoFremd.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeNettoFremd.EvrovanDataBoundProzentBox = False
        Me.txtSummeNettoFremd.EvrovanFormatEnabled = True
        Me.txtSummeNettoFremd.EvrovanFormatString = "#,##0.00"
        Me.txtSummeNettoFremd.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeNettoFremd.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeNettoFremd.EvrovanOnFocusTextSelected = False
        Me.txtSummeNettoFremd.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeNettoFremd.EvrovanProzentText = "0,00000"
        Me.txtSummeNettoFremd.EvrovanSetDefaultValue = True
        Me.txtSummeNettoFremd.EvrovanWinContextMenuEnabled = True
        Me.txtSummeNettoFremd.TabIndex = 40
        Me.txtSummeNettoFremd.TabStop = False
        Me.txtSummeNettoFremd.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtJährlUmsatz
        '
        Me.txtJährlUmsatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtJährlUmsatz.Location = New System.Drawing.Point(100, 162)
        Me.txtJährlUmsatz.Name = "txtJährlUmsatz"
        Me.txtJährlUmsatz.ReadOnly = True
        Me.txtJährlUmsatz.Size = New System.Drawing.Size(100, 20)
        Me.txtJährlUmsatz.EvrovanDataBoundProzentBox = False
        Me.txtJährlUmsatz.EvrovanFormatEnabled = True
        Me.txtJährlUmsatz.EvrovanFormatString = "#,##0.00"
        Me.txtJährlUmsatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtJährlUmsatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtJährlUmsatz.EvrovanOnFocusTextSelected = False
        Me.txtJährlUmsatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtJährlUmsatz.EvrovanProzentText = "0,00000"
        Me.txtJährlUmsatz.EvrovanSetDefaultValue = True
        Me.txtJährlUmsatz.EvrovanWinContextMenuEnabled = True
        Me.txtJährlUmsatz.TabIndex = 39
        Me.txtJährlUmsatz.TabStop = False
        Me.txtJährlUmsatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAnzahlEigen
        '
        Me.txtAnzahlEigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAnzahlEigen.Location = New System.Drawing.Point(100, 133)
        Me.txtAnzahlEigen.Name = "txtAnzahlEigen"
        Me.txtAnzahlEigen.ReadOnly = True
        Me.txtAnzahlEigen.Size = New System.Drawing.Size(100, 20)
        Me.txtAnzahlEigen.EvrovanDataBoundProzentBox = False
        Me.txtAnzahlEigen.EvrovanFormatEnabled = False
        Me.txtAnzahlEigen.EvrovanFormatString = "#,##0.00"
        Me.txtAnzahlEigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAnzahlEigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnzahlEigen.EvrovanOnFocusTextSelected = False
        Me.txtAnzahlEigen.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnzahlEigen.EvrovanProzentText = "0,00000"
        Me.txtAnzahlEigen.EvrovanSetDefaultValue = True
        Me.txtAnzahlEigen.EvrovanWinContextMenuEnabled = True
        Me.txtAnzahlEigen.TabIndex = 38
        Me.txtAnzahlEigen.TabStop = False
        Me.txtAnzahlEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeFälligEigen
        '
        Me.txtSummeFälligEigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeFälligEigen.Location = New System.Drawing.Point(100, 107)
        Me.txtSummeFälligEigen.Name = "txtSummeFälligEigen"
        Me.txtSummeFälligEigen.ReadOnly = True
        Me.txtSummeFälligEigen.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeFälligEigen.EvrovanDataBoundProzentBox = False
        Me.txtSummeFälligEigen.EvrovanFormatEnabled = True
        Me.txtSummeFälligEigen.EvrovanFormatString = "#,##0.00"
        Me.txtSummeFälligEigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeFälligEigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeFälligEigen.EvrovanOnFocusTextSelected = False
        Me.txtSummeFälligEigen.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeFälligEigen.EvrovanProzentText = "0,00000"
        Me.txtSummeFälligEigen.EvrovanSetDefaultValue = True
        Me.txtSummeFälligEigen.EvrovanWinContextMenuEnabled = True
        Me.txtSummeFälligEigen.TabIndex = 37
        Me.txtSummeFälligEigen.TabStop = False
        Me.txtSummeFälligEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeOffenEigen
        '
        Me.txtSummeOffenEigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeOffenEigen.Location = New System.Drawing.Point(100, 81)
        Me.txtSummeOffenEigen.Name = "txtSummeOffenEigen"
        Me.txtSummeOffenEigen.ReadOnly = True
        Me.txtSummeOffenEigen.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeOffenEigen.EvrovanDataBoundProzentBox = False
        Me.txtSummeOffenEigen.EvrovanFormatEnabled = True
        Me.txtSummeOffenEigen.EvrovanFormatString = "#,##0.00"
        Me.txtSummeOffenEigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeOffenEigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeOffenEigen.EvrovanOnFocusTextSelected = False
        Me.txtSummeOffenEigen.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeOffenEigen.EvrovanProzentText = "0,00000"
        Me.txtSummeOffenEigen.EvrovanSetDefaultValue = True
        Me.txtSummeOffenEigen.EvrovanWinContextMenuEnabled = True
        Me.txtSummeOffenEigen.TabIndex = 36
        Me.txtSummeOffenEigen.TabStop = False
        Me.txtSummeOffenEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeBruttoEigen
        '
        Me.txtSummeBruttoEigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeBruttoEigen.Location = New System.Drawing.Point(100, 55)
        Me.txtSummeBruttoEigen.Name = "txtSummeBruttoEigen"
        Me.txtSummeBruttoEigen.ReadOnly = True
        Me.txtSummeBruttoEigen.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeBruttoEigen.EvrovanDataBoundProzentBox = False
        Me.txtSummeBruttoEigen.EvrovanFormatEnabled = True
        Me.txtSummeBruttoEigen.EvrovanFormatString = "#,##0.00"
        Me.txtSummeBruttoEigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeBruttoEigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeBruttoEigen.EvrovanOnFocusTextSelected = False
        Me.txtSummeBruttoEigen.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeBruttoEigen.EvrovanProzentText = "0,00000"
        Me.txtSummeBruttoEigen.EvrovanSetDefaultValue = True
        Me.txtSummeBruttoEigen.EvrovanWinContextMenuEnabled = True
        Me.txtSummeBruttoEigen.TabIndex = 35
        Me.txtSummeBruttoEigen.TabStop = False
        Me.txtSummeBruttoEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtSummeNettoEigen
        '
        Me.txtSummeNettoEigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeNettoEigen.Location = New System.Drawing.Point(100, 29)
        Me.txtSummeNettoEigen.Name = "txtSummeNettoEigen"
        Me.txtSummeNettoEigen.ReadOnly = True
        Me.txtSummeNettoEigen.Size = New System.Drawing.Size(100, 20)
        Me.txtSummeNettoEigen.EvrovanDataBoundProzentBox = False
        Me.txtSummeNettoEigen.EvrovanFormatEnabled = True
        Me.txtSummeNettoEigen.EvrovanFormatString = "#,##0.00"
        Me.txtSummeNettoEigen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSummeNettoEigen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSummeNettoEigen.EvrovanOnFocusTextSelected = False
        Me.txtSummeNettoEigen.EvrovanProzentAusgabeAktivieren = False
        Me.txtSummeNettoEigen.EvrovanProzentText = "0,00000"
        Me.txtSummeNettoEigen.EvrovanSetDefaultValue = True
        Me.txtSummeNettoEigen.EvrovanWinContextMenuEnabled = True
        Me.txtSummeNettoEigen.TabIndex = 34
        Me.txtSummeNettoEigen.TabStop = False
        Me.txtSummeNettoEigen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(23, 84)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(71, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Summe Offen"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(26, 191)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(68, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Ø Mahnstufe"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 165)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(82, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Ø Jahresumsatz"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(23, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(71, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Summe Netto"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(55, 136)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Anzahl"
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(25, 110)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(69, 13)
        Me.Label4.TabIndex = 28
        Me.Label4.Text = "Summe Fällig"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "Summe Brutto"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(281, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Fremd"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(132, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Eigen"
        '
        'grpAdressVorschau
        '
        Me.grpAdressVorschau.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAdressVorschau.BackColor = System.Drawing.Color.Transparent
        Me.grpAdressVorschau.Controls.Add(Me.btnVorschauAdrÖffnen)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Ort)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_PLZ)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Land)
        Me.grpAdressVorschau.Controls.Add(Me.Label20)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Straße)
        Me.grpAdressVorschau.Controls.Add(Me.Label19)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Name2)
        Me.grpAdressVorschau.Controls.Add(Me.Label18)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Name1)
        Me.grpAdressVorschau.Controls.Add(Me.Label17)
        Me.grpAdressVorschau.Controls.Add(Me.txtAdrVorschau_Nummer)
        Me.grpAdressVorschau.Controls.Add(Me.Label16)
        Me.grpAdressVorschau.Location = New System.Drawing.Point(407, 237)
        Me.grpAdressVorschau.Name = "grpAdressVorschau"
        Me.grpAdressVorschau.Size = New System.Drawing.Size(366, 221)
        Me.grpAdressVorschau.EvrovanScalingEnabled = True
        Me.grpAdressVorschau.TabIndex = 66
        Me.grpAdressVorschau.TabStop = False
        Me.grpAdressVorschau.Text = "Arbeitsstelle"
        '
        'btnVorschauAdrÖffnen
        '
        Me.btnVorschauAdrÖffnen.Enabled = False
        Me.btnVorschauAdrÖffnen.Image = CType(resources.GetObject("btnVorschauAdrÖffnen.Image"), System.Drawing.Image)
        Me.btnVorschauAdrÖffnen.Location = New System.Drawing.Point(188, 26)
        Me.btnVorschauAdrÖffnen.Name = "btnVorschauAdrÖffnen"
        Me.btnVorschauAdrÖffnen.Size = New System.Drawing.Size(26, 24)
        Me.btnVorschauAdrÖffnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnVorschauAdrÖffnen.EvrovanClickOnEnter = False
        Me.btnVorschauAdrÖffnen.EvrovanImageKey = "Adressen"
        Me.btnVorschauAdrÖffnen.TabIndex = 47
        Me.btnVorschauAdrÖffnen.TabStop = False
        Me.ToolTip1.SetToolTip(Me.btnVorschauAdrÖffnen, "Adresse anzeigen")
        Me.btnVorschauAdrÖffnen.UseVisualStyleBackColor = True
        '
        'txtAdrVorschau_Ort
        '
        Me.txtAdrVorschau_Ort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Ort.Location = New System.Drawing.Point(191, 133)
        Me.txtAdrVorschau_Ort.Name = "txtAdrVorschau_Ort"
        Me.txtAdrVorschau_Ort.ReadOnly = True
        Me.txtAdrVorschau_Ort.Size = New System.Drawing.Size(134, 20)
        Me.txtAdrVorschau_Ort.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Ort.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Ort.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Ort.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Ort.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Ort.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Ort.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Ort.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Ort.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Ort.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Ort.TabIndex = 46
        Me.txtAdrVorschau_Ort.TabStop = False
        '
        'txtAdrVorschau_PLZ
        '
        Me.txtAdrVorschau_PLZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_PLZ.Location = New System.Drawing.Point(122, 133)
        Me.txtAdrVorschau_PLZ.Name = "txtAdrVorschau_PLZ"
        Me.txtAdrVorschau_PLZ.ReadOnly = True
        Me.txtAdrVorschau_PLZ.Size = New System.Drawing.Size(63, 20)
        Me.txtAdrVorschau_PLZ.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_PLZ.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_PLZ.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_PLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_PLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_PLZ.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_PLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_PLZ.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_PLZ.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_PLZ.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_PLZ.TabIndex = 45
        Me.txtAdrVorschau_PLZ.TabStop = False
        '
        'txtAdrVorschau_Land
        '
        Me.txtAdrVorschau_Land.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Land.Location = New System.Drawing.Point(85, 133)
        Me.txtAdrVorschau_Land.Name = "txtAdrVorschau_Land"
        Me.txtAdrVorschau_Land.ReadOnly = True
        Me.txtAdrVorschau_Land.Size = New System.Drawing.Size(31, 20)
        Me.txtAdrVorschau_Land.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Land.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Land.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Land.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Land.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Land.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Land.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Land.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Land.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Land.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Land.TabIndex = 44
        Me.txtAdrVorschau_Land.TabStop = False
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(24, 136)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(55, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "L/PLZ Ort"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAdrVorschau_Straße
        '
        Me.txtAdrVorschau_Straße.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Straße.Location = New System.Drawing.Point(85, 107)
        Me.txtAdrVorschau_Straße.Name = "txtAdrVorschau_Straße"
        Me.txtAdrVorschau_Straße.ReadOnly = True
        Me.txtAdrVorschau_Straße.Size = New System.Drawing.Size(240, 20)
        Me.txtAdrVorschau_Straße.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Straße.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Straße.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Straße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Straße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Straße.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Straße.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Straße.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Straße.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Straße.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Straße.TabIndex = 42
        Me.txtAdrVorschau_Straße.TabStop = False
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(41, 110)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(38, 13)
        Me.Label19.TabIndex = 41
        Me.Label19.Text = "Straße"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAdrVorschau_Name2
        '
        Me.txtAdrVorschau_Name2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Name2.Location = New System.Drawing.Point(85, 81)
        Me.txtAdrVorschau_Name2.Name = "txtAdrVorschau_Name2"
        Me.txtAdrVorschau_Name2.ReadOnly = True
        Me.txtAdrVorschau_Name2.Size = New System.Drawing.Size(240, 20)
        Me.txtAdrVorschau_Name2.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Name2.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Name2.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Name2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Name2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Name2.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Name2.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Name2.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Name2.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Name2.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Name2.TabIndex = 40
        Me.txtAdrVorschau_Name2.TabStop = False
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(38, 84)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(41, 13)
        Me.Label18.TabIndex = 39
        Me.Label18.Text = "Name2"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAdrVorschau_Name1
        '
        Me.txtAdrVorschau_Name1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Name1.Location = New System.Drawing.Point(85, 55)
        Me.txtAdrVorschau_Name1.Name = "txtAdrVorschau_Name1"
        Me.txtAdrVorschau_Name1.ReadOnly = True
        Me.txtAdrVorschau_Name1.Size = New System.Drawing.Size(240, 20)
        Me.txtAdrVorschau_Name1.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Name1.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Name1.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Name1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Name1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Name1.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Name1.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Name1.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Name1.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Name1.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Name1.TabIndex = 38
        Me.txtAdrVorschau_Name1.TabStop = False
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(38, 58)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(41, 13)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Name1"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAdrVorschau_Nummer
        '
        Me.txtAdrVorschau_Nummer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAdrVorschau_Nummer.Location = New System.Drawing.Point(85, 29)
        Me.txtAdrVorschau_Nummer.Name = "txtAdrVorschau_Nummer"
        Me.txtAdrVorschau_Nummer.ReadOnly = True
        Me.txtAdrVorschau_Nummer.Size = New System.Drawing.Size(100, 20)
        Me.txtAdrVorschau_Nummer.EvrovanDataBoundProzentBox = False
        Me.txtAdrVorschau_Nummer.EvrovanFormatEnabled = False
        Me.txtAdrVorschau_Nummer.EvrovanFormatString = "#,##0.00"
        Me.txtAdrVorschau_Nummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAdrVorschau_Nummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAdrVorschau_Nummer.EvrovanOnFocusTextSelected = False
        Me.txtAdrVorschau_Nummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrVorschau_Nummer.EvrovanProzentText = "0,00000"
        Me.txtAdrVorschau_Nummer.EvrovanSetDefaultValue = True
        Me.txtAdrVorschau_Nummer.EvrovanWinContextMenuEnabled = True
        Me.txtAdrVorschau_Nummer.TabIndex = 36
        Me.txtAdrVorschau_Nummer.TabStop = False
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(33, 32)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(46, 13)
        Me.Label16.TabIndex = 35
        Me.Label16.Text = "Nummer"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlDatum
        '
        Me.ctlDatum.CtlEingrenzDtpBis = Me.dtpDatumBis
        Me.ctlDatum.CtlEingrenzDtpVon = Me.dtpDatumVon
        Me.ctlDatum.FormattingEnabled = True
        Me.ctlDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktuelle Woche", "Letzte Woche", "Aktueller Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlDatum.Location = New System.Drawing.Point(80, 19)
        Me.ctlDatum.Name = "ctlDatum"
        Me.ctlDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlDatum.TabIndex = 65
        '
        'dtpDatumBis
        '
        Me.dtpDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumBis.Location = New System.Drawing.Point(353, 20)
        Me.dtpDatumBis.Name = "dtpDatumBis"
        Me.dtpDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpDatumBis.TabIndex = 63
        Me.dtpDatumBis.Value = New Date(2016, 11, 18, 0, 0, 0, 0)
        Me.dtpDatumBis.ValueChangedCallback = Nothing
        '
        'dtpDatumVon
        '
        Me.dtpDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpDatumVon.Location = New System.Drawing.Point(210, 20)
        Me.dtpDatumVon.Name = "dtpDatumVon"
        Me.dtpDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpDatumVon.TabIndex = 62
        Me.dtpDatumVon.Value = New Date(2016, 11, 18, 0, 0, 0, 0)
        Me.dtpDatumVon.ValueChangedCallback = Nothing
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(337, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(10, 13)
        Me.Label15.TabIndex = 64
        Me.Label15.Text = "-"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(7, 22)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(68, 15)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 61
        Me.EvrovanLabel3.Text = "Eingrenzung"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bNavStatistik
        '
        Me.bNavStatistik.AddNewItem = Nothing
        Me.bNavStatistik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavStatistik.AutoSize = False
        Me.bNavStatistik.CountItem = Me.BindingNavigatorCountItem
        Me.bNavStatistik.CountItemFormat = "{0} Sätze"
        Me.bNavStatistik.DeleteItem = Nothing
        Me.bNavStatistik.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavStatistik.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavStatistik.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavStatistik.Location = New System.Drawing.Point(8, 184)
        Me.bNavStatistik.MoveFirstItem = Nothing
        Me.bNavStatistik.MoveLastItem = Nothing
        Me.bNavStatistik.MoveNextItem = Nothing
        Me.bNavStatistik.MovePreviousItem = Nothing
        Me.bNavStatistik.Name = "bNavStatistik"
        Me.bNavStatistik.PositionItem = Nothing
        Me.bNavStatistik.Size = New System.Drawing.Size(765, 25)
        Me.bNavStatistik.TabIndex = 29
        Me.bNavStatistik.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(622, 218)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Überfällig"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Red
        Me.Label14.Location = New System.Drawing.Point(583, 219)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(33, 12)
        Me.Label14.TabIndex = 27
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(718, 218)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(55, 13)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "Fremdsatz"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.BackColor = System.Drawing.Color.LightBlue
        Me.Label12.Location = New System.Drawing.Point(679, 219)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(33, 12)
        Me.Label12.TabIndex = 25
        '
        'grdStatistik
        '
        Me.grdStatistik.AllowUserToAddRows = False
        Me.grdStatistik.AllowUserToDeleteRows = False
        Me.grdStatistik.AllowUserToOrderColumns = True
        Me.grdStatistik.AllowUserToResizeRows = False
        Me.grdStatistik.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdStatistik.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdStatistik.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdStatistik.Location = New System.Drawing.Point(7, 46)
        Me.grdStatistik.Name = "grdStatistik"
        Me.grdStatistik.RowHeadersVisible = False
        Me.grdStatistik.RowTemplate.Height = 18
        Me.grdStatistik.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdStatistik.ShowCellToolTips = False
        Me.grdStatistik.Size = New System.Drawing.Size(766, 136)
        Me.grdStatistik.EvrovanDGVColsNotInvisible = New String() {"AdrGruppe", "AdrNummer", "Quelle", "StatistID"}
        DataGridViewCellStyle1.DisplayIndex = 0
        DataGridViewCellStyle1.Name = "AdrGruppe"
        DataGridViewCellStyle1.Visible = False
        DataGridViewCellStyle2.DisplayIndex = 0
        DataGridViewCellStyle2.Name = "AdrNummer"
        DataGridViewCellStyle2.Visible = False
        DataGridViewCellStyle3.DisplayIndex = 0
        DataGridViewCellStyle3.Name = "Datum"
        DataGridViewCellStyle3.Width = 63
        DataGridViewCellStyle4.DisplayIndex = 0
        DataGridViewCellStyle4.Name = "RechNr"
        DataGridViewCellStyle4.Width = 77
        DataGridViewCellStyle5.DisplayIndex = 0
        DataGridViewCellStyle5.Name = "Brutto"
        DataGridViewCellStyle5.Width = 77
        DataGridViewCellStyle6.DisplayIndex = 0
        DataGridViewCellStyle6.Name = "Bemerkung"
        DataGridViewCellStyle6.Width = 155
        DataGridViewCellStyle7.DisplayIndex = 0
        DataGridViewCellStyle7.Name = "Netto"
        DataGridViewCellStyle7.Width = 77
        DataGridViewCellStyle8.DisplayIndex = 0
        DataGridViewCellStyle8.Name = "Offen"
        DataGridViewCellStyle8.Width = 77
        DataGridViewCellStyle9.DisplayIndex = 0
        DataGridViewCellStyle9.Name = "Fällig"
        DataGridViewCellStyle9.Width = 62
        DataGridViewCellStyle10.DisplayIndex = 0
        DataGridViewCellStyle10.Name = "Mahnstufe"
        DataGridViewCellStyle10.Width = 77
        DataGridViewCellStyle11.DisplayIndex = 0
        DataGridViewCellStyle11.Name = "Art"
        DataGridViewCellStyle11.Width = 103
        DataGridViewCellStyle12.DisplayIndex = 0
        DataGridViewCellStyle12.Name = "VorgangsNr"
        DataGridViewCellStyle12.Width = 80
        DataGridViewCellStyle13.DisplayIndex = 0
        DataGridViewCellStyle13.Name = "FremdNr"
        DataGridViewCellStyle13.Width = 69
        DataGridViewCellStyle14.DisplayIndex = 0
        DataGridViewCellStyle14.Name = "Ziel"
        DataGridViewCellStyle14.Width = 48
        DataGridViewCellStyle15.DisplayIndex = 0
        DataGridViewCellStyle15.Name = "Überfällig"
        DataGridViewCellStyle15.Visible = False
        DataGridViewCellStyle15.Width = 58
        DataGridViewCellStyle16.DisplayIndex = 0
        DataGridViewCellStyle16.Name = "StatistID"
        DataGridViewCellStyle16.Visible = False
        DataGridViewCellStyle17.DisplayIndex = 0
        DataGridViewCellStyle17.Name = "Quelle"
        DataGridViewCellStyle17.Visible = False
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle1)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle2)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle3)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle4)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle5)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle6)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle7)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle8)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle9)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle10)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle11)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle12)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle13)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle14)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle15)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle16)
        Me.grdStatistik.EvrovanDGVDefaultColumns.Add(DataGridViewCellStyle17)
        Me.grdStatistik.EvrovanDGVEditColumns = Nothing
        Me.grdStatistik.EvrovanDGVEnableFilter = True
        Me.grdStatistik.EvrovanDGVRegistryKey = "AdrDetailsStatistik_grdStatistik"
        Me.grdStatistik.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdStatistik.EvrovanDGVStyle = True
        Me.grdStatistik.TabIndex = 0
        '
        'AdrDetailsStatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(808, 486)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrDetailsStatistik"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.AdressenStatistik
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpSummen.ResumeLayout(False)
        Me.grpSummen.PerformLayout()
        Me.grpAdressVorschau.ResumeLayout(False)
        Me.grpAdressVorschau.PerformLayout()
        CType(Me.bNavStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavStatistik.ResumeLayout(False)
        Me.bNavStatistik.PerformLayout()
        CType(Me.grdStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdStatistik As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents bsStatistik As System.Windows.Forms.BindingSource
    Friend WithEvents bNavStatistik As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ctlDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents grpSummen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtMahnstufeDs As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUmsatzJahre As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAnzahlFremd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeFälligFremd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeOffenFremd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeBruttoFremd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeNettoFremd As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtJährlUmsatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAnzahlEigen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeFälligEigen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeOffenEigen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeBruttoEigen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSummeNettoEigen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grpAdressVorschau As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtAdrVorschau_Ort As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrVorschau_PLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrVorschau_Land As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtAdrVorschau_Straße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtAdrVorschau_Name2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtAdrVorschau_Name1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txtAdrVorschau_Nummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents btnVorschauAdrÖffnen As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnEingrenzStatistikAktualisieren As Quatero.Controls.EvrovanButton

End Class
