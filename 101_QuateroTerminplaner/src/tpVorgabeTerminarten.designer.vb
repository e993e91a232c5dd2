<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeTerminarten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpVorgabeTerminarten))
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.grdTerminarten = New System.Windows.Forms.DataGridView()
        Me.bNavTerminarten = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ProjektId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Farbe = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FarbAnzeige = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.FarbButton = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Kalender = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.KalenderWählen = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.OutlookKalenderOrdner = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutlookKalenderOrdner_StoreID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdTerminarten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTerminarten.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdTerminarten
        '
        Me.grdTerminarten.AllowUserToResizeRows = False
        Me.grdTerminarten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTerminarten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdTerminarten.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProjektId, Me.Bezeichnung, Me.Farbe, Me.FarbAnzeige, Me.FarbButton, Me.Kalender, Me.KalenderWählen, Me.OutlookKalenderOrdner, Me.OutlookKalenderOrdner_StoreID})
        Me.grdTerminarten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdTerminarten.Location = New System.Drawing.Point(12, 26)
        Me.grdTerminarten.Name = "grdTerminarten"
        Me.grdTerminarten.Size = New System.Drawing.Size(631, 361)
        Me.grdTerminarten.TabIndex = 0
        '
        'bNavTerminarten
        '
        Me.bNavTerminarten.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavTerminarten.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTerminarten.CountItemFormat = "{0} Sätze"
        Me.bNavTerminarten.DeleteItem = Nothing
        Me.bNavTerminarten.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavTerminarten.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTerminarten.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavTerminarten.Location = New System.Drawing.Point(0, 402)
        Me.bNavTerminarten.MoveFirstItem = Nothing
        Me.bNavTerminarten.MoveLastItem = Nothing
        Me.bNavTerminarten.MoveNextItem = Nothing
        Me.bNavTerminarten.MovePreviousItem = Nothing
        Me.bNavTerminarten.Name = "bNavTerminarten"
        Me.bNavTerminarten.PositionItem = Nothing
        Me.bNavTerminarten.Size = New System.Drawing.Size(655, 25)
        Me.bNavTerminarten.TabIndex = 1
        Me.bNavTerminarten.Text = "Terminarten"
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
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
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
        Me.ProjektId.DataPropertyName = "ProjektId"
        Me.ProjektId.HeaderText = "TerminartId"
        Me.ProjektId.Name = "ProjektId"
        Me.ProjektId.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichung"
        Me.Bezeichnung.MaxInputLength = 30
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 280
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
        'Kalender
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.LightGray
        DataGridViewCellStyle7.NullValue = False
        Me.Kalender.DefaultCellStyle = DataGridViewCellStyle7
        Me.Kalender.HeaderText = "Kalender"
        Me.Kalender.Name = "Kalender"
        Me.Kalender.ReadOnly = True
        Me.Kalender.Width = 55
        '
        'KalenderWählen
        '
        Me.KalenderWählen.HeaderText = ""
        Me.KalenderWählen.Name = "KalenderWählen"
        Me.KalenderWählen.Width = 25
        '
        'OutlookKalenderOrdner
        '
        Me.OutlookKalenderOrdner.DataPropertyName = "OutlookKalenderOrdner"
        Me.OutlookKalenderOrdner.HeaderText = "OutlookKalenderOrdner"
        Me.OutlookKalenderOrdner.Name = "OutlookKalenderOrdner"
        Me.OutlookKalenderOrdner.Visible = False
        '
        'OutlookKalenderOrdner_StoreID
        '
        Me.OutlookKalenderOrdner_StoreID.DataPropertyName = "OutlookKalenderOrdner_StoreID"
        Me.OutlookKalenderOrdner_StoreID.HeaderText = "OutlookKalenderOrdner_StoreID"
        Me.OutlookKalenderOrdner_StoreID.Name = "OutlookKalenderOrdner_StoreID"
        Me.OutlookKalenderOrdner_StoreID.Visible = False
        '
        'tpVorgabeTerminarten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(655, 427)
        Me.Controls.Add(Me.bNavTerminarten)
        Me.Controls.Add(Me.grdTerminarten)
        Me.Name = "tpVorgabeTerminarten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdTerminarten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavTerminarten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTerminarten.ResumeLayout(False)
        Me.bNavTerminarten.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdTerminarten As System.Windows.Forms.DataGridView
    Friend WithEvents bNavTerminarten As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ProjektId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Farbe As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FarbAnzeige As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents FarbButton As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents Kalender As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents KalenderWählen As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents OutlookKalenderOrdner As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutlookKalenderOrdner_StoreID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
