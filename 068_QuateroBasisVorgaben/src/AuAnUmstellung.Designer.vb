<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuAnUmstellung
    Inherits VorgabeForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup
        Me.Label3 = New System.Windows.Forms.Label
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton
        Me.Label2 = New System.Windows.Forms.Label
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.lblMapAusblenden = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.nudAktInH = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1.SuspendLayout()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.nudAktInH, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.VorgabeRadGroup1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.lblMapAusblenden)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(510, 392)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Auftragsannahme"
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Controls.Add(Me.Label3)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton2)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label2)
        Me.VorgabeRadGroup1.Controls.Add(Me.EvrovanRadioButton1)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(6, 72)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(498, 74)
        Me.VorgabeRadGroup1.TabIndex = 6
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "Sortierung für Rechnung && Arbeitsstelle"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = Nothing
        Me.VorgabeRadGroup1.VorgabeInfoText = "Geben Sie an, nach welchem Kriterium Sie Sortieren möchten"
        Me.VorgabeRadGroup1.VorgabeKey = "grpRechArbsAuAn"
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(6, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(198, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "nach Suchname"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(210, 50)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 3
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(198, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "nach Kundennummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(210, 28)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton1.TabIndex = 2
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Checked = True
        Me.VorgabeCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(216, 49)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 1
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "true"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Anlagedatum anzeigen oder ausblenden"
        Me.VorgabeCheckBox1.VorgabeKey = "Auftragsannahme_AnlageExpVisible"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 49)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(204, 14)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Anlagedatum anzeigen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Checked = True
        Me.VorgabeCheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(216, 29)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 0
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "true"
        Me.VorgabeCheckBox2.VorgabeInfoText = "aktiviert oder deaktiviert die Karte in der Auftragsannahme"
        Me.VorgabeCheckBox2.VorgabeKey = "AuftragsAnnahmeKarteAnz"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'lblMapAusblenden
        '
        Me.lblMapAusblenden.Location = New System.Drawing.Point(6, 29)
        Me.lblMapAusblenden.Name = "lblMapAusblenden"
        Me.lblMapAusblenden.Size = New System.Drawing.Size(204, 14)
        Me.lblMapAusblenden.TabIndex = 2
        Me.lblMapAusblenden.Text = "Karte anzeigen"
        Me.lblMapAusblenden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.nudAktInH)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 152)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(498, 76)
        Me.GroupBox2.TabIndex = 7
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Aktualisierung"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(0, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(204, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "automatisches Aktualisieren"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(210, 29)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 6
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox3.VorgabeInfoText = "automatisches Aktualisieren aktivieren"
        Me.VorgabeCheckBox3.VorgabeKey = "Auftragsannahme_AutoAkt"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.System
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(0, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(204, 14)
        Me.Label5.TabIndex = 7
        Me.Label5.Text = "Aktualisierungen in der Stunde"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'nudAktInH
        '
        Me.nudAktInH.Location = New System.Drawing.Point(210, 49)
        Me.nudAktInH.Name = "nudAktInH"
        Me.nudAktInH.Size = New System.Drawing.Size(54, 20)
        Me.nudAktInH.TabIndex = 9
        '
        'AuAnUmstellung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(534, 416)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AuAnUmstellung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Auftragsannahme Umstellung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.VorgabeRadGroup1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.nudAktInH, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblMapAusblenden As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents nudAktInH As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
