<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrVorgabeSMS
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
        Me.btnVerbindungsnachweis = New Quatero.Controls.EvrovanButton()
        Me.btnTesten = New Quatero.Controls.EvrovanButton()
        Me.BelletraLabel3 = New Quatero.Controls.EvrovanLabel()
        Me.txtSenderNr = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.BelletraLabel2 = New Quatero.Controls.EvrovanLabel()
        Me.txtKennwort = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.txtBenutzerName = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnVerbindungsnachweis)
        Me.GroupBox1.Controls.Add(Me.btnTesten)
        Me.GroupBox1.Controls.Add(Me.BelletraLabel3)
        Me.GroupBox1.Controls.Add(Me.txtSenderNr)
        Me.GroupBox1.Controls.Add(Me.BelletraLabel2)
        Me.GroupBox1.Controls.Add(Me.txtKennwort)
        Me.GroupBox1.Controls.Add(Me.BelletraLabel1)
        Me.GroupBox1.Controls.Add(Me.txtBenutzerName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(494, 150)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMS Daten"
        '
        'btnVerbindungsnachweis
        '
        Me.btnVerbindungsnachweis.BackColor = System.Drawing.Color.White
        Me.btnVerbindungsnachweis.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnVerbindungsnachweis.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnVerbindungsnachweis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVerbindungsnachweis.ForeColor = System.Drawing.Color.Black
        Me.btnVerbindungsnachweis.Location = New System.Drawing.Point(183, 113)
        Me.btnVerbindungsnachweis.Name = "btnVerbindungsnachweis"
        Me.btnVerbindungsnachweis.Size = New System.Drawing.Size(206, 23)
        Me.btnVerbindungsnachweis.TabIndex = 13
        Me.btnVerbindungsnachweis.Text = "Einzelverbindungsnachweis"
        Me.btnVerbindungsnachweis.TextColor = System.Drawing.Color.Black
        Me.btnVerbindungsnachweis.UseVisualStyleBackColor = True
        Me.btnVerbindungsnachweis.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnVerbindungsnachweis.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnVerbindungsnachweis.Belletra_BorderRadius = 0
        Me.btnVerbindungsnachweis.Belletra_BorderSize = 1
        Me.btnVerbindungsnachweis.Belletra_UseCustomFlatDesign = False
        Me.btnVerbindungsnachweis.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnVerbindungsnachweis.EvrovanClickOnEnter = False
        Me.btnVerbindungsnachweis.EvrovanImageKey = Nothing
        '
        'btnTesten
        '
        Me.btnTesten.BackColor = System.Drawing.Color.White
        Me.btnTesten.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnTesten.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnTesten.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTesten.ForeColor = System.Drawing.Color.Black
        Me.btnTesten.Location = New System.Drawing.Point(102, 113)
        Me.btnTesten.Name = "btnTesten"
        Me.btnTesten.Size = New System.Drawing.Size(75, 23)
        Me.btnTesten.TabIndex = 12
        Me.btnTesten.Text = "Testen"
        Me.btnTesten.TextColor = System.Drawing.Color.Black
        Me.btnTesten.UseVisualStyleBackColor = True
        Me.btnTesten.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnTesten.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnTesten.Belletra_BorderRadius = 0
        Me.btnTesten.Belletra_BorderSize = 1
        Me.btnTesten.Belletra_UseCustomFlatDesign = False
        Me.btnTesten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnTesten.EvrovanClickOnEnter = False
        Me.btnTesten.EvrovanImageKey = Nothing
        '
        'BelletraLabel3
        '
        Me.BelletraLabel3.Location = New System.Drawing.Point(17, 85)
        Me.BelletraLabel3.Name = "BelletraLabel3"
        Me.BelletraLabel3.Size = New System.Drawing.Size(160, 25)
        Me.BelletraLabel3.TabIndex = 11
        Me.BelletraLabel3.Text = "SenderNr"
        Me.BelletraLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BelletraLabel3.EvrovanWährungAnzeigen = False
        '
        'txtSenderNr
        '
        Me.txtSenderNr.Location = New System.Drawing.Point(183, 82)
        Me.txtSenderNr.Name = "txtSenderNr"
        Me.txtSenderNr.Size = New System.Drawing.Size(128, 20)
        Me.txtSenderNr.TabIndex = 10
        Me.txtSenderNr.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtSenderNr.VorgabeDefaultValue = Nothing
        Me.txtSenderNr.VorgabeInfoText = "Die Absender Telefonnummer beim senden der SMS."
        Me.txtSenderNr.VorgabeKey = "DORDERELOnline_SenderNr"
        Me.txtSenderNr.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Common
        Me.txtSenderNr.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'BelletraLabel2
        '
        Me.BelletraLabel2.Location = New System.Drawing.Point(17, 59)
        Me.BelletraLabel2.Name = "BelletraLabel2"
        Me.BelletraLabel2.Size = New System.Drawing.Size(160, 25)
        Me.BelletraLabel2.TabIndex = 9
        Me.BelletraLabel2.Text = "Passwort"
        Me.BelletraLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BelletraLabel2.EvrovanWährungAnzeigen = False
        '
        'txtKennwort
        '
        Me.txtKennwort.Location = New System.Drawing.Point(183, 56)
        Me.txtKennwort.Name = "txtKennwort"
        Me.txtKennwort.Size = New System.Drawing.Size(128, 20)
        Me.txtKennwort.TabIndex = 8
        Me.txtKennwort.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKennwort.VorgabeDefaultValue = Nothing
        Me.txtKennwort.VorgabeInfoText = "Passwort für den Zugang am Zalrezo SMS-Server"
        Me.txtKennwort.VorgabeKey = "DORDERELOnline_Password"
        Me.txtKennwort.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Common
        Me.txtKennwort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.Location = New System.Drawing.Point(17, 33)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(160, 25)
        Me.BelletraLabel1.TabIndex = 7
        Me.BelletraLabel1.Text = "Benutzername"
        Me.BelletraLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'txtBenutzerName
        '
        Me.txtBenutzerName.Location = New System.Drawing.Point(183, 30)
        Me.txtBenutzerName.Name = "txtBenutzerName"
        Me.txtBenutzerName.Size = New System.Drawing.Size(128, 20)
        Me.txtBenutzerName.TabIndex = 6
        Me.txtBenutzerName.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtBenutzerName.VorgabeDefaultValue = Nothing
        Me.txtBenutzerName.VorgabeInfoText = "Benutzername für den Zugang am Zalrezo SMS-Server."
        Me.txtBenutzerName.VorgabeKey = "DORDERELOnline_Username"
        Me.txtBenutzerName.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Common
        Me.txtBenutzerName.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'AdrVorgabeSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(518, 374)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrVorgabeSMS"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnVerbindungsnachweis As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTesten As Quatero.Controls.EvrovanButton
    Friend WithEvents BelletraLabel3 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtSenderNr As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents BelletraLabel2 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtKennwort As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents txtBenutzerName As Quatero.Basis.Vorgaben.VorgabeTextBox
End Class
