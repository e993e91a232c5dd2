<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailBrief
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailBrief))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtName3 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName3 = New System.Windows.Forms.Label()
        Me.txteMail = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtTel = New Quatero.Controls.EvrovanTextBox()
        Me.lblTel = New System.Windows.Forms.Label()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.lblFax = New System.Windows.Forms.Label()
        Me.txtzuHänden = New Quatero.Controls.EvrovanTextBox()
        Me.lblzuHänden = New System.Windows.Forms.Label()
        Me.txtLand = New Quatero.Controls.EvrovanTextBox()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtStraße = New Quatero.Controls.EvrovanTextBox()
        Me.lblStraße = New System.Windows.Forms.Label()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName2 = New System.Windows.Forms.Label()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.lblAnrede = New System.Windows.Forms.Label()
        Me.txtAnrede = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtVorschauRTF = New System.Windows.Forms.RichTextBox()
        Me.btnBriefAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.txtDatum = New Quatero.Controls.EvrovanTextBox()
        Me.txtIhreNachricht = New Quatero.Controls.EvrovanTextBox()
        Me.txtUnsereNachricht = New Quatero.Controls.EvrovanTextBox()
        Me.lblUnsereNachricht = New System.Windows.Forms.Label()
        Me.lblIhreNachricht = New System.Windows.Forms.Label()
        Me.lblDatum = New System.Windows.Forms.Label()
        Me.txtSachbearbeiter = New Quatero.Controls.EvrovanTextBox()
        Me.txtIZeichen = New Quatero.Controls.EvrovanTextBox()
        Me.txtUZeichen = New Quatero.Controls.EvrovanTextBox()
        Me.lblUnserZeichen = New System.Windows.Forms.Label()
        Me.lblIhrZeichen = New System.Windows.Forms.Label()
        Me.lblSachbearbeiter = New System.Windows.Forms.Label()
        Me.lblBetreff = New System.Windows.Forms.Label()
        Me.txtBetreff = New Quatero.Controls.EvrovanTextBox()
        Me.lblProjekt = New System.Windows.Forms.Label()
        Me.lblBestell = New System.Windows.Forms.Label()
        Me.lblRegie = New System.Windows.Forms.Label()
        Me.txtBestellVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.txtProjektVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.txtRegieVorgang = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.KisHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        Me.GroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtName3)
        Me.GroupBox1.Controls.Add(Me.lblName3)
        Me.GroupBox1.Controls.Add(Me.txteMail)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtTel)
        Me.GroupBox1.Controls.Add(Me.lblTel)
        Me.GroupBox1.Controls.Add(Me.txtFax)
        Me.GroupBox1.Controls.Add(Me.lblFax)
        Me.GroupBox1.Controls.Add(Me.txtzuHänden)
        Me.GroupBox1.Controls.Add(Me.lblzuHänden)
        Me.GroupBox1.Controls.Add(Me.txtLand)
        Me.GroupBox1.Controls.Add(Me.txtOrt)
        Me.GroupBox1.Controls.Add(Me.lblOrt)
        Me.GroupBox1.Controls.Add(Me.txtPLZ)
        Me.GroupBox1.Controls.Add(Me.lblPLZ)
        Me.GroupBox1.Controls.Add(Me.txtStraße)
        Me.GroupBox1.Controls.Add(Me.lblStraße)
        Me.GroupBox1.Controls.Add(Me.txtName2)
        Me.GroupBox1.Controls.Add(Me.lblName2)
        Me.GroupBox1.Controls.Add(Me.txtName1)
        Me.GroupBox1.Controls.Add(Me.lblName1)
        Me.GroupBox1.Controls.Add(Me.lblAnrede)
        Me.GroupBox1.Controls.Add(Me.txtAnrede)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 36)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(410, 260)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anschrift"
        '
        'txtName3
        '
        Me.txtName3.Location = New System.Drawing.Point(110, 97)
        Me.txtName3.MaxLength = 40
        Me.txtName3.Name = "txtName3"
        Me.txtName3.ReadOnly = True
        Me.txtName3.Size = New System.Drawing.Size(268, 20)
        Me.txtName3.EvrovanDataBoundProzentBox = False
        Me.txtName3.EvrovanFormatEnabled = False
        Me.txtName3.EvrovanFormatString = "#,##0.00"
        Me.txtName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName3.EvrovanOnFocusTextSelected = False
        Me.txtName3.EvrovanProzentAusgabeAktivieren = False
        Me.txtName3.EvrovanProzentText = "0,00000"
        Me.txtName3.EvrovanSetDefaultValue = True
        Me.txtName3.EvrovanWinContextMenuEnabled = True
        Me.txtName3.TabIndex = 773
        '
        'lblName3
        '
        Me.lblName3.Location = New System.Drawing.Point(9, 98)
        Me.lblName3.Name = "lblName3"
        Me.lblName3.Size = New System.Drawing.Size(95, 19)
        Me.lblName3.TabIndex = 774
        Me.lblName3.Text = "Name3"
        Me.lblName3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txteMail
        '
        Me.txteMail.Location = New System.Drawing.Point(110, 229)
        Me.txteMail.MaxLength = 40
        Me.txteMail.Name = "txteMail"
        Me.txteMail.ReadOnly = True
        Me.txteMail.Size = New System.Drawing.Size(268, 20)
        Me.txteMail.EvrovanDataBoundProzentBox = False
        Me.txteMail.EvrovanFormatEnabled = False
        Me.txteMail.EvrovanFormatString = "#,##0.00"
        Me.txteMail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txteMail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txteMail.EvrovanOnFocusTextSelected = False
        Me.txteMail.EvrovanProzentAusgabeAktivieren = False
        Me.txteMail.EvrovanProzentText = "0,00000"
        Me.txteMail.EvrovanSetDefaultValue = True
        Me.txteMail.EvrovanWinContextMenuEnabled = True
        Me.txteMail.TabIndex = 754
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(13, 232)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 19)
        Me.Label3.TabIndex = 771
        Me.Label3.Text = "eMail"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTel
        '
        Me.txtTel.Location = New System.Drawing.Point(110, 202)
        Me.txtTel.MaxLength = 80
        Me.txtTel.Name = "txtTel"
        Me.txtTel.ReadOnly = True
        Me.txtTel.Size = New System.Drawing.Size(100, 20)
        Me.txtTel.EvrovanDataBoundProzentBox = False
        Me.txtTel.EvrovanFormatEnabled = False
        Me.txtTel.EvrovanFormatString = "#,##0.00"
        Me.txtTel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtTel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTel.EvrovanOnFocusTextSelected = False
        Me.txtTel.EvrovanProzentAusgabeAktivieren = False
        Me.txtTel.EvrovanProzentText = "0,00000"
        Me.txtTel.EvrovanSetDefaultValue = True
        Me.txtTel.EvrovanWinContextMenuEnabled = True
        Me.txtTel.TabIndex = 752
        '
        'lblTel
        '
        Me.lblTel.Location = New System.Drawing.Point(12, 205)
        Me.lblTel.Name = "lblTel"
        Me.lblTel.Size = New System.Drawing.Size(92, 18)
        Me.lblTel.TabIndex = 770
        Me.lblTel.Text = "Telefon"
        Me.lblTel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(242, 202)
        Me.txtFax.MaxLength = 80
        Me.txtFax.Name = "txtFax"
        Me.txtFax.ReadOnly = True
        Me.txtFax.Size = New System.Drawing.Size(136, 20)
        Me.txtFax.EvrovanDataBoundProzentBox = False
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFax.EvrovanOnFocusTextSelected = False
        Me.txtFax.EvrovanProzentAusgabeAktivieren = False
        Me.txtFax.EvrovanProzentText = "0,00000"
        Me.txtFax.EvrovanSetDefaultValue = True
        Me.txtFax.EvrovanWinContextMenuEnabled = True
        Me.txtFax.TabIndex = 753
        '
        'lblFax
        '
        Me.lblFax.Location = New System.Drawing.Point(212, 205)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(27, 15)
        Me.lblFax.TabIndex = 769
        Me.lblFax.Text = "Fax"
        Me.lblFax.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtzuHänden
        '
        Me.txtzuHänden.Location = New System.Drawing.Point(110, 123)
        Me.txtzuHänden.MaxLength = 30
        Me.txtzuHänden.Name = "txtzuHänden"
        Me.txtzuHänden.ReadOnly = True
        Me.txtzuHänden.Size = New System.Drawing.Size(268, 20)
        Me.txtzuHänden.EvrovanDataBoundProzentBox = False
        Me.txtzuHänden.EvrovanFormatEnabled = False
        Me.txtzuHänden.EvrovanFormatString = "#,##0.00"
        Me.txtzuHänden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtzuHänden.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtzuHänden.EvrovanOnFocusTextSelected = False
        Me.txtzuHänden.EvrovanProzentAusgabeAktivieren = False
        Me.txtzuHänden.EvrovanProzentText = "0,00000"
        Me.txtzuHänden.EvrovanSetDefaultValue = True
        Me.txtzuHänden.EvrovanWinContextMenuEnabled = True
        Me.txtzuHänden.TabIndex = 747
        '
        'lblzuHänden
        '
        Me.lblzuHänden.Location = New System.Drawing.Point(12, 126)
        Me.lblzuHänden.Name = "lblzuHänden"
        Me.lblzuHänden.Size = New System.Drawing.Size(92, 21)
        Me.lblzuHänden.TabIndex = 761
        Me.lblzuHänden.Text = "zu Händen"
        Me.lblzuHänden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLand
        '
        Me.txtLand.Location = New System.Drawing.Point(110, 176)
        Me.txtLand.MaxLength = 3
        Me.txtLand.Name = "txtLand"
        Me.txtLand.ReadOnly = True
        Me.txtLand.Size = New System.Drawing.Size(26, 20)
        Me.txtLand.EvrovanDataBoundProzentBox = False
        Me.txtLand.EvrovanFormatEnabled = False
        Me.txtLand.EvrovanFormatString = "#,##0.00"
        Me.txtLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLand.EvrovanOnFocusTextSelected = False
        Me.txtLand.EvrovanProzentAusgabeAktivieren = False
        Me.txtLand.EvrovanProzentText = "0,00000"
        Me.txtLand.EvrovanSetDefaultValue = True
        Me.txtLand.EvrovanWinContextMenuEnabled = True
        Me.txtLand.TabIndex = 749
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(242, 176)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.ReadOnly = True
        Me.txtOrt.Size = New System.Drawing.Size(136, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanSetDefaultValue = True
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 751
        '
        'lblOrt
        '
        Me.lblOrt.Location = New System.Drawing.Point(216, 179)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(23, 15)
        Me.lblOrt.TabIndex = 764
        Me.lblOrt.Text = "Ort"
        Me.lblOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(145, 176)
        Me.txtPLZ.MaxLength = 6
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.ReadOnly = True
        Me.txtPLZ.Size = New System.Drawing.Size(65, 20)
        Me.txtPLZ.EvrovanDataBoundProzentBox = False
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.EvrovanOnFocusTextSelected = False
        Me.txtPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZ.EvrovanProzentText = "0,00000"
        Me.txtPLZ.EvrovanSetDefaultValue = True
        Me.txtPLZ.EvrovanWinContextMenuEnabled = True
        Me.txtPLZ.TabIndex = 750
        '
        'lblPLZ
        '
        Me.lblPLZ.Location = New System.Drawing.Point(10, 179)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(94, 16)
        Me.lblPLZ.TabIndex = 763
        Me.lblPLZ.Text = "PLZ"
        Me.lblPLZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtStraße
        '
        Me.txtStraße.Location = New System.Drawing.Point(110, 149)
        Me.txtStraße.MaxLength = 40
        Me.txtStraße.Name = "txtStraße"
        Me.txtStraße.ReadOnly = True
        Me.txtStraße.Size = New System.Drawing.Size(268, 20)
        Me.txtStraße.EvrovanDataBoundProzentBox = False
        Me.txtStraße.EvrovanFormatEnabled = False
        Me.txtStraße.EvrovanFormatString = "#,##0.00"
        Me.txtStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraße.EvrovanOnFocusTextSelected = False
        Me.txtStraße.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraße.EvrovanProzentText = "0,00000"
        Me.txtStraße.EvrovanSetDefaultValue = True
        Me.txtStraße.EvrovanWinContextMenuEnabled = True
        Me.txtStraße.TabIndex = 748
        '
        'lblStraße
        '
        Me.lblStraße.Location = New System.Drawing.Point(16, 152)
        Me.lblStraße.Name = "lblStraße"
        Me.lblStraße.Size = New System.Drawing.Size(88, 19)
        Me.lblStraße.TabIndex = 762
        Me.lblStraße.Text = "Straße"
        Me.lblStraße.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(110, 71)
        Me.txtName2.MaxLength = 40
        Me.txtName2.Name = "txtName2"
        Me.txtName2.ReadOnly = True
        Me.txtName2.Size = New System.Drawing.Size(268, 20)
        Me.txtName2.EvrovanDataBoundProzentBox = False
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.EvrovanOnFocusTextSelected = False
        Me.txtName2.EvrovanProzentAusgabeAktivieren = False
        Me.txtName2.EvrovanProzentText = "0,00000"
        Me.txtName2.EvrovanSetDefaultValue = True
        Me.txtName2.EvrovanWinContextMenuEnabled = True
        Me.txtName2.TabIndex = 746
        '
        'lblName2
        '
        Me.lblName2.Location = New System.Drawing.Point(9, 72)
        Me.lblName2.Name = "lblName2"
        Me.lblName2.Size = New System.Drawing.Size(95, 19)
        Me.lblName2.TabIndex = 760
        Me.lblName2.Text = "Name2"
        Me.lblName2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(110, 45)
        Me.txtName1.MaxLength = 40
        Me.txtName1.Name = "txtName1"
        Me.txtName1.ReadOnly = True
        Me.txtName1.Size = New System.Drawing.Size(268, 20)
        Me.txtName1.EvrovanDataBoundProzentBox = False
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.EvrovanOnFocusTextSelected = False
        Me.txtName1.EvrovanProzentAusgabeAktivieren = False
        Me.txtName1.EvrovanProzentText = "0,00000"
        Me.txtName1.EvrovanSetDefaultValue = True
        Me.txtName1.EvrovanWinContextMenuEnabled = True
        Me.txtName1.TabIndex = 745
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(11, 46)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(93, 15)
        Me.lblName1.TabIndex = 759
        Me.lblName1.Text = "Name1"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblAnrede
        '
        Me.lblAnrede.Location = New System.Drawing.Point(23, 22)
        Me.lblAnrede.Name = "lblAnrede"
        Me.lblAnrede.Size = New System.Drawing.Size(81, 15)
        Me.lblAnrede.TabIndex = 758
        Me.lblAnrede.Text = "Anrede"
        Me.lblAnrede.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnrede
        '
        Me.txtAnrede.Location = New System.Drawing.Point(110, 19)
        Me.txtAnrede.MaxLength = 30
        Me.txtAnrede.Name = "txtAnrede"
        Me.txtAnrede.ReadOnly = True
        Me.txtAnrede.Size = New System.Drawing.Size(100, 20)
        Me.txtAnrede.EvrovanDataBoundProzentBox = False
        Me.txtAnrede.EvrovanFormatEnabled = False
        Me.txtAnrede.EvrovanFormatString = "#,##0.00"
        Me.txtAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnrede.EvrovanOnFocusTextSelected = False
        Me.txtAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnrede.EvrovanProzentText = "0,00000"
        Me.txtAnrede.EvrovanSetDefaultValue = True
        Me.txtAnrede.EvrovanWinContextMenuEnabled = True
        Me.txtAnrede.TabIndex = 743
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.txtVorschauRTF)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(9, 440)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(724, 133)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 43
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Inhalt"
        '
        'txtVorschauRTF
        '
        Me.txtVorschauRTF.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVorschauRTF.Location = New System.Drawing.Point(6, 19)
        Me.txtVorschauRTF.Name = "txtVorschauRTF"
        Me.txtVorschauRTF.ReadOnly = True
        Me.txtVorschauRTF.Size = New System.Drawing.Size(712, 108)
        Me.txtVorschauRTF.TabIndex = 39
        Me.txtVorschauRTF.Text = ""
        '
        'btnBriefAnzeigen
        '
        Me.btnBriefAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBriefAnzeigen.Image = CType(resources.GetObject("btnBriefAnzeigen.Image"), System.Drawing.Image)
        Me.btnBriefAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBriefAnzeigen.Location = New System.Drawing.Point(9, 579)
        Me.btnBriefAnzeigen.Name = "btnBriefAnzeigen"
        Me.btnBriefAnzeigen.Size = New System.Drawing.Size(118, 32)
        Me.btnBriefAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBriefAnzeigen.EvrovanClickOnEnter = False
        Me.btnBriefAnzeigen.EvrovanImageKey = "Brief"
        Me.btnBriefAnzeigen.TabIndex = 40
        Me.btnBriefAnzeigen.Text = "Brief anzeigen"
        Me.btnBriefAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBriefAnzeigen.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.txtDatum)
        Me.GroupBox2.Controls.Add(Me.txtIhreNachricht)
        Me.GroupBox2.Controls.Add(Me.txtUnsereNachricht)
        Me.GroupBox2.Controls.Add(Me.lblUnsereNachricht)
        Me.GroupBox2.Controls.Add(Me.lblIhreNachricht)
        Me.GroupBox2.Controls.Add(Me.lblDatum)
        Me.GroupBox2.Controls.Add(Me.txtSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.txtIZeichen)
        Me.GroupBox2.Controls.Add(Me.txtUZeichen)
        Me.GroupBox2.Controls.Add(Me.lblUnserZeichen)
        Me.GroupBox2.Controls.Add(Me.lblIhrZeichen)
        Me.GroupBox2.Controls.Add(Me.lblSachbearbeiter)
        Me.GroupBox2.Controls.Add(Me.lblBetreff)
        Me.GroupBox2.Controls.Add(Me.txtBetreff)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 302)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(724, 132)
        Me.GroupBox2.TabIndex = 45
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kurznotiz"
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(424, 69)
        Me.txtDatum.MaxLength = 40
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(165, 20)
        Me.txtDatum.EvrovanDataBoundProzentBox = False
        Me.txtDatum.EvrovanFormatEnabled = False
        Me.txtDatum.EvrovanFormatString = "#,##0.00"
        Me.txtDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDatum.EvrovanOnFocusTextSelected = False
        Me.txtDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtDatum.EvrovanProzentText = "0,00000"
        Me.txtDatum.EvrovanSetDefaultValue = True
        Me.txtDatum.EvrovanWinContextMenuEnabled = True
        Me.txtDatum.TabIndex = 739
        '
        'txtIhreNachricht
        '
        Me.txtIhreNachricht.Location = New System.Drawing.Point(424, 45)
        Me.txtIhreNachricht.MaxLength = 40
        Me.txtIhreNachricht.Name = "txtIhreNachricht"
        Me.txtIhreNachricht.ReadOnly = True
        Me.txtIhreNachricht.Size = New System.Drawing.Size(165, 20)
        Me.txtIhreNachricht.EvrovanDataBoundProzentBox = False
        Me.txtIhreNachricht.EvrovanFormatEnabled = False
        Me.txtIhreNachricht.EvrovanFormatString = "#,##0.00"
        Me.txtIhreNachricht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIhreNachricht.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIhreNachricht.EvrovanOnFocusTextSelected = False
        Me.txtIhreNachricht.EvrovanProzentAusgabeAktivieren = False
        Me.txtIhreNachricht.EvrovanProzentText = "0,00000"
        Me.txtIhreNachricht.EvrovanSetDefaultValue = True
        Me.txtIhreNachricht.EvrovanWinContextMenuEnabled = True
        Me.txtIhreNachricht.TabIndex = 738
        '
        'txtUnsereNachricht
        '
        Me.txtUnsereNachricht.Location = New System.Drawing.Point(154, 43)
        Me.txtUnsereNachricht.MaxLength = 40
        Me.txtUnsereNachricht.Name = "txtUnsereNachricht"
        Me.txtUnsereNachricht.ReadOnly = True
        Me.txtUnsereNachricht.Size = New System.Drawing.Size(151, 20)
        Me.txtUnsereNachricht.EvrovanDataBoundProzentBox = False
        Me.txtUnsereNachricht.EvrovanFormatEnabled = False
        Me.txtUnsereNachricht.EvrovanFormatString = "#,##0.00"
        Me.txtUnsereNachricht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUnsereNachricht.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUnsereNachricht.EvrovanOnFocusTextSelected = False
        Me.txtUnsereNachricht.EvrovanProzentAusgabeAktivieren = False
        Me.txtUnsereNachricht.EvrovanProzentText = "0,00000"
        Me.txtUnsereNachricht.EvrovanSetDefaultValue = True
        Me.txtUnsereNachricht.EvrovanWinContextMenuEnabled = True
        Me.txtUnsereNachricht.TabIndex = 737
        '
        'lblUnsereNachricht
        '
        Me.lblUnsereNachricht.Location = New System.Drawing.Point(20, 48)
        Me.lblUnsereNachricht.Name = "lblUnsereNachricht"
        Me.lblUnsereNachricht.Size = New System.Drawing.Size(128, 15)
        Me.lblUnsereNachricht.TabIndex = 731
        Me.lblUnsereNachricht.Text = "Unsere Nachricht vom"
        Me.lblUnsereNachricht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIhreNachricht
        '
        Me.lblIhreNachricht.Location = New System.Drawing.Point(309, 48)
        Me.lblIhreNachricht.Name = "lblIhreNachricht"
        Me.lblIhreNachricht.Size = New System.Drawing.Size(109, 15)
        Me.lblIhreNachricht.TabIndex = 735
        Me.lblIhreNachricht.Text = "Ihre Nachricht vom"
        Me.lblIhreNachricht.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblDatum
        '
        Me.lblDatum.Location = New System.Drawing.Point(332, 72)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(86, 20)
        Me.lblDatum.TabIndex = 736
        Me.lblDatum.Text = "Datum"
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSachbearbeiter
        '
        Me.txtSachbearbeiter.Location = New System.Drawing.Point(154, 69)
        Me.txtSachbearbeiter.MaxLength = 30
        Me.txtSachbearbeiter.Name = "txtSachbearbeiter"
        Me.txtSachbearbeiter.ReadOnly = True
        Me.txtSachbearbeiter.Size = New System.Drawing.Size(151, 20)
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
        Me.txtSachbearbeiter.TabIndex = 722
        '
        'txtIZeichen
        '
        Me.txtIZeichen.Location = New System.Drawing.Point(424, 19)
        Me.txtIZeichen.MaxLength = 40
        Me.txtIZeichen.Name = "txtIZeichen"
        Me.txtIZeichen.ReadOnly = True
        Me.txtIZeichen.Size = New System.Drawing.Size(165, 20)
        Me.txtIZeichen.EvrovanDataBoundProzentBox = False
        Me.txtIZeichen.EvrovanFormatEnabled = False
        Me.txtIZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtIZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtIZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtIZeichen.EvrovanOnFocusTextSelected = False
        Me.txtIZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtIZeichen.EvrovanProzentText = "0,00000"
        Me.txtIZeichen.EvrovanSetDefaultValue = True
        Me.txtIZeichen.EvrovanWinContextMenuEnabled = True
        Me.txtIZeichen.TabIndex = 724
        '
        'txtUZeichen
        '
        Me.txtUZeichen.Location = New System.Drawing.Point(154, 17)
        Me.txtUZeichen.MaxLength = 40
        Me.txtUZeichen.Name = "txtUZeichen"
        Me.txtUZeichen.ReadOnly = True
        Me.txtUZeichen.Size = New System.Drawing.Size(151, 20)
        Me.txtUZeichen.EvrovanDataBoundProzentBox = False
        Me.txtUZeichen.EvrovanFormatEnabled = False
        Me.txtUZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtUZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtUZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtUZeichen.EvrovanOnFocusTextSelected = False
        Me.txtUZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtUZeichen.EvrovanProzentText = "0,00000"
        Me.txtUZeichen.EvrovanSetDefaultValue = True
        Me.txtUZeichen.EvrovanWinContextMenuEnabled = True
        Me.txtUZeichen.TabIndex = 723
        '
        'lblUnserZeichen
        '
        Me.lblUnserZeichen.Location = New System.Drawing.Point(19, 22)
        Me.lblUnserZeichen.Name = "lblUnserZeichen"
        Me.lblUnserZeichen.Size = New System.Drawing.Size(129, 19)
        Me.lblUnserZeichen.TabIndex = 730
        Me.lblUnserZeichen.Text = "Unser Zeichen"
        Me.lblUnserZeichen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblIhrZeichen
        '
        Me.lblIhrZeichen.Location = New System.Drawing.Point(315, 22)
        Me.lblIhrZeichen.Name = "lblIhrZeichen"
        Me.lblIhrZeichen.Size = New System.Drawing.Size(103, 19)
        Me.lblIhrZeichen.TabIndex = 734
        Me.lblIhrZeichen.Text = "Ihr Zeichen"
        Me.lblIhrZeichen.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblSachbearbeiter
        '
        Me.lblSachbearbeiter.Location = New System.Drawing.Point(16, 72)
        Me.lblSachbearbeiter.Name = "lblSachbearbeiter"
        Me.lblSachbearbeiter.Size = New System.Drawing.Size(132, 20)
        Me.lblSachbearbeiter.TabIndex = 732
        Me.lblSachbearbeiter.Text = "Sachbearbeiter"
        Me.lblSachbearbeiter.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBetreff
        '
        Me.lblBetreff.Location = New System.Drawing.Point(28, 98)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Size = New System.Drawing.Size(120, 19)
        Me.lblBetreff.TabIndex = 733
        Me.lblBetreff.Text = "Betreff"
        Me.lblBetreff.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(154, 95)
        Me.txtBetreff.MaxLength = 100
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.ReadOnly = True
        Me.txtBetreff.Size = New System.Drawing.Size(435, 20)
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanOnFocusTextSelected = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.EvrovanSetDefaultValue = True
        Me.txtBetreff.EvrovanWinContextMenuEnabled = True
        Me.txtBetreff.TabIndex = 729
        '
        'lblProjekt
        '
        Me.lblProjekt.Location = New System.Drawing.Point(15, 97)
        Me.lblProjekt.Name = "lblProjekt"
        Me.lblProjekt.Size = New System.Drawing.Size(68, 15)
        Me.lblProjekt.TabIndex = 768
        Me.lblProjekt.Text = "Projekt Nr"
        Me.lblProjekt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblBestell
        '
        Me.lblBestell.Location = New System.Drawing.Point(18, 71)
        Me.lblBestell.Name = "lblBestell"
        Me.lblBestell.Size = New System.Drawing.Size(65, 16)
        Me.lblBestell.TabIndex = 767
        Me.lblBestell.Text = "Bestell Nr"
        Me.lblBestell.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblRegie
        '
        Me.lblRegie.Location = New System.Drawing.Point(15, 46)
        Me.lblRegie.Name = "lblRegie"
        Me.lblRegie.Size = New System.Drawing.Size(68, 17)
        Me.lblRegie.TabIndex = 766
        Me.lblRegie.Text = "Regie Nr"
        Me.lblRegie.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBestellVorgang
        '
        Me.txtBestellVorgang.Location = New System.Drawing.Point(89, 68)
        Me.txtBestellVorgang.MaxLength = 30
        Me.txtBestellVorgang.Name = "txtBestellVorgang"
        Me.txtBestellVorgang.ReadOnly = True
        Me.txtBestellVorgang.Size = New System.Drawing.Size(137, 20)
        Me.txtBestellVorgang.EvrovanDataBoundProzentBox = False
        Me.txtBestellVorgang.EvrovanFormatEnabled = False
        Me.txtBestellVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtBestellVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBestellVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBestellVorgang.EvrovanOnFocusTextSelected = False
        Me.txtBestellVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellVorgang.EvrovanProzentText = "0,00000"
        Me.txtBestellVorgang.EvrovanSetDefaultValue = True
        Me.txtBestellVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtBestellVorgang.TabIndex = 756
        Me.txtBestellVorgang.TabStop = False
        '
        'txtProjektVorgang
        '
        Me.txtProjektVorgang.Location = New System.Drawing.Point(89, 94)
        Me.txtProjektVorgang.MaxLength = 30
        Me.txtProjektVorgang.Name = "txtProjektVorgang"
        Me.txtProjektVorgang.ReadOnly = True
        Me.txtProjektVorgang.Size = New System.Drawing.Size(137, 20)
        Me.txtProjektVorgang.EvrovanDataBoundProzentBox = False
        Me.txtProjektVorgang.EvrovanFormatEnabled = False
        Me.txtProjektVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtProjektVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtProjektVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtProjektVorgang.EvrovanOnFocusTextSelected = False
        Me.txtProjektVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtProjektVorgang.EvrovanProzentText = "0,00000"
        Me.txtProjektVorgang.EvrovanSetDefaultValue = True
        Me.txtProjektVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtProjektVorgang.TabIndex = 757
        Me.txtProjektVorgang.TabStop = False
        '
        'txtRegieVorgang
        '
        Me.txtRegieVorgang.Location = New System.Drawing.Point(89, 43)
        Me.txtRegieVorgang.MaxLength = 30
        Me.txtRegieVorgang.Name = "txtRegieVorgang"
        Me.txtRegieVorgang.ReadOnly = True
        Me.txtRegieVorgang.Size = New System.Drawing.Size(137, 20)
        Me.txtRegieVorgang.EvrovanDataBoundProzentBox = False
        Me.txtRegieVorgang.EvrovanFormatEnabled = False
        Me.txtRegieVorgang.EvrovanFormatString = "#,##0.00"
        Me.txtRegieVorgang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRegieVorgang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRegieVorgang.EvrovanOnFocusTextSelected = False
        Me.txtRegieVorgang.EvrovanProzentAusgabeAktivieren = False
        Me.txtRegieVorgang.EvrovanProzentText = "0,00000"
        Me.txtRegieVorgang.EvrovanSetDefaultValue = True
        Me.txtRegieVorgang.EvrovanWinContextMenuEnabled = True
        Me.txtRegieVorgang.TabIndex = 755
        Me.txtRegieVorgang.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtRegieVorgang)
        Me.GroupBox3.Controls.Add(Me.txtProjektVorgang)
        Me.GroupBox3.Controls.Add(Me.lblProjekt)
        Me.GroupBox3.Controls.Add(Me.txtBestellVorgang)
        Me.GroupBox3.Controls.Add(Me.lblBestell)
        Me.GroupBox3.Controls.Add(Me.lblRegie)
        Me.GroupBox3.Location = New System.Drawing.Point(425, 36)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(308, 260)
        Me.GroupBox3.TabIndex = 46
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Verknüpfung"
        '
        'KisHeaderLabel1
        '
        Me.KisHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KisHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KisHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KisHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KisHeaderLabel1.Image = Global.Quatero.KundenInfoSystem.My.Resources.Resources.Brief_Dokument_32
        Me.KisHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KisHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KisHeaderLabel1.Name = "KisHeaderLabel1"
        Me.KisHeaderLabel1.Size = New System.Drawing.Size(747, 35)
        Me.KisHeaderLabel1.TabIndex = 0
        Me.KisHeaderLabel1.Text = "          Brief"
        Me.KisHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailBrief
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(745, 621)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.btnBriefAnzeigen)
        Me.Controls.Add(Me.KisHeaderLabel1)
        Me.Name = "KISDetailBrief"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Vorgang"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KisHeaderLabel1 As KISHeaderLabel
    Friend WithEvents btnBriefAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents txtName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName3 As System.Windows.Forms.Label
    Friend WithEvents txteMail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents txtzuHänden As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblzuHänden As System.Windows.Forms.Label
    Friend WithEvents txtLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblPLZ As System.Windows.Forms.Label
    Friend WithEvents txtStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblStraße As System.Windows.Forms.Label
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName2 As System.Windows.Forms.Label
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents lblAnrede As System.Windows.Forms.Label
    Friend WithEvents txtAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblProjekt As System.Windows.Forms.Label
    Friend WithEvents lblBestell As System.Windows.Forms.Label
    Friend WithEvents lblRegie As System.Windows.Forms.Label
    Friend WithEvents txtBestellVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtProjektVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtRegieVorgang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblUnsereNachricht As System.Windows.Forms.Label
    Friend WithEvents lblIhreNachricht As System.Windows.Forms.Label
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents txtSachbearbeiter As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIZeichen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUZeichen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblUnserZeichen As System.Windows.Forms.Label
    Friend WithEvents lblIhrZeichen As System.Windows.Forms.Label
    Friend WithEvents lblSachbearbeiter As System.Windows.Forms.Label
    Friend WithEvents lblBetreff As System.Windows.Forms.Label
    Friend WithEvents txtBetreff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtVorschauRTF As System.Windows.Forms.RichTextBox
    Friend WithEvents txtDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtIhreNachricht As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtUnsereNachricht As Quatero.Controls.EvrovanTextBox

End Class
