<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrAnlegen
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.CheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.CheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.chkMehfachStart = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(563, 391)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.CheckBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.chkMehfachStart)
        Me.GroupBox1.Location = New System.Drawing.Point(23, 33)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 185)
        Me.GroupBox1.TabIndex = 46
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Sichtbare Formulare beim Anlegen"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 109)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 14)
        Me.Label1.TabIndex = 57
        Me.Label1.Text = "Hyperlinks"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 14)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "Interessen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(150, 109)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 55
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "AdrAnlegen_VisibleHyperlinks"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(150, 89)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 54
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox2.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox2.VorgabeKey = "AdrAnlegen_VisibleInteressen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 69)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 14)
        Me.Label9.TabIndex = 51
        Me.Label9.Text = "Notizen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 49)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 14)
        Me.Label8.TabIndex = 50
        Me.Label8.Text = "Kontakt"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Location = New System.Drawing.Point(150, 69)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox2.TabIndex = 49
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.VorgabeDefaultValue = "True"
        Me.CheckBox2.VorgabeInfoText = Nothing
        Me.CheckBox2.VorgabeKey = "AdrAnlegen_VisibleNotizen"
        Me.CheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.CheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(150, 49)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 48
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.VorgabeDefaultValue = "True"
        Me.CheckBox1.VorgabeInfoText = Nothing
        Me.CheckBox1.VorgabeKey = "AdrAnlegen_VisibleKontakt"
        Me.CheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.CheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 29)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 14)
        Me.Label4.TabIndex = 47
        Me.Label4.Text = "Konto/Vorgaben"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkMehfachStart
        '
        Me.chkMehfachStart.AutoSize = True
        Me.chkMehfachStart.Location = New System.Drawing.Point(150, 29)
        Me.chkMehfachStart.Name = "chkMehfachStart"
        Me.chkMehfachStart.Size = New System.Drawing.Size(15, 14)
        Me.chkMehfachStart.TabIndex = 46
        Me.chkMehfachStart.UseVisualStyleBackColor = True
        Me.chkMehfachStart.VorgabeDefaultValue = "True"
        Me.chkMehfachStart.VorgabeInfoText = ""
        Me.chkMehfachStart.VorgabeKey = "AdrAnlegen_VisibleKontoVorgaben"
        Me.chkMehfachStart.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Basis
        Me.chkMehfachStart.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'AdrAnlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(588, 415)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "AdrAnlegen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents CheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkMehfachStart As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
