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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrVorgabeSMS))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblUmstellungAchtung = New Quatero.Controls.evrovanLabel()
        Me.btnUmstellung = New Quatero.Controls.EvrovanButton()
        Me.btnVerbindungsnachweis = New Quatero.Controls.EvrovanButton()
        Me.btnTesten = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.txtSenderNr = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtKennwort = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtBenutzerName = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpWahlfunktion = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.txtCommandLineBefehl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.radCmd = New Quatero.Controls.EvrovanRadioButton()
        Me.radTAPI = New Quatero.Controls.EvrovanRadioButton()
        Me.txtShellBefehl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.grpWahlfunktion.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.lblUmstellungAchtung)
        Me.GroupBox1.Controls.Add(Me.btnUmstellung)
        Me.GroupBox1.Controls.Add(Me.btnVerbindungsnachweis)
        Me.GroupBox1.Controls.Add(Me.btnTesten)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.txtSenderNr)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.txtKennwort)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtBenutzerName)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 162)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(518, 283)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMS Daten"
        '
        'lblUmstellungAchtung
        '
        Me.lblUmstellungAchtung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblUmstellungAchtung.ForeColor = System.Drawing.Color.Red
        Me.lblUmstellungAchtung.Location = New System.Drawing.Point(6, 167)
        Me.lblUmstellungAchtung.Name = "lblUmstellungAchtung"
        Me.lblUmstellungAchtung.Size = New System.Drawing.Size(495, 102)
        Me.lblUmstellungAchtung.EvrovanWährungAnzeigen = False
        Me.lblUmstellungAchtung.TabIndex = 15
        Me.lblUmstellungAchtung.Text = resources.GetString("lblUmstellungAchtung.Text")
        '
        'btnUmstellung
        '
        Me.btnUmstellung.Location = New System.Drawing.Point(102, 142)
        Me.btnUmstellung.Name = "btnUmstellung"
        Me.btnUmstellung.Size = New System.Drawing.Size(287, 23)
        Me.btnUmstellung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnUmstellung.EvrovanClickOnEnter = False
        Me.btnUmstellung.EvrovanImageKey = Nothing
        Me.btnUmstellung.TabIndex = 14
        Me.btnUmstellung.Text = "SMS Dienst Umstellung beantragen!"
        Me.btnUmstellung.UseVisualStyleBackColor = True
        '
        'btnVerbindungsnachweis
        '
        Me.btnVerbindungsnachweis.Location = New System.Drawing.Point(183, 113)
        Me.btnVerbindungsnachweis.Name = "btnVerbindungsnachweis"
        Me.btnVerbindungsnachweis.Size = New System.Drawing.Size(206, 23)
        Me.btnVerbindungsnachweis.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVerbindungsnachweis.EvrovanClickOnEnter = False
        Me.btnVerbindungsnachweis.EvrovanImageKey = Nothing
        Me.btnVerbindungsnachweis.TabIndex = 13
        Me.btnVerbindungsnachweis.Text = "Einzelverbindungsnachweis"
        Me.btnVerbindungsnachweis.UseVisualStyleBackColor = True
        '
        'btnTesten
        '
        Me.btnTesten.Location = New System.Drawing.Point(102, 113)
        Me.btnTesten.Name = "btnTesten"
        Me.btnTesten.Size = New System.Drawing.Size(75, 23)
        Me.btnTesten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTesten.EvrovanClickOnEnter = False
        Me.btnTesten.EvrovanImageKey = Nothing
        Me.btnTesten.TabIndex = 12
        Me.btnTesten.Text = "Testen"
        Me.btnTesten.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(17, 85)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(160, 25)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 11
        Me.EvrovanLabel3.Text = "SenderNr"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSenderNr
        '
        Me.txtSenderNr.Location = New System.Drawing.Point(183, 82)
        Me.txtSenderNr.Name = "txtSenderNr"
        Me.txtSenderNr.Size = New System.Drawing.Size(128, 20)
        Me.txtSenderNr.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtSenderNr.TabIndex = 10
        Me.txtSenderNr.VorgabeDefaultValue = Nothing
        Me.txtSenderNr.VorgabeInfoText = "Die Absender Telefonnummer beim senden der SMS."
        Me.txtSenderNr.VorgabeKey = "EvrovanOnline_SenderNr"
        Me.txtSenderNr.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtSenderNr.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(17, 59)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(160, 25)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 9
        Me.EvrovanLabel2.Text = "Passwort"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKennwort
        '
        Me.txtKennwort.Location = New System.Drawing.Point(183, 56)
        Me.txtKennwort.Name = "txtKennwort"
        Me.txtKennwort.Size = New System.Drawing.Size(128, 20)
        Me.txtKennwort.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtKennwort.TabIndex = 8
        Me.txtKennwort.VorgabeDefaultValue = Nothing
        Me.txtKennwort.VorgabeInfoText = "Passwort für den Zugang am Quatero SMS-Server"
        Me.txtKennwort.VorgabeKey = "EvrovanOnline_Password"
        Me.txtKennwort.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtKennwort.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(17, 33)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(160, 25)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 7
        Me.EvrovanLabel1.Text = "Benutzername"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBenutzerName
        '
        Me.txtBenutzerName.Location = New System.Drawing.Point(183, 30)
        Me.txtBenutzerName.Name = "txtBenutzerName"
        Me.txtBenutzerName.Size = New System.Drawing.Size(128, 20)
        Me.txtBenutzerName.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtBenutzerName.TabIndex = 6
        Me.txtBenutzerName.VorgabeDefaultValue = Nothing
        Me.txtBenutzerName.VorgabeInfoText = "Benutzername für den Zugang am Quatero SMS-Server."
        Me.txtBenutzerName.VorgabeKey = "EvrovanOnline_Username"
        Me.txtBenutzerName.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtBenutzerName.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'grpWahlfunktion
        '
        Me.grpWahlfunktion.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWahlfunktion.Controls.Add(Me.txtShellBefehl)
        Me.grpWahlfunktion.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpWahlfunktion.Controls.Add(Me.txtCommandLineBefehl)
        Me.grpWahlfunktion.Controls.Add(Me.radCmd)
        Me.grpWahlfunktion.Controls.Add(Me.radTAPI)
        Me.grpWahlfunktion.Location = New System.Drawing.Point(12, 12)
        Me.grpWahlfunktion.Name = "grpWahlfunktion"
        Me.grpWahlfunktion.Size = New System.Drawing.Size(518, 144)
        Me.grpWahlfunktion.TabIndex = 7
        Me.grpWahlfunktion.TabStop = False
        Me.grpWahlfunktion.Text = "Telefon Wählfunktion"
        Me.grpWahlfunktion.VorgabeDefaultValue = "0"
        Me.grpWahlfunktion.VorgabeInfoText = Nothing
        Me.grpWahlfunktion.VorgabeKey = "TelefonWählFunktion"
        Me.grpWahlfunktion.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.grpWahlfunktion.VorgabeSelectedValue = -1
        Me.grpWahlfunktion.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'txtCommandLineBefehl
        '
        Me.txtCommandLineBefehl.Location = New System.Drawing.Point(165, 60)
        Me.txtCommandLineBefehl.Name = "txtCommandLineBefehl"
        Me.txtCommandLineBefehl.Size = New System.Drawing.Size(336, 20)
        Me.txtCommandLineBefehl.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtCommandLineBefehl.TabIndex = 7
        Me.txtCommandLineBefehl.VorgabeDefaultValue = "tksuite:[Tel-Nummer]?call"
        Me.txtCommandLineBefehl.VorgabeInfoText = "Windows ""Ausführen..."" Befehl für Telefonaufruf. Platzhalter für Telefon Nummer ist" & _
    " [Tel-Nummer]."
        Me.txtCommandLineBefehl.VorgabeKey = "TelefonCommandLineBefehl"
        Me.txtCommandLineBefehl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtCommandLineBefehl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'radCmd
        '
        Me.radCmd.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radCmd.Location = New System.Drawing.Point(9, 61)
        Me.radCmd.Name = "radCmd"
        Me.radCmd.Size = New System.Drawing.Size(140, 17)
        Me.radCmd.EvrovanRadionButtonValue = 1
        Me.radCmd.TabIndex = 6
        Me.radCmd.TabStop = True
        Me.radCmd.Text = "Ausführen Aufruf"
        Me.radCmd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radCmd.UseVisualStyleBackColor = True
        '
        'radTAPI
        '
        Me.radTAPI.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radTAPI.Location = New System.Drawing.Point(9, 29)
        Me.radTAPI.Name = "radTAPI"
        Me.radTAPI.Size = New System.Drawing.Size(140, 17)
        Me.radTAPI.EvrovanRadionButtonValue = 0
        Me.radTAPI.TabIndex = 5
        Me.radTAPI.TabStop = True
        Me.radTAPI.Text = "TAPI Call"
        Me.radTAPI.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.radTAPI.UseVisualStyleBackColor = True
        '
        'txtShellBefehl
        '
        Me.txtShellBefehl.Location = New System.Drawing.Point(165, 95)
        Me.txtShellBefehl.Name = "txtShellBefehl"
        Me.txtShellBefehl.Size = New System.Drawing.Size(336, 20)
        Me.txtShellBefehl.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtShellBefehl.TabIndex = 18
        Me.txtShellBefehl.VorgabeDefaultValue = """C:\Program Files (x86)\Phone\Phone.exe"" [Tel-Nummer]"
        Me.txtShellBefehl.VorgabeInfoText = "Shell Befehl für Telefonaufruf. Platzhalter für Telefon Nummer ist [Tel-Nummer]."
        Me.txtShellBefehl.VorgabeKey = "TelefonShellBefehl"
        Me.txtShellBefehl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.txtShellBefehl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(9, 96)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(140, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton1.TabIndex = 17
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Shell Aufruf"
        Me.EvrovanRadioButton1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'AdrVorgabeSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(542, 457)
        Me.Controls.Add(Me.grpWahlfunktion)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrVorgabeSMS"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpWahlfunktion.ResumeLayout(False)
        Me.grpWahlfunktion.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnVerbindungsnachweis As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTesten As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtSenderNr As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtKennwort As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtBenutzerName As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnUmstellung As Quatero.Controls.EvrovanButton
    Friend WithEvents lblUmstellungAchtung As Quatero.Controls.evrovanLabel
    Friend WithEvents grpWahlfunktion As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents radCmd As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radTAPI As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents txtCommandLineBefehl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtShellBefehl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
End Class
