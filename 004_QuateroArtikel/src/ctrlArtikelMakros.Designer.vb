<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrlArtikelMakros
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.bnavMakro = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnMakro10 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro09 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro08 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro07 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro06 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro05 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro04 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro03 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro02 = New Quatero.Controls.EvrovanButton()
        Me.btnMakro01 = New Quatero.Controls.EvrovanButton()
        Me.grdMakroKopf = New Quatero.Controls.EvrovanDataGridView()
        Me.grdMakroElemente = New Quatero.Controls.EvrovanDataGridView()
        Me.Zeilennummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Text1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Text2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Brutto = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.splitMakro = New Quatero.Controls.EvrovanSplitContainer()
        Me.Anzeige = New Quatero.Controls.EvrovanGroupBox()
        Me.EigeneAnzeigen = New Quatero.Controls.EvrovanRadioButton()
        Me.AlleAnzeigen = New Quatero.Controls.EvrovanRadioButton()
        Me.Bs_Makro = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpMakro = New System.Windows.Forms.GroupBox()
        CType(Me.bnavMakro, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bnavMakro.SuspendLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.grdMakroKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdMakroElemente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splitMakro.Panel1.SuspendLayout()
        Me.splitMakro.Panel2.SuspendLayout()
        Me.splitMakro.SuspendLayout()
        Me.Anzeige.SuspendLayout()
        CType(Me.Bs_Makro, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMakro.SuspendLayout()
        Me.SuspendLayout()
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 20)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'bnavMakro
        '
        Me.bnavMakro.AddNewItem = Nothing
        Me.bnavMakro.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bnavMakro.AutoSize = False
        Me.bnavMakro.CountItem = Me.ToolStripLabel1
        Me.bnavMakro.CountItemFormat = "{0} Sätze"
        Me.bnavMakro.DeleteItem = Nothing
        Me.bnavMakro.Dock = System.Windows.Forms.DockStyle.None
        Me.bnavMakro.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bnavMakro.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bnavMakro.Location = New System.Drawing.Point(3, 283)
        Me.bnavMakro.MoveFirstItem = Nothing
        Me.bnavMakro.MoveLastItem = Nothing
        Me.bnavMakro.MoveNextItem = Nothing
        Me.bnavMakro.MovePreviousItem = Nothing
        Me.bnavMakro.Name = "bnavMakro"
        Me.bnavMakro.PositionItem = Nothing
        Me.bnavMakro.Size = New System.Drawing.Size(167, 23)
        Me.bnavMakro.TabIndex = 39
        Me.bnavMakro.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 20)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 23)
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(3, 283)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(341, 23)
        Me.bNavArtikel.TabIndex = 38
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 23)
        '
        'btnMakro10
        '
        Me.btnMakro10.Location = New System.Drawing.Point(492, 19)
        Me.btnMakro10.Name = "btnMakro10"
        Me.btnMakro10.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro10.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro10.EvrovanClickOnEnter = False
        Me.btnMakro10.EvrovanImageKey = Nothing
        Me.btnMakro10.TabIndex = 37
        Me.btnMakro10.Text = "10"
        Me.btnMakro10.UseVisualStyleBackColor = True
        '
        'btnMakro09
        '
        Me.btnMakro09.Location = New System.Drawing.Point(438, 19)
        Me.btnMakro09.Name = "btnMakro09"
        Me.btnMakro09.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro09.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro09.EvrovanClickOnEnter = False
        Me.btnMakro09.EvrovanImageKey = Nothing
        Me.btnMakro09.TabIndex = 36
        Me.btnMakro09.Text = "09"
        Me.btnMakro09.UseVisualStyleBackColor = True
        '
        'btnMakro08
        '
        Me.btnMakro08.Location = New System.Drawing.Point(384, 19)
        Me.btnMakro08.Name = "btnMakro08"
        Me.btnMakro08.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro08.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro08.EvrovanClickOnEnter = False
        Me.btnMakro08.EvrovanImageKey = Nothing
        Me.btnMakro08.TabIndex = 35
        Me.btnMakro08.Text = "08"
        Me.btnMakro08.UseVisualStyleBackColor = True
        '
        'btnMakro07
        '
        Me.btnMakro07.Location = New System.Drawing.Point(330, 19)
        Me.btnMakro07.Name = "btnMakro07"
        Me.btnMakro07.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro07.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro07.EvrovanClickOnEnter = False
        Me.btnMakro07.EvrovanImageKey = Nothing
        Me.btnMakro07.TabIndex = 34
        Me.btnMakro07.Text = "07"
        Me.btnMakro07.UseVisualStyleBackColor = True
        '
        'btnMakro06
        '
        Me.btnMakro06.Location = New System.Drawing.Point(276, 19)
        Me.btnMakro06.Name = "btnMakro06"
        Me.btnMakro06.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro06.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro06.EvrovanClickOnEnter = False
        Me.btnMakro06.EvrovanImageKey = Nothing
        Me.btnMakro06.TabIndex = 33
        Me.btnMakro06.Text = "06"
        Me.btnMakro06.UseVisualStyleBackColor = True
        '
        'btnMakro05
        '
        Me.btnMakro05.Location = New System.Drawing.Point(222, 19)
        Me.btnMakro05.Name = "btnMakro05"
        Me.btnMakro05.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro05.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro05.EvrovanClickOnEnter = False
        Me.btnMakro05.EvrovanImageKey = Nothing
        Me.btnMakro05.TabIndex = 32
        Me.btnMakro05.Text = "05"
        Me.btnMakro05.UseVisualStyleBackColor = True
        '
        'btnMakro04
        '
        Me.btnMakro04.Location = New System.Drawing.Point(168, 19)
        Me.btnMakro04.Name = "btnMakro04"
        Me.btnMakro04.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro04.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro04.EvrovanClickOnEnter = False
        Me.btnMakro04.EvrovanImageKey = Nothing
        Me.btnMakro04.TabIndex = 31
        Me.btnMakro04.Text = "04"
        Me.btnMakro04.UseVisualStyleBackColor = True
        '
        'btnMakro03
        '
        Me.btnMakro03.Location = New System.Drawing.Point(114, 19)
        Me.btnMakro03.Name = "btnMakro03"
        Me.btnMakro03.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro03.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro03.EvrovanClickOnEnter = False
        Me.btnMakro03.EvrovanImageKey = Nothing
        Me.btnMakro03.TabIndex = 30
        Me.btnMakro03.Text = "03"
        Me.btnMakro03.UseVisualStyleBackColor = True
        '
        'btnMakro02
        '
        Me.btnMakro02.Location = New System.Drawing.Point(60, 19)
        Me.btnMakro02.Name = "btnMakro02"
        Me.btnMakro02.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro02.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro02.EvrovanClickOnEnter = False
        Me.btnMakro02.EvrovanImageKey = Nothing
        Me.btnMakro02.TabIndex = 29
        Me.btnMakro02.Text = "02"
        Me.btnMakro02.UseVisualStyleBackColor = True
        '
        'btnMakro01
        '
        Me.btnMakro01.Location = New System.Drawing.Point(6, 19)
        Me.btnMakro01.Name = "btnMakro01"
        Me.btnMakro01.Size = New System.Drawing.Size(40, 33)
        Me.btnMakro01.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnMakro01.EvrovanClickOnEnter = False
        Me.btnMakro01.EvrovanImageKey = Nothing
        Me.btnMakro01.TabIndex = 28
        Me.btnMakro01.Text = "01"
        Me.btnMakro01.UseVisualStyleBackColor = True
        '
        'grdMakroKopf
        '
        Me.grdMakroKopf.AllowUserToAddRows = False
        Me.grdMakroKopf.AllowUserToDeleteRows = False
        Me.grdMakroKopf.AllowUserToResizeRows = False
        Me.grdMakroKopf.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMakroKopf.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdMakroKopf.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdMakroKopf.Location = New System.Drawing.Point(3, 39)
        Me.grdMakroKopf.Name = "grdMakroKopf"
        Me.grdMakroKopf.RowHeadersVisible = False
        Me.grdMakroKopf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMakroKopf.ShowCellToolTips = False
        Me.grdMakroKopf.Size = New System.Drawing.Size(167, 241)
        Me.grdMakroKopf.EvrovanDGVColsNotInvisible = Nothing
        Me.grdMakroKopf.EvrovanDGVEditColumns = Nothing
        Me.grdMakroKopf.EvrovanDGVRegistryKey = ""
        Me.grdMakroKopf.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdMakroKopf.EvrovanDGVStyle = True
        Me.grdMakroKopf.TabIndex = 27
        '
        'grdMakroElemente
        '
        Me.grdMakroElemente.AllowUserToAddRows = False
        Me.grdMakroElemente.AllowUserToDeleteRows = False
        Me.grdMakroElemente.AllowUserToResizeRows = False
        Me.grdMakroElemente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdMakroElemente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdMakroElemente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Zeilennummer, Me.Menge, Me.Text1, Me.Text2, Me.Brutto, Me.Nummer})
        Me.grdMakroElemente.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdMakroElemente.Location = New System.Drawing.Point(3, 3)
        Me.grdMakroElemente.Name = "grdMakroElemente"
        Me.grdMakroElemente.RowHeadersVisible = False
        Me.grdMakroElemente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdMakroElemente.ShowCellToolTips = False
        Me.grdMakroElemente.Size = New System.Drawing.Size(341, 277)
        Me.grdMakroElemente.EvrovanDGVColsNotInvisible = Nothing
        Me.grdMakroElemente.EvrovanDGVEditColumns = Nothing
        Me.grdMakroElemente.EvrovanDGVRegistryKey = ""
        Me.grdMakroElemente.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdMakroElemente.EvrovanDGVStyle = True
        Me.grdMakroElemente.TabIndex = 26
        '
        'Zeilennummer
        '
        Me.Zeilennummer.DataPropertyName = "Zeilennummer"
        Me.Zeilennummer.FillWeight = 20.0!
        Me.Zeilennummer.HeaderText = "Nr"
        Me.Zeilennummer.Name = "Zeilennummer"
        Me.Zeilennummer.Width = 40
        '
        'Menge
        '
        Me.Menge.DataPropertyName = "Menge"
        Me.Menge.FillWeight = 30.0!
        Me.Menge.HeaderText = "Stk."
        Me.Menge.Name = "Menge"
        Me.Menge.Width = 30
        '
        'Text1
        '
        Me.Text1.DataPropertyName = "Text1"
        Me.Text1.FillWeight = 90.0!
        Me.Text1.HeaderText = "Text1"
        Me.Text1.Name = "Text1"
        '
        'Text2
        '
        Me.Text2.DataPropertyName = "Text2"
        Me.Text2.FillWeight = 90.0!
        Me.Text2.HeaderText = "Text2"
        Me.Text2.Name = "Text2"
        '
        'Brutto
        '
        Me.Brutto.DataPropertyName = "Brutto"
        Me.Brutto.HeaderText = "Brutto"
        Me.Brutto.Name = "Brutto"
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Visible = False
        '
        'splitMakro
        '
        Me.splitMakro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splitMakro.Location = New System.Drawing.Point(6, 58)
        Me.splitMakro.Name = "splitMakro"
        '
        'splitMakro.Panel1
        '
        Me.splitMakro.Panel1.Controls.Add(Me.Anzeige)
        Me.splitMakro.Panel1.Controls.Add(Me.grdMakroKopf)
        Me.splitMakro.Panel1.Controls.Add(Me.bnavMakro)
        '
        'splitMakro.Panel2
        '
        Me.splitMakro.Panel2.Controls.Add(Me.grdMakroElemente)
        Me.splitMakro.Panel2.Controls.Add(Me.bNavArtikel)
        Me.splitMakro.Size = New System.Drawing.Size(524, 306)
        Me.splitMakro.SplitterDistance = 173
        Me.splitMakro.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.splitMakro.EvrovanSCPanel2MinSize = 25
        Me.splitMakro.EvrovanSCSplitterRegistryKey = "ctrlArtikelMakro"
        Me.splitMakro.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.splitMakro.EvrovanSplitterLineEnabled = True
        Me.splitMakro.TabIndex = 40
        '
        'Anzeige
        '
        Me.Anzeige.Controls.Add(Me.EigeneAnzeigen)
        Me.Anzeige.Controls.Add(Me.AlleAnzeigen)
        Me.Anzeige.Location = New System.Drawing.Point(3, 3)
        Me.Anzeige.Name = "Anzeige"
        Me.Anzeige.Size = New System.Drawing.Size(169, 32)
        Me.Anzeige.TabIndex = 40
        Me.Anzeige.TabStop = False
        '
        'EigeneAnzeigen
        '
        Me.EigeneAnzeigen.AutoSize = True
        Me.EigeneAnzeigen.Location = New System.Drawing.Point(6, 13)
        Me.EigeneAnzeigen.Name = "EigeneAnzeigen"
        Me.EigeneAnzeigen.Size = New System.Drawing.Size(58, 17)
        Me.EigeneAnzeigen.EvrovanRadionButtonValue = 2
        Me.EigeneAnzeigen.TabIndex = 1
        Me.EigeneAnzeigen.TabStop = True
        Me.EigeneAnzeigen.Text = "Eigene"
        Me.EigeneAnzeigen.UseVisualStyleBackColor = True
        '
        'AlleAnzeigen
        '
        Me.AlleAnzeigen.AutoSize = True
        Me.AlleAnzeigen.Location = New System.Drawing.Point(103, 13)
        Me.AlleAnzeigen.Name = "AlleAnzeigen"
        Me.AlleAnzeigen.Size = New System.Drawing.Size(42, 17)
        Me.AlleAnzeigen.EvrovanRadionButtonValue = 1
        Me.AlleAnzeigen.TabIndex = 0
        Me.AlleAnzeigen.TabStop = True
        Me.AlleAnzeigen.Text = "Alle"
        Me.AlleAnzeigen.UseVisualStyleBackColor = True
        '
        'grpMakro
        '
        Me.grpMakro.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpMakro.Controls.Add(Me.btnMakro07)
        Me.grpMakro.Controls.Add(Me.splitMakro)
        Me.grpMakro.Controls.Add(Me.btnMakro01)
        Me.grpMakro.Controls.Add(Me.btnMakro10)
        Me.grpMakro.Controls.Add(Me.btnMakro02)
        Me.grpMakro.Controls.Add(Me.btnMakro09)
        Me.grpMakro.Controls.Add(Me.btnMakro03)
        Me.grpMakro.Controls.Add(Me.btnMakro08)
        Me.grpMakro.Controls.Add(Me.btnMakro04)
        Me.grpMakro.Controls.Add(Me.btnMakro05)
        Me.grpMakro.Controls.Add(Me.btnMakro06)
        Me.grpMakro.Location = New System.Drawing.Point(3, 3)
        Me.grpMakro.Name = "grpMakro"
        Me.grpMakro.Size = New System.Drawing.Size(536, 364)
        Me.grpMakro.TabIndex = 41
        Me.grpMakro.TabStop = False
        Me.grpMakro.Text = "Makro"
        '
        'ctrlArtikelMakros
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpMakro)
        Me.Name = "ctrlArtikelMakros"
        Me.Size = New System.Drawing.Size(546, 370)
        CType(Me.bnavMakro, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bnavMakro.ResumeLayout(False)
        Me.bnavMakro.PerformLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.grdMakroKopf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdMakroElemente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splitMakro.Panel1.ResumeLayout(False)
        Me.splitMakro.Panel2.ResumeLayout(False)
        Me.splitMakro.ResumeLayout(False)
        Me.Anzeige.ResumeLayout(False)
        Me.Anzeige.PerformLayout()
        CType(Me.Bs_Makro, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMakro.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bnavMakro As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMakro10 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro09 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro08 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro07 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro06 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro05 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro04 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro03 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro02 As Quatero.Controls.EvrovanButton
    Friend WithEvents btnMakro01 As Quatero.Controls.EvrovanButton
    Friend WithEvents grdMakroKopf As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdMakroElemente As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents splitMakro As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents Bs_Makro As System.Windows.Forms.BindingSource
    Friend WithEvents Anzeige As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EigeneAnzeigen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents AlleAnzeigen As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents grpMakro As System.Windows.Forms.GroupBox
    Friend WithEvents Zeilennummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Text1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Text2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Brutto As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
