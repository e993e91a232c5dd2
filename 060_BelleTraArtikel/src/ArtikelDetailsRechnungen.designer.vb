<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailsRechnungen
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ArtikelDetailsRechnungen))
        Dim BelletraDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim BelletraDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim BelletraDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim BelletraDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim BelletraDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim BelletraDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.btnPrev = New Quatero.Controls.EvrovanButton
        Me.btnNext = New Quatero.Controls.EvrovanButton
        Me.grp_Rechnungen = New System.Windows.Forms.GroupBox
        Me.SummenRechnung = New Quatero.Controls.DataGridViewFooter
        Me.grdRechnungen = New Quatero.Controls.EvrovanDataGridView
        Me.grpOptionen = New System.Windows.Forms.GroupBox
        Me.chkNurRechnungen = New System.Windows.Forms.CheckBox
        Me.chkMitRemissioen = New System.Windows.Forms.CheckBox
        Me.bNavRechnungen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.cmd_OpenRechnung = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.cmd_Vorschau = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.cmd_Drucken = New Quatero.Controls.EvrovanSmallToolStripButton
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsRechnungen = New System.Windows.Forms.BindingSource(Me.components)
        Me.lbl_Selektierte_Summe = New System.Windows.Forms.ToolStripLabel
        Me.lbl_Selektierte = New System.Windows.Forms.ToolStripLabel
        Me.grp_Rechnungen.SuspendLayout()
        CType(Me.grdRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOptionen.SuspendLayout()
        CType(Me.bNavRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavRechnungen.SuspendLayout()
        CType(Me.bsRechnungen, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnPrev.Location = New System.Drawing.Point(783, 572)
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
        Me.btnNext.Location = New System.Drawing.Point(813, 572)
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
        'grp_Rechnungen
        '
        Me.grp_Rechnungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grp_Rechnungen.Controls.Add(Me.SummenRechnung)
        Me.grp_Rechnungen.Controls.Add(Me.grpOptionen)
        Me.grp_Rechnungen.Controls.Add(Me.grdRechnungen)
        Me.grp_Rechnungen.Controls.Add(Me.bNavRechnungen)
        Me.grp_Rechnungen.Location = New System.Drawing.Point(12, 12)
        Me.grp_Rechnungen.Name = "grp_Rechnungen"
        Me.grp_Rechnungen.Size = New System.Drawing.Size(825, 554)
        Me.grp_Rechnungen.TabIndex = 55
        Me.grp_Rechnungen.TabStop = False
        Me.grp_Rechnungen.Text = "Faktura Vorgänge"
        '
        'SummenRechnung
        '
        Me.SummenRechnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SummenRechnung.BackColor = System.Drawing.Color.Transparent
        Me.SummenRechnung.Location = New System.Drawing.Point(6, 430)
        Me.SummenRechnung.Name = "SummenRechnung"
        Me.SummenRechnung.ReferedDataGridView = Me.grdRechnungen
        Me.SummenRechnung.Size = New System.Drawing.Size(813, 25)
        Me.SummenRechnung.SummenLabelText = "Summe"
        Me.SummenRechnung.SummenLabelVisible = False
        Me.SummenRechnung.SummenLabelWidht = 44
        Me.SummenRechnung.TabIndex = 62
        '
        'grdRechnungen
        '
        Me.grdRechnungen.AllowUserToAddRows = False
        Me.grdRechnungen.AllowUserToDeleteRows = False
        Me.grdRechnungen.AllowUserToOrderColumns = True
        Me.grdRechnungen.AllowUserToResizeRows = False
        Me.grdRechnungen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdRechnungen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdRechnungen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdRechnungen.Location = New System.Drawing.Point(6, 19)
        Me.grdRechnungen.Name = "grdRechnungen"
        Me.grdRechnungen.ReadOnly = True
        Me.grdRechnungen.RowHeadersVisible = False
        Me.grdRechnungen.RowHeadersWidth = 44
        Me.grdRechnungen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdRechnungen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdRechnungen.Size = New System.Drawing.Size(813, 409)
        Me.grdRechnungen.TabIndex = 55
        Me.grdRechnungen.EvrovanDGVColsNotInvisible = Nothing
        BelletraDataGridViewDefaultColumn1.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn1.Name = "colLinkID"
        BelletraDataGridViewDefaultColumn1.Visible = False
        BelletraDataGridViewDefaultColumn2.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn2.Name = "colBezeichnung"
        BelletraDataGridViewDefaultColumn2.Width = 125
        BelletraDataGridViewDefaultColumn3.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn3.Name = "colHyperlink"
        BelletraDataGridViewDefaultColumn3.Width = 300
        BelletraDataGridViewDefaultColumn4.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn4.Name = "colBtnAufruf"
        BelletraDataGridViewDefaultColumn4.Width = 46
        BelletraDataGridViewDefaultColumn5.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn5.Name = "colButtonAuswahl"
        BelletraDataGridViewDefaultColumn5.Width = 28
        BelletraDataGridViewDefaultColumn6.DisplayIndex = 0
        BelletraDataGridViewDefaultColumn6.Name = "colButtonAuswahlFolder"
        BelletraDataGridViewDefaultColumn6.Width = 28
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn1)
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn2)
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn3)
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn4)
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn5)
        Me.grdRechnungen.EvrovanDGVDefaultColumns.Add(BelletraDataGridViewDefaultColumn6)
        Me.grdRechnungen.EvrovanDGVEditColumns = Nothing
        Me.grdRechnungen.EvrovanDGVRegistryKey = "ArtikelDetailsRechnungen_grdRechnungen_1"
        Me.grdRechnungen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdRechnungen.EvrovanEnableSystemContextMenu = False
        '
        'grpOptionen
        '
        Me.grpOptionen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpOptionen.Controls.Add(Me.chkNurRechnungen)
        Me.grpOptionen.Controls.Add(Me.chkMitRemissioen)
        Me.grpOptionen.Location = New System.Drawing.Point(6, 503)
        Me.grpOptionen.Name = "grpOptionen"
        Me.grpOptionen.Size = New System.Drawing.Size(519, 45)
        Me.grpOptionen.TabIndex = 61
        Me.grpOptionen.TabStop = False
        Me.grpOptionen.Text = "Optionen"
        '
        'chkNurRechnungen
        '
        Me.chkNurRechnungen.AutoSize = True
        Me.chkNurRechnungen.Location = New System.Drawing.Point(263, 19)
        Me.chkNurRechnungen.Name = "chkNurRechnungen"
        Me.chkNurRechnungen.Size = New System.Drawing.Size(255, 17)
        Me.chkNurRechnungen.TabIndex = 61
        Me.chkNurRechnungen.Text = "Nur Rechnungs, Gutschrift- und Stornovorgänge"
        Me.ToolTip1.SetToolTip(Me.chkNurRechnungen, "Zeigt nur die Rechnungs- / Gutschrift- / Stornovorgänge aus dem Faktura-Programmt" & _
                "eil an")
        Me.chkNurRechnungen.UseVisualStyleBackColor = True
        '
        'chkMitRemissioen
        '
        Me.chkMitRemissioen.AutoSize = True
        Me.chkMitRemissioen.Location = New System.Drawing.Point(31, 19)
        Me.chkMitRemissioen.Name = "chkMitRemissioen"
        Me.chkMitRemissioen.Size = New System.Drawing.Size(198, 17)
        Me.chkMitRemissioen.TabIndex = 60
        Me.chkMitRemissioen.Text = "Auch Remissionsvorgänge anzeigen"
        Me.ToolTip1.SetToolTip(Me.chkMitRemissioen, "Zeigt zusätzlich die Remissionsvorgänge aus dem Faktura-Programmteil an")
        Me.chkMitRemissioen.UseVisualStyleBackColor = True
        '
        'bNavRechnungen
        '
        Me.bNavRechnungen.AddNewItem = Nothing
        Me.bNavRechnungen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavRechnungen.AutoSize = False
        Me.bNavRechnungen.CountItem = Me.BindingNavigatorCountItem
        Me.bNavRechnungen.CountItemFormat = "{0} Sätze"
        Me.bNavRechnungen.DeleteItem = Nothing
        Me.bNavRechnungen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavRechnungen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavRechnungen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.cmd_OpenRechnung, Me.cmd_Vorschau, Me.cmd_Drucken, Me.lbl_Selektierte_Summe, Me.lbl_Selektierte})
        Me.bNavRechnungen.Location = New System.Drawing.Point(6, 458)
        Me.bNavRechnungen.MoveFirstItem = Nothing
        Me.bNavRechnungen.MoveLastItem = Nothing
        Me.bNavRechnungen.MoveNextItem = Nothing
        Me.bNavRechnungen.MovePreviousItem = Nothing
        Me.bNavRechnungen.Name = "bNavRechnungen"
        Me.bNavRechnungen.PositionItem = Nothing
        Me.bNavRechnungen.Size = New System.Drawing.Size(813, 33)
        Me.bNavRechnungen.TabIndex = 57
        Me.bNavRechnungen.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 30)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'cmd_OpenRechnung
        '
        Me.cmd_OpenRechnung.Image = CType(resources.GetObject("cmd_OpenRechnung.Image"), System.Drawing.Image)
        Me.cmd_OpenRechnung.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_OpenRechnung.Name = "cmd_OpenRechnung"
        Me.cmd_OpenRechnung.Size = New System.Drawing.Size(131, 30)
        Me.cmd_OpenRechnung.Text = "Rechnung anzeigen"
        Me.cmd_OpenRechnung.EvrovanImageKey = "Bearbeiten"
        '
        'cmd_Vorschau
        '
        Me.cmd_Vorschau.Image = CType(resources.GetObject("cmd_Vorschau.Image"), System.Drawing.Image)
        Me.cmd_Vorschau.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Vorschau.Name = "cmd_Vorschau"
        Me.cmd_Vorschau.Size = New System.Drawing.Size(75, 30)
        Me.cmd_Vorschau.Text = "Vorschau"
        Me.cmd_Vorschau.EvrovanImageKey = "Vorschau"
        '
        'cmd_Drucken
        '
        Me.cmd_Drucken.Image = CType(resources.GetObject("cmd_Drucken.Image"), System.Drawing.Image)
        Me.cmd_Drucken.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmd_Drucken.Name = "cmd_Drucken"
        Me.cmd_Drucken.Size = New System.Drawing.Size(127, 30)
        Me.cmd_Drucken.Text = "Rechnung drucken"
        Me.cmd_Drucken.EvrovanImageKey = "Drucken"
        '
        'lbl_Selektierte_Summe
        '
        Me.lbl_Selektierte_Summe.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte_Summe.Name = "lbl_Selektierte_Summe"
        Me.lbl_Selektierte_Summe.Size = New System.Drawing.Size(28, 30)
        Me.lbl_Selektierte_Summe.Text = "0,00"
        '
        'lbl_Selektierte
        '
        Me.lbl_Selektierte.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_Selektierte.Name = "lbl_Selektierte"
        Me.lbl_Selektierte.Size = New System.Drawing.Size(107, 30)
        Me.lbl_Selektierte.Text = "Summe selektierte:"
        '
        'ArtikelDetailsRechnungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 608)
        Me.Controls.Add(Me.grp_Rechnungen)
        Me.Controls.Add(Me.btnPrev)
        Me.Controls.Add(Me.btnNext)
        Me.Name = "ArtikelDetailsRechnungen"
        Me.Text = "ArtikelDeatailsVerarb"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -15
        Me.grp_Rechnungen.ResumeLayout(False)
        CType(Me.grdRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOptionen.ResumeLayout(False)
        Me.grpOptionen.PerformLayout()
        CType(Me.bNavRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavRechnungen.ResumeLayout(False)
        Me.bNavRechnungen.PerformLayout()
        CType(Me.bsRechnungen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents grp_Rechnungen As System.Windows.Forms.GroupBox
    Friend WithEvents grdRechnungen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavRechnungen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsRechnungen As System.Windows.Forms.BindingSource
    Friend WithEvents cmd_Drucken As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmd_OpenRechnung As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grpOptionen As System.Windows.Forms.GroupBox
    Friend WithEvents chkMitRemissioen As System.Windows.Forms.CheckBox
    Friend WithEvents chkNurRechnungen As System.Windows.Forms.CheckBox
    Friend WithEvents SummenRechnung As Quatero.Controls.DataGridViewFooter
    Friend WithEvents cmd_Vorschau As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents lbl_Selektierte_Summe As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lbl_Selektierte As System.Windows.Forms.ToolStripLabel
End Class
