<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeArchivierung
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpArchivMaskEinstell = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtGanztägigTermin = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSuchmaskename = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkTerminELOBtnAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkFensterSchließen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpArchivMaskEinstell.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grpArchivMaskEinstell)
        Me.GroupBox1.Controls.Add(Me.Label18)
        Me.GroupBox1.Controls.Add(Me.chkTerminELOBtnAktiv)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(462, 206)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Einstellungen"
        '
        'grpArchivMaskEinstell
        '
        Me.grpArchivMaskEinstell.Controls.Add(Me.Label6)
        Me.grpArchivMaskEinstell.Controls.Add(Me.txtGanztägigTermin)
        Me.grpArchivMaskEinstell.Controls.Add(Me.Label3)
        Me.grpArchivMaskEinstell.Controls.Add(Me.txtSuchmaskename)
        Me.grpArchivMaskEinstell.Location = New System.Drawing.Point(12, 53)
        Me.grpArchivMaskEinstell.Name = "grpArchivMaskEinstell"
        Me.grpArchivMaskEinstell.Size = New System.Drawing.Size(361, 100)
        Me.grpArchivMaskEinstell.TabIndex = 32
        Me.grpArchivMaskEinstell.TabStop = False
        Me.grpArchivMaskEinstell.Text = "Archiv-Maskeneinstellung"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(12, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(146, 13)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "ProjektNr Feldindex"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGanztägigTermin
        '
        Me.txtGanztägigTermin.Location = New System.Drawing.Point(166, 45)
        Me.txtGanztägigTermin.Name = "txtGanztägigTermin"
        Me.txtGanztägigTermin.Size = New System.Drawing.Size(46, 20)
        Me.txtGanztägigTermin.TabIndex = 15
        Me.txtGanztägigTermin.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtGanztägigTermin.VorgabeDefaultValue = "0"
        Me.txtGanztägigTermin.VorgabeInfoText = ""
        Me.txtGanztägigTermin.VorgabeKey = "ELO_ProjektOrdnerPNrIndex"
        Me.txtGanztägigTermin.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Standard
        Me.txtGanztägigTermin.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(12, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(146, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Suchmaskenname"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSuchmaskename
        '
        Me.txtSuchmaskename.Location = New System.Drawing.Point(166, 19)
        Me.txtSuchmaskename.Name = "txtSuchmaskename"
        Me.txtSuchmaskename.Size = New System.Drawing.Size(141, 20)
        Me.txtSuchmaskename.TabIndex = 13
        Me.txtSuchmaskename.VorgabeDefaultValue = "ProjektFolderMask"
        Me.txtSuchmaskename.VorgabeInfoText = ""
        Me.txtSuchmaskename.VorgabeKey = "ELO_ProjektOrdnerSuchMaske"
        Me.txtSuchmaskename.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Standard
        Me.txtSuchmaskename.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(9, 30)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(206, 20)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Termin ELO Projektsuche Button aktiv"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkTerminELOBtnAktiv
        '
        Me.chkTerminELOBtnAktiv.AutoSize = True
        Me.chkTerminELOBtnAktiv.Location = New System.Drawing.Point(221, 30)
        Me.chkTerminELOBtnAktiv.Name = "chkTerminELOBtnAktiv"
        Me.chkTerminELOBtnAktiv.Size = New System.Drawing.Size(15, 14)
        Me.chkTerminELOBtnAktiv.TabIndex = 30
        Me.chkTerminELOBtnAktiv.UseVisualStyleBackColor = True
        Me.chkTerminELOBtnAktiv.VorgabeDefaultValue = "0"
        Me.chkTerminELOBtnAktiv.VorgabeInfoText = ""
        Me.chkTerminELOBtnAktiv.VorgabeKey = "ELO_TerminplanerProjektAnzAktiv"
        Me.chkTerminELOBtnAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Standard
        Me.chkTerminELOBtnAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.chkFensterSchließen)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 224)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(462, 274)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lokale Einstellungen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(21, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 36)
        Me.Label1.TabIndex = 36
        Me.Label1.Text = "Terminfenster schließen nach Projektaufruf"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFensterSchließen
        '
        Me.chkFensterSchließen.AutoSize = True
        Me.chkFensterSchließen.Location = New System.Drawing.Point(221, 30)
        Me.chkFensterSchließen.Name = "chkFensterSchließen"
        Me.chkFensterSchließen.Size = New System.Drawing.Size(15, 14)
        Me.chkFensterSchließen.TabIndex = 35
        Me.chkFensterSchließen.UseVisualStyleBackColor = True
        Me.chkFensterSchließen.VorgabeDefaultValue = "0"
        Me.chkFensterSchließen.VorgabeInfoText = ""
        Me.chkFensterSchließen.VorgabeKey = "ELO_TerminfensterSchließenNachAufruf"
        Me.chkFensterSchließen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.FormStatus
        Me.chkFensterSchließen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'tpVorgabeArchivierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(485, 510)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeArchivierung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpArchivMaskEinstell.ResumeLayout(False)
        Me.grpArchivMaskEinstell.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkTerminELOBtnAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents grpArchivMaskEinstell As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtGanztägigTermin As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSuchmaskename As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkFensterSchließen As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
