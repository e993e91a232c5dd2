<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelStapel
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
        Dim NodeExport As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Export")
        Dim NodeStapelBearbeiten As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Bearbeiten")
        Dim NodeStapelImport As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Import")
        Dim NodeWichtigeVerlage As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Wichtige Verlage eintragen")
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
        Me.SubFormHolder1.Size = New System.Drawing.Size(618, 374)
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
        NodeExport.Name = "NodeExport"
        NodeExport.Text = "Export"
        NodeStapelBearbeiten.Name = "NodeStapelBearbeiten"
        NodeStapelBearbeiten.Text = "Bearbeiten"
        NodeStapelBearbeiten.ToolTipText = "Hier können Sie ausgewählte Felder in einer Tabelle direkt bearbeiten"
        NodeStapelImport.Name = "NodeStapelImport"
        NodeStapelImport.Tag = "Import"
        NodeStapelImport.Text = "Import"
        NodeStapelImport.ToolTipText = "Importieren Sie Artikel im Excel-Format"
        NodeWichtigeVerlage.Name = "NodeWichtigeVerlage"
        NodeWichtigeVerlage.Text = "Wichtige Verlage eintragen"
        NodeWichtigeVerlage.ToolTipText = "Hier können Sie die Präfixe der wichtigen Verlage erfassen. Die Artikel mit dem" &
    " Präfix werden dann z.B. in der Dispo hervorgehoben"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {NodeExport, NodeStapelBearbeiten, NodeStapelImport, NodeWichtigeVerlage})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 489)
        Me.trvNavigation.TabIndex = 6
        '
        'SubFormHolder2
        '
        Me.SubFormHolder2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder2.BackColor = System.Drawing.Color.Transparent
        Me.SubFormHolder2.Location = New System.Drawing.Point(237, 390)
        Me.SubFormHolder2.Name = "SubFormHolder2"
        Me.SubFormHolder2.Size = New System.Drawing.Size(618, 111)
        Me.SubFormHolder2.SubForm = Nothing
        Me.SubFormHolder2.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder2.SubFormOhneClose = Nothing
        Me.SubFormHolder2.TabIndex = 8
        '
        'ArtikelStapel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(867, 513)
        Me.Controls.Add(Me.SubFormHolder2)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.trvNavigation)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.MinimumSize = New System.Drawing.Size(873, 541)
        Me.Name = "ArtikelStapel"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Stapelverarbeitung"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder2 As Quatero.Controls.SubFormHolder
End Class
