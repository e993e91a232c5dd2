<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KontoÜberwBuchtexte
    Inherits VorgabeForm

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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KontoÜberwBuchtexte))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnPlatzhalterDebi = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalterKredi = New Quatero.Controls.EvrovanButton()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bNavBuchtexte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdBuchungstexte = New Quatero.Controls.EvrovanDataGridView()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorDeleteItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BindingNavigatorAddNewItem = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bNavBuchtexte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBuchtexte.SuspendLayout()
        CType(Me.grdBuchungstexte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.btnPlatzhalterDebi)
        Me.GroupBox2.Controls.Add(Me.btnPlatzhalterKredi)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(599, 80)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Rechnung Buchungstexte"
        '
        'btnPlatzhalterDebi
        '
        Me.btnPlatzhalterDebi.Location = New System.Drawing.Point(387, 17)
        Me.btnPlatzhalterDebi.Name = "btnPlatzhalterDebi"
        Me.btnPlatzhalterDebi.Size = New System.Drawing.Size(129, 23)
        Me.btnPlatzhalterDebi.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnPlatzhalterDebi.EvrovanClickOnEnter = False
        Me.btnPlatzhalterDebi.EvrovanImageKey = Nothing
        Me.btnPlatzhalterDebi.TabIndex = 19
        Me.btnPlatzhalterDebi.Text = "Debitoren Platzhalter..."
        Me.btnPlatzhalterDebi.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterKredi
        '
        Me.btnPlatzhalterKredi.Location = New System.Drawing.Point(387, 43)
        Me.btnPlatzhalterKredi.Name = "btnPlatzhalterKredi"
        Me.btnPlatzhalterKredi.Size = New System.Drawing.Size(129, 23)
        Me.btnPlatzhalterKredi.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnPlatzhalterKredi.EvrovanClickOnEnter = False
        Me.btnPlatzhalterKredi.EvrovanImageKey = Nothing
        Me.btnPlatzhalterKredi.TabIndex = 18
        Me.btnPlatzhalterKredi.Text = "Kreditoren Platzhalter..."
        Me.btnPlatzhalterKredi.UseVisualStyleBackColor = True
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(86, 46)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(295, 20)
        Me.VorgabeTextBox2.TabIndex = 3
        Me.VorgabeTextBox2.VorgabeDefaultValue = "Kreditor [GutschriftFlag]: [RechnungNr], [Suchname]"
        Me.VorgabeTextBox2.VorgabeInfoText = "Der Text mit den Platzhaltern die beim ausbuchen eines Kreditors in das Konto ein" & _
            "getragen wird."
        Me.VorgabeTextBox2.VorgabeKey = "KB_KreditorenText"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.user
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(86, 20)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(295, 20)
        Me.VorgabeTextBox1.TabIndex = 2
        Me.VorgabeTextBox1.VorgabeDefaultValue = "Debitor [GutschriftFlag]: [RechnungNr], [Suchname]"
        Me.VorgabeTextBox1.VorgabeInfoText = "Der Text mit den Platzhaltern die beim ausbuchen eines Debitors in das Konto eing" & _
            "etragen wird."
        Me.VorgabeTextBox1.VorgabeKey = "KB_DebitorenText"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.user
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "Kreditortext"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 23)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Debitortext"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.bNavBuchtexte)
        Me.GroupBox3.Controls.Add(Me.grdBuchungstexte)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(599, 315)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Standard Buchungstexte"
        '
        'bNavBuchtexte
        '
        Me.bNavBuchtexte.AddNewItem = Me.BindingNavigatorAddNewItem
        Me.bNavBuchtexte.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBuchtexte.CountItemFormat = "{0} Sätze"
        Me.bNavBuchtexte.DeleteItem = Me.BindingNavigatorDeleteItem
        Me.bNavBuchtexte.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.bNavBuchtexte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBuchtexte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.BindingNavigatorAddNewItem, Me.BindingNavigatorDeleteItem})
        Me.bNavBuchtexte.Location = New System.Drawing.Point(3, 287)
        Me.bNavBuchtexte.MoveFirstItem = Nothing
        Me.bNavBuchtexte.MoveLastItem = Nothing
        Me.bNavBuchtexte.MoveNextItem = Nothing
        Me.bNavBuchtexte.MovePreviousItem = Nothing
        Me.bNavBuchtexte.Name = "bNavBuchtexte"
        Me.bNavBuchtexte.PositionItem = Nothing
        Me.bNavBuchtexte.Size = New System.Drawing.Size(593, 25)
        Me.bNavBuchtexte.TabIndex = 3
        Me.bNavBuchtexte.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(53, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'grdBuchungstexte
        '
        Me.grdBuchungstexte.AllowUserToDeleteRows = False
        Me.grdBuchungstexte.AllowUserToResizeRows = False
        Me.grdBuchungstexte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBuchungstexte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdBuchungstexte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBuchungstexte.Location = New System.Drawing.Point(6, 19)
        Me.grdBuchungstexte.Name = "grdBuchungstexte"
        Me.grdBuchungstexte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBuchungstexte.ShowCellToolTips = False
        Me.grdBuchungstexte.Size = New System.Drawing.Size(587, 265)
        Me.grdBuchungstexte.EvrovanAllowUsersToSortColumns = False
        Me.grdBuchungstexte.EvrovanDGVColsNotInvisible = New String() {"Nummer"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Buchungstext"
        EvrovanDataGridViewDefaultColumn2.Width = 250
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "UST"
        EvrovanDataGridViewDefaultColumn3.Width = 40
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "GegenKonto"
        EvrovanDataGridViewDefaultColumn4.Width = 70
        Me.grdBuchungstexte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdBuchungstexte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdBuchungstexte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdBuchungstexte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdBuchungstexte.EvrovanDGVEditColumns = Nothing
        Me.grdBuchungstexte.EvrovanDGVRegistryKey = "KonoüberwVorgabe_grdBuchungstexte"
        Me.grdBuchungstexte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBuchungstexte.EvrovanDGVStyle = True
        Me.grdBuchungstexte.TabIndex = 0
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
        'KontoÜberwBuchtexte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(623, 425)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "KontoÜberwBuchtexte"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.bNavBuchtexte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBuchtexte.ResumeLayout(False)
        Me.bNavBuchtexte.PerformLayout()
        CType(Me.grdBuchungstexte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdBuchungstexte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bNavBuchtexte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnPlatzhalterDebi As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPlatzhalterKredi As Quatero.Controls.EvrovanButton
    Friend WithEvents BindingNavigatorDeleteItem As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorAddNewItem As Quatero.Controls.EvrovanSmallToolStripButton

End Class
