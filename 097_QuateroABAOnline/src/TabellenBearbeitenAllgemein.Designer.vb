<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TabellenBearbeitenAllgemein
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
        Me.BSTabelle = New System.Windows.Forms.BindingSource(Me.components)
        Me.bNav = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdTabelle = New Quatero.Controls.EvrovanDataGridView()
        Me.btnSpeichern = New System.Windows.Forms.Button()
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        CType(Me.BSTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNav, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNav.SuspendLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'bNav
        '
        Me.bNav.AddNewItem = Nothing
        Me.bNav.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNav.AutoSize = False
        Me.bNav.CountItem = Me.BindingNavigatorCountItem
        Me.bNav.CountItemFormat = "{0} Sätze"
        Me.bNav.DeleteItem = Nothing
        Me.bNav.Dock = System.Windows.Forms.DockStyle.None
        Me.bNav.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNav.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNav.Location = New System.Drawing.Point(9, 306)
        Me.bNav.MoveFirstItem = Nothing
        Me.bNav.MoveLastItem = Nothing
        Me.bNav.MoveNextItem = Nothing
        Me.bNav.MovePreviousItem = Nothing
        Me.bNav.Name = "bNav"
        Me.bNav.PositionItem = Nothing
        Me.bNav.Size = New System.Drawing.Size(811, 28)
        Me.bNav.TabIndex = 27
        Me.bNav.Text = "Terminarten"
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
        'grdTabelle
        '
        Me.grdTabelle.Location = New System.Drawing.Point(9, 12)
        Me.grdTabelle.Name = "grdTabelle"
        Me.grdTabelle.Size = New System.Drawing.Size(811, 291)
        Me.grdTabelle.EvrovanDGVColsNotInvisible = Nothing
        Me.grdTabelle.EvrovanDGVEditColumns = Nothing
        Me.grdTabelle.EvrovanDGVRegistryKey = ""
        Me.grdTabelle.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdTabelle.TabIndex = 28
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(638, 360)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(88, 23)
        Me.btnSpeichern.TabIndex = 29
        Me.btnSpeichern.Text = "Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(732, 360)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 23)
        Me.btnAbbrechen.TabIndex = 30
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'TabellenBearbeitenAllgemein
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(829, 395)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.grdTabelle)
        Me.Controls.Add(Me.bNav)
        Me.Name = "TabellenBearbeitenAllgemein"
        Me.EvrovanFormBackupLeft = -133
        Me.EvrovanFormBackupTop = 10
        CType(Me.BSTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNav, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNav.ResumeLayout(False)
        Me.bNav.PerformLayout()
        CType(Me.grdTabelle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BSTabelle As System.Windows.Forms.BindingSource
    Friend WithEvents bNav As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdTabelle As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
End Class
