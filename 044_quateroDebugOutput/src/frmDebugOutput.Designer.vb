<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDebugOutput
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDebugOutput))
        Me.DebugOutput = New Quatero.Controls.EvrovanDataGridView()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ListeLeerenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStripContainer2 = New System.Windows.Forms.ToolStripContainer()
        Me.Level = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Meldung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dauer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DebugOutput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStripContainer2.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer2.SuspendLayout()
        Me.SuspendLayout()
        '
        'DebugOutput
        '
        Me.DebugOutput.AllowUserToAddRows = False
        Me.DebugOutput.AllowUserToDeleteRows = False
        Me.DebugOutput.AllowUserToResizeRows = False
        Me.DebugOutput.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DebugOutput.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Level, Me.Meldung, Me.dauer})
        Me.DebugOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DebugOutput.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DebugOutput.Location = New System.Drawing.Point(0, 0)
        Me.DebugOutput.Name = "DebugOutput"
        Me.DebugOutput.RowHeadersVisible = False
        Me.DebugOutput.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DebugOutput.ShowCellToolTips = False
        Me.DebugOutput.Size = New System.Drawing.Size(931, 304)
        Me.DebugOutput.EvrovanAllowUsersToSortColumns = False
        Me.DebugOutput.EvrovanDGVColsNotInvisible = Nothing
        DataGridViewDefaultColumn1.DisplayIndex = 0
        DataGridViewDefaultColumn1.Name = "Art"
        DataGridViewDefaultColumn2.DisplayIndex = 0
        DataGridViewDefaultColumn2.Name = "Ausgabetext"
        Me.DebugOutput.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn1)
        Me.DebugOutput.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn2)
        Me.DebugOutput.EvrovanDGVEditColumns = Nothing
        Me.DebugOutput.EvrovanDGVEnableFilter = True
        Me.DebugOutput.EvrovanDGVRegistryKey = ""
        Me.DebugOutput.EvrovanDGVSaveOption = CType(4, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.DebugOutput.EvrovanDGVStyle = True
        Me.DebugOutput.EvrovanEnableSystemContextMenu = False
        Me.DebugOutput.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListeLeerenToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(802, 24)
        Me.MenuStrip1.TabIndex = 1
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ListeLeerenToolStripMenuItem
        '
        Me.ListeLeerenToolStripMenuItem.Name = "ListeLeerenToolStripMenuItem"
        Me.ListeLeerenToolStripMenuItem.Size = New System.Drawing.Size(78, 20)
        Me.ListeLeerenToolStripMenuItem.Text = "Liste leeren"
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.AutoScroll = True
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.DebugOutput)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(931, 304)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.LeftToolStripPanelVisible = False
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(931, 329)
        Me.ToolStripContainer1.TabIndex = 2
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer2
        '
        '
        'ToolStripContainer2.ContentPanel
        '
        Me.ToolStripContainer2.ContentPanel.Size = New System.Drawing.Size(802, 0)
        Me.ToolStripContainer2.Location = New System.Drawing.Point(2, 2)
        Me.ToolStripContainer2.Name = "ToolStripContainer2"
        Me.ToolStripContainer2.Size = New System.Drawing.Size(802, 23)
        Me.ToolStripContainer2.TabIndex = 3
        Me.ToolStripContainer2.Text = "ToolStripContainer2"
        '
        'ToolStripContainer2.TopToolStripPanel
        '
        Me.ToolStripContainer2.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        '
        'Level
        '
        Me.Level.HeaderText = "Level"
        Me.Level.Name = "Level"
        Me.Level.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Meldung
        '
        Me.Meldung.HeaderText = "Meldung"
        Me.Meldung.Name = "Meldung"
        Me.Meldung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Meldung.Width = 700
        '
        'dauer
        '
        Me.dauer.HeaderText = "t diff"
        Me.dauer.Name = "dauer"
        Me.dauer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'frmDebugOutput
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(931, 329)
        Me.Controls.Add(Me.ToolStripContainer2)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmDebugOutput"
        Me.Text = "quatero - Meldungen"
        CType(Me.DebugOutput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStripContainer2.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer2.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer2.ResumeLayout(False)
        Me.ToolStripContainer2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents DebugOutput As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ListeLeerenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStripContainer2 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents Level As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Meldung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dauer As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
