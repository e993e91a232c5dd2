<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpDrucken
    Inherits Basis.Forms.EvrovanForm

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
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einsatzliste")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Terminbestätigung")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listen", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5})
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
        Me.SuspendLayout()
        '
        'trvNavigation
        '
        Me.trvNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.Location = New System.Drawing.Point(12, 12)
        Me.trvNavigation.Name = "trvNavigation"
        TreeNode4.Name = "NodeEinsatzliste"
        TreeNode4.Text = "Einsatzliste"
        TreeNode5.Name = "NodeTerminbestaetigung"
        TreeNode5.Text = "Terminbestätigung"
        TreeNode6.Checked = True
        TreeNode6.Name = "NodeListenHeader"
        TreeNode6.Text = "Listen"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode6})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 319)
        Me.trvNavigation.TabIndex = 2
        '
        'SubFormHolder1
        '
        Me.SubFormHolder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder1.Location = New System.Drawing.Point(236, 12)
        Me.SubFormHolder1.Name = "SubFormHolder1"
        Me.SubFormHolder1.Size = New System.Drawing.Size(572, 318)
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder1.SubFormOhneClose = Nothing
        Me.SubFormHolder1.TabIndex = 4
        '
        'tpDrucken
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(820, 343)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.trvNavigation)
        Me.Name = "tpDrucken"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
End Class
