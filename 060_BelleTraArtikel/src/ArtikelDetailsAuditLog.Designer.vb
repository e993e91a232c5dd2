<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsAuditLog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsAuditLog))
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.gbAuditLog = New System.Windows.Forms.GroupBox()
        Me.bNavAuditLog = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdAuditLog = New Quatero.Controls.EvrovanDataGridView()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.bsAuditLog = New System.Windows.Forms.BindingSource(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.gbAuditLog.SuspendLayout()
        CType(Me.bNavAuditLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuditLog.SuspendLayout()
        CType(Me.grdAuditLog, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAuditLog, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(833, 409)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 50
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(863, 409)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 51
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'gbAuditLog
        '
        Me.gbAuditLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbAuditLog.Controls.Add(Me.bNavAuditLog)
        Me.gbAuditLog.Controls.Add(Me.grdAuditLog)
        Me.gbAuditLog.Location = New System.Drawing.Point(12, 12)
        Me.gbAuditLog.Name = "gbAuditLog"
        Me.gbAuditLog.Size = New System.Drawing.Size(875, 391)
        Me.gbAuditLog.TabIndex = 52
        Me.gbAuditLog.TabStop = False
        Me.gbAuditLog.Text = "Artikel Änderungshistorie"
        '
        'bNavAuditLog
        '
        Me.bNavAuditLog.AddNewItem = Nothing
        Me.bNavAuditLog.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuditLog.AutoSize = False
        Me.bNavAuditLog.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuditLog.CountItemFormat = "{0} Sätze"
        Me.bNavAuditLog.DeleteItem = Nothing
        Me.bNavAuditLog.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuditLog.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuditLog.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavAuditLog.Location = New System.Drawing.Point(6, 352)
        Me.bNavAuditLog.MoveFirstItem = Nothing
        Me.bNavAuditLog.MoveLastItem = Nothing
        Me.bNavAuditLog.MoveNextItem = Nothing
        Me.bNavAuditLog.MovePreviousItem = Nothing
        Me.bNavAuditLog.Name = "bNavAuditLog"
        Me.bNavAuditLog.PositionItem = Nothing
        Me.bNavAuditLog.Size = New System.Drawing.Size(863, 25)
        Me.bNavAuditLog.TabIndex = 53
        Me.bNavAuditLog.Text = "Terminarten"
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
        'grdAuditLog
        '
        Me.grdAuditLog.AllowUserToDeleteRows = False
        Me.grdAuditLog.AllowUserToResizeRows = False
        Me.grdAuditLog.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuditLog.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdAuditLog.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdAuditLog.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuditLog.Location = New System.Drawing.Point(6, 19)
        Me.grdAuditLog.Name = "grdAuditLog"
        Me.grdAuditLog.RowHeadersWidth = 15
        Me.grdAuditLog.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuditLog.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuditLog.Size = New System.Drawing.Size(863, 330)
        Me.grdAuditLog.TabIndex = 52
        Me.grdAuditLog.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuditLog.EvrovanDGVEditColumns = Nothing
        Me.grdAuditLog.EvrovanDGVRegistryKey = "ArtikelDetailsAuditLog_grdAuditLog"
        Me.grdAuditLog.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuditLog.EvrovanDGVShowColumnsMenue = False
        Me.grdAuditLog.EvrovanEnableSystemContextMenu = False
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(743, 409)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 54
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'ArtikelDetailsAuditLog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(899, 445)
        Me.Controls.Add(Me.gbAuditLog)
        Me.Controls.Add(Me.btnEnabledStatus)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnPrev)
        Me.Name = "ArtikelDetailsAuditLog"
        Me.Text = "ArtikelDetailsBundle"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.gbAuditLog.ResumeLayout(False)
        CType(Me.bNavAuditLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuditLog.ResumeLayout(False)
        Me.bNavAuditLog.PerformLayout()
        CType(Me.grdAuditLog, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAuditLog, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents gbAuditLog As System.Windows.Forms.GroupBox
    Friend WithEvents grdAuditLog As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavAuditLog As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsAuditLog As BindingSource
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnEnabledStatus As Button
End Class
