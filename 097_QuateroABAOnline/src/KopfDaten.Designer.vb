<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KopfDaten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KopfDaten))
        Me.grpArbeitsstelle = New System.Windows.Forms.GroupBox
        Me.tbxOrt = New Quatero.Controls.EvrovanTextBox
        Me.tbxHandy = New Quatero.Controls.EvrovanTextBox
        Me.tbxTelefon = New Quatero.Controls.EvrovanTextBox
        Me.btnAnschriftWechseln = New Quatero.Controls.EvrovanButton
        Me.tbxPLZ = New Quatero.Controls.EvrovanTextBox
        Me.tbxLand = New Quatero.Controls.EvrovanTextBox
        Me.chkAnrufen = New System.Windows.Forms.CheckBox
        Me.tbxStraße = New Quatero.Controls.EvrovanTextBox
        Me.tbxName3 = New Quatero.Controls.EvrovanTextBox
        Me.tbxAnrede = New Quatero.Controls.EvrovanTextBox
        Me.tbxName2 = New Quatero.Controls.EvrovanTextBox
        Me.tbxName1 = New Quatero.Controls.EvrovanTextBox
        Me.grpArbeiten = New System.Windows.Forms.GroupBox
        Me.tbxAusgegführteArbeiten = New Quatero.Controls.EvrovanTextBox
        Me.cboAuszuführendeArbeiten = New Quatero.Controls.EvrovanMCComboBox
        Me.btnArbeitenWechesln = New Quatero.Controls.EvrovanButton
        Me.tbxAuszuführendeArbeiten = New Quatero.Controls.EvrovanTextBox
        Me.grpWeitereDaten = New System.Windows.Forms.GroupBox
        Me.tbxZeitspanne = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.tbxZeit = New Quatero.Controls.EvrovanTextBox
        Me.datErteiltAm = New Quatero.Controls.ctlDatumEingabe
        Me.datTermin = New Quatero.Controls.ctlDatumEingabe
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.lblStatus = New Quatero.Controls.evrovanLabel
        Me.cmbStatus = New Quatero.Controls.EvrovanComboBox
        Me.grpArbeitsstelle.SuspendLayout()
        Me.grpArbeiten.SuspendLayout()
        Me.grpWeitereDaten.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpArbeitsstelle
        '
        Me.grpArbeitsstelle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArbeitsstelle.BackColor = System.Drawing.Color.Transparent
        Me.grpArbeitsstelle.Controls.Add(Me.tbxOrt)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxHandy)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxTelefon)
        Me.grpArbeitsstelle.Controls.Add(Me.btnAnschriftWechseln)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxPLZ)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxLand)
        Me.grpArbeitsstelle.Controls.Add(Me.chkAnrufen)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxStraße)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxName3)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxAnrede)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxName2)
        Me.grpArbeitsstelle.Controls.Add(Me.tbxName1)
        Me.grpArbeitsstelle.Location = New System.Drawing.Point(12, 12)
        Me.grpArbeitsstelle.Name = "grpArbeitsstelle"
        Me.grpArbeitsstelle.Size = New System.Drawing.Size(346, 267)
        Me.grpArbeitsstelle.TabIndex = 0
        Me.grpArbeitsstelle.TabStop = False
        Me.grpArbeitsstelle.Text = "Arbeitsstelle"
        '
        'tbxOrt
        '
        Me.tbxOrt.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxOrt.Location = New System.Drawing.Point(145, 174)
        Me.tbxOrt.Name = "tbxOrt"
        Me.tbxOrt.Size = New System.Drawing.Size(170, 15)
        Me.tbxOrt.EvrovanDataBoundProzentBox = False
        Me.tbxOrt.EvrovanFormatEnabled = False
        Me.tbxOrt.EvrovanFormatString = "#,##0.00"
        Me.tbxOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxOrt.EvrovanProzentAusgabeAktivieren = False
        Me.tbxOrt.EvrovanProzentText = "0,00000"
        Me.tbxOrt.TabIndex = 7
        '
        'tbxHandy
        '
        Me.tbxHandy.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxHandy.Location = New System.Drawing.Point(145, 243)
        Me.tbxHandy.Name = "tbxHandy"
        Me.tbxHandy.Size = New System.Drawing.Size(170, 13)
        Me.tbxHandy.EvrovanDataBoundProzentBox = False
        Me.tbxHandy.EvrovanFormatEnabled = False
        Me.tbxHandy.EvrovanFormatString = "#,##0.00"
        Me.tbxHandy.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxHandy.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxHandy.EvrovanProzentAusgabeAktivieren = False
        Me.tbxHandy.EvrovanProzentText = "0,00000"
        Me.tbxHandy.TabIndex = 19
        '
        'tbxTelefon
        '
        Me.tbxTelefon.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxTelefon.Location = New System.Drawing.Point(145, 224)
        Me.tbxTelefon.Name = "tbxTelefon"
        Me.tbxTelefon.Size = New System.Drawing.Size(170, 13)
        Me.tbxTelefon.EvrovanDataBoundProzentBox = False
        Me.tbxTelefon.EvrovanFormatEnabled = False
        Me.tbxTelefon.EvrovanFormatString = "#,##0.00"
        Me.tbxTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxTelefon.EvrovanProzentAusgabeAktivieren = False
        Me.tbxTelefon.EvrovanProzentText = "0,00000"
        Me.tbxTelefon.TabIndex = 18
        '
        'btnAnschriftWechseln
        '
        Me.btnAnschriftWechseln.Image = CType(resources.GetObject("btnAnschriftWechseln.Image"), System.Drawing.Image)
        Me.btnAnschriftWechseln.Location = New System.Drawing.Point(6, 19)
        Me.btnAnschriftWechseln.Name = "btnAnschriftWechseln"
        Me.btnAnschriftWechseln.Size = New System.Drawing.Size(26, 24)
        Me.btnAnschriftWechseln.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnschriftWechseln.EvrovanClickOnEnter = False
        Me.btnAnschriftWechseln.EvrovanImageKey = "Brief"
        Me.btnAnschriftWechseln.TabIndex = 1
        Me.btnAnschriftWechseln.UseVisualStyleBackColor = True
        '
        'tbxPLZ
        '
        Me.tbxPLZ.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxPLZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxPLZ.Location = New System.Drawing.Point(70, 174)
        Me.tbxPLZ.Name = "tbxPLZ"
        Me.tbxPLZ.Size = New System.Drawing.Size(69, 15)
        Me.tbxPLZ.EvrovanDataBoundProzentBox = False
        Me.tbxPLZ.EvrovanFormatEnabled = False
        Me.tbxPLZ.EvrovanFormatString = "#,##0.00"
        Me.tbxPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPLZ.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPLZ.EvrovanProzentText = "0,00000"
        Me.tbxPLZ.TabIndex = 6
        '
        'tbxLand
        '
        Me.tbxLand.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxLand.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxLand.Location = New System.Drawing.Point(35, 174)
        Me.tbxLand.Name = "tbxLand"
        Me.tbxLand.Size = New System.Drawing.Size(29, 15)
        Me.tbxLand.EvrovanDataBoundProzentBox = False
        Me.tbxLand.EvrovanFormatEnabled = False
        Me.tbxLand.EvrovanFormatString = "#,##0.00"
        Me.tbxLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLand.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLand.EvrovanProzentText = "0,00000"
        Me.tbxLand.TabIndex = 5
        '
        'chkAnrufen
        '
        Me.chkAnrufen.AutoSize = True
        Me.chkAnrufen.Location = New System.Drawing.Point(145, 201)
        Me.chkAnrufen.Name = "chkAnrufen"
        Me.chkAnrufen.Size = New System.Drawing.Size(96, 17)
        Me.chkAnrufen.TabIndex = 15
        Me.chkAnrufen.Text = "Vorher anrufen"
        Me.chkAnrufen.UseVisualStyleBackColor = True
        '
        'tbxStraße
        '
        Me.tbxStraße.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxStraße.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxStraße.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxStraße.Location = New System.Drawing.Point(35, 143)
        Me.tbxStraße.Name = "tbxStraße"
        Me.tbxStraße.Size = New System.Drawing.Size(280, 15)
        Me.tbxStraße.EvrovanDataBoundProzentBox = False
        Me.tbxStraße.EvrovanFormatEnabled = False
        Me.tbxStraße.EvrovanFormatString = "#,##0.00"
        Me.tbxStraße.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxStraße.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStraße.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStraße.EvrovanProzentText = "0,00000"
        Me.tbxStraße.TabIndex = 4
        '
        'tbxName3
        '
        Me.tbxName3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxName3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName3.Location = New System.Drawing.Point(35, 112)
        Me.tbxName3.Name = "tbxName3"
        Me.tbxName3.Size = New System.Drawing.Size(280, 15)
        Me.tbxName3.EvrovanDataBoundProzentBox = False
        Me.tbxName3.EvrovanFormatEnabled = False
        Me.tbxName3.EvrovanFormatString = "#,##0.00"
        Me.tbxName3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxName3.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName3.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName3.EvrovanProzentText = "0,00000"
        Me.tbxName3.TabIndex = 3
        '
        'tbxAnrede
        '
        Me.tbxAnrede.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAnrede.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxAnrede.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAnrede.Location = New System.Drawing.Point(35, 19)
        Me.tbxAnrede.Name = "tbxAnrede"
        Me.tbxAnrede.Size = New System.Drawing.Size(280, 15)
        Me.tbxAnrede.EvrovanDataBoundProzentBox = False
        Me.tbxAnrede.EvrovanFormatEnabled = False
        Me.tbxAnrede.EvrovanFormatString = "#,##0.00"
        Me.tbxAnrede.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAnrede.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAnrede.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAnrede.EvrovanProzentText = "0,00000"
        Me.tbxAnrede.TabIndex = 0
        '
        'tbxName2
        '
        Me.tbxName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxName2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName2.Location = New System.Drawing.Point(35, 81)
        Me.tbxName2.Name = "tbxName2"
        Me.tbxName2.Size = New System.Drawing.Size(280, 15)
        Me.tbxName2.EvrovanDataBoundProzentBox = False
        Me.tbxName2.EvrovanFormatEnabled = False
        Me.tbxName2.EvrovanFormatString = "#,##0.00"
        Me.tbxName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName2.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName2.EvrovanProzentText = "0,00000"
        Me.tbxName2.TabIndex = 2
        '
        'tbxName1
        '
        Me.tbxName1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxName1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxName1.Location = New System.Drawing.Point(35, 50)
        Me.tbxName1.Name = "tbxName1"
        Me.tbxName1.Size = New System.Drawing.Size(280, 15)
        Me.tbxName1.EvrovanDataBoundProzentBox = False
        Me.tbxName1.EvrovanFormatEnabled = False
        Me.tbxName1.EvrovanFormatString = "#,##0.00"
        Me.tbxName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxName1.EvrovanProzentAusgabeAktivieren = False
        Me.tbxName1.EvrovanProzentText = "0,00000"
        Me.tbxName1.TabIndex = 1
        '
        'grpArbeiten
        '
        Me.grpArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpArbeiten.BackColor = System.Drawing.Color.Transparent
        Me.grpArbeiten.Controls.Add(Me.tbxAusgegführteArbeiten)
        Me.grpArbeiten.Controls.Add(Me.cboAuszuführendeArbeiten)
        Me.grpArbeiten.Controls.Add(Me.btnArbeitenWechesln)
        Me.grpArbeiten.Controls.Add(Me.tbxAuszuführendeArbeiten)
        Me.grpArbeiten.Location = New System.Drawing.Point(12, 285)
        Me.grpArbeiten.Name = "grpArbeiten"
        Me.grpArbeiten.Size = New System.Drawing.Size(346, 276)
        Me.grpArbeiten.TabIndex = 8
        Me.grpArbeiten.TabStop = False
        Me.grpArbeiten.Text = "Auszuführende Arbeiten"
        '
        'tbxAusgegführteArbeiten
        '
        Me.tbxAusgegführteArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAusgegführteArbeiten.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAusgegführteArbeiten.Location = New System.Drawing.Point(35, 76)
        Me.tbxAusgegführteArbeiten.Multiline = True
        Me.tbxAusgegführteArbeiten.Name = "tbxAusgegführteArbeiten"
        Me.tbxAusgegführteArbeiten.Size = New System.Drawing.Size(280, 188)
        Me.tbxAusgegführteArbeiten.EvrovanDataBoundProzentBox = False
        Me.tbxAusgegführteArbeiten.EvrovanFormatEnabled = False
        Me.tbxAusgegführteArbeiten.EvrovanFormatString = "#,##0.00"
        Me.tbxAusgegführteArbeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAusgegführteArbeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAusgegführteArbeiten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAusgegführteArbeiten.EvrovanProzentText = "0,00000"
        Me.tbxAusgegführteArbeiten.TabIndex = 10
        Me.tbxAusgegführteArbeiten.Visible = False
        '
        'cboAuszuführendeArbeiten
        '
        Me.cboAuszuführendeArbeiten.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.ArrowColor = System.Drawing.Color.Black
        Me.cboAuszuführendeArbeiten.BindedControl = Nothing
        Me.cboAuszuführendeArbeiten.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Etched
        Me.cboAuszuführendeArbeiten.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboAuszuführendeArbeiten.ColumnNum = 1
        Me.cboAuszuführendeArbeiten.ColumnWidth = "121"
        Me.cboAuszuführendeArbeiten.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboAuszuführendeArbeiten.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboAuszuführendeArbeiten.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboAuszuführendeArbeiten.DisplayMember = "Text"
        Me.cboAuszuführendeArbeiten.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAuszuführendeArbeiten.DropDownArrowBackColor = System.Drawing.Color.FromArgb(CType(CType(136, Byte), Integer), CType(CType(169, Byte), Integer), CType(CType(223, Byte), Integer))
        Me.cboAuszuführendeArbeiten.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboAuszuführendeArbeiten.DropDownForeColor = System.Drawing.Color.Black
        Me.cboAuszuführendeArbeiten.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Standard
        Me.cboAuszuführendeArbeiten.DropDownWidth = 141
        Me.cboAuszuführendeArbeiten.GridLineColor = System.Drawing.Color.LightGray
        Me.cboAuszuführendeArbeiten.GridLineHorizontal = False
        Me.cboAuszuführendeArbeiten.GridLineVertical = False
        Me.cboAuszuführendeArbeiten.HighlightBorderColor = System.Drawing.Color.Blue
        Me.cboAuszuführendeArbeiten.HighlightBorderOnMouseEvents = True
        Me.cboAuszuführendeArbeiten.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.FromArray
        Me.cboAuszuführendeArbeiten.Location = New System.Drawing.Point(35, 49)
        Me.cboAuszuführendeArbeiten.ManagingFastMouseMoving = True
        Me.cboAuszuführendeArbeiten.ManagingFastMouseMovingInterval = 30
        Me.cboAuszuführendeArbeiten.Name = "cboAuszuführendeArbeiten"
        Me.cboAuszuführendeArbeiten.NormalBorderColor = System.Drawing.Color.Black
        Me.cboAuszuführendeArbeiten.SelectedItem = Nothing
        Me.cboAuszuführendeArbeiten.SelectedValue = Nothing
        Me.cboAuszuführendeArbeiten.Size = New System.Drawing.Size(280, 21)
        Me.cboAuszuführendeArbeiten.TabIndex = 9
        '
        'btnArbeitenWechesln
        '
        Me.btnArbeitenWechesln.Location = New System.Drawing.Point(35, 19)
        Me.btnArbeitenWechesln.Name = "btnArbeitenWechesln"
        Me.btnArbeitenWechesln.Size = New System.Drawing.Size(280, 24)
        Me.btnArbeitenWechesln.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArbeitenWechesln.EvrovanClickOnEnter = False
        Me.btnArbeitenWechesln.EvrovanImageKey = ""
        Me.btnArbeitenWechesln.TabIndex = 8
        Me.btnArbeitenWechesln.Text = "zu ausgeführten Arbeiten wechseln"
        Me.btnArbeitenWechesln.UseVisualStyleBackColor = True
        '
        'tbxAuszuführendeArbeiten
        '
        Me.tbxAuszuführendeArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAuszuführendeArbeiten.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAuszuführendeArbeiten.Location = New System.Drawing.Point(35, 76)
        Me.tbxAuszuführendeArbeiten.Multiline = True
        Me.tbxAuszuführendeArbeiten.Name = "tbxAuszuführendeArbeiten"
        Me.tbxAuszuführendeArbeiten.Size = New System.Drawing.Size(280, 188)
        Me.tbxAuszuführendeArbeiten.EvrovanDataBoundProzentBox = False
        Me.tbxAuszuführendeArbeiten.EvrovanFormatEnabled = False
        Me.tbxAuszuführendeArbeiten.EvrovanFormatString = "#,##0.00"
        Me.tbxAuszuführendeArbeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAuszuführendeArbeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAuszuführendeArbeiten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAuszuführendeArbeiten.EvrovanProzentText = "0,00000"
        Me.tbxAuszuführendeArbeiten.TabIndex = 4
        '
        'grpWeitereDaten
        '
        Me.grpWeitereDaten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWeitereDaten.BackColor = System.Drawing.Color.Transparent
        Me.grpWeitereDaten.Controls.Add(Me.tbxZeitspanne)
        Me.grpWeitereDaten.Controls.Add(Me.EvrovanLabel3)
        Me.grpWeitereDaten.Controls.Add(Me.tbxZeit)
        Me.grpWeitereDaten.Controls.Add(Me.datErteiltAm)
        Me.grpWeitereDaten.Controls.Add(Me.datTermin)
        Me.grpWeitereDaten.Controls.Add(Me.EvrovanLabel2)
        Me.grpWeitereDaten.Controls.Add(Me.EvrovanLabel1)
        Me.grpWeitereDaten.Controls.Add(Me.lblStatus)
        Me.grpWeitereDaten.Controls.Add(Me.cmbStatus)
        Me.grpWeitereDaten.Location = New System.Drawing.Point(12, 567)
        Me.grpWeitereDaten.Name = "grpWeitereDaten"
        Me.grpWeitereDaten.Size = New System.Drawing.Size(346, 136)
        Me.grpWeitereDaten.TabIndex = 9
        Me.grpWeitereDaten.TabStop = False
        Me.grpWeitereDaten.Text = "Auftragsdaten"
        '
        'tbxZeitspanne
        '
        Me.tbxZeitspanne.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxZeitspanne.Location = New System.Drawing.Point(113, 108)
        Me.tbxZeitspanne.Name = "tbxZeitspanne"
        Me.tbxZeitspanne.Size = New System.Drawing.Size(202, 13)
        Me.tbxZeitspanne.EvrovanDataBoundProzentBox = False
        Me.tbxZeitspanne.EvrovanFormatEnabled = False
        Me.tbxZeitspanne.EvrovanFormatString = "#,##0.00"
        Me.tbxZeitspanne.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxZeitspanne.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxZeitspanne.EvrovanProzentAusgabeAktivieren = False
        Me.tbxZeitspanne.EvrovanProzentText = "0,00000"
        Me.tbxZeitspanne.TabIndex = 20
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(223, 82)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(29, 18)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 14
        Me.EvrovanLabel3.Text = "um"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxZeit
        '
        Me.tbxZeit.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.tbxZeit.Location = New System.Drawing.Point(258, 82)
        Me.tbxZeit.Name = "tbxZeit"
        Me.tbxZeit.Size = New System.Drawing.Size(57, 13)
        Me.tbxZeit.EvrovanDataBoundProzentBox = False
        Me.tbxZeit.EvrovanFormatEnabled = False
        Me.tbxZeit.EvrovanFormatString = "#,##0.00"
        Me.tbxZeit.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxZeit.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxZeit.EvrovanProzentAusgabeAktivieren = False
        Me.tbxZeit.EvrovanProzentText = "0,00000"
        Me.tbxZeit.TabIndex = 13
        '
        'datErteiltAm
        '
        Me.datErteiltAm.Location = New System.Drawing.Point(113, 56)
        Me.datErteiltAm.Name = "datErteiltAm"
        Me.datErteiltAm.Size = New System.Drawing.Size(100, 20)
        Me.datErteiltAm.TabIndex = 12
        Me.datErteiltAm.Text = "04.04.2011"
        '
        'datTermin
        '
        Me.datTermin.Location = New System.Drawing.Point(113, 82)
        Me.datTermin.Name = "datTermin"
        Me.datTermin.Size = New System.Drawing.Size(100, 20)
        Me.datTermin.TabIndex = 11
        Me.datTermin.Text = "04.04.2011"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(45, 82)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(62, 18)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 10
        Me.EvrovanLabel2.Text = "Termin"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(45, 56)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(62, 18)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 8
        Me.EvrovanLabel1.Text = "Erteilt am"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(45, 29)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(62, 18)
        Me.lblStatus.EvrovanWährungAnzeigen = False
        Me.lblStatus.TabIndex = 7
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbStatus
        '
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Location = New System.Drawing.Point(113, 29)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(202, 21)
        Me.cmbStatus.TabIndex = 5
        '
        'KopfDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(370, 745)
        Me.Controls.Add(Me.grpWeitereDaten)
        Me.Controls.Add(Me.grpArbeiten)
        Me.Controls.Add(Me.grpArbeitsstelle)
        Me.Name = "KopfDaten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -33
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.TransparencyKey = System.Drawing.Color.White
        Me.grpArbeitsstelle.ResumeLayout(False)
        Me.grpArbeitsstelle.PerformLayout()
        Me.grpArbeiten.ResumeLayout(False)
        Me.grpArbeiten.PerformLayout()
        Me.grpWeitereDaten.ResumeLayout(False)
        Me.grpWeitereDaten.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpArbeitsstelle As System.Windows.Forms.GroupBox
    Friend WithEvents tbxName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAnrede As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxStraße As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxName3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAnschriftWechseln As Quatero.Controls.EvrovanButton
    Friend WithEvents grpArbeiten As System.Windows.Forms.GroupBox
    Friend WithEvents tbxAuszuführendeArbeiten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnArbeitenWechesln As Quatero.Controls.EvrovanButton
    Friend WithEvents tbxOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpWeitereDaten As System.Windows.Forms.GroupBox
    Friend WithEvents tbxHandy As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxTelefon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkAnrufen As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxZeit As Quatero.Controls.EvrovanTextBox
    Friend WithEvents datErteiltAm As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents datTermin As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblStatus As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents tbxZeitspanne As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cboAuszuführendeArbeiten As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents tbxAusgegführteArbeiten As Quatero.Controls.EvrovanTextBox
End Class
