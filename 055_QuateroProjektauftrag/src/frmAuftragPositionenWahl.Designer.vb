<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAuftragPositionenWahl
    Inherits System.Windows.Forms.Form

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
        Me.components = New System.ComponentModel.Container()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.EvrovanHierarchieTreeView1 = New Quatero.Projektauftrag.evrovanHierarchieTreeView(Me.components)
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.EvrovanHierarchieTreeView1)
        Me.SplitContainer1.Size = New System.Drawing.Size(677, 564)
        Me.SplitContainer1.SplitterDistance = 494
        Me.SplitContainer1.TabIndex = 0
        '
        'EvrovanHierarchieTreeView1
        '
        Me.EvrovanHierarchieTreeView1.Location = New System.Drawing.Point(58, 81)
        Me.EvrovanHierarchieTreeView1.Name = "EvrovanHierarchieTreeView1"
        Me.EvrovanHierarchieTreeView1.Size = New System.Drawing.Size(477, 267)
        Me.EvrovanHierarchieTreeView1.TabIndex = 0
        '
        'frmAuftragPositionenWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(677, 564)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "frmAuftragPositionenWahl"
        Me.Text = "frmAuftragPositionenWahl"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents EvrovanHierarchieTreeView1 As Quatero.Projektauftrag.evrovanHierarchieTreeView
End Class
