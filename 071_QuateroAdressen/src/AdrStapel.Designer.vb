<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class AdrStapel
    Inherits Quatero.Basis.Forms.EvrovanForm

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim NodeSerienbrief As New System.Windows.Forms.TreeNode("Serienbrief") With {.Name = "NodeSerienbrief"}
        Dim NodeDruckenHeader As New System.Windows.Forms.TreeNode("Drucken", New System.Windows.Forms.TreeNode() {NodeSerienbrief}) With {.Name = "NodeDruckenHeader"}
        Dim NodeLoeschen As New System.Windows.Forms.TreeNode("Löschen") With {.Name = "NodeLoeschen"}
        Dim NodeDSGVOLoeschen As New System.Windows.Forms.TreeNode("DSGVO Löschen") With {.Name = "NodeDSGVOLoeschen"}
        Dim NodeFunktionenHeader As New System.Windows.Forms.TreeNode("Funktionen", New System.Windows.Forms.TreeNode() {NodeLoeschen, NodeDSGVOLoeschen}) With {.Name = "NodeFunktionenHeader"}
        Me.trvNavigation = New System.Windows.Forms.TreeView()
        Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
        Me.SubFormHolder2 = New Quatero.Controls.SubFormHolder()
        Me.SuspendLayout()
        Me.trvNavigation.Dock = System.Windows.Forms.DockStyle.Left
        Me.trvNavigation.HideSelection = False
        Me.trvNavigation.Name = "trvNavigation"
        Me.trvNavigation.Nodes.AddRange(New System.Windows.Forms.TreeNode() {NodeDruckenHeader, NodeFunktionenHeader})
        Me.trvNavigation.Size = New System.Drawing.Size(218, 513)
        Me.SubFormHolder1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder1.Name = "SubFormHolder1"
        Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.SubFormHolder2.Name = "SubFormHolder2"
        Me.SubFormHolder2.Size = New System.Drawing.Size(649, 160)
        Me.SubFormHolder2.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.ClientSize = New System.Drawing.Size(867, 513)
        Me.Controls.Add(Me.SubFormHolder1)
        Me.Controls.Add(Me.SubFormHolder2)
        Me.Controls.Add(Me.trvNavigation)
        Me.Name = "AdrStapel"
        Me.Text = "Stapelverarbeitung"
        Me.ResumeLayout(False)
    End Sub

    Friend WithEvents trvNavigation As System.Windows.Forms.TreeView
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
    Friend WithEvents SubFormHolder2 As Quatero.Controls.SubFormHolder
End Class
