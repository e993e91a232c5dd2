<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailKassenbelege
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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grdKassenbelege = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavKassenbelege = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsKassenbelege = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.grdKassenbelege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavKassenbelege, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavKassenbelege.SuspendLayout()
        CType(Me.bsKassenbelege, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdKassenbelege
        '
        Me.grdKassenbelege.AllowUserToAddRows = False
        Me.grdKassenbelege.AllowUserToDeleteRows = False
        Me.grdKassenbelege.AllowUserToOrderColumns = True
        Me.grdKassenbelege.AllowUserToResizeRows = False
        Me.grdKassenbelege.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKassenbelege.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdKassenbelege.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKassenbelege.Location = New System.Drawing.Point(4, 36)
        Me.grdKassenbelege.MultiSelect = False
        Me.grdKassenbelege.Name = "grdKassenbelege"
        Me.grdKassenbelege.RowHeadersVisible = False
        Me.grdKassenbelege.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdKassenbelege.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKassenbelege.ShowCellToolTips = False
        Me.grdKassenbelege.Size = New System.Drawing.Size(714, 472)
        Me.grdKassenbelege.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "KassenNr"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "BelegNr"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Datum"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "ZahlungsBetrag"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn5.Width = 150
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdKassenbelege.EvrovanDGVEditColumns = Nothing
        Me.grdKassenbelege.EvrovanDGVEnableFilter = True
        Me.grdKassenbelege.EvrovanDGVRegistryKey = "KISDetailKassenbelege_grdKassenbelege"
        Me.grdKassenbelege.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdKassenbelege.EvrovanDGVStyle = True
        Me.grdKassenbelege.TabIndex = 2
        '
        'bNavKassenbelege
        '
        Me.bNavKassenbelege.AddNewItem = Nothing
        Me.bNavKassenbelege.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavKassenbelege.AutoSize = False
        Me.bNavKassenbelege.CountItem = Me.BindingNavigatorCountItem
        Me.bNavKassenbelege.CountItemFormat = "{0} Sätze"
        Me.bNavKassenbelege.DeleteItem = Nothing
        Me.bNavKassenbelege.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavKassenbelege.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKassenbelege.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavKassenbelege.Location = New System.Drawing.Point(4, 508)
        Me.bNavKassenbelege.MoveFirstItem = Nothing
        Me.bNavKassenbelege.MoveLastItem = Nothing
        Me.bNavKassenbelege.MoveNextItem = Nothing
        Me.bNavKassenbelege.MovePreviousItem = Nothing
        Me.bNavKassenbelege.Name = "bNavKassenbelege"
        Me.bNavKassenbelege.PositionItem = Nothing
        Me.bNavKassenbelege.Size = New System.Drawing.Size(714, 25)
        Me.bNavKassenbelege.TabIndex = 5
        Me.bNavKassenbelege.Text = "Terminarten"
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
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Kassenbeleg_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(729, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Kassenbelege"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailKassenbelege
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(727, 535)
        Me.Controls.Add(Me.bNavKassenbelege)
        Me.Controls.Add(Me.grdKassenbelege)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailKassenbelege"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Kassenbelege"
        CType(Me.grdKassenbelege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavKassenbelege, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavKassenbelege.ResumeLayout(False)
        Me.bNavKassenbelege.PerformLayout()
        CType(Me.bsKassenbelege, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As KISHeaderLabel
    Friend WithEvents grdKassenbelege As Controls.EvrovanDataGridView
    Friend WithEvents bNavKassenbelege As Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsKassenbelege As System.Windows.Forms.BindingSource

End Class
