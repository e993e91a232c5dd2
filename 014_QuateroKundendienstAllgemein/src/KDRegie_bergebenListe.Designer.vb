<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDRegieÜbergebenListe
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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim EvrovanGridStandardColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanGridStandardColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanGridStandardColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanGridStandardColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanGridStandardColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDRegieÜbergebenListe))
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.bNavVorgänge = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdVorgänge = New Quatero.Controls.EvrovanDataGridView()
        Me.btnVorgangAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.bsVorgänge = New System.Windows.Forms.BindingSource(Me.components)
        Me.VorgangsNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.KdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_KdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rech_KdName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorgänge.SuspendLayout()
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(460, 247)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(91, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "Schließen"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'bNavVorgänge
        '
        Me.bNavVorgänge.AddNewItem = Nothing
        Me.bNavVorgänge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorgänge.AutoSize = False
        Me.bNavVorgänge.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVorgänge.CountItemFormat = "{0} Sätze"
        Me.bNavVorgänge.DeleteItem = Nothing
        Me.bNavVorgänge.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorgänge.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorgänge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavVorgänge.Location = New System.Drawing.Point(9, 207)
        Me.bNavVorgänge.MoveFirstItem = Nothing
        Me.bNavVorgänge.MoveLastItem = Nothing
        Me.bNavVorgänge.MoveNextItem = Nothing
        Me.bNavVorgänge.MovePreviousItem = Nothing
        Me.bNavVorgänge.Name = "bNavVorgänge"
        Me.bNavVorgänge.PositionItem = Nothing
        Me.bNavVorgänge.Size = New System.Drawing.Size(397, 25)
        Me.bNavVorgänge.TabIndex = 9
        Me.bNavVorgänge.Text = "Terminarten"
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
        'grdVorgänge
        '
        Me.grdVorgänge.AllowUserToAddRows = False
        Me.grdVorgänge.AllowUserToDeleteRows = False
        Me.grdVorgänge.AllowUserToResizeRows = False
        Me.grdVorgänge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorgänge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVorgänge.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.VorgangsNr, Me.KdNr, Me.KdName, Me.Rech_KdNr, Me.Rech_KdName})
        Me.grdVorgänge.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorgänge.Location = New System.Drawing.Point(9, 7)
        Me.grdVorgänge.MultiSelect = False
        Me.grdVorgänge.Name = "grdVorgänge"
        Me.grdVorgänge.RowHeadersVisible = False
        Me.grdVorgänge.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVorgänge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorgänge.ShowCellToolTips = False
        Me.grdVorgänge.Size = New System.Drawing.Size(397, 198)
        Me.grdVorgänge.EvrovanDGVColsNotInvisible = New String(-1) {}
        EvrovanGridStandardColumn1.DisplayIndex = 0
        EvrovanGridStandardColumn1.Name = "VorgangsNr"
        EvrovanGridStandardColumn1.Width = 82
        EvrovanGridStandardColumn2.DisplayIndex = 0
        EvrovanGridStandardColumn2.Name = "KdNr"
        EvrovanGridStandardColumn2.Width = 72
        EvrovanGridStandardColumn3.DisplayIndex = 0
        EvrovanGridStandardColumn3.Name = "KdName"
        EvrovanGridStandardColumn4.DisplayIndex = 0
        EvrovanGridStandardColumn4.Name = "Rech_KdNr"
        EvrovanGridStandardColumn4.Width = 90
        EvrovanGridStandardColumn5.DisplayIndex = 0
        EvrovanGridStandardColumn5.Name = "Rech_KdName"
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanGridStandardColumn1)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanGridStandardColumn2)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanGridStandardColumn3)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanGridStandardColumn4)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanGridStandardColumn5)
        Me.grdVorgänge.EvrovanDGVEditColumns = Nothing
        Me.grdVorgänge.EvrovanDGVRegistryKey = "KDRegieübergabeList_grdVorgänge"
        Me.grdVorgänge.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdVorgänge.EvrovanDGVStyle = True
        Me.grdVorgänge.TabIndex = 8
        Me.grdVorgänge.TabStop = False
        '
        'btnVorgangAnzeigen
        '
        Me.btnVorgangAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorgangAnzeigen.Image = CType(resources.GetObject("btnVorgangAnzeigen.Image"), System.Drawing.Image)
        Me.btnVorgangAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorgangAnzeigen.Location = New System.Drawing.Point(412, 7)
        Me.btnVorgangAnzeigen.Name = "btnVorgangAnzeigen"
        Me.btnVorgangAnzeigen.Size = New System.Drawing.Size(139, 32)
        Me.btnVorgangAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorgangAnzeigen.EvrovanClickOnEnter = False
        Me.btnVorgangAnzeigen.EvrovanImageKey = "Regie"
        Me.btnVorgangAnzeigen.TabIndex = 40
        Me.btnVorgangAnzeigen.TabStop = False
        Me.btnVorgangAnzeigen.Text = "Vorgang anzeigen"
        Me.btnVorgangAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorgangAnzeigen.UseVisualStyleBackColor = True
        '
        'VorgangsNr
        '
        Me.VorgangsNr.DataPropertyName = "VorgangsNr"
        Me.VorgangsNr.HeaderText = "VorgangsNr"
        Me.VorgangsNr.Name = "VorgangsNr"
        Me.VorgangsNr.Width = 79
        '
        'KdNr
        '
        Me.KdNr.DataPropertyName = "KdNr"
        Me.KdNr.HeaderText = "KdNr"
        Me.KdNr.Name = "KdNr"
        Me.KdNr.Width = 79
        '
        'KdName
        '
        Me.KdName.DataPropertyName = "KdName"
        Me.KdName.HeaderText = "KdName"
        Me.KdName.Name = "KdName"
        Me.KdName.Width = 78
        '
        'Rech_KdNr
        '
        Me.Rech_KdNr.DataPropertyName = "Rech_KdNr"
        Me.Rech_KdNr.HeaderText = "Rech_KdNr"
        Me.Rech_KdNr.Name = "Rech_KdNr"
        Me.Rech_KdNr.Width = 79
        '
        'Rech_KdName
        '
        Me.Rech_KdName.DataPropertyName = "Rech_KdName"
        Me.Rech_KdName.HeaderText = "Rech_KdName"
        Me.Rech_KdName.Name = "Rech_KdName"
        Me.Rech_KdName.Width = 79
        '
        'KDRegieÜbergebenListe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(563, 282)
        Me.Controls.Add(Me.btnVorgangAnzeigen)
        Me.Controls.Add(Me.bNavVorgänge)
        Me.Controls.Add(Me.grdVorgänge)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.Name = "KDRegieÜbergebenListe"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Übergebene Vorgänge"
        Me.TopMost = True
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorgänge.ResumeLayout(False)
        Me.bNavVorgänge.PerformLayout()
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents bNavVorgänge As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdVorgänge As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnVorgangAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsVorgänge As System.Windows.Forms.BindingSource
    Friend WithEvents VorgangsNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KdName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_KdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rech_KdName As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
