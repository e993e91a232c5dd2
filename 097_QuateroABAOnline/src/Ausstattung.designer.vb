<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Ausstattung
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
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grdAusstattung = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavAusstattung = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.grdAusstattung, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAusstattung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAusstattung.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdAusstattung
        '
        Me.grdAusstattung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAusstattung.Location = New System.Drawing.Point(3, 3)
        Me.grdAusstattung.MultiSelect = False
        Me.grdAusstattung.Name = "grdAusstattung"
        Me.grdAusstattung.RowHeadersVisible = False
        Me.grdAusstattung.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAusstattung.Size = New System.Drawing.Size(238, 515)
        Me.grdAusstattung.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Fabrikat"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Typ"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "SerienNummer"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Baujahr"
        Me.grdAusstattung.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAusstattung.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAusstattung.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAusstattung.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAusstattung.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAusstattung.EvrovanDGVEditColumns = Nothing
        Me.grdAusstattung.EvrovanDGVRegistryKey = "ABA_Online_grdAusstattung"
        Me.grdAusstattung.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAusstattung.TabIndex = 0
        '
        'bNavAusstattung
        '
        Me.bNavAusstattung.AddNewItem = Nothing
        Me.bNavAusstattung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAusstattung.AutoSize = False
        Me.bNavAusstattung.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAusstattung.CountItemFormat = "{0} Sätze"
        Me.bNavAusstattung.DeleteItem = Nothing
        Me.bNavAusstattung.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAusstattung.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAusstattung.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavAusstattung.Location = New System.Drawing.Point(3, 521)
        Me.bNavAusstattung.MoveFirstItem = Nothing
        Me.bNavAusstattung.MoveLastItem = Nothing
        Me.bNavAusstattung.MoveNextItem = Nothing
        Me.bNavAusstattung.MovePreviousItem = Nothing
        Me.bNavAusstattung.Name = "bNavAusstattung"
        Me.bNavAusstattung.PositionItem = Nothing
        Me.bNavAusstattung.Size = New System.Drawing.Size(238, 28)
        Me.bNavAusstattung.TabIndex = 24
        Me.bNavAusstattung.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'Ausstattung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ClientSize = New System.Drawing.Size(245, 550)
        Me.Controls.Add(Me.bNavAusstattung)
        Me.Controls.Add(Me.grdAusstattung)
        Me.Name = "Ausstattung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -4
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.TransparencyKey = System.Drawing.Color.White
        CType(Me.grdAusstattung, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAusstattung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAusstattung.ResumeLayout(False)
        Me.bNavAusstattung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdAusstattung As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAusstattung As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
