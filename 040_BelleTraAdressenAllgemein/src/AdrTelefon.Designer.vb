<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrTelefon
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrTelefon))
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnTelefon = New Quatero.Controls.EvrovanButton()
        Me.btnSMS = New Quatero.Controls.EvrovanButton()
        Me.btnOptionen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.AutoSize = True
        Me.BelletraLabel1.Location = New System.Drawing.Point(13, 15)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(54, 13)
        Me.BelletraLabel1.TabIndex = 0
        Me.BelletraLabel1.Text = "TelefonNr"
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'txtNummer
        '
        Me.txtNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNummer.Location = New System.Drawing.Point(73, 12)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.Size = New System.Drawing.Size(235, 20)
        Me.txtNummer.TabIndex = 0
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
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Location = New System.Drawing.Point(234, 69)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(74, 23)
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.UseVisualStyleBackColor = False
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 3
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        '
        'btnTelefon
        '
        Me.btnTelefon.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTelefon.BackColor = System.Drawing.Color.White
        Me.btnTelefon.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnTelefon.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnTelefon.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTelefon.ForeColor = System.Drawing.Color.Black
        Me.btnTelefon.Image = CType(resources.GetObject("btnTelefon.Image"), System.Drawing.Image)
        Me.btnTelefon.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTelefon.Location = New System.Drawing.Point(21, 39)
        Me.btnTelefon.Name = "btnTelefon"
        Me.btnTelefon.Size = New System.Drawing.Size(100, 23)
        Me.btnTelefon.TabIndex = 3
        Me.btnTelefon.TabStop = False
        Me.btnTelefon.Text = "Anrufen"
        Me.btnTelefon.TextColor = System.Drawing.Color.Black
        Me.btnTelefon.UseVisualStyleBackColor = False
        Me.btnTelefon.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnTelefon.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnTelefon.Belletra_BorderRadius = 0
        Me.btnTelefon.Belletra_BorderSize = 1
        Me.btnTelefon.Belletra_UseCustomFlatDesign = False
        Me.btnTelefon.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTelefon.EvrovanClickOnEnter = False
        Me.btnTelefon.EvrovanImageKey = "Telefon"
        Me.btnTelefon.Visible = False
        '
        'btnSMS
        '
        Me.btnSMS.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSMS.BackColor = System.Drawing.Color.White
        Me.btnSMS.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnSMS.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnSMS.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSMS.ForeColor = System.Drawing.Color.Black
        Me.btnSMS.Image = CType(resources.GetObject("btnSMS.Image"), System.Drawing.Image)
        Me.btnSMS.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSMS.Location = New System.Drawing.Point(127, 69)
        Me.btnSMS.Name = "btnSMS"
        Me.btnSMS.Size = New System.Drawing.Size(102, 23)
        Me.btnSMS.TabIndex = 4
        Me.btnSMS.TabStop = False
        Me.btnSMS.Text = "SMS senden"
        Me.btnSMS.TextColor = System.Drawing.Color.Black
        Me.btnSMS.UseVisualStyleBackColor = False
        Me.btnSMS.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnSMS.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnSMS.Belletra_BorderRadius = 0
        Me.btnSMS.Belletra_BorderSize = 1
        Me.btnSMS.Belletra_UseCustomFlatDesign = False
        Me.btnSMS.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSMS.EvrovanClickOnEnter = False
        Me.btnSMS.EvrovanImageKey = "Handy"
        '
        'btnOptionen
        '
        Me.btnOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOptionen.BackColor = System.Drawing.Color.White
        Me.btnOptionen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOptionen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOptionen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOptionen.ForeColor = System.Drawing.Color.Black
        Me.btnOptionen.Image = CType(resources.GetObject("btnOptionen.Image"), System.Drawing.Image)
        Me.btnOptionen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOptionen.Location = New System.Drawing.Point(21, 69)
        Me.btnOptionen.Name = "btnOptionen"
        Me.btnOptionen.Size = New System.Drawing.Size(100, 23)
        Me.btnOptionen.TabIndex = 5
        Me.btnOptionen.TabStop = False
        Me.btnOptionen.Text = "Optionen"
        Me.btnOptionen.TextColor = System.Drawing.Color.Black
        Me.btnOptionen.UseVisualStyleBackColor = False
        Me.btnOptionen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnOptionen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnOptionen.Belletra_BorderRadius = 3
        Me.btnOptionen.Belletra_BorderSize = 1
        Me.btnOptionen.Belletra_UseCustomFlatDesign = False
        Me.btnOptionen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOptionen.EvrovanClickOnEnter = False
        Me.btnOptionen.EvrovanImageKey = "Einstellungen"
        '
        'AdrTelefon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(320, 104)
        Me.Controls.Add(Me.btnOptionen)
        Me.Controls.Add(Me.btnSMS)
        Me.Controls.Add(Me.btnTelefon)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.BelletraLabel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(326, 113)
        Me.Name = "AdrTelefon"
        Me.ShowInTaskbar = False
        Me.Text = "Telefonnummer wählen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout

End Sub

    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTelefon As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSMS As Quatero.Controls.EvrovanButton
    Friend WithEvents btnOptionen As Quatero.Controls.EvrovanButton
End Class
