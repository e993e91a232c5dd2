<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ZeitErfBuchenVorgaengeZeitenHinweise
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GridHinweise = New Quatero.Controls.EvrovanDataGridView()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.BSKalkulation = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.GridHinweise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSKalkulation, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnOK.Location = New System.Drawing.Point(239, 383)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(164, 34)
        Me.btnOK.TabIndex = 7
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GridHinweise
        '
        Me.GridHinweise.AllowUserToAddRows = False
        Me.GridHinweise.AllowUserToDeleteRows = False
        Me.GridHinweise.AllowUserToResizeRows = False
        DataGridViewCellStyle1.NullValue = Nothing
        Me.GridHinweise.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.GridHinweise.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridHinweise.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.NullValue = "0.00"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridHinweise.DefaultCellStyle = DataGridViewCellStyle2
        Me.GridHinweise.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.GridHinweise.Location = New System.Drawing.Point(12, 47)
        Me.GridHinweise.Name = "GridHinweise"
        Me.GridHinweise.RowHeadersVisible = False
        Me.GridHinweise.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridHinweise.ShowCellToolTips = False
        Me.GridHinweise.Size = New System.Drawing.Size(605, 330)
        Me.GridHinweise.EvrovanAllowUsersToSortColumns = False
        Me.GridHinweise.EvrovanDGVColsNotInvisible = New String(-1) {}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "VorgangsArt"
        Me.GridHinweise.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.GridHinweise.EvrovanDGVEditColumns = Nothing
        Me.GridHinweise.EvrovanDGVFlackerfreiZeichnen = True
        Me.GridHinweise.EvrovanDGVRegistryKey = ""
        Me.GridHinweise.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridHinweise.EvrovanDGVStyle = True
        Me.GridHinweise.TabIndex = 8
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 9)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(605, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 9
        Me.EvrovanLabel1.Text = "Hinweise zur Kalkulation"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ZeitErfBuchenVorgaengeZeitenHinweise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(629, 429)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.GridHinweise)
        Me.Controls.Add(Me.btnOK)
        Me.Name = "ZeitErfBuchenVorgaengeZeitenHinweise"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Hinweis"
        CType(Me.GridHinweise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSKalkulation, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GridHinweise As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents BSKalkulation As System.Windows.Forms.BindingSource
End Class
