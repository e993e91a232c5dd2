<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelWichtigeVerlageEintragen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelWichtigeVerlageEintragen))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsWVerlage = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdVerlage = New Quatero.Controls.EvrovanDataGridView()
        Me.clmPraefix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmBezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavWVerlage = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.txtAddISBNPraefix = New System.Windows.Forms.ToolStripTextBox()
        Me.BelletraSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        CType(Me.bsWVerlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdVerlage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavWVerlage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWVerlage.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdVerlage
        '
        Me.grdVerlage.AllowUserToAddRows = False
        Me.grdVerlage.AllowUserToDeleteRows = False
        Me.grdVerlage.AllowUserToResizeRows = False
        Me.grdVerlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdVerlage.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVerlage.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdVerlage.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmPraefix, Me.clmBezeichnung, Me.clmID})
        Me.grdVerlage.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdVerlage.Location = New System.Drawing.Point(9, 60)
        Me.grdVerlage.MultiSelect = False
        Me.grdVerlage.Name = "grdVerlage"
        Me.grdVerlage.RowHeadersVisible = False
        Me.grdVerlage.RowHeadersWidth = 25
        Me.grdVerlage.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVerlage.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVerlage.Size = New System.Drawing.Size(501, 218)
        Me.grdVerlage.TabIndex = 55
        Me.grdVerlage.EvrovanDGVColsNotInvisible = Nothing
        Me.grdVerlage.EvrovanDGVEditColumns = Nothing
        Me.grdVerlage.EvrovanDGVRegistryKey = "ArtikelWichtigeVerlage_grdPraefix"
        Me.grdVerlage.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdVerlage.EvrovanDGVShowColumnsMenue = False
        Me.grdVerlage.EvrovanEnableSystemContextMenu = False
        '
        'clmPraefix
        '
        Me.clmPraefix.DataPropertyName = "ISBNPräfix"
        Me.clmPraefix.HeaderText = "ISBNPräfix"
        Me.clmPraefix.Name = "clmPraefix"
        '
        'clmBezeichnung
        '
        Me.clmBezeichnung.DataPropertyName = "Bezeichnung"
        Me.clmBezeichnung.HeaderText = "Bezeichnung"
        Me.clmBezeichnung.Name = "clmBezeichnung"
        '
        'clmID
        '
        Me.clmID.DataPropertyName = "ID"
        Me.clmID.HeaderText = "ID"
        Me.clmID.Name = "clmID"
        Me.clmID.ReadOnly = True
        Me.clmID.Visible = False
        '
        'bNavWVerlage
        '
        Me.bNavWVerlage.AddNewItem = Nothing
        Me.bNavWVerlage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWVerlage.AutoSize = False
        Me.bNavWVerlage.BindingSource = Me.bsWVerlage
        Me.bNavWVerlage.CountItem = Me.BindingNavigatorCountItem
        Me.bNavWVerlage.CountItemFormat = "{0} Sätze"
        Me.bNavWVerlage.DeleteItem = Nothing
        Me.bNavWVerlage.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWVerlage.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWVerlage.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.ToolStripLabel1, Me.txtAddISBNPraefix, Me.BelletraSmallToolStripButton1, Me.ToolStripSeparator1, Me.BindingNavigatorDeleteItem})
        Me.bNavWVerlage.Location = New System.Drawing.Point(9, 281)
        Me.bNavWVerlage.MoveFirstItem = Nothing
        Me.bNavWVerlage.MoveLastItem = Nothing
        Me.bNavWVerlage.MoveNextItem = Nothing
        Me.bNavWVerlage.MovePreviousItem = Nothing
        Me.bNavWVerlage.Name = "bNavWVerlage"
        Me.bNavWVerlage.PositionItem = Nothing
        Me.bNavWVerlage.Size = New System.Drawing.Size(501, 25)
        Me.bNavWVerlage.TabIndex = 56
        Me.bNavWVerlage.Text = "Terminarten"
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
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(92, 22)
        Me.ToolStripLabel1.Text = "Neu hinzufügen"
        '
        'txtAddISBNPraefix
        '
        Me.txtAddISBNPraefix.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAddISBNPraefix.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.txtAddISBNPraefix.Name = "txtAddISBNPraefix"
        Me.txtAddISBNPraefix.Size = New System.Drawing.Size(150, 25)
        '
        'BelletraSmallToolStripButton1
        '
        Me.BelletraSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BelletraSmallToolStripButton1.Image = CType(resources.GetObject("BelletraSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.BelletraSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BelletraSmallToolStripButton1.Name = "BelletraSmallToolStripButton1"
        Me.BelletraSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.BelletraSmallToolStripButton1.Text = "BelletraSmallToolStripButton1"
        Me.BelletraSmallToolStripButton1.ToolTipText = "Fügt einen neuen EAN Eintrag ein"
        Me.BelletraSmallToolStripButton1.EvrovanImageKey = "Plus"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.BindingNavigatorDeleteItem.Image = CType(resources.GetObject("BindingNavigatorDeleteItem.Image"), System.Drawing.Image)
        Me.BindingNavigatorDeleteItem.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 22)
        Me.BindingNavigatorDeleteItem.Text = "BelletraSmallToolStripButton1"
        Me.BindingNavigatorDeleteItem.ToolTipText = "Löscht den aktuell gewählten Eintrag"
        Me.BindingNavigatorDeleteItem.EvrovanImageKey = "Minus"
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Info
        Me.TextBox1.Enabled = False
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(9, 8)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(501, 46)
        Me.TextBox1.TabIndex = 57
        Me.TextBox1.Tag = ""
        Me.TextBox1.Text = "Tragen Sie die Präfixe für ihre wichtigsten Verlage hier ein, in dem Sie den Päfi" & _
    "x unten in das Feld eintragen und dann auf das 'Plus' klicken."
        '
        'ArtikelWichtigeVerlageEintragen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(522, 310)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.bNavWVerlage)
        Me.Controls.Add(Me.grdVerlage)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "ArtikelWichtigeVerlageEintragen"
        Me.Text = "Wichtige Verlage eintragen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        CType(Me.bsWVerlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdVerlage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavWVerlage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWVerlage.ResumeLayout(False)
        Me.bNavWVerlage.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsWVerlage As BindingSource
    Friend WithEvents grdVerlage As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavWVerlage As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents txtAddISBNPraefix As ToolStripTextBox
    Friend WithEvents BelletraSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents clmPraefix As DataGridViewTextBoxColumn
    Friend WithEvents clmBezeichnung As DataGridViewTextBoxColumn
    Friend WithEvents clmID As DataGridViewTextBoxColumn
End Class
