<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class POSClient
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(POSClient))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.txt_ImportPath = New System.Windows.Forms.TextBox()
        Me.cmb_Display_Port = New System.Windows.Forms.ComboBox()
        Me.cmb_KassenöffnerPort = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmb_DisplayTyp = New System.Windows.Forms.ComboBox()
        Me.cmd_LoadComPorts = New System.Windows.Forms.Button()
        Me.cmd_SaveSettings = New System.Windows.Forms.Button()
        Me.TryIcon = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuTray = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.EinstellungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmd_CheckDisplay = New System.Windows.Forms.Button()
        Me.cmd_OpenKasse = New System.Windows.Forms.Button()
        Me.cmd_ChooseImportFolder = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_UpdateIntervall = New System.Windows.Forms.TextBox()
        Me.check_KasseAufUeberProg = New System.Windows.Forms.CheckBox()
        Me.cmd_KasseAufDateiAuswahl = New System.Windows.Forms.Button()
        Me.txt_KasseAufProgPfad = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.cmd_Durchlauf = New System.Windows.Forms.Button()
        Me.txt_BondruckerAnschluss = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.check_BondruckerSchneidet = New System.Windows.Forms.CheckBox()
        Me.cmd_CheckPrinter = New System.Windows.Forms.Button()
        Me.cmb_DruckerTyp = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ContextMenuTray.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        '
        'txt_ImportPath
        '
        Me.txt_ImportPath.Location = New System.Drawing.Point(183, 116)
        Me.txt_ImportPath.Name = "txt_ImportPath"
        Me.txt_ImportPath.Size = New System.Drawing.Size(319, 20)
        Me.txt_ImportPath.TabIndex = 3
        '
        'cmb_Display_Port
        '
        Me.cmb_Display_Port.FormattingEnabled = True
        Me.cmb_Display_Port.Location = New System.Drawing.Point(183, 10)
        Me.cmb_Display_Port.Name = "cmb_Display_Port"
        Me.cmb_Display_Port.Size = New System.Drawing.Size(172, 21)
        Me.cmb_Display_Port.TabIndex = 4
        '
        'cmb_KassenöffnerPort
        '
        Me.cmb_KassenöffnerPort.FormattingEnabled = True
        Me.cmb_KassenöffnerPort.Location = New System.Drawing.Point(183, 63)
        Me.cmb_KassenöffnerPort.Name = "cmb_KassenöffnerPort"
        Me.cmb_KassenöffnerPort.Size = New System.Drawing.Size(172, 21)
        Me.cmb_KassenöffnerPort.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Kassendisplay Port"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(95, 13)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Kassendisplay Typ"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 66)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Kassenöffner Port"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(12, 119)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Pfad zur Datei"
        '
        'cmb_DisplayTyp
        '
        Me.cmb_DisplayTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DisplayTyp.FormattingEnabled = True
        Me.cmb_DisplayTyp.Location = New System.Drawing.Point(183, 36)
        Me.cmb_DisplayTyp.Name = "cmb_DisplayTyp"
        Me.cmb_DisplayTyp.Size = New System.Drawing.Size(172, 21)
        Me.cmb_DisplayTyp.TabIndex = 10
        '
        'cmd_LoadComPorts
        '
        Me.cmd_LoadComPorts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_LoadComPorts.Location = New System.Drawing.Point(15, 262)
        Me.cmd_LoadComPorts.Name = "cmd_LoadComPorts"
        Me.cmd_LoadComPorts.Size = New System.Drawing.Size(134, 23)
        Me.cmd_LoadComPorts.TabIndex = 11
        Me.cmd_LoadComPorts.Text = "COM-Ports ermitteln"
        Me.cmd_LoadComPorts.UseVisualStyleBackColor = True
        '
        'cmd_SaveSettings
        '
        Me.cmd_SaveSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_SaveSettings.Location = New System.Drawing.Point(347, 262)
        Me.cmd_SaveSettings.Name = "cmd_SaveSettings"
        Me.cmd_SaveSettings.Size = New System.Drawing.Size(186, 23)
        Me.cmd_SaveSettings.TabIndex = 12
        Me.cmd_SaveSettings.Text = "Einstellungen speichern"
        Me.cmd_SaveSettings.UseVisualStyleBackColor = True
        '
        'TryIcon
        '
        Me.TryIcon.ContextMenuStrip = Me.ContextMenuTray
        Me.TryIcon.Icon = CType(resources.GetObject("TryIcon.Icon"), System.Drawing.Icon)
        Me.TryIcon.Text = "LiBraS POS"
        Me.TryIcon.Visible = True
        '
        'ContextMenuTray
        '
        Me.ContextMenuTray.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EinstellungenToolStripMenuItem, Me.BeendenToolStripMenuItem})
        Me.ContextMenuTray.Name = "ContextMenuTray"
        Me.ContextMenuTray.Size = New System.Drawing.Size(146, 48)
        '
        'EinstellungenToolStripMenuItem
        '
        Me.EinstellungenToolStripMenuItem.Name = "EinstellungenToolStripMenuItem"
        Me.EinstellungenToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.EinstellungenToolStripMenuItem.Text = "Einstellungen"
        '
        'BeendenToolStripMenuItem
        '
        Me.BeendenToolStripMenuItem.Name = "BeendenToolStripMenuItem"
        Me.BeendenToolStripMenuItem.Size = New System.Drawing.Size(145, 22)
        Me.BeendenToolStripMenuItem.Text = "Beenden"
        '
        'Button1
        '
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button1.Location = New System.Drawing.Point(169, 262)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(172, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Einstellungen laden"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmd_CheckDisplay
        '
        Me.cmd_CheckDisplay.Location = New System.Drawing.Point(361, 35)
        Me.cmd_CheckDisplay.Name = "cmd_CheckDisplay"
        Me.cmd_CheckDisplay.Size = New System.Drawing.Size(100, 23)
        Me.cmd_CheckDisplay.TabIndex = 14
        Me.cmd_CheckDisplay.Text = "Display testen"
        Me.cmd_CheckDisplay.UseVisualStyleBackColor = True
        '
        'cmd_OpenKasse
        '
        Me.cmd_OpenKasse.Location = New System.Drawing.Point(361, 61)
        Me.cmd_OpenKasse.Name = "cmd_OpenKasse"
        Me.cmd_OpenKasse.Size = New System.Drawing.Size(100, 23)
        Me.cmd_OpenKasse.TabIndex = 15
        Me.cmd_OpenKasse.Text = "Öffner testen"
        Me.cmd_OpenKasse.UseVisualStyleBackColor = True
        '
        'cmd_ChooseImportFolder
        '
        Me.cmd_ChooseImportFolder.Location = New System.Drawing.Point(503, 115)
        Me.cmd_ChooseImportFolder.Name = "cmd_ChooseImportFolder"
        Me.cmd_ChooseImportFolder.Size = New System.Drawing.Size(30, 21)
        Me.cmd_ChooseImportFolder.TabIndex = 16
        Me.cmd_ChooseImportFolder.Text = "..."
        Me.cmd_ChooseImportFolder.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 145)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(155, 13)
        Me.Label5.TabIndex = 17
        Me.Label5.Text = "Update Intervall (Millisekunden)"
        '
        'txt_UpdateIntervall
        '
        Me.txt_UpdateIntervall.AcceptsReturn = True
        Me.txt_UpdateIntervall.Location = New System.Drawing.Point(183, 142)
        Me.txt_UpdateIntervall.MaxLength = 4
        Me.txt_UpdateIntervall.Name = "txt_UpdateIntervall"
        Me.txt_UpdateIntervall.Size = New System.Drawing.Size(100, 20)
        Me.txt_UpdateIntervall.TabIndex = 18
        '
        'check_KasseAufUeberProg
        '
        Me.check_KasseAufUeberProg.AutoSize = True
        Me.check_KasseAufUeberProg.Location = New System.Drawing.Point(15, 92)
        Me.check_KasseAufUeberProg.Name = "check_KasseAufUeberProg"
        Me.check_KasseAufUeberProg.Size = New System.Drawing.Size(162, 17)
        Me.check_KasseAufUeberProg.TabIndex = 19
        Me.check_KasseAufUeberProg.Text = "Kasse öffnen über Programm"
        Me.check_KasseAufUeberProg.UseVisualStyleBackColor = True
        '
        'cmd_KasseAufDateiAuswahl
        '
        Me.cmd_KasseAufDateiAuswahl.Location = New System.Drawing.Point(503, 89)
        Me.cmd_KasseAufDateiAuswahl.Name = "cmd_KasseAufDateiAuswahl"
        Me.cmd_KasseAufDateiAuswahl.Size = New System.Drawing.Size(30, 21)
        Me.cmd_KasseAufDateiAuswahl.TabIndex = 21
        Me.cmd_KasseAufDateiAuswahl.Text = "..."
        Me.cmd_KasseAufDateiAuswahl.UseVisualStyleBackColor = True
        '
        'txt_KasseAufProgPfad
        '
        Me.txt_KasseAufProgPfad.Location = New System.Drawing.Point(183, 90)
        Me.txt_KasseAufProgPfad.Name = "txt_KasseAufProgPfad"
        Me.txt_KasseAufProgPfad.Size = New System.Drawing.Size(319, 20)
        Me.txt_KasseAufProgPfad.TabIndex = 20
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'cmd_Durchlauf
        '
        Me.cmd_Durchlauf.Location = New System.Drawing.Point(467, 35)
        Me.cmd_Durchlauf.Name = "cmd_Durchlauf"
        Me.cmd_Durchlauf.Size = New System.Drawing.Size(75, 23)
        Me.cmd_Durchlauf.TabIndex = 22
        Me.cmd_Durchlauf.Text = "Durchlauf"
        Me.cmd_Durchlauf.UseVisualStyleBackColor = True
        '
        'txt_BondruckerAnschluss
        '
        Me.txt_BondruckerAnschluss.AcceptsReturn = True
        Me.txt_BondruckerAnschluss.Location = New System.Drawing.Point(183, 168)
        Me.txt_BondruckerAnschluss.MaxLength = 0
        Me.txt_BondruckerAnschluss.Name = "txt_BondruckerAnschluss"
        Me.txt_BondruckerAnschluss.Size = New System.Drawing.Size(319, 20)
        Me.txt_BondruckerAnschluss.TabIndex = 24
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 171)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(113, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Bondrucker Anschluss"
        '
        'check_BondruckerSchneidet
        '
        Me.check_BondruckerSchneidet.AutoSize = True
        Me.check_BondruckerSchneidet.Location = New System.Drawing.Point(183, 194)
        Me.check_BondruckerSchneidet.Name = "check_BondruckerSchneidet"
        Me.check_BondruckerSchneidet.Size = New System.Drawing.Size(113, 17)
        Me.check_BondruckerSchneidet.TabIndex = 25
        Me.check_BondruckerSchneidet.Text = "Drucker schneidet"
        Me.check_BondruckerSchneidet.UseVisualStyleBackColor = True
        '
        'cmd_CheckPrinter
        '
        Me.cmd_CheckPrinter.Location = New System.Drawing.Point(361, 190)
        Me.cmd_CheckPrinter.Name = "cmd_CheckPrinter"
        Me.cmd_CheckPrinter.Size = New System.Drawing.Size(141, 23)
        Me.cmd_CheckPrinter.TabIndex = 26
        Me.cmd_CheckPrinter.Text = "Bondrucker testen"
        Me.cmd_CheckPrinter.UseVisualStyleBackColor = True
        '
        'cmb_DruckerTyp
        '
        Me.cmb_DruckerTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_DruckerTyp.FormattingEnabled = True
        Me.cmb_DruckerTyp.Location = New System.Drawing.Point(183, 217)
        Me.cmb_DruckerTyp.Name = "cmb_DruckerTyp"
        Me.cmb_DruckerTyp.Size = New System.Drawing.Size(172, 21)
        Me.cmb_DruckerTyp.TabIndex = 27
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 220)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 13)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Druckermodell"
        '
        'POSClient
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(553, 288)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_DruckerTyp)
        Me.Controls.Add(Me.cmd_CheckPrinter)
        Me.Controls.Add(Me.check_BondruckerSchneidet)
        Me.Controls.Add(Me.txt_BondruckerAnschluss)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmd_Durchlauf)
        Me.Controls.Add(Me.cmd_KasseAufDateiAuswahl)
        Me.Controls.Add(Me.txt_KasseAufProgPfad)
        Me.Controls.Add(Me.check_KasseAufUeberProg)
        Me.Controls.Add(Me.txt_UpdateIntervall)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmd_ChooseImportFolder)
        Me.Controls.Add(Me.cmd_OpenKasse)
        Me.Controls.Add(Me.cmd_CheckDisplay)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.cmd_SaveSettings)
        Me.Controls.Add(Me.cmd_LoadComPorts)
        Me.Controls.Add(Me.cmb_DisplayTyp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmb_KassenöffnerPort)
        Me.Controls.Add(Me.cmb_Display_Port)
        Me.Controls.Add(Me.txt_ImportPath)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "POSClient"
        Me.Text = "LiBraS POS Client"
        Me.ContextMenuTray.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents txt_ImportPath As System.Windows.Forms.TextBox
    Friend WithEvents cmb_Display_Port As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_KassenöffnerPort As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmb_DisplayTyp As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_LoadComPorts As System.Windows.Forms.Button
    Friend WithEvents cmd_SaveSettings As System.Windows.Forms.Button
    Friend WithEvents TryIcon As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuTray As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents EinstellungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmd_CheckDisplay As System.Windows.Forms.Button
    Friend WithEvents cmd_OpenKasse As System.Windows.Forms.Button
    Friend WithEvents cmd_ChooseImportFolder As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_UpdateIntervall As System.Windows.Forms.TextBox
    Friend WithEvents check_KasseAufUeberProg As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_KasseAufDateiAuswahl As System.Windows.Forms.Button
    Friend WithEvents txt_KasseAufProgPfad As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cmd_Durchlauf As System.Windows.Forms.Button
    Friend WithEvents txt_BondruckerAnschluss As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents check_BondruckerSchneidet As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_CheckPrinter As System.Windows.Forms.Button
    Friend WithEvents cmb_DruckerTyp As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label

End Class
