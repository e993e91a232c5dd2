<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpProjekteVorgaben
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnTpProjekteConfig = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.btnTpProjekteConfig)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(584, 394)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Einstellungen"
        '
        'btnTpProjekteConfig
        '
        Me.btnTpProjekteConfig.Location = New System.Drawing.Point(18, 29)
        Me.btnTpProjekteConfig.Name = "btnTpProjekteConfig"
        Me.btnTpProjekteConfig.Size = New System.Drawing.Size(283, 48)
        Me.btnTpProjekteConfig.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTpProjekteConfig.EvrovanClickOnEnter = False
        Me.btnTpProjekteConfig.EvrovanImageKey = Nothing
        Me.btnTpProjekteConfig.TabIndex = 1
        Me.btnTpProjekteConfig.Text = "Terminplaner Projekte konfigurieren..."
        Me.btnTpProjekteConfig.UseVisualStyleBackColor = True
        '
        'tpProjekteVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(608, 418)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpProjekteVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnTpProjekteConfig As Quatero.Controls.EvrovanButton
End Class
