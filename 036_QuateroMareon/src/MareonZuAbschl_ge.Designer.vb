<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonZuAbschläge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonZuAbschläge))
        Me.btnSchließen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grdFPA = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdAbschlag = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdZuschlag = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox1.SuspendLayout()
        CType(Me.grdFPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdAbschlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.grdZuschlag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchließen.Location = New System.Drawing.Point(479, 407)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(102, 23)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSchließen.EvrovanClickOnEnter = False
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 2
        Me.btnSchließen.Text = "Schließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.grdFPA)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(573, 170)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Festpreisabkommen"
        '
        'grdFPA
        '
        Me.grdFPA.AllowUserToAddRows = False
        Me.grdFPA.AllowUserToDeleteRows = False
        Me.grdFPA.AllowUserToResizeRows = False
        Me.grdFPA.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdFPA.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdFPA.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdFPA.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdFPA.Location = New System.Drawing.Point(13, 16)
        Me.grdFPA.Name = "grdFPA"
        Me.grdFPA.RowHeadersVisible = False
        Me.grdFPA.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdFPA.ShowCellToolTips = False
        Me.grdFPA.Size = New System.Drawing.Size(547, 137)
        Me.grdFPA.EvrovanDGVColsNotInvisible = Nothing
        Me.grdFPA.EvrovanDGVEditColumns = Nothing
        Me.grdFPA.EvrovanDGVRegistryKey = ""
        Me.grdFPA.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdFPA.EvrovanDGVStyle = True
        Me.grdFPA.TabIndex = 2
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.grdAbschlag)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(12, 188)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(277, 212)
        Me.EvrovanGroupBox1.TabIndex = 4
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Abschlag"
        '
        'grdAbschlag
        '
        Me.grdAbschlag.AllowUserToAddRows = False
        Me.grdAbschlag.AllowUserToDeleteRows = False
        Me.grdAbschlag.AllowUserToResizeRows = False
        Me.grdAbschlag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAbschlag.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdAbschlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdAbschlag.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdAbschlag.Location = New System.Drawing.Point(6, 19)
        Me.grdAbschlag.Name = "grdAbschlag"
        Me.grdAbschlag.RowHeadersVisible = False
        Me.grdAbschlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAbschlag.ShowCellToolTips = False
        Me.grdAbschlag.Size = New System.Drawing.Size(265, 187)
        Me.grdAbschlag.EvrovanAllowUsersToSortColumns = False
        Me.grdAbschlag.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAbschlag.EvrovanDGVEditColumns = Nothing
        Me.grdAbschlag.EvrovanDGVRegistryKey = ""
        Me.grdAbschlag.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAbschlag.EvrovanDGVStyle = True
        Me.grdAbschlag.TabIndex = 0
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.grdZuschlag)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(295, 188)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(290, 212)
        Me.EvrovanGroupBox2.TabIndex = 5
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Zuschlag"
        '
        'grdZuschlag
        '
        Me.grdZuschlag.AllowUserToAddRows = False
        Me.grdZuschlag.AllowUserToDeleteRows = False
        Me.grdZuschlag.AllowUserToResizeRows = False
        Me.grdZuschlag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdZuschlag.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdZuschlag.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdZuschlag.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdZuschlag.Location = New System.Drawing.Point(6, 19)
        Me.grdZuschlag.Name = "grdZuschlag"
        Me.grdZuschlag.RowHeadersVisible = False
        Me.grdZuschlag.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZuschlag.ShowCellToolTips = False
        Me.grdZuschlag.Size = New System.Drawing.Size(278, 187)
        Me.grdZuschlag.EvrovanAllowUsersToSortColumns = False
        Me.grdZuschlag.EvrovanDGVColsNotInvisible = Nothing
        Me.grdZuschlag.EvrovanDGVEditColumns = Nothing
        Me.grdZuschlag.EvrovanDGVRegistryKey = ""
        Me.grdZuschlag.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdZuschlag.EvrovanDGVStyle = True
        Me.grdZuschlag.TabIndex = 0
        '
        'MareonZuAbschläge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(596, 442)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "MareonZuAbschläge"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Allgemein
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Festpreisabkommen Abschläge und Zuschläge "
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.grdFPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.grdAbschlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.grdZuschlag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnSchließen As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdAbschlag As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grdZuschlag As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdFPA As Quatero.Controls.EvrovanDataGridView
End Class
