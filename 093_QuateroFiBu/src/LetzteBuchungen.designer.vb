<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LetzteBuchungen
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grdBuchungen = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSchließen = New Quatero.Controls.EvrovanButton()
        Me.btnZuruecksetzen = New Quatero.Controls.EvrovanButton()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdBuchungen
        '
        Me.grdBuchungen.AllowUserToAddRows = False
        Me.grdBuchungen.AllowUserToDeleteRows = False
        Me.grdBuchungen.AllowUserToResizeColumns = False
        Me.grdBuchungen.AllowUserToResizeRows = False
        Me.grdBuchungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdBuchungen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdBuchungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBuchungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBuchungen.Location = New System.Drawing.Point(12, 12)
        Me.grdBuchungen.Name = "grdBuchungen"
        Me.grdBuchungen.RowHeadersVisible = False
        Me.grdBuchungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBuchungen.Size = New System.Drawing.Size(648, 209)
        Me.grdBuchungen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdBuchungen.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungen.EvrovanDGVRegistryKey = ""
        Me.grdBuchungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBuchungen.EvrovanDGVStyle = True
        Me.grdBuchungen.TabIndex = 0
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchließen.Location = New System.Drawing.Point(571, 253)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(89, 24)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 1
        Me.btnSchließen.Text = "&Schließen"
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'btnZuruecksetzen
        '
        Me.btnZuruecksetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnZuruecksetzen.Location = New System.Drawing.Point(12, 253)
        Me.btnZuruecksetzen.Name = "btnZuruecksetzen"
        Me.btnZuruecksetzen.Size = New System.Drawing.Size(89, 24)
        Me.btnZuruecksetzen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnZuruecksetzen.EvrovanImageKey = Nothing
        Me.btnZuruecksetzen.TabIndex = 2
        Me.btnZuruecksetzen.Text = "Zurücksetzten"
        Me.btnZuruecksetzen.UseVisualStyleBackColor = True
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(12, 222)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(651, 25)
        Me.bNavAuswahl.TabIndex = 21
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(53, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'LetzteBuchungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(672, 288)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Controls.Add(Me.btnZuruecksetzen)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.grdBuchungen)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KrediVerwLetzteBuchungen"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Letzte Buchungen"
        Me.TopMost = True
        CType(Me.grdBuchungen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdBuchungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSchließen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnZuruecksetzen As Quatero.Controls.EvrovanButton
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
End Class
