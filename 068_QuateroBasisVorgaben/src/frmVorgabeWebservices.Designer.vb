<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVorgabeWebservices
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel()
        Me.cmbMobileZeitErfServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.cmbNachrichtenAbgleichServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.cmbGoogleMapsServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.cmbGoogleKalenderServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.cmbMareonServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.cmbIDSWarenkorbServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.cmbSHKConnectServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.cmbOnlineaufträgeServerNr = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EventLog1 = New System.Diagnostics.EventLog()
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel15)
        Me.GroupBox1.Controls.Add(Me.cmbMobileZeitErfServerNr)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel16)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel13)
        Me.GroupBox1.Controls.Add(Me.cmbNachrichtenAbgleichServerNr)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel14)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel11)
        Me.GroupBox1.Controls.Add(Me.cmbGoogleMapsServerNr)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel12)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel10)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel9)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel8)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel7)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel6)
        Me.GroupBox1.Controls.Add(Me.cmbGoogleKalenderServerNr)
        Me.GroupBox1.Controls.Add(Me.cmbMareonServerNr)
        Me.GroupBox1.Controls.Add(Me.cmbIDSWarenkorbServerNr)
        Me.GroupBox1.Controls.Add(Me.cmbSHKConnectServerNr)
        Me.GroupBox1.Controls.Add(Me.cmbOnlineaufträgeServerNr)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(519, 270)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Server Einstellungen "
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel15.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel15.Location = New System.Drawing.Point(383, 196)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 46
        Me.EvrovanLabel15.Text = "32 bevorzugt"
        '
        'cmbMobileZeitErfServerNr
        '
        Me.cmbMobileZeitErfServerNr.FormattingEnabled = True
        Me.cmbMobileZeitErfServerNr.Location = New System.Drawing.Point(191, 193)
        Me.cmbMobileZeitErfServerNr.Name = "cmbMobileZeitErfServerNr"
        Me.cmbMobileZeitErfServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbMobileZeitErfServerNr.TabIndex = 45
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.Location = New System.Drawing.Point(26, 196)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(159, 19)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 44
        Me.EvrovanLabel16.Text = "Mobile Zeiterfassung"
        Me.EvrovanLabel16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel13.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel13.Location = New System.Drawing.Point(383, 223)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 43
        Me.EvrovanLabel13.Text = "33 bevorzugt"
        '
        'cmbNachrichtenAbgleichServerNr
        '
        Me.cmbNachrichtenAbgleichServerNr.FormattingEnabled = True
        Me.cmbNachrichtenAbgleichServerNr.Location = New System.Drawing.Point(191, 220)
        Me.cmbNachrichtenAbgleichServerNr.Name = "cmbNachrichtenAbgleichServerNr"
        Me.cmbNachrichtenAbgleichServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbNachrichtenAbgleichServerNr.TabIndex = 42
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.Location = New System.Drawing.Point(26, 223)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(159, 19)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 41
        Me.EvrovanLabel14.Text = "Nachrichten Abgleich"
        Me.EvrovanLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel11.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel11.Location = New System.Drawing.Point(383, 169)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 40
        Me.EvrovanLabel11.Text = "31 bevorzugt"
        '
        'cmbGoogleMapsServerNr
        '
        Me.cmbGoogleMapsServerNr.FormattingEnabled = True
        Me.cmbGoogleMapsServerNr.Location = New System.Drawing.Point(191, 166)
        Me.cmbGoogleMapsServerNr.Name = "cmbGoogleMapsServerNr"
        Me.cmbGoogleMapsServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbGoogleMapsServerNr.TabIndex = 39
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.Location = New System.Drawing.Point(26, 169)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(159, 19)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 38
        Me.EvrovanLabel12.Text = "Google Maps Schnittstelle"
        Me.EvrovanLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel10.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel10.Location = New System.Drawing.Point(383, 142)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 37
        Me.EvrovanLabel10.Text = "31 bevorzugt"
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel9.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel9.Location = New System.Drawing.Point(383, 115)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 36
        Me.EvrovanLabel9.Text = "36 bevorzugt"
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel8.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel8.Location = New System.Drawing.Point(383, 88)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 35
        Me.EvrovanLabel8.Text = "36 bevorzugt"
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel7.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel7.Location = New System.Drawing.Point(383, 61)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 34
        Me.EvrovanLabel7.Text = "36 bevorzugt"
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel6.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.EvrovanLabel6.Location = New System.Drawing.Point(383, 34)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(119, 19)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 33
        Me.EvrovanLabel6.Text = "30 bevorzugt"
        '
        'cmbGoogleKalenderServerNr
        '
        Me.cmbGoogleKalenderServerNr.FormattingEnabled = True
        Me.cmbGoogleKalenderServerNr.Location = New System.Drawing.Point(191, 139)
        Me.cmbGoogleKalenderServerNr.Name = "cmbGoogleKalenderServerNr"
        Me.cmbGoogleKalenderServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbGoogleKalenderServerNr.TabIndex = 32
        '
        'cmbMareonServerNr
        '
        Me.cmbMareonServerNr.FormattingEnabled = True
        Me.cmbMareonServerNr.Location = New System.Drawing.Point(191, 112)
        Me.cmbMareonServerNr.Name = "cmbMareonServerNr"
        Me.cmbMareonServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbMareonServerNr.TabIndex = 31
        '
        'cmbIDSWarenkorbServerNr
        '
        Me.cmbIDSWarenkorbServerNr.FormattingEnabled = True
        Me.cmbIDSWarenkorbServerNr.Location = New System.Drawing.Point(191, 85)
        Me.cmbIDSWarenkorbServerNr.Name = "cmbIDSWarenkorbServerNr"
        Me.cmbIDSWarenkorbServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbIDSWarenkorbServerNr.TabIndex = 30
        '
        'cmbSHKConnectServerNr
        '
        Me.cmbSHKConnectServerNr.FormattingEnabled = True
        Me.cmbSHKConnectServerNr.Location = New System.Drawing.Point(191, 58)
        Me.cmbSHKConnectServerNr.Name = "cmbSHKConnectServerNr"
        Me.cmbSHKConnectServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbSHKConnectServerNr.TabIndex = 29
        '
        'cmbOnlineaufträgeServerNr
        '
        Me.cmbOnlineaufträgeServerNr.FormattingEnabled = True
        Me.cmbOnlineaufträgeServerNr.Location = New System.Drawing.Point(191, 31)
        Me.cmbOnlineaufträgeServerNr.Name = "cmbOnlineaufträgeServerNr"
        Me.cmbOnlineaufträgeServerNr.Size = New System.Drawing.Size(186, 21)
        Me.cmbOnlineaufträgeServerNr.TabIndex = 28
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(26, 142)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(159, 19)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 26
        Me.EvrovanLabel5.Text = "Google Kalender Schnittstelle"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(26, 115)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(159, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 24
        Me.EvrovanLabel4.Text = "Mareon Schnittstelle"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(26, 88)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(159, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 22
        Me.EvrovanLabel3.Text = "IDS Warenkorb"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(26, 61)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(159, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 20
        Me.EvrovanLabel2.Text = "Datanorm SHK Connect"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(26, 34)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(159, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 18
        Me.EvrovanLabel1.Text = "Onlineaufträge"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EventLog1
        '
        Me.EventLog1.SynchronizingObject = Me
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(339, 293)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(93, 23)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = Nothing
        Me.btnSpeichern.TabIndex = 1
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(438, 293)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(93, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'frmVorgabeWebservices
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 328)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmVorgabeWebservices"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Evrovan Webservice Konfiguration"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.EventLog1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EventLog1 As System.Diagnostics.EventLog
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbGoogleKalenderServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbMareonServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbIDSWarenkorbServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbSHKConnectServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbOnlineaufträgeServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel11 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbGoogleMapsServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbNachrichtenAbgleichServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel14 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel15 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbMobileZeitErfServerNr As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel16 As Quatero.Controls.evrovanLabel
End Class
