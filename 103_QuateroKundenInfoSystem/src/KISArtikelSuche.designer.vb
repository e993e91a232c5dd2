<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISArtikelSuche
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISArtikelSuche))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.btnAbbrechen = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.bsArtikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnSuchen = New Quatero.Controls.EvrovanButton
        Me.cmbHKZ = New Quatero.Controls.EvrovanComboBox
        Me.btnArtikelSuchen = New Quatero.Controls.EvrovanButton
        Me.txtKurztext1 = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBestellNr = New Quatero.Controls.EvrovanTextBox
        Me.lblName1 = New System.Windows.Forms.Label
        Me.grpAdressen = New Quatero.Controls.EvrovanGroupBox
        Me.btnAdrSuchen = New Quatero.Controls.EvrovanButton
        Me.radAdressenAlle = New Quatero.Controls.EvrovanRadioButton
        Me.radAdressenNurAdresseX = New Quatero.Controls.EvrovanRadioButton
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        CType(Me.bsArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.grpAdressen.SuspendLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(751, 420)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 24)
        Me.btnAbbrechen.TabIndex = 7
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(659, 420)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(86, 24)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'bsArtikel
        '
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSuchen)
        Me.GroupBox1.Controls.Add(Me.cmbHKZ)
        Me.GroupBox1.Controls.Add(Me.btnArtikelSuchen)
        Me.GroupBox1.Controls.Add(Me.txtKurztext1)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtBestellNr)
        Me.GroupBox1.Controls.Add(Me.lblName1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(457, 119)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Artikel"
        '
        'btnSuchen
        '
        Me.btnSuchen.Image = CType(resources.GetObject("btnSuchen.Image"), System.Drawing.Image)
        Me.btnSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchen.Location = New System.Drawing.Point(93, 71)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(85, 33)
        Me.btnSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSuchen.EvrovanClickOnEnter = False
        Me.btnSuchen.EvrovanImageKey = "Suchen"
        Me.btnSuchen.TabIndex = 84
        Me.btnSuchen.TabStop = False
        Me.btnSuchen.Text = "Suchen"
        Me.btnSuchen.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSuchen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'cmbHKZ
        '
        Me.cmbHKZ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbHKZ.DropDownWidth = 230
        Me.cmbHKZ.FormattingEnabled = True
        Me.cmbHKZ.Location = New System.Drawing.Point(237, 19)
        Me.cmbHKZ.Name = "cmbHKZ"
        Me.cmbHKZ.Size = New System.Drawing.Size(83, 21)
        Me.cmbHKZ.TabIndex = 82
        Me.cmbHKZ.TabStop = False
        '
        'btnArtikelSuchen
        '
        Me.btnArtikelSuchen.Location = New System.Drawing.Point(326, 17)
        Me.btnArtikelSuchen.Name = "btnArtikelSuchen"
        Me.btnArtikelSuchen.Size = New System.Drawing.Size(117, 24)
        Me.btnArtikelSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArtikelSuchen.EvrovanClickOnEnter = False
        Me.btnArtikelSuchen.EvrovanImageKey = ""
        Me.btnArtikelSuchen.TabIndex = 81
        Me.btnArtikelSuchen.TabStop = False
        Me.btnArtikelSuchen.Text = "Artikel suchen..."
        Me.btnArtikelSuchen.UseVisualStyleBackColor = True
        '
        'txtKurztext1
        '
        Me.txtKurztext1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKurztext1.Location = New System.Drawing.Point(93, 45)
        Me.txtKurztext1.MaxLength = 40
        Me.txtKurztext1.Name = "txtKurztext1"
        Me.txtKurztext1.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKurztext1.Size = New System.Drawing.Size(227, 20)
        Me.txtKurztext1.EvrovanDataBoundProzentBox = False
        Me.txtKurztext1.EvrovanFormatEnabled = False
        Me.txtKurztext1.EvrovanFormatString = "#,##0.00"
        Me.txtKurztext1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKurztext1.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtKurztext1.EvrovanOnFocusTextSelected = False
        Me.txtKurztext1.EvrovanProzentAusgabeAktivieren = False
        Me.txtKurztext1.EvrovanProzentText = "0,00000"
        Me.txtKurztext1.EvrovanSetDefaultValue = True
        Me.txtKurztext1.EvrovanWinContextMenuEnabled = True
        Me.txtKurztext1.TabIndex = 1
        Me.txtKurztext1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 78
        Me.Label1.Text = "Kurztext"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBestellNr
        '
        Me.txtBestellNr.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBestellNr.Location = New System.Drawing.Point(93, 19)
        Me.txtBestellNr.MaxLength = 15
        Me.txtBestellNr.Name = "txtBestellNr"
        Me.txtBestellNr.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBestellNr.Size = New System.Drawing.Size(138, 20)
        Me.txtBestellNr.EvrovanDataBoundProzentBox = False
        Me.txtBestellNr.EvrovanFormatEnabled = False
        Me.txtBestellNr.EvrovanFormatString = "#,##0.00"
        Me.txtBestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBestellNr.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtBestellNr.EvrovanOnFocusTextSelected = False
        Me.txtBestellNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtBestellNr.EvrovanProzentText = "0,00000"
        Me.txtBestellNr.EvrovanSetDefaultValue = True
        Me.txtBestellNr.EvrovanWinContextMenuEnabled = True
        Me.txtBestellNr.TabIndex = 0
        Me.txtBestellNr.TabStop = False
        '
        'lblName1
        '
        Me.lblName1.Location = New System.Drawing.Point(15, 22)
        Me.lblName1.Name = "lblName1"
        Me.lblName1.Size = New System.Drawing.Size(69, 13)
        Me.lblName1.TabIndex = 76
        Me.lblName1.Text = "BestellNr"
        Me.lblName1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpAdressen
        '
        Me.grpAdressen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpAdressen.Controls.Add(Me.btnAdrSuchen)
        Me.grpAdressen.Controls.Add(Me.radAdressenAlle)
        Me.grpAdressen.Controls.Add(Me.radAdressenNurAdresseX)
        Me.grpAdressen.Location = New System.Drawing.Point(475, 12)
        Me.grpAdressen.Name = "grpAdressen"
        Me.grpAdressen.Size = New System.Drawing.Size(362, 75)
        Me.grpAdressen.EvrovanScalingEnabled = True
        Me.grpAdressen.TabIndex = 16
        Me.grpAdressen.TabStop = False
        Me.grpAdressen.Text = "Adressen"
        '
        'btnAdrSuchen
        '
        Me.btnAdrSuchen.Enabled = False
        Me.btnAdrSuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdrSuchen.Location = New System.Drawing.Point(178, 16)
        Me.btnAdrSuchen.Name = "btnAdrSuchen"
        Me.btnAdrSuchen.Size = New System.Drawing.Size(125, 24)
        Me.btnAdrSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAdrSuchen.EvrovanClickOnEnter = False
        Me.btnAdrSuchen.EvrovanImageKey = ""
        Me.btnAdrSuchen.TabIndex = 17
        Me.btnAdrSuchen.TabStop = False
        Me.btnAdrSuchen.Text = "Adresse suchen..."
        Me.btnAdrSuchen.UseVisualStyleBackColor = True
        '
        'radAdressenAlle
        '
        Me.radAdressenAlle.AutoSize = True
        Me.radAdressenAlle.Checked = True
        Me.radAdressenAlle.Location = New System.Drawing.Point(23, 48)
        Me.radAdressenAlle.Name = "radAdressenAlle"
        Me.radAdressenAlle.Size = New System.Drawing.Size(154, 17)
        Me.radAdressenAlle.EvrovanRadionButtonValue = 0
        Me.radAdressenAlle.TabIndex = 2
        Me.radAdressenAlle.TabStop = True
        Me.radAdressenAlle.Text = "Alle Adressen durchsuchen"
        Me.radAdressenAlle.UseVisualStyleBackColor = True
        '
        'radAdressenNurAdresseX
        '
        Me.radAdressenNurAdresseX.AutoSize = True
        Me.radAdressenNurAdresseX.Location = New System.Drawing.Point(23, 20)
        Me.radAdressenNurAdresseX.Name = "radAdressenNurAdresseX"
        Me.radAdressenNurAdresseX.Size = New System.Drawing.Size(149, 17)
        Me.radAdressenNurAdresseX.EvrovanRadionButtonValue = 0
        Me.radAdressenNurAdresseX.TabIndex = 1
        Me.radAdressenNurAdresseX.Text = "Nur in Adresse {0} suchen"
        Me.radAdressenNurAdresseX.UseVisualStyleBackColor = True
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
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem})
        Me.bNavArtikel.Location = New System.Drawing.Point(12, 386)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavArtikel.Size = New System.Drawing.Size(825, 25)
        Me.bNavArtikel.TabIndex = 14
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.DisplayedCells
        Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdArtikel.Location = New System.Drawing.Point(12, 137)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowTemplate.Height = 16
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.ShowCellToolTips = False
        Me.grdArtikel.Size = New System.Drawing.Size(825, 248)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = New String() {"TempID"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "AdrNummer"
        EvrovanDataGridViewDefaultColumn1.Width = 115
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "AdrSuchName"
        EvrovanDataGridViewDefaultColumn2.Width = 138
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "AdrName1"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Art"
        EvrovanDataGridViewDefaultColumn4.Width = 47
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Status"
        EvrovanDataGridViewDefaultColumn6.Width = 80
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "PosNr"
        EvrovanDataGridViewDefaultColumn7.Width = 70
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn8.Width = 65
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "BestellNr"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Kurztext1"
        EvrovanDataGridViewDefaultColumn10.Width = 165
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Kurztext2"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Kurztext3"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "TempID"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVEnableFilter = True
        Me.grdArtikel.EvrovanDGVRegistryKey = "KISArtikelSuche_grdArtikel"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdArtikel.TabIndex = 13
        '
        'KISArtikelSuche
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(849, 456)
        Me.Controls.Add(Me.grpAdressen)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.bNavArtikel)
        Me.Controls.Add(Me.grdArtikel)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(865, 494)
        Me.Name = "KISArtikelSuche"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Artikel finden"
        CType(Me.bsArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpAdressen.ResumeLayout(False)
        Me.grpAdressen.PerformLayout()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsArtikel As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpAdressen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents radAdressenAlle As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radAdressenNurAdresseX As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents btnAdrSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtKurztext1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblName1 As System.Windows.Forms.Label
    Friend WithEvents btnArtikelSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents cmbHKZ As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnSuchen As Quatero.Controls.EvrovanButton
End Class
