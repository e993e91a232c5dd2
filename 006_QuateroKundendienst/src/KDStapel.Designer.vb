<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapel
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listen")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Serienbrief")
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Word")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Drucken/Export", New System.Windows.Forms.TreeNode() {TreeNode1, TreeNode2, TreeNode3, TreeNode4})
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Regie")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fälligkeiten")
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Markieren")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Einsätze/Zeiten")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("UGS")
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Funktionen", New System.Windows.Forms.TreeNode() {TreeNode6, TreeNode7, TreeNode8, TreeNode9, TreeNode10})
        Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.SubFormHolder2 = New Quatero.Controls.SubFormHolder()
        Me.SuspendLayout()
        '
        'SubFormHolder1
        '
        Me.SubFormHolder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder1.BackColor = System.Drawing.Color.Transparent
        Me.SubFormHolder1.Location = New System.Drawing.Point(237, 13)
        Me.SubFormHolder1.Name = "SubFormHolder1"
        Me.SubFormHolder1.Size = New System.Drawing.Size(917, 531)
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder1.SubFormOhneClose = Nothing
        Me.SubFormHolder1.TabIndex = 7
        '
        'trvNavigation
        '
        Me.trvNavigation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.Location = New System.Drawing.Point(12, 12)
        Me.trvNavigation.Name = "trvNavigation"
        TreeNode1.Name = "NodeListen"
        TreeNode1.Text = "Listen"
        TreeNode2.Name = "NodeSerienbrief"
        TreeNode2.Text = "Serienbrief"
        TreeNode3.Name = "NodeWord"
        TreeNode3.Text = "Word"
        TreeNode4.Name = "NodeExport"
        TreeNode4.Text = "Export"
        TreeNode5.Checked = True
        TreeNode5.Name = "NodeDruckenHeader"
        TreeNode5.Text = "Drucken/Export"
        TreeNode6.Name = "NodeRegie"
        TreeNode6.Text = "Regie"
        TreeNode7.Name = "NodeFälligkeiten"
        TreeNode7.Text = "Fälligkeiten"
        TreeNode8.Name = "NodeMarkieren"
        TreeNode8.Text = "Markieren"
        TreeNode9.Name = "NodeEinsätzeZeiten"
        TreeNode9.Text = "Einsätze/Zeiten"
        TreeNode10.Name = "NodeUGS"
        TreeNode10.Text = "UGS"
        TreeNode11.Name = "NodeFunktionenHeader"
        TreeNode11.Text = "Funktionen"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode5, TreeNode11})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 646)
        Me.trvNavigation.TabIndex = 6
        '
        'SubFormHolder2
        '
        Me.SubFormHolder2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder2.BackColor = System.Drawing.Color.Transparent
        Me.SubFormHolder2.Location = New System.Drawing.Point(237, 547)
        Me.SubFormHolder2.Name = "SubFormHolder2"
        Me.SubFormHolder2.Size = New System.Drawing.Size(917, 111)
        Me.SubFormHolder2.SubForm = Nothing
        Me.SubFormHolder2.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder2.SubFormOhneClose = Nothing
        Me.SubFormHolder2.TabIndex = 8
        '
        'KDStapel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(1166, 670)
        Me.Controls.Add(Me.SubFormHolder2)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.trvNavigation)
        Me.MinimumSize = New System.Drawing.Size(875, 547)
        Me.Name = "KDStapel"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KundendienstExtrasEingrenzung
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        Me.Text = "Stapelverarbeitung"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder2 As Quatero.Controls.SubFormHolder
End Class
