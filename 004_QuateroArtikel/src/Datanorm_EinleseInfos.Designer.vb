<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Datanorm_EinleseInfos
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
        Me.grdEinleseFehler = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavFehler = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        CType(Me.grdEinleseFehler, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavFehler, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavFehler.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdEinleseFehler
        '
        Me.grdEinleseFehler.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdEinleseFehler.Location = New System.Drawing.Point(1, 5)
        Me.grdEinleseFehler.Name = "grdEinleseFehler"
        Me.grdEinleseFehler.Size = New System.Drawing.Size(941, 622)
        Me.grdEinleseFehler.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Fehlerbeschreibung"
        EvrovanDataGridViewDefaultColumn1.Width = 500
        Me.grdEinleseFehler.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdEinleseFehler.EvrovanDGVEditColumns = Nothing
        Me.grdEinleseFehler.EvrovanDGVRegistryKey = "Artikel_Datanorm_EinleseInfos"
        Me.grdEinleseFehler.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdEinleseFehler.TabIndex = 0
        '
        'bNavFehler
        '
        Me.bNavFehler.AddNewItem = Nothing
        Me.bNavFehler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavFehler.AutoSize = False
        Me.bNavFehler.CountItem = Me.BindingNavigatorCountItem
        Me.bNavFehler.CountItemFormat = "{0} Sätze"
        Me.bNavFehler.DeleteItem = Nothing
        Me.bNavFehler.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavFehler.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavFehler.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavFehler.Location = New System.Drawing.Point(1, 630)
        Me.bNavFehler.MoveFirstItem = Nothing
        Me.bNavFehler.MoveLastItem = Nothing
        Me.bNavFehler.MoveNextItem = Nothing
        Me.bNavFehler.MovePreviousItem = Nothing
        Me.bNavFehler.Name = "bNavFehler"
        Me.bNavFehler.PositionItem = Nothing
        Me.bNavFehler.Size = New System.Drawing.Size(941, 28)
        Me.bNavFehler.TabIndex = 23
        Me.bNavFehler.Text = "Terminarten"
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
        'Datanorm_EinleseInfos
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(944, 668)
        Me.Controls.Add(Me.bNavFehler)
        Me.Controls.Add(Me.grdEinleseFehler)
        Me.Name = "Datanorm_EinleseInfos"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Datanorm Infos"
        CType(Me.grdEinleseFehler, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavFehler, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavFehler.ResumeLayout(False)
        Me.bNavFehler.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdEinleseFehler As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavFehler As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
End Class
