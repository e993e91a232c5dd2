<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelFälligkeitenWartung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt Dispose, um die Komponentenliste zu bereinigen.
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
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
        Me.btnEintragen = New Quatero.Controls.EvrovanButton
        Me.grpWartungEintragen = New Quatero.Controls.EvrovanGroupBox
        Me.chkWartung = New System.Windows.Forms.CheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkWartungEintragen = New System.Windows.Forms.CheckBox
        Me.grpRechnungEintragen = New Quatero.Controls.EvrovanGroupBox
        Me.chkRechnung = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkRechnungEintragen = New System.Windows.Forms.CheckBox
        Me.grpWartungEintragen.SuspendLayout()
        Me.grpRechnungEintragen.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(220, 136)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 7
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnEintragen
        '
        Me.btnEintragen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEintragen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEintragen.Location = New System.Drawing.Point(109, 136)
        Me.btnEintragen.Name = "btnEintragen"
        Me.btnEintragen.Size = New System.Drawing.Size(105, 32)
        Me.btnEintragen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEintragen.EvrovanClickOnEnter = False
        Me.btnEintragen.EvrovanImageKey = Nothing
        Me.btnEintragen.TabIndex = 8
        Me.btnEintragen.Text = "Eintragen"
        Me.btnEintragen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEintragen.UseVisualStyleBackColor = True
        '
        'grpWartungEintragen
        '
        Me.grpWartungEintragen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpWartungEintragen.Controls.Add(Me.chkWartung)
        Me.grpWartungEintragen.Controls.Add(Me.Label7)
        Me.grpWartungEintragen.Controls.Add(Me.chkWartungEintragen)
        Me.grpWartungEintragen.Location = New System.Drawing.Point(12, 12)
        Me.grpWartungEintragen.Name = "grpWartungEintragen"
        Me.grpWartungEintragen.Size = New System.Drawing.Size(313, 56)
        Me.grpWartungEintragen.EvrovanScalingEnabled = True
        Me.grpWartungEintragen.TabIndex = 9
        Me.grpWartungEintragen.TabStop = False
        Me.grpWartungEintragen.Text = "Wartung eintragen"
        '
        'chkWartung
        '
        Me.chkWartung.AutoSize = True
        Me.chkWartung.Checked = True
        Me.chkWartung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWartung.Enabled = False
        Me.chkWartung.Location = New System.Drawing.Point(81, 25)
        Me.chkWartung.Name = "chkWartung"
        Me.chkWartung.Size = New System.Drawing.Size(15, 14)
        Me.chkWartung.TabIndex = 65
        Me.chkWartung.Tag = "Wartung"
        Me.chkWartung.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(15, 25)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 22)
        Me.Label7.TabIndex = 64
        Me.Label7.Tag = "Wartung"
        Me.Label7.Text = "Wartung"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkWartungEintragen
        '
        Me.chkWartungEintragen.AutoSize = True
        Me.chkWartungEintragen.Location = New System.Drawing.Point(104, 0)
        Me.chkWartungEintragen.Name = "chkWartungEintragen"
        Me.chkWartungEintragen.Size = New System.Drawing.Size(15, 14)
        Me.chkWartungEintragen.TabIndex = 0
        Me.chkWartungEintragen.UseVisualStyleBackColor = True
        '
        'grpRechnungEintragen
        '
        Me.grpRechnungEintragen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpRechnungEintragen.Controls.Add(Me.chkRechnung)
        Me.grpRechnungEintragen.Controls.Add(Me.Label1)
        Me.grpRechnungEintragen.Controls.Add(Me.chkRechnungEintragen)
        Me.grpRechnungEintragen.Location = New System.Drawing.Point(12, 74)
        Me.grpRechnungEintragen.Name = "grpRechnungEintragen"
        Me.grpRechnungEintragen.Size = New System.Drawing.Size(313, 56)
        Me.grpRechnungEintragen.EvrovanScalingEnabled = True
        Me.grpRechnungEintragen.TabIndex = 10
        Me.grpRechnungEintragen.TabStop = False
        Me.grpRechnungEintragen.Text = "Rechnung eintragen"
        '
        'chkRechnung
        '
        Me.chkRechnung.AutoSize = True
        Me.chkRechnung.Checked = True
        Me.chkRechnung.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkRechnung.Enabled = False
        Me.chkRechnung.Location = New System.Drawing.Point(81, 25)
        Me.chkRechnung.Name = "chkRechnung"
        Me.chkRechnung.Size = New System.Drawing.Size(15, 14)
        Me.chkRechnung.TabIndex = 65
        Me.chkRechnung.Tag = "Rechnung"
        Me.chkRechnung.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Enabled = False
        Me.Label1.Location = New System.Drawing.Point(15, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(60, 22)
        Me.Label1.TabIndex = 64
        Me.Label1.Tag = "Rechnung"
        Me.Label1.Text = "Rechnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkRechnungEintragen
        '
        Me.chkRechnungEintragen.AutoSize = True
        Me.chkRechnungEintragen.Location = New System.Drawing.Point(113, 0)
        Me.chkRechnungEintragen.Name = "chkRechnungEintragen"
        Me.chkRechnungEintragen.Size = New System.Drawing.Size(15, 14)
        Me.chkRechnungEintragen.TabIndex = 0
        Me.chkRechnungEintragen.UseVisualStyleBackColor = True
        '
        'KDStapelFälligkeitenWartung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(337, 178)
        Me.Controls.Add(Me.grpRechnungEintragen)
        Me.Controls.Add(Me.grpWartungEintragen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnEintragen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(353, 216)
        Me.Name = "KDStapelFälligkeitenWartung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Kundendienst Stapel Wartung/Rechnung eintragen"
        Me.grpWartungEintragen.ResumeLayout(False)
        Me.grpWartungEintragen.PerformLayout()
        Me.grpRechnungEintragen.ResumeLayout(False)
        Me.grpRechnungEintragen.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEintragen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpWartungEintragen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkWartungEintragen As System.Windows.Forms.CheckBox
    Friend WithEvents chkWartung As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents grpRechnungEintragen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents chkRechnung As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkRechnungEintragen As System.Windows.Forms.CheckBox
End Class
