<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeObjekte
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpVorgabeObjekte))
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdObjekte = New System.Windows.Forms.DataGridView
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewComboBoxColumn1 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewComboBoxColumn2 = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewButtonColumn1 = New System.Windows.Forms.DataGridViewButtonColumn
        Me.DataGridViewCheckBoxColumn1 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.bNavObjekte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ProjektId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TypId = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PersonalNr = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.PersonalButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Farbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FarbAnzeige = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FarbButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Aktiviert = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.grdObjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavObjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavObjekte.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdObjekte
        '
        Me.grdObjekte.AllowUserToDeleteRows = False
        Me.grdObjekte.AllowUserToResizeRows = False
        Me.grdObjekte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdObjekte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdObjekte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProjektId, Me.Bezeichnung, Me.TypId, Me.PersonalNr, Me.PersonalButton, Me.Farbe, Me.FarbAnzeige, Me.FarbButton, Me.Aktiviert})
        Me.grdObjekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdObjekte.Location = New System.Drawing.Point(12, 22)
        Me.grdObjekte.Name = "grdObjekte"
        Me.grdObjekte.Size = New System.Drawing.Size(656, 345)
        Me.grdObjekte.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "RessourceId"
        Me.DataGridViewTextBoxColumn1.HeaderText = "RessourceId"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Bezeichnung"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Bezeichung"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 200
        '
        'DataGridViewComboBoxColumn1
        '
        Me.DataGridViewComboBoxColumn1.DataPropertyName = "TypId"
        Me.DataGridViewComboBoxColumn1.HeaderText = "Typ"
        Me.DataGridViewComboBoxColumn1.Name = "DataGridViewComboBoxColumn1"
        '
        'DataGridViewComboBoxColumn2
        '
        Me.DataGridViewComboBoxColumn2.DataPropertyName = "AngestelltenNr"
        DataGridViewCellStyle3.NullValue = " "
        Me.DataGridViewComboBoxColumn2.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewComboBoxColumn2.HeaderText = "Personal"
        Me.DataGridViewComboBoxColumn2.Name = "DataGridViewComboBoxColumn2"
        Me.DataGridViewComboBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridViewComboBoxColumn2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.DataGridViewComboBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Farbe"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Farbe"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 50
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.HeaderText = "Farbe"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 50
        '
        'DataGridViewButtonColumn1
        '
        Me.DataGridViewButtonColumn1.HeaderText = ""
        Me.DataGridViewButtonColumn1.Name = "DataGridViewButtonColumn1"
        Me.DataGridViewButtonColumn1.Visible = False
        Me.DataGridViewButtonColumn1.Width = 25
        '
        'DataGridViewCheckBoxColumn1
        '
        Me.DataGridViewCheckBoxColumn1.DataPropertyName = "Aktiviert"
        Me.DataGridViewCheckBoxColumn1.HeaderText = "Aktiv"
        Me.DataGridViewCheckBoxColumn1.Name = "DataGridViewCheckBoxColumn1"
        Me.DataGridViewCheckBoxColumn1.Width = 40
        '
        'bNavObjekte
        '
        Me.bNavObjekte.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavObjekte.CountItem = Me.BindingNavigatorCountItem
        Me.bNavObjekte.CountItemFormat = "{0} Sätze"
        Me.bNavObjekte.DeleteItem = Nothing
        Me.bNavObjekte.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavObjekte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavObjekte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavObjekte.Location = New System.Drawing.Point(0, 392)
        Me.bNavObjekte.MoveFirstItem = Nothing
        Me.bNavObjekte.MoveLastItem = Nothing
        Me.bNavObjekte.MoveNextItem = Nothing
        Me.bNavObjekte.MovePreviousItem = Nothing
        Me.bNavObjekte.Name = "bNavObjekte"
        Me.bNavObjekte.PositionItem = Nothing
        Me.bNavObjekte.Size = New System.Drawing.Size(680, 25)
        Me.bNavObjekte.TabIndex = 2
        Me.bNavObjekte.Text = "Terminarten"
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorAddNewItem.Image = CType(resources.GetObject("BindingNavigatorAddNewItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorAddNewItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorAddNewItem.EvrovanImageKey = "Plus"
        Me.BindingNavigatorAddNewItem.Text = "Neu hinzufügen"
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
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        Me.BindingNavigatorDeleteItem.Text = "Löschen"
        '
        'ProjektId
        '
        Me.ProjektId.DataPropertyName = "RessourceId"
        Me.ProjektId.HeaderText = "RessourceId"
        Me.ProjektId.Name = "ProjektId"
        Me.ProjektId.Visible = False
        Me.ProjektId.Width = 50
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 200
        '
        'TypId
        '
        Me.TypId.DataPropertyName = "TypId"
        Me.TypId.HeaderText = "Typ"
        Me.TypId.Name = "TypId"
        '
        'PersonalNr
        '
        Me.PersonalNr.DataPropertyName = "AngestelltenNr"
        DataGridViewCellStyle4.NullValue = " "
        Me.PersonalNr.DefaultCellStyle = DataGridViewCellStyle4
        Me.PersonalNr.HeaderText = "Personal"
        Me.PersonalNr.Name = "PersonalNr"
        Me.PersonalNr.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.PersonalNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.PersonalNr.Width = 150
        '
        'PersonalButton
        '
        Me.PersonalButton.HeaderText = ""
        Me.PersonalButton.Name = "PersonalButton"
        Me.PersonalButton.Text = ""
        Me.PersonalButton.Width = 30
        '
        'Farbe
        '
        Me.Farbe.DataPropertyName = "Farbe"
        Me.Farbe.HeaderText = "Farbe"
        Me.Farbe.Name = "Farbe"
        Me.Farbe.Visible = False
        Me.Farbe.Width = 50
        '
        'FarbAnzeige
        '
        Me.FarbAnzeige.HeaderText = "Farbe"
        Me.FarbAnzeige.Name = "FarbAnzeige"
        Me.FarbAnzeige.Width = 50
        '
        'FarbButton
        '
        Me.FarbButton.HeaderText = ""
        Me.FarbButton.Name = "FarbButton"
        Me.FarbButton.Width = 25
        '
        'Aktiviert
        '
        Me.Aktiviert.DataPropertyName = "Aktiviert"
        Me.Aktiviert.HeaderText = "Aktiv"
        Me.Aktiviert.Name = "Aktiviert"
        Me.Aktiviert.Width = 40
        '
        'tpVorgabeObjekte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(680, 417)
        Me.Controls.Add(Me.bNavObjekte)
        Me.Controls.Add(Me.grdObjekte)
        Me.Name = "tpVorgabeObjekte"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdObjekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavObjekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavObjekte.ResumeLayout(False)
        Me.bNavObjekte.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdObjekte As System.Windows.Forms.DataGridView
    Friend WithEvents bNavObjekte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn1 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewComboBoxColumn2 As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewButtonColumn1 As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ProjektId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypId As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PersonalNr As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents PersonalButton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Farbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FarbAnzeige As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FarbButton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Aktiviert As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
