<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VorgabeMainForm
    Inherits Basis.Forms.EvrovanForm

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
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.panelFormHolder = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.StatusStripInfo = New System.Windows.Forms.StatusStrip()
        Me.lblInfoText = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStripInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'trvNavigation
        '
        Me.trvNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvNavigation.Location = New System.Drawing.Point(12, 18)
        Me.trvNavigation.Name = "trvNavigation"
        Me.trvNavigation.Size = New System.Drawing.Size(253, 486)
        Me.trvNavigation.TabIndex = 0
        '
        'panelFormHolder
        '
        Me.panelFormHolder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelFormHolder.BackColor = System.Drawing.Color.Transparent
        Me.panelFormHolder.Location = New System.Drawing.Point(271, 19)
        Me.panelFormHolder.Name = "panelFormHolder"
        Me.panelFormHolder.Size = New System.Drawing.Size(516, 485)
        Me.panelFormHolder.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.AccessibleDescription = "Inherits System.Windows.Forms.Form"
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(605, 510)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 23)
        Me.btnOK.TabIndex = 11
        Me.btnOK.Text = "&Speichern"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.AccessibleDescription = "Inherits System.Windows.Forms.Form"
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(699, 510)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 23)
        Me.btnAbbrechen.TabIndex = 12
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'StatusStripInfo
        '
        Me.StatusStripInfo.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblInfoText})
        Me.StatusStripInfo.Location = New System.Drawing.Point(0, 547)
        Me.StatusStripInfo.Name = "StatusStripInfo"
        Me.StatusStripInfo.Size = New System.Drawing.Size(799, 22)
        Me.StatusStripInfo.TabIndex = 13
        Me.StatusStripInfo.Text = "StatusStrip1"
        '
        'lblInfoText
        '
        Me.lblInfoText.BackColor = System.Drawing.Color.Transparent
        Me.lblInfoText.Name = "lblInfoText"
        Me.lblInfoText.Size = New System.Drawing.Size(0, 17)
        '
        'VorgabeMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(799, 569)
        Me.Controls.Add(Me.StatusStripInfo)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.panelFormHolder)
        Me.Controls.Add(Me.trvNavigation)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VorgabeMainForm"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Basis.FormsCore.EvrovanHilfeKontextIDs.Vorgabewerte
        Me.EvrovanFormWindowSaveOption = CType(0, Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Programmeinstellungen"
        Me.StatusStripInfo.ResumeLayout(False)
        Me.StatusStripInfo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents panelFormHolder As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents StatusStripInfo As StatusStrip
    Friend WithEvents lblInfoText As ToolStripStatusLabel
End Class
