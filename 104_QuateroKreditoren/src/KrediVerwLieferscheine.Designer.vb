<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwLieferscheine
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdLieferscheine = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdLieferscheine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.grdLieferscheine)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(8, 4, 8, 8)
        Me.GroupBox1.Size = New System.Drawing.Size(499, 187)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lieferscheine"
        '
        'grdLieferscheine
        '
        Me.grdLieferscheine.AllowUserToAddRows = False
        Me.grdLieferscheine.AllowUserToDeleteRows = False
        Me.grdLieferscheine.AllowUserToResizeRows = False
        Me.grdLieferscheine.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdLieferscheine.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdLieferscheine.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grdLieferscheine.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdLieferscheine.Location = New System.Drawing.Point(8, 17)
        Me.grdLieferscheine.Name = "grdLieferscheine"
        Me.grdLieferscheine.RowHeadersVisible = False
        Me.grdLieferscheine.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdLieferscheine.ShowCellToolTips = False
        Me.grdLieferscheine.Size = New System.Drawing.Size(483, 162)
        Me.grdLieferscheine.EvrovanDGVColsNotInvisible = Nothing
        Me.grdLieferscheine.EvrovanDGVEditColumns = Nothing
        Me.grdLieferscheine.EvrovanDGVRegistryKey = "EvrovanForm_EvrovanDataGridView1"
        Me.grdLieferscheine.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdLieferscheine.EvrovanDGVStyle = True
        Me.grdLieferscheine.TabIndex = 1
        '
        'KrediVerwLieferscheine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(499, 187)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KrediVerwLieferscheine"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdLieferscheine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grdLieferscheine As Quatero.Controls.EvrovanDataGridView
End Class
