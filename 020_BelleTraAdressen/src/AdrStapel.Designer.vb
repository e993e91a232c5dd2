<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapel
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
        Dim NodeListen As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Listen")
        Dim NodeSerienbrief As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Serienbrief")
        Dim NodeExport As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export")
        Dim NodeDruckenHeader As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Drucken/Export", New System.Windows.Forms.TreeNode() {NodeListen, NodeSerienbrief, NodeExport})
        Dim NodeLoeschen As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Löschen")
        Dim NodeMarkieren As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Markieren")
        Dim NodeZuweisen As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Zuweisen/Nummern ändern")
        Dim NodeInteressen As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Interessen")
        Dim NodeFunktionenHeader As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Funktionen", New System.Windows.Forms.TreeNode() {NodeLoeschen, NodeMarkieren, NodeZuweisen, NodeInteressen})
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapel))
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
        Me.SubFormHolder1.Size = New System.Drawing.Size(618, 347)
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
        NodeListen.Name = "NodeListen"
        NodeListen.Text = "Listen"
        NodeSerienbrief.Name = "NodeSerienbrief"
        NodeSerienbrief.Text = "Serienbrief"
        NodeExport.Name = "NodeExport"
        NodeExport.Text = "Export"
        NodeDruckenHeader.Checked = True
        NodeDruckenHeader.Name = "NodeDruckenHeader"
        NodeDruckenHeader.Text = "Drucken/Export"
        NodeLoeschen.Name = "NodeLoeschen"
        NodeLoeschen.Text = "Löschen"
        NodeMarkieren.Name = "NodeMarkieren"
        NodeMarkieren.Text = "Markieren"
        NodeZuweisen.Name = "NodeZuweisen"
        NodeZuweisen.Text = "Zuweisen/Nummern ändern"
        NodeInteressen.Name = "NodeInteressen"
        NodeInteressen.Text = "Interessen"
        NodeFunktionenHeader.Name = "NodeFunktionenHeader"
        NodeFunktionenHeader.Text = "Funktionen"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {NodeDruckenHeader, NodeFunktionenHeader})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 489)
        Me.trvNavigation.TabIndex = 6
        '
        'SubFormHolder2
        '
        Me.SubFormHolder2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder2.BackColor = System.Drawing.Color.Transparent
        Me.SubFormHolder2.Location = New System.Drawing.Point(237, 366)
        Me.SubFormHolder2.Name = "SubFormHolder2"
        Me.SubFormHolder2.Size = New System.Drawing.Size(618, 141)
        Me.SubFormHolder2.SubForm = Nothing
        Me.SubFormHolder2.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder2.SubFormOhneClose = Nothing
        Me.SubFormHolder2.TabIndex = 8
        '
        'AdrStapel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(867, 513)
        Me.Controls.Add(Me.SubFormHolder2)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.trvNavigation)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(875, 547)
        Me.Name = "AdrStapel"
        Me.Text = "Stapelverarbeitung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder2 As Quatero.Controls.SubFormHolder
End Class
