<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeGoogleText
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterOrt = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtOrt = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.btnStandard = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnPlatzhalterTermintext = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtGoogleText = New Quatero.Controls.EvrovanTextBox()
        Me.chkAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkAktiv)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterOrt)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.txtOrt)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterTermintext)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtGoogleText)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 341)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Google Termin Textaufbau"
        '
        'btnPlatzhalterOrt
        '
        Me.btnPlatzhalterOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterOrt.Location = New System.Drawing.Point(412, 55)
        Me.btnPlatzhalterOrt.Name = "btnPlatzhalterOrt"
        Me.btnPlatzhalterOrt.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterOrt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterOrt.EvrovanClickOnEnter = False
        Me.btnPlatzhalterOrt.EvrovanImageKey = Nothing
        Me.btnPlatzhalterOrt.TabIndex = 26
        Me.btnPlatzhalterOrt.Tag = "GoogleText"
        Me.btnPlatzhalterOrt.Text = "Platzhalter..."
        Me.btnPlatzhalterOrt.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(12, 61)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 23
        Me.EvrovanLabel3.Tag = "GoogleText"
        Me.EvrovanLabel3.Text = "Ort"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrt.Location = New System.Drawing.Point(74, 57)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(332, 21)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 22
        Me.txtOrt.Tag = "GoogleText"
        Me.txtOrt.VorgabeDefaultValue = ""
        Me.txtOrt.VorgabeInfoText = Nothing
        Me.txtOrt.VorgabeKey = "tpGoogleText_Ort"
        Me.txtOrt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.txtOrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnStandard
        '
        Me.btnStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandard.Location = New System.Drawing.Point(412, 273)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(96, 23)
        Me.btnStandard.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandard.EvrovanClickOnEnter = False
        Me.btnStandard.EvrovanImageKey = Nothing
        Me.btnStandard.TabIndex = 21
        Me.btnStandard.Tag = "GoogleText"
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(71, 304)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(171, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 19
        Me.EvrovanLabel2.Tag = "GoogleText"
        Me.EvrovanLabel2.Text = "Info: Termintext max 600 Zeichen. "
        '
        'btnPlatzhalterTermintext
        '
        Me.btnPlatzhalterTermintext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterTermintext.Location = New System.Drawing.Point(412, 84)
        Me.btnPlatzhalterTermintext.Name = "btnPlatzhalterTermintext"
        Me.btnPlatzhalterTermintext.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterTermintext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTermintext.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTermintext.EvrovanImageKey = Nothing
        Me.btnPlatzhalterTermintext.TabIndex = 18
        Me.btnPlatzhalterTermintext.Tag = "GoogleText"
        Me.btnPlatzhalterTermintext.Text = "Platzhalter..."
        Me.btnPlatzhalterTermintext.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 88)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(65, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Tag = "GoogleText"
        Me.EvrovanLabel1.Text = "Termintext"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGoogleText
        '
        Me.txtGoogleText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGoogleText.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtGoogleText.Location = New System.Drawing.Point(74, 84)
        Me.txtGoogleText.MaxLength = 600
        Me.txtGoogleText.Multiline = True
        Me.txtGoogleText.Name = "txtGoogleText"
        Me.txtGoogleText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtGoogleText.Size = New System.Drawing.Size(332, 208)
        Me.txtGoogleText.EvrovanDataBoundProzentBox = False
        Me.txtGoogleText.EvrovanFormatEnabled = False
        Me.txtGoogleText.EvrovanFormatString = "#,##0.00"
        Me.txtGoogleText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGoogleText.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGoogleText.EvrovanOnFocusTextSelected = False
        Me.txtGoogleText.EvrovanProzentAusgabeAktivieren = False
        Me.txtGoogleText.EvrovanProzentText = "0,00000"
        Me.txtGoogleText.EvrovanWinContextMenuEnabled = True
        Me.txtGoogleText.TabIndex = 0
        Me.txtGoogleText.Tag = "GoogleText"
        '
        'chkAktiv
        '
        Me.chkAktiv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAktiv.Location = New System.Drawing.Point(16, 24)
        Me.chkAktiv.Name = "chkAktiv"
        Me.chkAktiv.Size = New System.Drawing.Size(72, 21)
        Me.chkAktiv.TabIndex = 27
        Me.chkAktiv.Text = "Aktiv"
        Me.chkAktiv.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkAktiv.UseVisualStyleBackColor = True
        Me.chkAktiv.VorgabeDefaultValue = "0"
        Me.chkAktiv.VorgabeInfoText = "Bei Aktivierung wird die Terminbeschreibung nach Platzhaltern übertragen."
        Me.chkAktiv.VorgabeKey = "tpGoogleText_Aktiv"
        Me.chkAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.chkAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'tpVorgabeGoogleText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(550, 365)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeGoogleText"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGoogleText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterTermintext As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnStandard As Quatero.Controls.EvrovanButton
    Friend WithEvents txtOrt As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterOrt As Quatero.Controls.EvrovanButton
    Friend WithEvents chkAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
