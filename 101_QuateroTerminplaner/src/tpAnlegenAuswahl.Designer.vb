<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpAnlegenAuswahl
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.grpAuswahl = New System.Windows.Forms.GroupBox()
        Me.radWartungsauftrag = New System.Windows.Forms.RadioButton()
        Me.radArbeitsauftrag = New System.Windows.Forms.RadioButton()
        Me.radTermin = New System.Windows.Forms.RadioButton()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.grpAuswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpAuswahl
        '
        Me.grpAuswahl.Controls.Add(Me.radWartungsauftrag)
        Me.grpAuswahl.Controls.Add(Me.radArbeitsauftrag)
        Me.grpAuswahl.Controls.Add(Me.radTermin)
        Me.grpAuswahl.Location = New System.Drawing.Point(12, 12)
        Me.grpAuswahl.Name = "grpAuswahl"
        Me.grpAuswahl.Size = New System.Drawing.Size(268, 94)
        Me.grpAuswahl.TabIndex = 0
        Me.grpAuswahl.TabStop = False
        Me.grpAuswahl.Text = "Auswahl"
        '
        'radWartungsauftrag
        '
        Me.radWartungsauftrag.AutoSize = True
        Me.radWartungsauftrag.Location = New System.Drawing.Point(10, 67)
        Me.radWartungsauftrag.Name = "radWartungsauftrag"
        Me.radWartungsauftrag.Size = New System.Drawing.Size(120, 17)
        Me.radWartungsauftrag.TabIndex = 2
        Me.radWartungsauftrag.TabStop = True
        Me.radWartungsauftrag.Text = "mit Wartungsauftrag"
        Me.radWartungsauftrag.UseVisualStyleBackColor = True
        '
        'radArbeitsauftrag
        '
        Me.radArbeitsauftrag.AutoSize = True
        Me.radArbeitsauftrag.Location = New System.Drawing.Point(10, 44)
        Me.radArbeitsauftrag.Name = "radArbeitsauftrag"
        Me.radArbeitsauftrag.Size = New System.Drawing.Size(106, 17)
        Me.radArbeitsauftrag.TabIndex = 1
        Me.radArbeitsauftrag.TabStop = True
        Me.radArbeitsauftrag.Text = "mit Arbeitsauftrag"
        Me.radArbeitsauftrag.UseVisualStyleBackColor = True
        '
        'radTermin
        '
        Me.radTermin.AutoSize = True
        Me.radTermin.Checked = True
        Me.radTermin.Location = New System.Drawing.Point(10, 20)
        Me.radTermin.Name = "radTermin"
        Me.radTermin.Size = New System.Drawing.Size(116, 17)
        Me.radTermin.TabIndex = 0
        Me.radTermin.TabStop = True
        Me.radTermin.Text = "nur Termin anlegen"
        Me.radTermin.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(124, 123)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(205, 123)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'tpAnlegenAuswahl
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(292, 157)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpAuswahl)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "tpAnlegenAuswahl"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Terminart wählen"
        Me.TopMost = True
        Me.grpAuswahl.ResumeLayout(False)
        Me.grpAuswahl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpAuswahl As GroupBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnAbbrechen As Button
    Friend WithEvents radWartungsauftrag As RadioButton
    Friend WithEvents radArbeitsauftrag As RadioButton
    Friend WithEvents radTermin As RadioButton
End Class
