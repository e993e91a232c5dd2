<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsKundenkartenPunkteEinloesen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsKundenkartenPunkteEinloesen))
        Me.grpKundenkartenPunkt = New System.Windows.Forms.GroupBox()
        Me.txtKartenNr = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtPunktestand = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtSuchName = New Quatero.Controls.EvrovanTextBox()
        Me.lblName1 = New System.Windows.Forms.Label()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.lblNummer = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsKundenkartenPunkte = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.txtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtPunkteBuchen = New Quatero.Controls.EvrovanTextBox()
        Me.grpBuchung = New System.Windows.Forms.GroupBox()
        Me.cmd_PunkteBuchen = New Quatero.Controls.EvrovanButton()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.grpKundenkartenPunkt.SuspendLayout()
        CType(Me.bsKundenkartenPunkte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpBuchung.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpKundenkartenPunkt
        '
        Me.grpKundenkartenPunkt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpKundenkartenPunkt.Controls.Add(Me.txtKartenNr)
        Me.grpKundenkartenPunkt.Controls.Add(Me.Label4)
        Me.grpKundenkartenPunkt.Controls.Add(Me.txtPunktestand)
        Me.grpKundenkartenPunkt.Controls.Add(Me.Label1)
        Me.grpKundenkartenPunkt.Controls.Add(Me.txtSuchName)
        Me.grpKundenkartenPunkt.Controls.Add(Me.lblName1)
        Me.grpKundenkartenPunkt.Controls.Add(Me.txtNummer)
        Me.grpKundenkartenPunkt.Controls.Add(Me.lblNummer)
        Me.grpKundenkartenPunkt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpKundenkartenPunkt.Location = New System.Drawing.Point(5, 12)
        Me.grpKundenkartenPunkt.Name = "grpKundenkartenPunkt"
        Me.grpKundenkartenPunkt.Size = New System.Drawing.Size(433, 111)
        Me.grpKundenkartenPunkt.TabIndex = 3
        Me.grpKundenkartenPunkt.TabStop = False
        Me.grpKundenkartenPunkt.Text = "Kundenkarten Punkte - Aktueller Stand"
        '
        'txtKartenNr
        '
        Me.txtKartenNr.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtKartenNr.Location = New System.Drawing.Point(324, 20)
        Me.txtKartenNr.Name = "txtKartenNr"
        Me.txtKartenNr.ReadOnly = True
        Me.txtKartenNr.Size = New System.Drawing.Size(88, 22)
        Me.txtKartenNr.TabIndex = 44
        Me.txtKartenNr.EvrovanDataBoundProzentBox = False
        Me.txtKartenNr.EvrovanFormatEnabled = False
        Me.txtKartenNr.EvrovanFormatString = "#,##0.00"
        Me.txtKartenNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKartenNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKartenNr.EvrovanOnFocusTextSelected = False
        Me.txtKartenNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKartenNr.EvrovanProzentText = "0,00000"
        Me.txtKartenNr.EvrovanSetDefaultValue = True
        Me.txtKartenNr.EvrovanWinContextMenuEnabled = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(211, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(107, 19)
        Me.Label4.TabIndex = 45
        Me.Label4.Text = "Kartennummer"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPunktestand
        '
        Me.txtPunktestand.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtPunktestand.Location = New System.Drawing.Point(105, 76)
        Me.txtPunktestand.Name = "txtPunktestand"
        Me.txtPunktestand.ReadOnly = True
        Me.txtPunktestand.Size = New System.Drawing.Size(100, 22)
        Me.txtPunktestand.TabIndex = 42
        Me.txtPunktestand.EvrovanDataBoundProzentBox = False
        Me.txtPunktestand.EvrovanFormatEnabled = False
        Me.txtPunktestand.EvrovanFormatString = "#,##0.00"
        Me.txtPunktestand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPunktestand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPunktestand.EvrovanOnFocusTextSelected = False
        Me.txtPunktestand.EvrovanProzentAusgabeAktivieren = False
        Me.txtPunktestand.EvrovanProzentText = "0,00000"
        Me.txtPunktestand.EvrovanSetDefaultValue = True
        Me.txtPunktestand.EvrovanWinContextMenuEnabled = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(10, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 19)
        Me.Label1.TabIndex = 43
        Me.Label1.Text = "Punktestand"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSuchName
        '
        Me.txtSuchName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSuchName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSuchName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSuchName.Location = New System.Drawing.Point(105, 48)
        Me.txtSuchName.Name = "txtSuchName"
        Me.txtSuchName.ReadOnly = True
        Me.txtSuchName.Size = New System.Drawing.Size(307, 22)
        Me.txtSuchName.TabIndex = 39
        Me.txtSuchName.EvrovanDataBoundProzentBox = False
        Me.txtSuchName.EvrovanFormatEnabled = False
        Me.txtSuchName.EvrovanFormatString = "#,##0.00"
        Me.txtSuchName.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSuchName.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSuchName.EvrovanOnFocusTextSelected = False
        Me.txtSuchName.EvrovanProzentAusgabeAktivieren = False
        Me.txtSuchName.EvrovanProzentText = "0,00000"
        Me.txtSuchName.EvrovanSetDefaultValue = True
        Me.txtSuchName.EvrovanWinContextMenuEnabled = True
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(13, 51)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(86, 19)
        Me.lblName1.TabIndex = 41
        Me.lblName1.Text = "Suchname"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtNummer
        '
        Me.txtNummer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtNummer.Location = New System.Drawing.Point(105, 21)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.Size = New System.Drawing.Size(100, 22)
        Me.txtNummer.TabIndex = 38
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.EvrovanOnFocusTextSelected = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.EvrovanSetDefaultValue = True
        Me.txtNummer.EvrovanWinContextMenuEnabled = False
        '
        'lblNummer
        '
        Me.lblNummer.Location = New System.Drawing.Point(10, 24)
        Me.lblNummer.Name = "lblNummer"
        Me.lblNummer.Size = New System.Drawing.Size(89, 19)
        Me.lblNummer.TabIndex = 40
        Me.lblNummer.Text = "Nummer"
        Me.lblNummer.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bsKundenkartenPunkte
        '
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(26, 111)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 24)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBemerkung.Location = New System.Drawing.Point(105, 49)
        Me.txtBemerkung.Multiline = True
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(307, 56)
        Me.txtBemerkung.TabIndex = 44
        Me.txtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung.EvrovanFormatEnabled = False
        Me.txtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtBemerkung.EvrovanSetDefaultValue = True
        Me.txtBemerkung.EvrovanWinContextMenuEnabled = False
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(10, 52)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(89, 19)
        Me.Label2.TabIndex = 45
        Me.Label2.Text = "Bemerkung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPunkteBuchen
        '
        Me.txtPunkteBuchen.Location = New System.Drawing.Point(105, 21)
        Me.txtPunkteBuchen.Multiline = True
        Me.txtPunkteBuchen.Name = "txtPunkteBuchen"
        Me.txtPunkteBuchen.Size = New System.Drawing.Size(100, 22)
        Me.txtPunkteBuchen.TabIndex = 46
        Me.txtPunkteBuchen.EvrovanDataBoundProzentBox = False
        Me.txtPunkteBuchen.EvrovanFormatEnabled = False
        Me.txtPunkteBuchen.EvrovanFormatString = "#,##0.00"
        Me.txtPunkteBuchen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPunkteBuchen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPunkteBuchen.EvrovanOnFocusTextSelected = False
        Me.txtPunkteBuchen.EvrovanProzentAusgabeAktivieren = False
        Me.txtPunkteBuchen.EvrovanProzentText = "0,00000"
        Me.txtPunkteBuchen.EvrovanSetDefaultValue = True
        Me.txtPunkteBuchen.EvrovanWinContextMenuEnabled = False
        '
        'grpBuchung
        '
        Me.grpBuchung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBuchung.Controls.Add(Me.cmd_PunkteBuchen)
        Me.grpBuchung.Controls.Add(Me.Label3)
        Me.grpBuchung.Controls.Add(Me.btnEnabledStatus)
        Me.grpBuchung.Controls.Add(Me.txtPunkteBuchen)
        Me.grpBuchung.Controls.Add(Me.Label2)
        Me.grpBuchung.Controls.Add(Me.txtBemerkung)
        Me.grpBuchung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpBuchung.Location = New System.Drawing.Point(5, 129)
        Me.grpBuchung.Name = "grpBuchung"
        Me.grpBuchung.Size = New System.Drawing.Size(433, 147)
        Me.grpBuchung.TabIndex = 48
        Me.grpBuchung.TabStop = False
        Me.grpBuchung.Text = "Punkte einlösen"
        '
        'cmd_PunkteBuchen
        '
        Me.cmd_PunkteBuchen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_PunkteBuchen.BackColor = System.Drawing.Color.White
        Me.cmd_PunkteBuchen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_PunkteBuchen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_PunkteBuchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_PunkteBuchen.ForeColor = System.Drawing.Color.Black
        Me.cmd_PunkteBuchen.Location = New System.Drawing.Point(105, 111)
        Me.cmd_PunkteBuchen.Name = "cmd_PunkteBuchen"
        Me.cmd_PunkteBuchen.Size = New System.Drawing.Size(307, 24)
        Me.cmd_PunkteBuchen.TabIndex = 48
        Me.cmd_PunkteBuchen.Text = "Punkte einlösen"
        Me.cmd_PunkteBuchen.TextColor = System.Drawing.Color.Black
        Me.cmd_PunkteBuchen.UseVisualStyleBackColor = False
        Me.cmd_PunkteBuchen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmd_PunkteBuchen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmd_PunkteBuchen.Belletra_BorderRadius = 0
        Me.cmd_PunkteBuchen.Belletra_BorderSize = 1
        Me.cmd_PunkteBuchen.Belletra_UseCustomFlatDesign = False
        Me.cmd_PunkteBuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmd_PunkteBuchen.EvrovanClickOnEnter = False
        Me.cmd_PunkteBuchen.EvrovanImageKey = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(10, 24)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(89, 19)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Punkte"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AdrDetailsKundenkartenPunkteEinloesen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(446, 288)
        Me.Controls.Add(Me.grpBuchung)
        Me.Controls.Add(Me.grpKundenkartenPunkt)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrDetailsKundenkartenPunkteEinloesen"
        Me.Text = "Kundenkartenpunkte einlösen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -4
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.grpKundenkartenPunkt.ResumeLayout(False)
        Me.grpKundenkartenPunkt.PerformLayout()
        CType(Me.bsKundenkartenPunkte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpBuchung.ResumeLayout(False)
        Me.grpBuchung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpKundenkartenPunkt As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsKundenkartenPunkte As System.Windows.Forms.BindingSource
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents txtPunktestand As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtSuchName As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblNummer As System.Windows.Forms.Label
    Friend WithEvents txtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPunkteBuchen As Quatero.Controls.EvrovanTextBox
    Friend WithEvents grpBuchung As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmd_PunkteBuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtKartenNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
