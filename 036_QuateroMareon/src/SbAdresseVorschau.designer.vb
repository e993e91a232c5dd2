<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SbAdresseVorschau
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SbAdresseVorschau))
        Me.btnAdresseAnlegen = New Quatero.Controls.EvrovanButton()
        Me.btnSuchen = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtSuchname = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtLand = New Quatero.Controls.EvrovanTextBox()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.txtEmail = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.txtFax = New Quatero.Controls.EvrovanTextBox()
        Me.lblFax = New Quatero.Controls.evrovanLabel()
        Me.txtTelefon = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.txtStrasse = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.txtPLZ = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.txtName2 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.txtName1 = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAdresseAnlegen
        '
        Me.btnAdresseAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAdresseAnlegen.Image = CType(resources.GetObject("btnAdresseAnlegen.Image"), System.Drawing.Image)
        Me.btnAdresseAnlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdresseAnlegen.Location = New System.Drawing.Point(243, 316)
        Me.btnAdresseAnlegen.Name = "btnAdresseAnlegen"
        Me.btnAdresseAnlegen.Size = New System.Drawing.Size(111, 24)
        Me.btnAdresseAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdresseAnlegen.EvrovanClickOnEnter = False
        Me.btnAdresseAnlegen.EvrovanImageKey = "Plus"
        Me.btnAdresseAnlegen.TabIndex = 0
        Me.btnAdresseAnlegen.Text = "Adresse anlegen"
        Me.btnAdresseAnlegen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnAdresseAnlegen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchen.Location = New System.Drawing.Point(360, 316)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(110, 24)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 1
        Me.btnSuchen.Text = "Adresse suchen"
        Me.btnSuchen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(12, 316)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(101, 24)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtNummer)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtSuchname)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtLand)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtOrt)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtEmail)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel10)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtFax)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblFax)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtTelefon)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel8)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtStrasse)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtPLZ)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtName2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtName1)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 43)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(458, 267)
        Me.EvrovanGroupBox1.TabIndex = 5
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Übergebene Kundendaten"
        '
        'txtSuchname
        '
        Me.txtSuchname.Location = New System.Drawing.Point(110, 53)
        Me.txtSuchname.MaxLength = 30
        Me.txtSuchname.Name = "txtSuchname"
        Me.txtSuchname.Size = New System.Drawing.Size(283, 20)
        Me.txtSuchname.EvrovanFormatEnabled = False
        Me.txtSuchname.EvrovanFormatString = "#,##0.00"
        Me.txtSuchname.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtSuchname.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchname.TabIndex = 26
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(39, 56)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(60, 13)
        Me.EvrovanLabel1.TabIndex = 25
        Me.EvrovanLabel1.Text = "SuchName"
        '
        'txtLand
        '
        Me.txtLand.Location = New System.Drawing.Point(110, 131)
        Me.txtLand.MaxLength = 3
        Me.txtLand.Name = "txtLand"
        Me.txtLand.Size = New System.Drawing.Size(33, 20)
        Me.txtLand.EvrovanFormatEnabled = False
        Me.txtLand.EvrovanFormatString = "#,##0.00"
        Me.txtLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLand.TabIndex = 24
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(211, 131)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(182, 20)
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.TabIndex = 23
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(110, 235)
        Me.txtEmail.MaxLength = 80
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(283, 20)
        Me.txtEmail.EvrovanFormatEnabled = False
        Me.txtEmail.EvrovanFormatString = "#,##0.00"
        Me.txtEmail.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtEmail.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtEmail.TabIndex = 22
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(63, 238)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel10.TabIndex = 21
        Me.EvrovanLabel10.Text = "E-Mail"
        '
        'txtFax
        '
        Me.txtFax.Location = New System.Drawing.Point(110, 209)
        Me.txtFax.MaxLength = 80
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(283, 20)
        Me.txtFax.EvrovanFormatEnabled = False
        Me.txtFax.EvrovanFormatString = "#,##0.00"
        Me.txtFax.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtFax.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFax.TabIndex = 20
        '
        'lblFax
        '
        Me.lblFax.AutoSize = True
        Me.lblFax.Location = New System.Drawing.Point(75, 212)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(24, 13)
        Me.lblFax.TabIndex = 19
        Me.lblFax.Text = "Fax"
        '
        'txtTelefon
        '
        Me.txtTelefon.Location = New System.Drawing.Point(110, 183)
        Me.txtTelefon.MaxLength = 80
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(283, 20)
        Me.txtTelefon.EvrovanFormatEnabled = False
        Me.txtTelefon.EvrovanFormatString = "#,##0.00"
        Me.txtTelefon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTelefon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTelefon.TabIndex = 18
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(56, 186)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(43, 13)
        Me.EvrovanLabel8.TabIndex = 17
        Me.EvrovanLabel8.Text = "Telefon"
        '
        'txtStrasse
        '
        Me.txtStrasse.Location = New System.Drawing.Point(110, 157)
        Me.txtStrasse.MaxLength = 40
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(283, 20)
        Me.txtStrasse.EvrovanFormatEnabled = False
        Me.txtStrasse.EvrovanFormatString = "#,##0.00"
        Me.txtStrasse.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtStrasse.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStrasse.TabIndex = 16
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(61, 160)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(38, 13)
        Me.EvrovanLabel7.TabIndex = 15
        Me.EvrovanLabel7.Text = "Straße"
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(149, 131)
        Me.txtPLZ.MaxLength = 6
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(56, 20)
        Me.txtPLZ.EvrovanFormatEnabled = False
        Me.txtPLZ.EvrovanFormatString = "#,##0.00"
        Me.txtPLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtPLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZ.TabIndex = 14
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.Location = New System.Drawing.Point(53, 134)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel6.TabIndex = 13
        Me.EvrovanLabel6.Text = "PLZ/Ort"
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(110, 105)
        Me.txtName2.MaxLength = 40
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(283, 20)
        Me.txtName2.EvrovanFormatEnabled = False
        Me.txtName2.EvrovanFormatString = "#,##0.00"
        Me.txtName2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName2.TabIndex = 10
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(58, 108)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(41, 13)
        Me.EvrovanLabel4.TabIndex = 9
        Me.EvrovanLabel4.Text = "Name2"
        '
        'txtName1
        '
        Me.txtName1.Location = New System.Drawing.Point(110, 79)
        Me.txtName1.MaxLength = 40
        Me.txtName1.Name = "txtName1"
        Me.txtName1.Size = New System.Drawing.Size(283, 20)
        Me.txtName1.EvrovanFormatEnabled = False
        Me.txtName1.EvrovanFormatString = "#,##0.00"
        Me.txtName1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtName1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtName1.TabIndex = 8
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(58, 82)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(41, 13)
        Me.EvrovanLabel3.TabIndex = 7
        Me.EvrovanLabel3.Text = "Name1"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel2.Location = New System.Drawing.Point(24, 9)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(416, 16)
        Me.EvrovanLabel2.TabIndex = 6
        Me.EvrovanLabel2.Text = "Es wurde keine gültige Adresse zur übergebenen Nummer gefunden!"
        '
        'txtNummer
        '
        Me.txtNummer.Location = New System.Drawing.Point(110, 27)
        Me.txtNummer.MaxLength = 30
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.Size = New System.Drawing.Size(283, 20)
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.TabIndex = 28
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(53, 30)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel5.TabIndex = 27
        Me.EvrovanLabel5.Text = "Nummer"
        '
        'SbAdresseVorschau
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(490, 352)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.btnAdresseAnlegen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SbAdresseVorschau"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Kundeninformation"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAdresseAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtName2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtName1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtEmail As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtFax As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblFax As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTelefon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtStrasse As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtPLZ As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtLand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSuchname As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
End Class
