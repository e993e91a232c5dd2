<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwDruck
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Rechnungsausgangsliste")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Detailbuchungsliste")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Mahnvorschlagsliste")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fälligkeitsliste")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Sicherheitenliste")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Statistik")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listen", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4, TreeNode5, TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Überweisungsträger")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Dokumente", New System.Windows.Forms.TreeNode() {TreeNode8})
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
        TreeNode1.Name = "NodeAusgangsliste"
        TreeNode1.Text = "Rechnungsausgangsliste"
        TreeNode2.Name = "NodeDetailbuchungsliste"
        TreeNode2.Text = "Detailbuchungsliste"
        TreeNode3.Name = "NodeMahnvorschlagsliste"
        TreeNode3.Text = "Mahnvorschlagsliste"
        TreeNode4.Name = "NodeFaelligliste"
        TreeNode4.Text = "Fälligkeitsliste"
        TreeNode5.Name = "NodeSicherheitenliste"
        TreeNode5.Text = "Sicherheitenliste"
        TreeNode6.Name = "NodeStatistik"
        TreeNode6.Text = "Statistik"
        TreeNode7.Checked = True
        TreeNode7.Name = "NodeListenHeader"
        TreeNode7.Text = "Listen"
        TreeNode8.Name = "NodeÜberweisungsträger"
        TreeNode8.Text = "Überweisungsträger"
        TreeNode9.Name = "NodeDokumentenHeader"
        TreeNode9.Text = "Dokumente"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode7, TreeNode9})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 366)
        Me.trvNavigation.TabIndex = 4
        '
        'SubFormHolder1
        '
        Me.SubFormHolder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder1.Location = New System.Drawing.Point(237, 13)
        Me.SubFormHolder1.Name = "SubFormHolder1"
        Me.SubFormHolder1.Size = New System.Drawing.Size(421, 365)
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder1.SubFormOhneClose = Nothing
        Me.SubFormHolder1.TabIndex = 5
        '
        'DebiVerwDruck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(670, 390)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.trvNavigation)
        Me.Name = "DebiVerwDruck"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
End Class
