<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpGKalenderMonteureKal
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
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.grdKalender = New Quatero.Controls.EvrovanDataGridView()
        Me.btnKalenderAbrufen = New Quatero.Controls.EvrovanButton()
        Me.bNavKalender = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grpMonteureArbmittelZuord = New Quatero.Controls.EvrovanGroupBox()
        Me.bNavObjekte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdObjekte = New Quatero.Controls.EvrovanDataGridView()
        Me.bsKalender = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsObjekte = New System.Windows.Forms.BindingSource(Me.components)
        Me.RessourceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Typ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GKalender = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.SortID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AnzahlGoogleTermine = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GoogleEntfernen = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdKalender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavKalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavKalender.SuspendLayout()
        Me.grpMonteureArbmittelZuord.SuspendLayout()
        CType(Me.bNavObjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavObjekte.SuspendLayout()
        CType(Me.grdObjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsKalender, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsObjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(4, 5)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.EvrovanGroupBox1)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.grpMonteureArbmittelZuord)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(763, 375)
        Me.EvrovanSplitContainer1.SplitterDistance = 257
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "tpGKalenderMonteureKal_Splitter1"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveNone
        Me.EvrovanSplitContainer1.TabIndex = 2
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.grdKalender)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnKalenderAbrufen)
        Me.EvrovanGroupBox1.Controls.Add(Me.bNavKalender)
        Me.EvrovanGroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(257, 375)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Verfügbare Google Kalender"
        '
        'grdKalender
        '
        Me.grdKalender.AllowUserToAddRows = False
        Me.grdKalender.AllowUserToDeleteRows = False
        Me.grdKalender.AllowUserToResizeRows = False
        Me.grdKalender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdKalender.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdKalender.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKalender.Location = New System.Drawing.Point(6, 67)
        Me.grdKalender.MultiSelect = False
        Me.grdKalender.Name = "grdKalender"
        Me.grdKalender.RowHeadersVisible = False
        Me.grdKalender.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKalender.ShowCellToolTips = False
        Me.grdKalender.Size = New System.Drawing.Size(245, 277)
        Me.grdKalender.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Name"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "KalenderID"
        EvrovanDataGridViewDefaultColumn5.Visible = False
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Beschreibung"
        Me.grdKalender.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdKalender.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdKalender.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdKalender.EvrovanDGVEditColumns = Nothing
        Me.grdKalender.EvrovanDGVRegistryKey = "tpGKalenderMonteureKal_grdKalender"
        Me.grdKalender.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdKalender.EvrovanDGVStyle = True
        Me.grdKalender.TabIndex = 22
        '
        'btnKalenderAbrufen
        '
        Me.btnKalenderAbrufen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnKalenderAbrufen.Location = New System.Drawing.Point(6, 24)
        Me.btnKalenderAbrufen.Name = "btnKalenderAbrufen"
        Me.btnKalenderAbrufen.Size = New System.Drawing.Size(245, 37)
        Me.btnKalenderAbrufen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKalenderAbrufen.EvrovanClickOnEnter = False
        Me.btnKalenderAbrufen.EvrovanImageKey = Nothing
        Me.btnKalenderAbrufen.TabIndex = 21
        Me.btnKalenderAbrufen.Text = "Kalender abrufen"
        Me.btnKalenderAbrufen.UseVisualStyleBackColor = True
        '
        'bNavKalender
        '
        Me.bNavKalender.AddNewItem = Nothing
        Me.bNavKalender.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavKalender.AutoSize = False
        Me.bNavKalender.CountItem = Me.BindingNavigatorCountItem
        Me.bNavKalender.CountItemFormat = "{0} Sätze"
        Me.bNavKalender.DeleteItem = Nothing
        Me.bNavKalender.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavKalender.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKalender.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavKalender.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavKalender.Location = New System.Drawing.Point(6, 345)
        Me.bNavKalender.MoveFirstItem = Nothing
        Me.bNavKalender.MoveLastItem = Nothing
        Me.bNavKalender.MoveNextItem = Nothing
        Me.bNavKalender.MovePreviousItem = Nothing
        Me.bNavKalender.Name = "bNavKalender"
        Me.bNavKalender.PositionItem = Nothing
        Me.bNavKalender.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavKalender.Size = New System.Drawing.Size(245, 25)
        Me.bNavKalender.TabIndex = 20
        Me.bNavKalender.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'grpMonteureArbmittelZuord
        '
        Me.grpMonteureArbmittelZuord.Controls.Add(Me.bNavObjekte)
        Me.grpMonteureArbmittelZuord.Controls.Add(Me.grdObjekte)
        Me.grpMonteureArbmittelZuord.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpMonteureArbmittelZuord.Location = New System.Drawing.Point(0, 0)
        Me.grpMonteureArbmittelZuord.Name = "grpMonteureArbmittelZuord"
        Me.grpMonteureArbmittelZuord.Size = New System.Drawing.Size(502, 375)
        Me.grpMonteureArbmittelZuord.EvrovanScalingEnabled = True
        Me.grpMonteureArbmittelZuord.TabIndex = 2
        Me.grpMonteureArbmittelZuord.TabStop = False
        Me.grpMonteureArbmittelZuord.Text = "Monteure && Arbeitsmittel Zuordnung"
        '
        'bNavObjekte
        '
        Me.bNavObjekte.AddNewItem = Nothing
        Me.bNavObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavObjekte.AutoSize = False
        Me.bNavObjekte.CountItem = Me.ToolStripLabel1
        Me.bNavObjekte.CountItemFormat = "{0} Sätze"
        Me.bNavObjekte.DeleteItem = Nothing
        Me.bNavObjekte.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavObjekte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavObjekte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator2})
        Me.bNavObjekte.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavObjekte.Location = New System.Drawing.Point(6, 345)
        Me.bNavObjekte.MoveFirstItem = Nothing
        Me.bNavObjekte.MoveLastItem = Nothing
        Me.bNavObjekte.MoveNextItem = Nothing
        Me.bNavObjekte.MovePreviousItem = Nothing
        Me.bNavObjekte.Name = "bNavObjekte"
        Me.bNavObjekte.PositionItem = Nothing
        Me.bNavObjekte.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavObjekte.Size = New System.Drawing.Size(489, 25)
        Me.bNavObjekte.TabIndex = 24
        Me.bNavObjekte.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'grdObjekte
        '
        Me.grdObjekte.AllowUserToAddRows = False
        Me.grdObjekte.AllowUserToDeleteRows = False
        Me.grdObjekte.AllowUserToResizeRows = False
        Me.grdObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdObjekte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdObjekte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.RessourceID, Me.Bezeichnung, Me.Typ, Me.GKalender, Me.SortID, Me.AnzahlGoogleTermine, Me.GoogleEntfernen})
        Me.grdObjekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdObjekte.Location = New System.Drawing.Point(6, 24)
        Me.grdObjekte.MultiSelect = False
        Me.grdObjekte.Name = "grdObjekte"
        Me.grdObjekte.RowHeadersVisible = False
        Me.grdObjekte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdObjekte.ShowCellToolTips = False
        Me.grdObjekte.Size = New System.Drawing.Size(489, 320)
        Me.grdObjekte.EvrovanDGVColsNotInvisible = Nothing
        Me.grdObjekte.EvrovanDGVEditColumns = Nothing
        Me.grdObjekte.EvrovanDGVRegistryKey = "tpGKalenderMonteureKal_grdObjekte"
        Me.grdObjekte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdObjekte.EvrovanDGVShowColumnsMenue = False
        Me.grdObjekte.TabIndex = 23
        '
        'bsKalender
        '
        '
        'bsObjekte
        '
        '
        'RessourceID
        '
        Me.RessourceID.DataPropertyName = "RessourceID"
        Me.RessourceID.HeaderText = "RessourceID"
        Me.RessourceID.Name = "RessourceID"
        Me.RessourceID.Visible = False
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        Me.Bezeichnung.Width = 120
        '
        'Typ
        '
        Me.Typ.DataPropertyName = "Typ"
        Me.Typ.HeaderText = "Typ"
        Me.Typ.Name = "Typ"
        '
        'GKalender
        '
        Me.GKalender.DataPropertyName = "GKalenderID"
        Me.GKalender.HeaderText = "Google Kalender"
        Me.GKalender.Name = "GKalender"
        Me.GKalender.Width = 135
        '
        'SortID
        '
        Me.SortID.DataPropertyName = "SortID"
        Me.SortID.HeaderText = "SortID"
        Me.SortID.Name = "SortID"
        Me.SortID.Visible = False
        '
        'AnzahlGoogleTermine
        '
        Me.AnzahlGoogleTermine.DataPropertyName = "AnzahlGoogleTermine"
        Me.AnzahlGoogleTermine.HeaderText = "AnzahlGoogleTermine"
        Me.AnzahlGoogleTermine.Name = "AnzahlGoogleTermine"
        Me.AnzahlGoogleTermine.Width = 125
        '
        'GoogleEntfernen
        '
        Me.GoogleEntfernen.HeaderText = ""
        Me.GoogleEntfernen.MinimumWidth = 28
        Me.GoogleEntfernen.Name = "GoogleEntfernen"
        Me.GoogleEntfernen.ToolTipText = "Google Zuordnung entfernen"
        Me.GoogleEntfernen.Width = 28
        '
        'tpGKalenderMonteureKal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(772, 384)
        Me.Controls.Add(Me.EvrovanSplitContainer1)
        Me.Name = "tpGKalenderMonteureKal"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpGKalenderMonteureKal"
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        Me.EvrovanGroupBox1.ResumeLayout(False)
        CType(Me.grdKalender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavKalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavKalender.ResumeLayout(False)
        Me.bNavKalender.PerformLayout()
        Me.grpMonteureArbmittelZuord.ResumeLayout(False)
        CType(Me.bNavObjekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavObjekte.ResumeLayout(False)
        Me.bNavObjekte.PerformLayout()
        CType(Me.grdObjekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsKalender, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsObjekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents grpMonteureArbmittelZuord As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bNavKalender As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnKalenderAbrufen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsKalender As System.Windows.Forms.BindingSource
    Friend WithEvents grdKalender As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavObjekte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdObjekte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsObjekte As System.Windows.Forms.BindingSource
    Friend WithEvents RessourceID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Typ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GKalender As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents SortID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AnzahlGoogleTermine As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GoogleEntfernen As System.Windows.Forms.DataGridViewButtonColumn
End Class
