<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsKasse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsKasse))
        Dim BelletraDataGridViewDefaultColumn50 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn51 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn52 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn53 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn54 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn55 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn56 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn57 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim BelletraDataGridViewDefaultColumn58 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.grp_Kassenbelege = New System.Windows.Forms.GroupBox()
        Me.SummenKasse = New Quatero.Controls.DataGridViewFooter()
        Me.grdKassenbelege = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavKasse = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmd_Drucken = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsKasse = New System.Windows.Forms.BindingSource(Me.components)
        Me.lbl_Selektierte_Summe = New System.Windows.Forms.ToolStripLabel()
        Me.lbl_Selektierte = New System.Windows.Forms.ToolStripLabel()
        Me.grp_Kassenbelege.SuspendLayout()
        CType(Me.grdKassenbelege, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavKasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavKasse.SuspendLayout()
        CType(Me.bsKasse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnPrev
        '
        Me.btnPrev.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrev.BackColor = System.Drawing.Color.White
        Me.btnPrev.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnPrev.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnPrev.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrev.ForeColor = System.Drawing.Color.Black
        Me.btnPrev.Image = CType(resources.GetObject("btnPrev.Image"), System.Drawing.Image)
        Me.btnPrev.Location = New System.Drawing.Point(707, 426)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 53
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.BackColor = System.Drawing.Color.White
        Me.btnNext.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnNext.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnNext.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = CType(resources.GetObject("btnNext.Image"), System.Drawing.Image)
        Me.btnNext.Location = New System.Drawing.Point(737, 426)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 54
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
        '
        'grp_Kassenbelege
        '
        Me.grp_Kassenbelege.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Kassenbelege.Controls.Add(Me.SummenKasse)
        Me.grp_Kassenbelege.Controls.Add(Me.grdKassenbelege)
        Me.grp_Kassenbelege.Controls.Add(Me.bNavKasse)
        Me.grp_Kassenbelege.Location = New System.Drawing.Point(12, 12)
        Me.grp_Kassenbelege.Name = "grp_Kassenbelege"
        Me.grp_Kassenbelege.Size = New System.Drawing.Size(749, 408)
        Me.grp_Kassenbelege.TabIndex = 55
        Me.grp_Kassenbelege.TabStop = False
        Me.grp_Kassenbelege.Text = "Kassenbelege"
        '
        'SummenKasse
        '
        Me.SummenKasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummenKasse.BackColor = System.Drawing.Color.Transparent
        Me.SummenKasse.Location = New System.Drawing.Point(6, 346)
        Me.SummenKasse.Name = "SummenKasse"
        Me.SummenKasse.ReferedDataGridView = Me.grdKassenbelege
        Me.SummenKasse.Size = New System.Drawing.Size(737, 25)
        Me.SummenKasse.SummenLabelText = "Summe"
        Me.SummenKasse.SummenLabelVisible = False
        Me.SummenKasse.SummenLabelWidht = 44
        Me.SummenKasse.TabIndex = 58
        '
        'grdKassenbelege
        '
        Me.grdKassenbelege.AllowUserToAddRows = False
        Me.grdKassenbelege.AllowUserToDeleteRows = False
        Me.grdKassenbelege.AllowUserToResizeRows = False
        Me.grdKassenbelege.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKassenbelege.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdKassenbelege.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdKassenbelege.Location = New System.Drawing.Point(6, 19)
        Me.grdKassenbelege.Name = "grdKassenbelege"
        Me.grdKassenbelege.ReadOnly = True
        Me.grdKassenbelege.RowHeadersVisible = False
        Me.grdKassenbelege.RowHeadersWidth = 44
        Me.grdKassenbelege.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdKassenbelege.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKassenbelege.Size = New System.Drawing.Size(737, 327)
        Me.grdKassenbelege.TabIndex = 55
        Me.grdKassenbelege.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn50.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn50.Name = "BelegNr"
        BelletraDataGridViewDefaultColumn51.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn51.Name = "KassenNr"
        BelletraDataGridViewDefaultColumn52.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn52.Name = "AdrGruppe"
        BelletraDataGridViewDefaultColumn52.Visible = False
        BelletraDataGridViewDefaultColumn53.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn53.Name = "AdrNummer"
        BelletraDataGridViewDefaultColumn54.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn54.Name = "Suchname"
        BelletraDataGridViewDefaultColumn55.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn55.Name = "Datum"
        BelletraDataGridViewDefaultColumn56.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn56.Name = "Menge"
        BelletraDataGridViewDefaultColumn57.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn57.Name = "VK"
        BelletraDataGridViewDefaultColumn58.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn58.Name = "Gesamt"
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn50)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn51)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn52)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn53)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn54)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn55)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn56)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn57)
        Me.grdKassenbelege.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn58)
        Me.grdKassenbelege.EvrovanDGVEditColumns = Nothing
        Me.grdKassenbelege.EvrovanDGVRegistryKey = "ArtikelDetailsKasse_grdKassenbelege"
        Me.grdKassenbelege.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdKassenbelege.EvrovanDGVShowColumnsMenue = False
        Me.grdKassenbelege.EvrovanEnableSystemContextMenu = False
        '
        'bNavKasse
        '
        Me.bNavKasse.AddNewItem = Nothing
        Me.bNavKasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavKasse.AutoSize = False
        Me.bNavKasse.CountItem = Me.BindingNavigatorCountItem
        Me.bNavKasse.CountItemFormat = "{0} Sätze"
        Me.bNavKasse.DeleteItem = Nothing
        Me.bNavKasse.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavKasse.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKasse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.cmd_Drucken, Me.lbl_Selektierte_Summe, Me.lbl_Selektierte})
        Me.bNavKasse.Location = New System.Drawing.Point(6, 379)
        Me.bNavKasse.MoveFirstItem = Nothing
        Me.bNavKasse.MoveLastItem = Nothing
        Me.bNavKasse.MoveNextItem = Nothing
        Me.bNavKasse.MovePreviousItem = Nothing
        Me.bNavKasse.Name = "bNavKasse"
        Me.bNavKasse.PositionItem = Nothing
        Me.bNavKasse.Size = New System.Drawing.Size(737, 25)
        Me.bNavKasse.TabIndex = 57
        Me.bNavKasse.Text = "Terminarten"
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
        'cmd_Drucken
        '
        Me.cmd_Drucken.Image = CType(resources.GetObject("cmd_Drucken.Image"), System.Drawing.Image)
        Me.cmd_Drucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Drucken.Name = "cmd_Drucken"
        Me.cmd_Drucken.Size = New System.Drawing.Size(139, 22)
        Me.cmd_Drucken.Text = "Kassenbeleg Drucken"
        Me.cmd_Drucken.EvrovanImageKey = "Drucken"
        '
        'lbl_Selektierte_Summe
        '
        Me.lbl_Selektierte_Summe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte_Summe.Name = "lbl_Selektierte_Summe"
        Me.lbl_Selektierte_Summe.Size = New System.Drawing.Size(28, 22)
        Me.lbl_Selektierte_Summe.Text = "0,00"
        '
        'lbl_Selektierte
        '
        Me.lbl_Selektierte.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte.Name = "lbl_Selektierte"
        Me.lbl_Selektierte.Size = New System.Drawing.Size(101, 22)
        Me.lbl_Selektierte.Text = "Summe selektiert:"
        '
        'ArtikelDetailsKasse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(773, 462)
        Me.Controls.Add(Me.grp_Kassenbelege)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Name = "ArtikelDetailsKasse"
        Me.Text = "ArtikelDeatailsVerarb"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.grp_Kassenbelege.ResumeLayout(False)
        CType(Me.grdKassenbelege, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavKasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavKasse.ResumeLayout(False)
        Me.bNavKasse.PerformLayout()
        CType(Me.bsKasse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents grp_Kassenbelege As System.Windows.Forms.GroupBox
    Friend WithEvents grdKassenbelege As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavKasse As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsKasse As System.Windows.Forms.BindingSource
    Friend WithEvents cmd_Drucken As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents SummenKasse As Quatero.Controls.DataGridViewFooter
    Friend WithEvents lbl_Selektierte_Summe As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbl_Selektierte As System.Windows.Forms.ToolStripLabel
End Class
