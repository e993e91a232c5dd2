<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonAuftragDetails
    Inherits Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonAuftragDetails))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnAuftragAnhänge = New Quatero.Controls.EvrovanButton()
        Me.txtAuftragStatus = New Quatero.Controls.EvrovanTextBox()
        Me.txtHandwerkerNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtVorgangsNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSchätzkosten = New Quatero.Controls.EvrovanTextBox()
        Me.lblSchätz = New System.Windows.Forms.Label()
        Me.txtLetzteÄnderung = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkTelefonisch = New System.Windows.Forms.CheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtErteiltAm = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtAuftragstyp = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSubUNR = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAuftragNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnStatusSenden = New Quatero.Controls.EvrovanButton()
        Me.btnAuftragErstellen = New Quatero.Controls.EvrovanButton()
        Me.btnAuftragdetailsAbholen = New Quatero.Controls.EvrovanButton()
        Me.grpAuftragdetails = New System.Windows.Forms.GroupBox()
        Me.txtZusatztext = New Quatero.Controls.EvrovanTextBox()
        Me.btnRegieauftragAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.cmbAuftragStatusToSend = New Quatero.Controls.EvrovanComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtAuftragsinfo = New Quatero.Controls.EvrovanTextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.grpAuftragdetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtAuftragsinfo)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.btnAuftragAnhänge)
        Me.GroupBox1.Controls.Add(Me.txtAuftragStatus)
        Me.GroupBox1.Controls.Add(Me.txtHandwerkerNr)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.txtVorgangsNr)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.txtSchätzkosten)
        Me.GroupBox1.Controls.Add(Me.lblSchätz)
        Me.GroupBox1.Controls.Add(Me.txtLetzteÄnderung)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkTelefonisch)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.txtErteiltAm)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.txtAuftragstyp)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtSubUNR)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAuftragNr)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(652, 190)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auftrag"
        '
        'btnAuftragAnhänge
        '
        Me.btnAuftragAnhänge.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAuftragAnhänge.Location = New System.Drawing.Point(385, 150)
        Me.btnAuftragAnhänge.Name = "btnAuftragAnhänge"
        Me.btnAuftragAnhänge.Size = New System.Drawing.Size(130, 24)
        Me.btnAuftragAnhänge.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAuftragAnhänge.EvrovanClickOnEnter = False
        Me.btnAuftragAnhänge.EvrovanImageKey = "Refresh"
        Me.btnAuftragAnhänge.TabIndex = 21
        Me.btnAuftragAnhänge.Text = "Anhangdokumente..."
        Me.btnAuftragAnhänge.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAuftragAnhänge.UseVisualStyleBackColor = True
        '
        'txtAuftragStatus
        '
        Me.txtAuftragStatus.Location = New System.Drawing.Point(109, 99)
        Me.txtAuftragStatus.Name = "txtAuftragStatus"
        Me.txtAuftragStatus.ReadOnly = True
        Me.txtAuftragStatus.Size = New System.Drawing.Size(166, 20)
        Me.txtAuftragStatus.EvrovanDataBoundProzentBox = False
        Me.txtAuftragStatus.EvrovanFormatEnabled = False
        Me.txtAuftragStatus.EvrovanFormatString = "#,##0.00"
        Me.txtAuftragStatus.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAuftragStatus.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuftragStatus.EvrovanOnFocusTextSelected = False
        Me.txtAuftragStatus.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuftragStatus.EvrovanProzentText = "0,00000"
        Me.txtAuftragStatus.EvrovanWinContextMenuEnabled = True
        Me.txtAuftragStatus.TabIndex = 20
        Me.txtAuftragStatus.TabStop = False
        '
        'txtHandwerkerNr
        '
        Me.txtHandwerkerNr.Location = New System.Drawing.Point(109, 71)
        Me.txtHandwerkerNr.Name = "txtHandwerkerNr"
        Me.txtHandwerkerNr.ReadOnly = True
        Me.txtHandwerkerNr.Size = New System.Drawing.Size(166, 20)
        Me.txtHandwerkerNr.EvrovanDataBoundProzentBox = False
        Me.txtHandwerkerNr.EvrovanFormatEnabled = False
        Me.txtHandwerkerNr.EvrovanFormatString = "#,##0.00"
        Me.txtHandwerkerNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtHandwerkerNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtHandwerkerNr.EvrovanOnFocusTextSelected = False
        Me.txtHandwerkerNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtHandwerkerNr.EvrovanProzentText = "0,00000"
        Me.txtHandwerkerNr.EvrovanWinContextMenuEnabled = True
        Me.txtHandwerkerNr.TabIndex = 19
        Me.txtHandwerkerNr.TabStop = False
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(87, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "HandwerkerNr"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVorgangsNr
        '
        Me.txtVorgangsNr.Location = New System.Drawing.Point(385, 124)
        Me.txtVorgangsNr.Name = "txtVorgangsNr"
        Me.txtVorgangsNr.ReadOnly = True
        Me.txtVorgangsNr.Size = New System.Drawing.Size(130, 20)
        Me.txtVorgangsNr.EvrovanDataBoundProzentBox = False
        Me.txtVorgangsNr.EvrovanFormatEnabled = False
        Me.txtVorgangsNr.EvrovanFormatString = "#,##0.00"
        Me.txtVorgangsNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtVorgangsNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgangsNr.EvrovanOnFocusTextSelected = False
        Me.txtVorgangsNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgangsNr.EvrovanProzentText = "0,00000"
        Me.txtVorgangsNr.EvrovanWinContextMenuEnabled = True
        Me.txtVorgangsNr.TabIndex = 17
        Me.txtVorgangsNr.TabStop = False
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(281, 127)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(98, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "VorgangsNr"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSchätzkosten
        '
        Me.txtSchätzkosten.Location = New System.Drawing.Point(109, 125)
        Me.txtSchätzkosten.Name = "txtSchätzkosten"
        Me.txtSchätzkosten.ReadOnly = True
        Me.txtSchätzkosten.Size = New System.Drawing.Size(166, 20)
        Me.txtSchätzkosten.EvrovanDataBoundProzentBox = False
        Me.txtSchätzkosten.EvrovanFormatEnabled = True
        Me.txtSchätzkosten.EvrovanFormatString = "#,##0.00"
        Me.txtSchätzkosten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSchätzkosten.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSchätzkosten.EvrovanOnFocusTextSelected = False
        Me.txtSchätzkosten.EvrovanProzentAusgabeAktivieren = False
        Me.txtSchätzkosten.EvrovanProzentText = "0,00000"
        Me.txtSchätzkosten.EvrovanWinContextMenuEnabled = True
        Me.txtSchätzkosten.TabIndex = 15
        Me.txtSchätzkosten.TabStop = False
        '
        'lblSchätz
        '
        Me.lblSchätz.Location = New System.Drawing.Point(20, 128)
        Me.lblSchätz.Name = "lblSchätz"
        Me.lblSchätz.Size = New System.Drawing.Size(83, 13)
        Me.lblSchätz.TabIndex = 14
        Me.lblSchätz.Text = "Schätzkosten"
        Me.lblSchätz.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtLetzteÄnderung
        '
        Me.txtLetzteÄnderung.Location = New System.Drawing.Point(385, 97)
        Me.txtLetzteÄnderung.Name = "txtLetzteÄnderung"
        Me.txtLetzteÄnderung.ReadOnly = True
        Me.txtLetzteÄnderung.Size = New System.Drawing.Size(130, 20)
        Me.txtLetzteÄnderung.EvrovanDataBoundProzentBox = False
        Me.txtLetzteÄnderung.EvrovanFormatEnabled = True
        Me.txtLetzteÄnderung.EvrovanFormatString = "dd.MM.yyyy hh:mm"
        Me.txtLetzteÄnderung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtLetzteÄnderung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLetzteÄnderung.EvrovanOnFocusTextSelected = False
        Me.txtLetzteÄnderung.EvrovanProzentAusgabeAktivieren = False
        Me.txtLetzteÄnderung.EvrovanProzentText = "0,00000"
        Me.txtLetzteÄnderung.EvrovanWinContextMenuEnabled = True
        Me.txtLetzteÄnderung.TabIndex = 13
        Me.txtLetzteÄnderung.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(284, 100)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(95, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Letzte Änderung"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTelefonisch
        '
        Me.chkTelefonisch.AutoSize = True
        Me.chkTelefonisch.Enabled = False
        Me.chkTelefonisch.Location = New System.Drawing.Point(580, 74)
        Me.chkTelefonisch.Name = "chkTelefonisch"
        Me.chkTelefonisch.Size = New System.Drawing.Size(15, 14)
        Me.chkTelefonisch.TabIndex = 11
        Me.chkTelefonisch.TabStop = False
        Me.chkTelefonisch.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(497, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(77, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "telefonisch"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtErteiltAm
        '
        Me.txtErteiltAm.Location = New System.Drawing.Point(385, 71)
        Me.txtErteiltAm.Name = "txtErteiltAm"
        Me.txtErteiltAm.ReadOnly = True
        Me.txtErteiltAm.Size = New System.Drawing.Size(83, 20)
        Me.txtErteiltAm.EvrovanDataBoundProzentBox = False
        Me.txtErteiltAm.EvrovanFormatEnabled = True
        Me.txtErteiltAm.EvrovanFormatString = "dd.MM.yyyy"
        Me.txtErteiltAm.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtErteiltAm.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtErteiltAm.EvrovanOnFocusTextSelected = False
        Me.txtErteiltAm.EvrovanProzentAusgabeAktivieren = False
        Me.txtErteiltAm.EvrovanProzentText = "0,00000"
        Me.txtErteiltAm.EvrovanWinContextMenuEnabled = True
        Me.txtErteiltAm.TabIndex = 9
        Me.txtErteiltAm.TabStop = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(294, 74)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Erteilt am"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAuftragstyp
        '
        Me.txtAuftragstyp.Location = New System.Drawing.Point(385, 19)
        Me.txtAuftragstyp.Name = "txtAuftragstyp"
        Me.txtAuftragstyp.ReadOnly = True
        Me.txtAuftragstyp.Size = New System.Drawing.Size(243, 20)
        Me.txtAuftragstyp.EvrovanDataBoundProzentBox = False
        Me.txtAuftragstyp.EvrovanFormatEnabled = False
        Me.txtAuftragstyp.EvrovanFormatString = "#,##0.00"
        Me.txtAuftragstyp.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAuftragstyp.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuftragstyp.EvrovanOnFocusTextSelected = False
        Me.txtAuftragstyp.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuftragstyp.EvrovanProzentText = "0,00000"
        Me.txtAuftragstyp.EvrovanWinContextMenuEnabled = True
        Me.txtAuftragstyp.TabIndex = 7
        Me.txtAuftragstyp.TabStop = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(284, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "Auftragstyp"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(18, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Auftragsstatus"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSubUNR
        '
        Me.txtSubUNR.Location = New System.Drawing.Point(109, 19)
        Me.txtSubUNR.Name = "txtSubUNR"
        Me.txtSubUNR.ReadOnly = True
        Me.txtSubUNR.Size = New System.Drawing.Size(166, 20)
        Me.txtSubUNR.EvrovanDataBoundProzentBox = False
        Me.txtSubUNR.EvrovanFormatEnabled = False
        Me.txtSubUNR.EvrovanFormatString = "#,##0.00"
        Me.txtSubUNR.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSubUNR.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSubUNR.EvrovanOnFocusTextSelected = False
        Me.txtSubUNR.EvrovanProzentAusgabeAktivieren = False
        Me.txtSubUNR.EvrovanProzentText = "0,00000"
        Me.txtSubUNR.EvrovanWinContextMenuEnabled = True
        Me.txtSubUNR.TabIndex = 4
        Me.txtSubUNR.TabStop = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(5, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "UnternehmensNr"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAuftragNr
        '
        Me.txtAuftragNr.Location = New System.Drawing.Point(109, 45)
        Me.txtAuftragNr.Name = "txtAuftragNr"
        Me.txtAuftragNr.ReadOnly = True
        Me.txtAuftragNr.Size = New System.Drawing.Size(166, 20)
        Me.txtAuftragNr.EvrovanDataBoundProzentBox = False
        Me.txtAuftragNr.EvrovanFormatEnabled = False
        Me.txtAuftragNr.EvrovanFormatString = "#,##0.00"
        Me.txtAuftragNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAuftragNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuftragNr.EvrovanOnFocusTextSelected = False
        Me.txtAuftragNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuftragNr.EvrovanProzentText = "0,00000"
        Me.txtAuftragNr.EvrovanWinContextMenuEnabled = True
        Me.txtAuftragNr.TabIndex = 1
        Me.txtAuftragNr.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(35, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "AuftragsNr"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnStatusSenden
        '
        Me.btnStatusSenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStatusSenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStatusSenden.Location = New System.Drawing.Point(559, 407)
        Me.btnStatusSenden.Name = "btnStatusSenden"
        Me.btnStatusSenden.Size = New System.Drawing.Size(105, 32)
        Me.btnStatusSenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStatusSenden.EvrovanClickOnEnter = False
        Me.btnStatusSenden.EvrovanImageKey = Nothing
        Me.btnStatusSenden.TabIndex = 1
        Me.btnStatusSenden.TabStop = False
        Me.btnStatusSenden.Text = "Status senden"
        Me.btnStatusSenden.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStatusSenden.UseVisualStyleBackColor = True
        '
        'btnAuftragErstellen
        '
        Me.btnAuftragErstellen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAuftragErstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAuftragErstellen.Location = New System.Drawing.Point(12, 407)
        Me.btnAuftragErstellen.Name = "btnAuftragErstellen"
        Me.btnAuftragErstellen.Size = New System.Drawing.Size(134, 32)
        Me.btnAuftragErstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAuftragErstellen.EvrovanClickOnEnter = False
        Me.btnAuftragErstellen.EvrovanImageKey = Nothing
        Me.btnAuftragErstellen.TabIndex = 2
        Me.btnAuftragErstellen.TabStop = False
        Me.btnAuftragErstellen.Text = "Regieauftrag erstellen"
        Me.btnAuftragErstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAuftragErstellen.UseVisualStyleBackColor = True
        Me.btnAuftragErstellen.Visible = False
        '
        'btnAuftragdetailsAbholen
        '
        Me.btnAuftragdetailsAbholen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAuftragdetailsAbholen.Image = CType(resources.GetObject("btnAuftragdetailsAbholen.Image"), System.Drawing.Image)
        Me.btnAuftragdetailsAbholen.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAuftragdetailsAbholen.Location = New System.Drawing.Point(19, 19)
        Me.btnAuftragdetailsAbholen.Name = "btnAuftragdetailsAbholen"
        Me.btnAuftragdetailsAbholen.Size = New System.Drawing.Size(609, 24)
        Me.btnAuftragdetailsAbholen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAuftragdetailsAbholen.EvrovanClickOnEnter = False
        Me.btnAuftragdetailsAbholen.EvrovanImageKey = "Refresh"
        Me.btnAuftragdetailsAbholen.TabIndex = 1
        Me.btnAuftragdetailsAbholen.Text = "Auftragdetails abholen"
        Me.btnAuftragdetailsAbholen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAuftragdetailsAbholen.UseVisualStyleBackColor = True
        '
        'grpAuftragdetails
        '
        Me.grpAuftragdetails.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAuftragdetails.Controls.Add(Me.btnAuftragdetailsAbholen)
        Me.grpAuftragdetails.Controls.Add(Me.txtZusatztext)
        Me.grpAuftragdetails.Location = New System.Drawing.Point(12, 208)
        Me.grpAuftragdetails.Name = "grpAuftragdetails"
        Me.grpAuftragdetails.Size = New System.Drawing.Size(652, 193)
        Me.grpAuftragdetails.TabIndex = 3
        Me.grpAuftragdetails.TabStop = False
        Me.grpAuftragdetails.Text = "Auftragdetails"
        '
        'txtZusatztext
        '
        Me.txtZusatztext.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZusatztext.Location = New System.Drawing.Point(19, 19)
        Me.txtZusatztext.Multiline = True
        Me.txtZusatztext.Name = "txtZusatztext"
        Me.txtZusatztext.ReadOnly = True
        Me.txtZusatztext.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtZusatztext.Size = New System.Drawing.Size(609, 156)
        Me.txtZusatztext.EvrovanDataBoundProzentBox = False
        Me.txtZusatztext.EvrovanFormatEnabled = True
        Me.txtZusatztext.EvrovanFormatString = "dd.MM.yyyy hh:mm"
        Me.txtZusatztext.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DateValue
        Me.txtZusatztext.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZusatztext.EvrovanOnFocusTextSelected = False
        Me.txtZusatztext.EvrovanProzentAusgabeAktivieren = False
        Me.txtZusatztext.EvrovanProzentText = "0,00000"
        Me.txtZusatztext.EvrovanWinContextMenuEnabled = True
        Me.txtZusatztext.TabIndex = 0
        Me.txtZusatztext.Visible = False
        '
        'btnRegieauftragAnzeigen
        '
        Me.btnRegieauftragAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnRegieauftragAnzeigen.Image = CType(resources.GetObject("btnRegieauftragAnzeigen.Image"), System.Drawing.Image)
        Me.btnRegieauftragAnzeigen.Location = New System.Drawing.Point(12, 407)
        Me.btnRegieauftragAnzeigen.Name = "btnRegieauftragAnzeigen"
        Me.btnRegieauftragAnzeigen.Size = New System.Drawing.Size(145, 32)
        Me.btnRegieauftragAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnRegieauftragAnzeigen.EvrovanClickOnEnter = False
        Me.btnRegieauftragAnzeigen.EvrovanImageKey = "Regie"
        Me.btnRegieauftragAnzeigen.TabIndex = 4
        Me.btnRegieauftragAnzeigen.TabStop = False
        Me.btnRegieauftragAnzeigen.Text = "Regieauftrag anzeigen"
        Me.btnRegieauftragAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnRegieauftragAnzeigen.UseVisualStyleBackColor = True
        Me.btnRegieauftragAnzeigen.Visible = False
        '
        'cmbAuftragStatusToSend
        '
        Me.cmbAuftragStatusToSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbAuftragStatusToSend.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuftragStatusToSend.FormattingEnabled = True
        Me.cmbAuftragStatusToSend.Location = New System.Drawing.Point(387, 412)
        Me.cmbAuftragStatusToSend.Name = "cmbAuftragStatusToSend"
        Me.cmbAuftragStatusToSend.Size = New System.Drawing.Size(166, 21)
        Me.cmbAuftragStatusToSend.TabIndex = 5
        Me.cmbAuftragStatusToSend.TabStop = False
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.Location = New System.Drawing.Point(279, 415)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(102, 13)
        Me.Label10.TabIndex = 6
        Me.Label10.Text = "Auftragsstatus"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAuftragsinfo
        '
        Me.txtAuftragsinfo.Location = New System.Drawing.Point(385, 45)
        Me.txtAuftragsinfo.Name = "txtAuftragsinfo"
        Me.txtAuftragsinfo.ReadOnly = True
        Me.txtAuftragsinfo.Size = New System.Drawing.Size(243, 20)
        Me.txtAuftragsinfo.EvrovanDataBoundProzentBox = False
        Me.txtAuftragsinfo.EvrovanFormatEnabled = False
        Me.txtAuftragsinfo.EvrovanFormatString = "#,##0.00"
        Me.txtAuftragsinfo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAuftragsinfo.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAuftragsinfo.EvrovanOnFocusTextSelected = False
        Me.txtAuftragsinfo.EvrovanProzentAusgabeAktivieren = False
        Me.txtAuftragsinfo.EvrovanProzentText = "0,00000"
        Me.txtAuftragsinfo.EvrovanWinContextMenuEnabled = True
        Me.txtAuftragsinfo.TabIndex = 23
        Me.txtAuftragsinfo.TabStop = False
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(281, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(95, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Auftragsinfo"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'MareonAuftragDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(676, 451)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbAuftragStatusToSend)
        Me.Controls.Add(Me.btnRegieauftragAnzeigen)
        Me.Controls.Add(Me.grpAuftragdetails)
        Me.Controls.Add(Me.btnAuftragErstellen)
        Me.Controls.Add(Me.btnStatusSenden)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(692, 489)
        Me.Name = "MareonAuftragDetails"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Mareon
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpAuftragdetails.ResumeLayout(False)
        Me.grpAuftragdetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtErteiltAm As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtAuftragstyp As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSubUNR As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAuftragNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSchätzkosten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblSchätz As System.Windows.Forms.Label
    Friend WithEvents txtLetzteÄnderung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkTelefonisch As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnStatusSenden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAuftragErstellen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtVorgangsNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtHandwerkerNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnAuftragdetailsAbholen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpAuftragdetails As System.Windows.Forms.GroupBox
    Friend WithEvents btnRegieauftragAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtZusatztext As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAuftragStatus As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbAuftragStatusToSend As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnAuftragAnhänge As Quatero.Controls.EvrovanButton
    Friend WithEvents txtAuftragsinfo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
