<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfMonteure
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.grdvMonteure = New Quatero.Controls.EvrovanDataGridView()
        Me.BSMonteure = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigator = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        CType(Me.grdvMonteure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSMonteure, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.BindingNavigator.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdvMonteure
        '
        Me.grdvMonteure.AllowUserToAddRows = False
        Me.grdvMonteure.AllowUserToDeleteRows = False
        Me.grdvMonteure.AllowUserToOrderColumns = True
        Me.grdvMonteure.AllowUserToResizeRows = False
        Me.grdvMonteure.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvMonteure.Location = New System.Drawing.Point(12, 12)
        Me.grdvMonteure.Name = "grdvMonteure"
        Me.grdvMonteure.Size = New System.Drawing.Size(689, 505)
        Me.grdvMonteure.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvMonteure.EvrovanDGVEditColumns = Nothing
        Me.grdvMonteure.EvrovanDGVRegistryKey = ""
        Me.grdvMonteure.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvMonteure.TabIndex = 0
        Me.grdvMonteure.Tag = "ZeitErfKonfMonteure"
        '
        'BindingNavigator
        '
        Me.BindingNavigator.AddNewItem = Nothing
        Me.BindingNavigator.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BindingNavigator.AutoSize = False
        Me.BindingNavigator.BindingSource = Me.BSMonteure
        Me.BindingNavigator.CountItem = Me.BindingNavigatorCountItem
        Me.BindingNavigator.CountItemFormat = "{0} Sätze"
        Me.BindingNavigator.DeleteItem = Nothing
        Me.BindingNavigator.Dock = System.Windows.Forms.DockStyle.None
        Me.BindingNavigator.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.BindingNavigator.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.BindingNavigator.Location = New System.Drawing.Point(12, 520)
        Me.BindingNavigator.MoveFirstItem = Nothing
        Me.BindingNavigator.MoveLastItem = Nothing
        Me.BindingNavigator.MoveNextItem = Nothing
        Me.BindingNavigator.MovePreviousItem = Nothing
        Me.BindingNavigator.Name = "BindingNavigator"
        Me.BindingNavigator.PositionItem = Nothing
        Me.BindingNavigator.Size = New System.Drawing.Size(689, 22)
        Me.BindingNavigator.TabIndex = 6
        Me.BindingNavigator.Tag = "ZeitErfKonfMonteure"
        Me.BindingNavigator.Text = "EvrovanBindingNavigator1"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 19)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ZeitErfKonfMonteure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(713, 551)
        Me.Controls.Add(Me.BindingNavigator)
        Me.Controls.Add(Me.grdvMonteure)
        Me.Name = "ZeitErfKonfMonteure"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfKonfMonteure"
        CType(Me.grdvMonteure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSMonteure, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingNavigator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.BindingNavigator.ResumeLayout(False)
        Me.BindingNavigator.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdvMonteure As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSMonteure As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigator As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
End Class
