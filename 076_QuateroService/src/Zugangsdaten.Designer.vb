<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Zugangsdaten
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtPasswort = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtBenutzername = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtMandant = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.chkServiceAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.chkServiceAktiv)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtPasswort)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtBenutzername)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtMandant)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(307, 149)
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Globale Einstellungen"
        '
        'txtPasswort
        '
        Me.txtPasswort.Location = New System.Drawing.Point(96, 108)
        Me.txtPasswort.Name = "txtPasswort"
        Me.txtPasswort.Size = New System.Drawing.Size(156, 20)
        Me.txtPasswort.TabIndex = 5
        Me.txtPasswort.VorgabeDefaultValue = Nothing
        Me.txtPasswort.VorgabeInfoText = Nothing
        Me.txtPasswort.VorgabeKey = "EvrovanService_Passwort"
        Me.txtPasswort.VorgabeRegistrySection = Nothing
        Me.txtPasswort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(41, 111)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(50, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 4
        Me.EvrovanLabel3.Text = "Passwort"
        '
        'txtBenutzername
        '
        Me.txtBenutzername.Location = New System.Drawing.Point(96, 82)
        Me.txtBenutzername.Name = "txtBenutzername"
        Me.txtBenutzername.Size = New System.Drawing.Size(156, 20)
        Me.txtBenutzername.TabIndex = 3
        Me.txtBenutzername.VorgabeDefaultValue = Nothing
        Me.txtBenutzername.VorgabeInfoText = Nothing
        Me.txtBenutzername.VorgabeKey = "EvrovanService_BenutzerName"
        Me.txtBenutzername.VorgabeRegistrySection = Nothing
        Me.txtBenutzername.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(15, 85)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(75, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 2
        Me.EvrovanLabel2.Text = "Benutzername"
        '
        'txtMandant
        '
        Me.txtMandant.Location = New System.Drawing.Point(96, 56)
        Me.txtMandant.Name = "txtMandant"
        Me.txtMandant.Size = New System.Drawing.Size(156, 20)
        Me.txtMandant.TabIndex = 1
        Me.txtMandant.VorgabeDefaultValue = Nothing
        Me.txtMandant.VorgabeInfoText = Nothing
        Me.txtMandant.VorgabeKey = "EvrovanService_EvrovanMandant"
        Me.txtMandant.VorgabeRegistrySection = Nothing
        Me.txtMandant.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(41, 59)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(49, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Mandant"
        '
        'chkServiceAktiv
        '
        Me.chkServiceAktiv.AutoSize = True
        Me.chkServiceAktiv.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkServiceAktiv.Location = New System.Drawing.Point(14, 33)
        Me.chkServiceAktiv.Name = "chkServiceAktiv"
        Me.chkServiceAktiv.Size = New System.Drawing.Size(95, 17)
        Me.chkServiceAktiv.TabIndex = 6
        Me.chkServiceAktiv.Text = "Onlineaufträge"
        Me.chkServiceAktiv.UseVisualStyleBackColor = True
        Me.chkServiceAktiv.VorgabeDefaultValue = "0"
        Me.chkServiceAktiv.VorgabeInfoText = "Bestimmt ob in der Auftragsannahme der Onlineaufträge Button sichtbar ist."
        Me.chkServiceAktiv.VorgabeKey = "EvrovanServiceAktiv"
        Me.chkServiceAktiv.VorgabeRegistrySection = Nothing
        Me.chkServiceAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Zugangsdaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 174)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "Zugangsdaten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Zugangsdaten"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtMandant As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtPasswort As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtBenutzername As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkServiceAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
