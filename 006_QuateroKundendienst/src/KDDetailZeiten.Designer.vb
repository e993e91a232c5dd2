<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailZeiten
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailZeiten))
        Me.grdZeiten = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavZeiten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsZeiten = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnEinsätzeZeiten = New Quatero.Controls.EvrovanButton()
        Me.KdHeaderLabel1 = New Quatero.Kundendienst.KDHeaderLabel()
        Me.grdZeitenFooter = New Quatero.Controls.DataGridViewFooter()
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavZeiten.SuspendLayout()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdZeiten
        '
        Me.grdZeiten.AllowUserToAddRows = False
        Me.grdZeiten.AllowUserToDeleteRows = False
        Me.grdZeiten.AllowUserToResizeRows = False
        Me.grdZeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdZeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdZeiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdZeiten.Location = New System.Drawing.Point(4, 36)
        Me.grdZeiten.MultiSelect = False
        Me.grdZeiten.Name = "grdZeiten"
        Me.grdZeiten.RowHeadersVisible = False
        Me.grdZeiten.RowHeadersWidth = 44
        Me.grdZeiten.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdZeiten.ShowCellToolTips = False
        Me.grdZeiten.Size = New System.Drawing.Size(703, 436)
        Me.grdZeiten.EvrovanDGVColsNotInvisible = Nothing
        Me.grdZeiten.EvrovanDGVEditColumns = Nothing
        Me.grdZeiten.EvrovanDGVRegistryKey = "KdDetailZeiten_grdZeiten"
        Me.grdZeiten.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdZeiten.EvrovanDGVStyle = True
        Me.grdZeiten.TabIndex = 2
        '
        'bNavZeiten
        '
        Me.bNavZeiten.AddNewItem = Nothing
        Me.bNavZeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavZeiten.AutoSize = False
        Me.bNavZeiten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavZeiten.CountItemFormat = "{0} Sätze"
        Me.bNavZeiten.DeleteItem = Nothing
        Me.bNavZeiten.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavZeiten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavZeiten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavZeiten.Location = New System.Drawing.Point(4, 499)
        Me.bNavZeiten.MoveFirstItem = Nothing
        Me.bNavZeiten.MoveLastItem = Nothing
        Me.bNavZeiten.MoveNextItem = Nothing
        Me.bNavZeiten.MovePreviousItem = Nothing
        Me.bNavZeiten.Name = "bNavZeiten"
        Me.bNavZeiten.PositionItem = Nothing
        Me.bNavZeiten.Size = New System.Drawing.Size(703, 25)
        Me.bNavZeiten.TabIndex = 5
        Me.bNavZeiten.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnEinsätzeZeiten
        '
        Me.btnEinsätzeZeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEinsätzeZeiten.Image = CType(resources.GetObject("btnEinsätzeZeiten.Image"), System.Drawing.Image)
        Me.btnEinsätzeZeiten.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnEinsätzeZeiten.Location = New System.Drawing.Point(4, 533)
        Me.btnEinsätzeZeiten.Name = "btnEinsätzeZeiten"
        Me.btnEinsätzeZeiten.Size = New System.Drawing.Size(130, 32)
        Me.btnEinsätzeZeiten.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnEinsätzeZeiten.EvrovanClickOnEnter = False
        Me.btnEinsätzeZeiten.EvrovanImageKey = "Kostenüberw"
        Me.btnEinsätzeZeiten.TabIndex = 40
        Me.btnEinsätzeZeiten.Text = "Einsätze / Zeiten"
        Me.btnEinsätzeZeiten.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnEinsätzeZeiten.UseVisualStyleBackColor = True
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitWecker_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(718, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Einsätze / Zeiten"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdZeitenFooter
        '
        Me.grdZeitenFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdZeitenFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdZeitenFooter.Location = New System.Drawing.Point(4, 471)
        Me.grdZeitenFooter.Name = "grdZeitenFooter"
        Me.grdZeitenFooter.ReferedDataGridView = Me.grdZeiten
        Me.grdZeitenFooter.Size = New System.Drawing.Size(703, 25)
        Me.grdZeitenFooter.SummenLabelText = "Summe"
        Me.grdZeitenFooter.SummenLabelVisible = False
        Me.grdZeitenFooter.SummenLabelWidht = 44
        Me.grdZeitenFooter.TabIndex = 41
        '
        'KDDetailZeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(716, 575)
        Me.Controls.Add(Me.grdZeitenFooter)
        Me.Controls.Add(Me.btnEinsätzeZeiten)
        Me.Controls.Add(Me.bNavZeiten)
        Me.Controls.Add(Me.grdZeiten)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailZeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Zeiten"
        CType(Me.grdZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavZeiten.ResumeLayout(False)
        Me.bNavZeiten.PerformLayout()
        CType(Me.bsZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.Kundendienst.KDHeaderLabel
    Friend WithEvents grdZeiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavZeiten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsZeiten As System.Windows.Forms.BindingSource
    Friend WithEvents btnEinsätzeZeiten As Quatero.Controls.EvrovanButton
    Friend WithEvents grdZeitenFooter As Quatero.Controls.DataGridViewFooter
End Class
