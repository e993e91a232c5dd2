<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGlobaleEinstellungen
    Inherits VorgabeForm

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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.sgb = New Quatero.Controls.EvrovanGroupBox()
        Me.cmbProjektAZArt = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.cmbRegieAZArt = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblAW2 = New System.Windows.Forms.Label()
        Me.txtArbeitswert = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.lblAW1 = New System.Windows.Forms.Label()
        Me.btnWebserviceConfig = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.sgb.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.sgb)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnWebserviceConfig)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(572, 381)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Globale Einstellungen"
        '
        'sgb
        '
        Me.sgb.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.sgb.Controls.Add(Me.cmbProjektAZArt)
        Me.sgb.Controls.Add(Me.cmbRegieAZArt)
        Me.sgb.Controls.Add(Me.Label3)
        Me.sgb.Controls.Add(Me.Label2)
        Me.sgb.Controls.Add(Me.lblAW2)
        Me.sgb.Controls.Add(Me.txtArbeitswert)
        Me.sgb.Controls.Add(Me.lblAW1)
        Me.sgb.Location = New System.Drawing.Point(20, 71)
        Me.sgb.Name = "sgb"
        Me.sgb.Size = New System.Drawing.Size(532, 124)
        Me.sgb.EvrovanScalingEnabled = True
        Me.sgb.TabIndex = 2
        Me.sgb.TabStop = False
        Me.sgb.Text = "Arbeitswerte"
        '
        'cmbProjektAZArt
        '
        Me.cmbProjektAZArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbProjektAZArt.FormattingEnabled = True
        Me.cmbProjektAZArt.Location = New System.Drawing.Point(157, 52)
        Me.cmbProjektAZArt.Name = "cmbProjektAZArt"
        Me.cmbProjektAZArt.Size = New System.Drawing.Size(215, 21)
        Me.cmbProjektAZArt.TabIndex = 10
        Me.cmbProjektAZArt.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbProjektAZArt.VorgabeDefaultValue = "0"
        Me.cmbProjektAZArt.VorgabeInfoText = "Standardauswahl nach der im Projekt abgerechnet wird."
        Me.cmbProjektAZArt.VorgabeKey = "Projekt_ArbZeit_Art"
        Me.cmbProjektAZArt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgabe
        Me.cmbProjektAZArt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'cmbRegieAZArt
        '
        Me.cmbRegieAZArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbRegieAZArt.FormattingEnabled = True
        Me.cmbRegieAZArt.Location = New System.Drawing.Point(157, 26)
        Me.cmbRegieAZArt.Name = "cmbRegieAZArt"
        Me.cmbRegieAZArt.Size = New System.Drawing.Size(215, 21)
        Me.cmbRegieAZArt.TabIndex = 9
        Me.cmbRegieAZArt.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbRegieAZArt.VorgabeDefaultValue = "0"
        Me.cmbRegieAZArt.VorgabeInfoText = "Standardauswahl nach der im Regie abgerechnet wird"
        Me.cmbRegieAZArt.VorgabeKey = "Regie_ArbZeit_Art"
        Me.cmbRegieAZArt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgabe
        Me.cmbRegieAZArt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 55)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(145, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Projekt Arbeitszeit-Art"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(145, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Regie Arbeitszeit-Art"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAW2
        '
        Me.lblAW2.Location = New System.Drawing.Point(262, 82)
        Me.lblAW2.Name = "lblAW2"
        Me.lblAW2.Size = New System.Drawing.Size(49, 13)
        Me.lblAW2.TabIndex = 6
        Me.lblAW2.Text = "Minuten"
        Me.lblAW2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtArbeitswert
        '
        Me.txtArbeitswert.Location = New System.Drawing.Point(157, 79)
        Me.txtArbeitswert.Name = "txtArbeitswert"
        Me.txtArbeitswert.Size = New System.Drawing.Size(99, 20)
        Me.txtArbeitswert.EvrovanDataBoundProzentBox = False
        Me.txtArbeitswert.EvrovanFormatEnabled = True
        Me.txtArbeitswert.EvrovanFormatString = "#0"
        Me.txtArbeitswert.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbeitswert.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtArbeitswert.EvrovanOnFocusTextSelected = True
        Me.txtArbeitswert.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbeitswert.EvrovanProzentText = "0,00000"
        Me.txtArbeitswert.EvrovanSetDefaultValue = True
        Me.txtArbeitswert.EvrovanWinContextMenuEnabled = True
        Me.txtArbeitswert.TabIndex = 5
        Me.txtArbeitswert.Text = "0"
        Me.txtArbeitswert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtArbeitswert.VorgabeDefaultValue = "0"
        Me.txtArbeitswert.VorgabeInfoText = "Zeit in Minuten die einem Arbeitswert entsprechen."
        Me.txtArbeitswert.VorgabeKey = ""
        Me.txtArbeitswert.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgabe
        Me.txtArbeitswert.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblAW1
        '
        Me.lblAW1.Location = New System.Drawing.Point(5, 82)
        Me.lblAW1.Name = "lblAW1"
        Me.lblAW1.Size = New System.Drawing.Size(145, 13)
        Me.lblAW1.TabIndex = 0
        Me.lblAW1.Text = "Minuten pro Arbeitswert"
        Me.lblAW1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnWebserviceConfig
        '
        Me.btnWebserviceConfig.Location = New System.Drawing.Point(19, 34)
        Me.btnWebserviceConfig.Name = "btnWebserviceConfig"
        Me.btnWebserviceConfig.Size = New System.Drawing.Size(190, 31)
        Me.btnWebserviceConfig.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnWebserviceConfig.EvrovanClickOnEnter = False
        Me.btnWebserviceConfig.EvrovanImageKey = Nothing
        Me.btnWebserviceConfig.TabIndex = 0
        Me.btnWebserviceConfig.Text = "Webservice konfigurieren..."
        Me.btnWebserviceConfig.UseVisualStyleBackColor = True
        Me.btnWebserviceConfig.Visible = False
        '
        'frmGlobaleEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(596, 405)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "frmGlobaleEinstellungen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "frmGlobaleEinstellungen"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.sgb.ResumeLayout(False)
        Me.sgb.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnWebserviceConfig As Quatero.Controls.EvrovanButton
    Friend WithEvents sgb As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents lblAW1 As System.Windows.Forms.Label
    Friend WithEvents txtArbeitswert As VorgabeStandardTextBox
    Friend WithEvents cmbProjektAZArt As VorgabeComboBox
    Friend WithEvents cmbRegieAZArt As VorgabeComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblAW2 As System.Windows.Forms.Label
End Class
