<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsVerlagszusammenschlüsse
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsVerlagszusammenschlüsse))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.grpNeu = New System.Windows.Forms.GroupBox()
        Me.txtRabatt = New Quatero.Controls.EvrovanTextBox()
        Me.cmbVerlagsgruppe = New System.Windows.Forms.ComboBox()
        Me.txtPraefix = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdAdd = New Quatero.Controls.EvrovanButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnNext = New Quatero.Controls.EvrovanButton()
        Me.btnPrev = New Quatero.Controls.EvrovanButton()
        Me.btnEnabledStatus = New System.Windows.Forms.Button()
        Me.grdVerlagszusammanschlüsse = New System.Windows.Forms.DataGridView()
        Me.ISBNPräfix = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verlagszusammenschluss = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Auslieferung = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavVerlagszusammenschlüsse = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdLöschen = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bsVerlagszusammenschlüsseKopf = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox2.SuspendLayout()
        Me.grpNeu.SuspendLayout()
        CType(Me.grdVerlagszusammanschlüsse, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavVerlagszusammenschlüsse, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVerlagszusammenschlüsse.SuspendLayout()
        CType(Me.bsVerlagszusammenschlüsseKopf, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.grpNeu)
        Me.GroupBox2.Controls.Add(Me.btnNext)
        Me.GroupBox2.Controls.Add(Me.btnPrev)
        Me.GroupBox2.Controls.Add(Me.btnEnabledStatus)
        Me.GroupBox2.Controls.Add(Me.grdVerlagszusammanschlüsse)
        Me.GroupBox2.Controls.Add(Me.bNavVerlagszusammenschlüsse)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(766, 469)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Verlagszusammenschlüsse die diesem Lieferanten zugeordnet sind"
        '
        'grpNeu
        '
        Me.grpNeu.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.grpNeu.Controls.Add(Me.txtRabatt)
        Me.grpNeu.Controls.Add(Me.cmbVerlagsgruppe)
        Me.grpNeu.Controls.Add(Me.txtPraefix)
        Me.grpNeu.Controls.Add(Me.Label1)
        Me.grpNeu.Controls.Add(Me.cmdAdd)
        Me.grpNeu.Controls.Add(Me.Label4)
        Me.grpNeu.Controls.Add(Me.Label2)
        Me.grpNeu.Location = New System.Drawing.Point(7, 360)
        Me.grpNeu.Name = "grpNeu"
        Me.grpNeu.Size = New System.Drawing.Size(584, 103)
        Me.grpNeu.TabIndex = 41
        Me.grpNeu.TabStop = False
        Me.grpNeu.Text = "Neuen Eintrag hinzufügen"
        '
        'txtRabatt
        '
        Me.txtRabatt.Location = New System.Drawing.Point(522, 48)
        Me.txtRabatt.Name = "txtRabatt"
        Me.txtRabatt.Size = New System.Drawing.Size(56, 20)
        Me.txtRabatt.TabIndex = 39
        Me.txtRabatt.Text = "0,00"
        Me.txtRabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtRabatt.EvrovanDataBoundProzentBox = False
        Me.txtRabatt.EvrovanFormatEnabled = True
        Me.txtRabatt.EvrovanFormatString = "#,##0.00"
        Me.txtRabatt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRabatt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRabatt.EvrovanOnFocusTextSelected = False
        Me.txtRabatt.EvrovanProzentAusgabeAktivieren = True
        Me.txtRabatt.EvrovanProzentText = "0,00000"
        Me.txtRabatt.EvrovanSetDefaultValue = True
        Me.txtRabatt.EvrovanWinContextMenuEnabled = True
        '
        'cmbVerlagsgruppe
        '
        Me.cmbVerlagsgruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVerlagsgruppe.FormattingEnabled = True
        Me.cmbVerlagsgruppe.Location = New System.Drawing.Point(133, 45)
        Me.cmbVerlagsgruppe.Name = "cmbVerlagsgruppe"
        Me.cmbVerlagsgruppe.Size = New System.Drawing.Size(216, 21)
        Me.cmbVerlagsgruppe.TabIndex = 41
        '
        'txtPraefix
        '
        Me.txtPraefix.Location = New System.Drawing.Point(133, 19)
        Me.txtPraefix.Name = "txtPraefix"
        Me.txtPraefix.Size = New System.Drawing.Size(445, 20)
        Me.txtPraefix.TabIndex = 38
        Me.txtPraefix.EvrovanDataBoundProzentBox = False
        Me.txtPraefix.EvrovanFormatEnabled = False
        Me.txtPraefix.EvrovanFormatString = "#,##0.00"
        Me.txtPraefix.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPraefix.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPraefix.EvrovanOnFocusTextSelected = False
        Me.txtPraefix.EvrovanProzentAusgabeAktivieren = False
        Me.txtPraefix.EvrovanProzentText = "0,00000"
        Me.txtPraefix.EvrovanSetDefaultValue = True
        Me.txtPraefix.EvrovanWinContextMenuEnabled = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(137, 17)
        Me.Label1.TabIndex = 40
        Me.Label1.Text = "Präfix(e)..........................................."
        Me.ToolTip1.SetToolTip(Me.Label1, "Tragen Sie den Präfix des Lieferanten ein. Hat der Lieferant mehrere Präfixe, dan" & _
        "n können Sie diese mit "","" getrennt eingeben. Z. B. 978312,978313,978.... ")
        '
        'cmdAdd
        '
        Me.cmdAdd.BackColor = System.Drawing.Color.White
        Me.cmdAdd.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAdd.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAdd.ForeColor = System.Drawing.Color.Black
        Me.cmdAdd.Location = New System.Drawing.Point(259, 72)
        Me.cmdAdd.Name = "cmdAdd"
        Me.cmdAdd.Size = New System.Drawing.Size(90, 23)
        Me.cmdAdd.TabIndex = 42
        Me.cmdAdd.Text = "Speichern"
        Me.cmdAdd.TextColor = System.Drawing.Color.Black
        Me.cmdAdd.UseVisualStyleBackColor = False
        Me.cmdAdd.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.cmdAdd.Belletra_BorderColor = System.Drawing.Color.Black
        Me.cmdAdd.Belletra_BorderRadius = 0
        Me.cmdAdd.Belletra_BorderSize = 1
        Me.cmdAdd.Belletra_UseCustomFlatDesign = False
        Me.cmdAdd.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdAdd.EvrovanClickOnEnter = False
        Me.cmdAdd.EvrovanImageKey = "speichern"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(462, 51)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 17)
        Me.Label4.TabIndex = 46
        Me.Label4.Text = "Rabatt..............."
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(137, 17)
        Me.Label2.TabIndex = 43
        Me.Label2.Text = "Verlagsgruppe................................."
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
        Me.btnNext.Location = New System.Drawing.Point(734, 440)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnNext.Size = New System.Drawing.Size(24, 22)
        Me.btnNext.TabIndex = 30
        Me.btnNext.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnNext, "Weiter")
        Me.btnNext.UseVisualStyleBackColor = False
        Me.btnNext.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnNext.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnNext.Belletra_BorderRadius = 0
        Me.btnNext.Belletra_BorderSize = 1
        Me.btnNext.Belletra_UseCustomFlatDesign = False
        Me.btnNext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNext.EvrovanClickOnEnter = False
        Me.btnNext.EvrovanImageKey = "PfeilRechts"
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
        Me.btnPrev.Location = New System.Drawing.Point(704, 440)
        Me.btnPrev.Name = "btnPrev"
        Me.btnPrev.Padding = New System.Windows.Forms.Padding(0, 0, 2, 2)
        Me.btnPrev.Size = New System.Drawing.Size(24, 22)
        Me.btnPrev.TabIndex = 29
        Me.btnPrev.TextColor = System.Drawing.Color.Black
        Me.ToolTip1.SetToolTip(Me.btnPrev, "Zurück")
        Me.btnPrev.UseVisualStyleBackColor = False
        Me.btnPrev.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnPrev.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnPrev.Belletra_BorderRadius = 0
        Me.btnPrev.Belletra_BorderSize = 1
        Me.btnPrev.Belletra_UseCustomFlatDesign = False
        Me.btnPrev.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPrev.EvrovanClickOnEnter = False
        Me.btnPrev.EvrovanImageKey = "PfeilLinks"
        '
        'btnEnabledStatus
        '
        Me.btnEnabledStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnabledStatus.BackColor = System.Drawing.Color.White
        Me.btnEnabledStatus.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnEnabledStatus.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnEnabledStatus.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEnabledStatus.Location = New System.Drawing.Point(619, 440)
        Me.btnEnabledStatus.Name = "btnEnabledStatus"
        Me.btnEnabledStatus.Size = New System.Drawing.Size(75, 22)
        Me.btnEnabledStatus.TabIndex = 37
        Me.btnEnabledStatus.Text = "HilfButton"
        Me.btnEnabledStatus.UseVisualStyleBackColor = False
        Me.btnEnabledStatus.Visible = False
        '
        'grdVerlagszusammanschlüsse
        '
        Me.grdVerlagszusammanschlüsse.AllowUserToAddRows = False
        Me.grdVerlagszusammanschlüsse.AllowUserToDeleteRows = False
        Me.grdVerlagszusammanschlüsse.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVerlagszusammanschlüsse.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdVerlagszusammanschlüsse.ColumnHeadersHeight = 34
        Me.grdVerlagszusammanschlüsse.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ISBNPräfix, Me.Verlagszusammenschluss, Me.Auslieferung, Me.Rabatt})
        Me.grdVerlagszusammanschlüsse.Location = New System.Drawing.Point(7, 19)
        Me.grdVerlagszusammanschlüsse.MultiSelect = False
        Me.grdVerlagszusammanschlüsse.Name = "grdVerlagszusammanschlüsse"
        Me.grdVerlagszusammanschlüsse.RowHeadersWidth = 62
        Me.grdVerlagszusammanschlüsse.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.grdVerlagszusammanschlüsse.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVerlagszusammanschlüsse.Size = New System.Drawing.Size(751, 309)
        Me.grdVerlagszusammanschlüsse.TabIndex = 31
        '
        'ISBNPräfix
        '
        Me.ISBNPräfix.DataPropertyName = "ISBNPräfix"
        Me.ISBNPräfix.FillWeight = 20.0!
        Me.ISBNPräfix.HeaderText = "ISBNPräfix"
        Me.ISBNPräfix.MinimumWidth = 8
        Me.ISBNPräfix.Name = "ISBNPräfix"
        Me.ISBNPräfix.ReadOnly = True
        '
        'Verlagszusammenschluss
        '
        Me.Verlagszusammenschluss.DataPropertyName = "Zusammenschluss_AdrNummer"
        Me.Verlagszusammenschluss.FillWeight = 30.0!
        Me.Verlagszusammenschluss.HeaderText = "Verlagszusammenschluss"
        Me.Verlagszusammenschluss.MinimumWidth = 8
        Me.Verlagszusammenschluss.Name = "Verlagszusammenschluss"
        Me.Verlagszusammenschluss.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Verlagszusammenschluss.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Auslieferung
        '
        Me.Auslieferung.DataPropertyName = "Auslieferung_AdrNummer"
        Me.Auslieferung.FillWeight = 30.0!
        Me.Auslieferung.HeaderText = "Auslieferung"
        Me.Auslieferung.MinimumWidth = 8
        Me.Auslieferung.Name = "Auslieferung"
        Me.Auslieferung.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Auslieferung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'Rabatt
        '
        Me.Rabatt.DataPropertyName = "Rabatt"
        DataGridViewCellStyle1.Format = "P"
        DataGridViewCellStyle1.NullValue = "0"
        Me.Rabatt.DefaultCellStyle = DataGridViewCellStyle1
        Me.Rabatt.FillWeight = 20.0!
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.MinimumWidth = 8
        Me.Rabatt.Name = "Rabatt"
        '
        'bNavVerlagszusammenschlüsse
        '
        Me.bNavVerlagszusammenschlüsse.AddNewItem = Nothing
        Me.bNavVerlagszusammenschlüsse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVerlagszusammenschlüsse.AutoSize = False
        Me.bNavVerlagszusammenschlüsse.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVerlagszusammenschlüsse.CountItemFormat = "{0} Sätze"
        Me.bNavVerlagszusammenschlüsse.DeleteItem = Nothing
        Me.bNavVerlagszusammenschlüsse.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVerlagszusammenschlüsse.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVerlagszusammenschlüsse.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.bNavVerlagszusammenschlüsse.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.cmdLöschen})
        Me.bNavVerlagszusammenschlüsse.Location = New System.Drawing.Point(7, 329)
        Me.bNavVerlagszusammenschlüsse.MoveFirstItem = Nothing
        Me.bNavVerlagszusammenschlüsse.MoveLastItem = Nothing
        Me.bNavVerlagszusammenschlüsse.MoveNextItem = Nothing
        Me.bNavVerlagszusammenschlüsse.MovePreviousItem = Nothing
        Me.bNavVerlagszusammenschlüsse.Name = "bNavVerlagszusammenschlüsse"
        Me.bNavVerlagszusammenschlüsse.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.bNavVerlagszusammenschlüsse.PositionItem = Nothing
        Me.bNavVerlagszusammenschlüsse.Size = New System.Drawing.Size(751, 26)
        Me.bNavVerlagszusammenschlüsse.TabIndex = 32
        Me.bNavVerlagszusammenschlüsse.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 26)
        '
        'cmdLöschen
        '
        Me.cmdLöschen.Image = CType(resources.GetObject("cmdLöschen.Image"), System.Drawing.Image)
        Me.cmdLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdLöschen.Name = "cmdLöschen"
        Me.cmdLöschen.Size = New System.Drawing.Size(241, 23)
        Me.cmdLöschen.Text = "ausgewählte Präfix Zuordnung löschen"
        Me.cmdLöschen.EvrovanImageKey = "minus"
        '
        'bsVerlagszusammenschlüsseKopf
        '
        '
        'AdrDetailsVerlagszusammenschlüsse
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(783, 493)
        Me.Controls.Add(Me.GroupBox2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "AdrDetailsVerlagszusammenschlüsse"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -52
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.GroupBox2.ResumeLayout(False)
        Me.grpNeu.ResumeLayout(False)
        Me.grpNeu.PerformLayout()
        CType(Me.grdVerlagszusammanschlüsse, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavVerlagszusammenschlüsse, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVerlagszusammenschlüsse.ResumeLayout(False)
        Me.bNavVerlagszusammenschlüsse.PerformLayout()
        CType(Me.bsVerlagszusammenschlüsseKopf, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bsVerlagszusammenschlüsseKopf As System.Windows.Forms.BindingSource
    Friend WithEvents btnNext As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPrev As Quatero.Controls.EvrovanButton
    Friend WithEvents btnEnabledStatus As System.Windows.Forms.Button
    Friend WithEvents grdVerlagszusammanschlüsse As System.Windows.Forms.DataGridView
    Friend WithEvents bNavVerlagszusammenschlüsse As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLöschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grpNeu As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbVerlagsgruppe As System.Windows.Forms.ComboBox
    Friend WithEvents txtPraefix As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmdAdd As Quatero.Controls.EvrovanButton
    Friend WithEvents txtRabatt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ISBNPräfix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verlagszusammenschluss As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Auslieferung As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Rabatt As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
