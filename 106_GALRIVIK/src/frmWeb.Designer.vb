<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWeb
    Inherits LightForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWeb))
        Me.webbrowser = New System.Windows.Forms.WebBrowser()
        Me.lbl_Überschrift = New System.Windows.Forms.Label()
        Me.cmd_AGB = New System.Windows.Forms.Button()
        Me.check_AGBAccepted = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'webbrowser
        '
        Me.webbrowser.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.webbrowser.Location = New System.Drawing.Point(1, 27)
        Me.webbrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.webbrowser.Name = "webbrowser"
        Me.webbrowser.Size = New System.Drawing.Size(798, 452)
        Me.webbrowser.TabIndex = 2
        '
        'lbl_Überschrift
        '
        Me.lbl_Überschrift.AutoSize = True
        Me.lbl_Überschrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Überschrift.Location = New System.Drawing.Point(12, 9)
        Me.lbl_Überschrift.Name = "lbl_Überschrift"
        Me.lbl_Überschrift.Size = New System.Drawing.Size(140, 13)
        Me.lbl_Überschrift.TabIndex = 3
        Me.lbl_Überschrift.Text = "GALRIVIK Webbrowser"
        '
        'cmd_AGB
        '
        Me.cmd_AGB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_AGB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_AGB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_AGB.Location = New System.Drawing.Point(0, 449)
        Me.cmd_AGB.Name = "cmd_AGB"
        Me.cmd_AGB.Size = New System.Drawing.Size(800, 31)
        Me.cmd_AGB.TabIndex = 4
        Me.cmd_AGB.Text = "Bestellung abschließen"
        Me.cmd_AGB.UseVisualStyleBackColor = True
        '
        'check_AGBAccepted
        '
        Me.check_AGBAccepted.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.check_AGBAccepted.AutoSize = True
        Me.check_AGBAccepted.Location = New System.Drawing.Point(12, 457)
        Me.check_AGBAccepted.Name = "check_AGBAccepted"
        Me.check_AGBAccepted.Size = New System.Drawing.Size(267, 17)
        Me.check_AGBAccepted.TabIndex = 5
        Me.check_AGBAccepted.Text = "Hiermit erkläre ich mich mit den AGB einverstanden"
        Me.check_AGBAccepted.UseVisualStyleBackColor = True
        '
        'frmWeb
        '
        Me.ClientSize = New System.Drawing.Size(800, 480)
        Me.Controls.Add(Me.check_AGBAccepted)
        Me.Controls.Add(Me.cmd_AGB)
        Me.Controls.Add(Me.webbrowser)
        Me.Controls.Add(Me.lbl_Überschrift)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWeb"
        Me.Text = "GALRIVIK Webbrowser"
        Me.Controls.SetChildIndex(Me.lbl_Überschrift, 0)
        Me.Controls.SetChildIndex(Me.webbrowser, 0)
        Me.Controls.SetChildIndex(Me.cmd_AGB, 0)
        Me.Controls.SetChildIndex(Me.check_AGBAccepted, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents webbrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents lbl_Überschrift As System.Windows.Forms.Label
    Friend WithEvents cmd_AGB As System.Windows.Forms.Button
    Friend WithEvents check_AGBAccepted As System.Windows.Forms.CheckBox

End Class
