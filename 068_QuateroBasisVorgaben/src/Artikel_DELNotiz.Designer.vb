<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_DELNotiz
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.grdDelNotiz = New Quatero.Controls.EvrovanDataGridView()
        Me.BS_DelNotiz = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdDelNotiz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_DelNotiz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdDelNotiz
        '
        Me.grdDelNotiz.AllowUserToAddRows = False
        Me.grdDelNotiz.AllowUserToDeleteRows = False
        Me.grdDelNotiz.AllowUserToResizeRows = False
        Me.grdDelNotiz.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDelNotiz.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDelNotiz.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdDelNotiz.Location = New System.Drawing.Point(12, 12)
        Me.grdDelNotiz.Name = "grdDelNotiz"
        Me.grdDelNotiz.RowHeadersVisible = False
        Me.grdDelNotiz.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDelNotiz.ShowCellToolTips = False
        Me.grdDelNotiz.Size = New System.Drawing.Size(582, 450)
        Me.grdDelNotiz.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDelNotiz.EvrovanDGVEditColumns = Nothing
        Me.grdDelNotiz.EvrovanDGVRegistryKey = ""
        Me.grdDelNotiz.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdDelNotiz.EvrovanDGVStyle = True
        Me.grdDelNotiz.TabIndex = 224
        '
        'Artikel_DELNotiz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(606, 474)
        Me.Controls.Add(Me.grdDelNotiz)
        Me.Name = "Artikel_DELNotiz"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Rohstoffnotierungen"
        CType(Me.grdDelNotiz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_DelNotiz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdDelNotiz As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_DelNotiz As System.Windows.Forms.BindingSource
End Class
