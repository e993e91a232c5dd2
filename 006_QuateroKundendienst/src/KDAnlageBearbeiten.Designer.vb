<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDAnlageBearbeiten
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
    Friend WithEvents btnSpeichern As Quatero.Controls.EvrovanButton

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.btnSpeichern = New Quatero.Controls.EvrovanButton
        Me.bNavAnlage = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.grdAnlage = New Quatero.Controls.EvrovanDataGridView
        Me.Aktiv = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Feld1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bsAnlage = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
        CType(Me.bNavAnlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAnlage.SuspendLayout()
        CType(Me.grdAnlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAnlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSpeichern.Location = New System.Drawing.Point(237, 408)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(91, 23)
        Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSpeichern.EvrovanClickOnEnter = False
        Me.btnSpeichern.EvrovanImageKey = Nothing
        Me.btnSpeichern.TabIndex = 0
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'bNavAnlage
        '
        Me.bNavAnlage.AddNewItem = Nothing
        Me.bNavAnlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAnlage.AutoSize = False
        Me.bNavAnlage.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAnlage.CountItemFormat = "{0} Sätze"
        Me.bNavAnlage.DeleteItem = Nothing
        Me.bNavAnlage.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAnlage.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAnlage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavAnlage.Location = New System.Drawing.Point(9, 368)
        Me.bNavAnlage.MoveFirstItem = Nothing
        Me.bNavAnlage.MoveLastItem = Nothing
        Me.bNavAnlage.MoveNextItem = Nothing
        Me.bNavAnlage.MovePreviousItem = Nothing
        Me.bNavAnlage.Name = "bNavAnlage"
        Me.bNavAnlage.PositionItem = Nothing
        Me.bNavAnlage.Size = New System.Drawing.Size(416, 25)
        Me.bNavAnlage.TabIndex = 9
        Me.bNavAnlage.Text = "Terminarten"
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
        'grdAnlage
        '
        Me.grdAnlage.AllowUserToAddRows = False
        Me.grdAnlage.AllowUserToDeleteRows = False
        Me.grdAnlage.AllowUserToResizeRows = False
        Me.grdAnlage.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAnlage.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdAnlage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAnlage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Aktiv, Me.Nummer, Me.Bezeichnung, Me.Feld1})
        Me.grdAnlage.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAnlage.Location = New System.Drawing.Point(9, 7)
        Me.grdAnlage.MultiSelect = False
        Me.grdAnlage.Name = "grdAnlage"
        Me.grdAnlage.RowHeadersVisible = False
        Me.grdAnlage.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAnlage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAnlage.ShowCellToolTips = False
        Me.grdAnlage.Size = New System.Drawing.Size(416, 359)
        Me.grdAnlage.EvrovanAllowUsersToSortColumns = False
        Me.grdAnlage.EvrovanDGVColsNotInvisible = New String(-1) {}
        Me.grdAnlage.EvrovanDGVEditColumns = Nothing
        Me.grdAnlage.EvrovanDGVRegistryKey = ""
        Me.grdAnlage.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAnlage.EvrovanDGVShowColumnsMenue = False
        Me.grdAnlage.EvrovanDGVStyle = True
        Me.grdAnlage.TabIndex = 8
        Me.grdAnlage.TabStop = False
        '
        'Aktiv
        '
        Me.Aktiv.DataPropertyName = "Aktiv"
        Me.Aktiv.HeaderText = "Aktiv"
        Me.Aktiv.Name = "Aktiv"
        Me.Aktiv.Width = 37
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "ZeilenNr"
        Me.Nummer.HeaderText = "Nr."
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Width = 46
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 94
        '
        'Feld1
        '
        Me.Feld1.DataPropertyName = "Feld1"
        Me.Feld1.HeaderText = "Feld1"
        Me.Feld1.Name = "Feld1"
        Me.Feld1.Width = 58
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(334, 408)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(91, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 10
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'KDAnlageBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(437, 443)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.bNavAnlage)
        Me.Controls.Add(Me.grdAnlage)
        Me.Controls.Add(Me.btnSpeichern)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KDAnlageBearbeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Anlage bearbeiten"
        CType(Me.bNavAnlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAnlage.ResumeLayout(False)
        Me.bNavAnlage.PerformLayout()
        CType(Me.grdAnlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAnlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bNavAnlage As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdAnlage As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsAnlage As System.Windows.Forms.BindingSource
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents Aktiv As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Feld1 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
