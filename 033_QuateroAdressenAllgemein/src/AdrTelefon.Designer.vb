<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrTelefon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrTelefon))
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnTelefon = New Quatero.Controls.EvrovanButton()
        Me.btnSMS = New Quatero.Controls.EvrovanButton()
        Me.btnOptionen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(13, 15)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(54, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "TelefonNr"
        '
        'txtNummer
        '
        Me.txtNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNummer.Location = New System.Drawing.Point(73, 12)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.Size = New System.Drawing.Size(235, 20)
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
        Me.txtNummer.TabIndex = 0
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(12, 69)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnTelefon
        '
        Me.btnTelefon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTelefon.Image = CType(resources.GetObject("btnTelefon.Image"), System.Drawing.Image)
        Me.btnTelefon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTelefon.Location = New System.Drawing.Point(208, 69)
        Me.btnTelefon.Name = "btnTelefon"
        Me.btnTelefon.Size = New System.Drawing.Size(100, 24)
        Me.btnTelefon.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTelefon.EvrovanClickOnEnter = False
        Me.btnTelefon.EvrovanImageKey = "Telefon"
        Me.btnTelefon.TabIndex = 3
        Me.btnTelefon.TabStop = False
        Me.btnTelefon.Text = "Anrufen"
        Me.btnTelefon.UseVisualStyleBackColor = True
        '
        'btnSMS
        '
        Me.btnSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSMS.Image = CType(resources.GetObject("btnSMS.Image"), System.Drawing.Image)
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.Location = New System.Drawing.Point(102, 69)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(100, 24)
        Me.btnSMS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSMS.EvrovanClickOnEnter = False
        Me.btnSMS.EvrovanImageKey = "Handy"
        Me.btnSMS.TabIndex = 4
        Me.btnSMS.TabStop = False
        Me.btnSMS.Text = "SMS senden"
        Me.btnSMS.UseVisualStyleBackColor = True
        '
        'btnOptionen
        '
        Me.btnOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOptionen.Image = CType(resources.GetObject("btnOptionen.Image"), System.Drawing.Image)
        Me.btnOptionen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOptionen.Location = New System.Drawing.Point(208, 38)
        Me.btnOptionen.Name = "btnOptionen"
        Me.btnOptionen.Size = New System.Drawing.Size(100, 24)
        Me.btnOptionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOptionen.EvrovanClickOnEnter = False
        Me.btnOptionen.EvrovanImageKey = "Einstellungen"
        Me.btnOptionen.TabIndex = 5
        Me.btnOptionen.TabStop = False
        Me.btnOptionen.Text = "Optionen..."
        Me.btnOptionen.UseVisualStyleBackColor = True
        '
        'AdrTelefon
        '
        Me.AcceptButton = Me.btnTelefon
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(320, 104)
        Me.Controls.Add(Me.btnOptionen)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.btnTelefon)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(326, 113)
        Me.Name = "AdrTelefon"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Telefonnummer wählen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTelefon As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSMS As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOptionen As Quatero.Controls.EvrovanButton
End Class
