<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwGutschriftAuswahl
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grpGutschriften = New System.Windows.Forms.GroupBox()
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.txtSkonto = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtGutschriftSkonto = New Quatero.Controls.EvrovanTextBox()
        Me.lblRechNr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtRest = New Quatero.Controls.EvrovanTextBox()
        Me.txtGutschrift = New Quatero.Controls.EvrovanTextBox()
        Me.txtOPBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.btnBuchen = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpGutschriften.SuspendLayout()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpGutschriften
        '
        Me.grpGutschriften.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGutschriften.Controls.Add(Me.bNavAuswahl)
        Me.grpGutschriften.Controls.Add(Me.grdAuswahl)
        Me.grpGutschriften.Location = New System.Drawing.Point(12, 12)
        Me.grpGutschriften.Name = "grpGutschriften"
        Me.grpGutschriften.Size = New System.Drawing.Size(614, 219)
        Me.grpGutschriften.TabIndex = 3
        Me.grpGutschriften.TabStop = False
        Me.grpGutschriften.Text = "Verfügbare Gutschriften"
        '
        'bNavAuswahl
        '
        Me.bNavAuswahl.AddNewItem = Nothing
        Me.bNavAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavAuswahl.AutoSize = False
        Me.bNavAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavAuswahl.DeleteItem = Nothing
        Me.bNavAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavAuswahl.Location = New System.Drawing.Point(6, 190)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavAuswahl.Size = New System.Drawing.Size(602, 25)
        Me.bNavAuswahl.TabIndex = 20
        Me.bNavAuswahl.Text = "Terminarten"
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
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAuswahl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(6, 19)
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(602, 168)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = New String() {"ID"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Auswahl"
        EvrovanDataGridViewDefaultColumn1.Width = 62
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "VerbuchBetrag"
        EvrovanDataGridViewDefaultColumn2.Width = 87
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "GsNr"
        EvrovanDataGridViewDefaultColumn3.Width = 70
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "GsBetrag"
        EvrovanDataGridViewDefaultColumn4.Width = 84
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn5.Width = 57
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "LiefName"
        EvrovanDataGridViewDefaultColumn6.Width = 119
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Datum"
        EvrovanDataGridViewDefaultColumn7.Width = 68
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Skonto"
        EvrovanDataGridViewDefaultColumn8.Width = 84
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn9.Width = 94
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "KrediVerwZA_grdGsauswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdAuswahl.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label30)
        Me.GroupBox2.Controls.Add(Me.txtSkonto)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtGutschriftSkonto)
        Me.GroupBox2.Controls.Add(Me.lblRechNr)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.txtRest)
        Me.GroupBox2.Controls.Add(Me.txtGutschrift)
        Me.GroupBox2.Controls.Add(Me.txtOPBetrag)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 237)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(614, 169)
        Me.GroupBox2.TabIndex = 4
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Summen"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(20, 129)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(183, 1)
        Me.Label6.TabIndex = 14
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(20, 69)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(183, 1)
        Me.Label30.TabIndex = 13
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(103, 44)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.ReadOnly = True
        Me.txtSkonto.Size = New System.Drawing.Size(100, 20)
        Me.txtSkonto.EvrovanDataBoundProzentBox = False
        Me.txtSkonto.EvrovanFormatEnabled = True
        Me.txtSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSkonto.EvrovanOnFocusTextSelected = False
        Me.txtSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtSkonto.EvrovanProzentText = "0,00000"
        Me.txtSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtSkonto.TabIndex = 11
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Skonto"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(3, 105)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "Skonto Gutschrift"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGutschriftSkonto
        '
        Me.txtGutschriftSkonto.Location = New System.Drawing.Point(103, 102)
        Me.txtGutschriftSkonto.Name = "txtGutschriftSkonto"
        Me.txtGutschriftSkonto.ReadOnly = True
        Me.txtGutschriftSkonto.Size = New System.Drawing.Size(100, 20)
        Me.txtGutschriftSkonto.EvrovanDataBoundProzentBox = False
        Me.txtGutschriftSkonto.EvrovanFormatEnabled = True
        Me.txtGutschriftSkonto.EvrovanFormatString = "#,##0.00"
        Me.txtGutschriftSkonto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschriftSkonto.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschriftSkonto.EvrovanOnFocusTextSelected = False
        Me.txtGutschriftSkonto.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschriftSkonto.EvrovanProzentText = "0,00000"
        Me.txtGutschriftSkonto.EvrovanWinContextMenuEnabled = True
        Me.txtGutschriftSkonto.TabIndex = 8
        Me.txtGutschriftSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblRechNr
        '
        Me.lblRechNr.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblRechNr.Location = New System.Drawing.Point(209, 18)
        Me.lblRechNr.Name = "lblRechNr"
        Me.lblRechNr.Size = New System.Drawing.Size(145, 13)
        Me.lblRechNr.TabIndex = 6
        Me.lblRechNr.Text = "(RechnungsNummer)"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(27, 139)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Rest"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Gutschrift"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtRest
        '
        Me.txtRest.Location = New System.Drawing.Point(103, 136)
        Me.txtRest.Name = "txtRest"
        Me.txtRest.ReadOnly = True
        Me.txtRest.Size = New System.Drawing.Size(100, 20)
        Me.txtRest.EvrovanDataBoundProzentBox = False
        Me.txtRest.EvrovanFormatEnabled = True
        Me.txtRest.EvrovanFormatString = "#,##0.00"
        Me.txtRest.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRest.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRest.EvrovanOnFocusTextSelected = False
        Me.txtRest.EvrovanProzentAusgabeAktivieren = False
        Me.txtRest.EvrovanProzentText = "0,00000"
        Me.txtRest.EvrovanWinContextMenuEnabled = True
        Me.txtRest.TabIndex = 3
        Me.txtRest.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtGutschrift
        '
        Me.txtGutschrift.Location = New System.Drawing.Point(103, 76)
        Me.txtGutschrift.Name = "txtGutschrift"
        Me.txtGutschrift.ReadOnly = True
        Me.txtGutschrift.Size = New System.Drawing.Size(100, 20)
        Me.txtGutschrift.EvrovanDataBoundProzentBox = False
        Me.txtGutschrift.EvrovanFormatEnabled = True
        Me.txtGutschrift.EvrovanFormatString = "#,##0.00"
        Me.txtGutschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtGutschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGutschrift.EvrovanOnFocusTextSelected = False
        Me.txtGutschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtGutschrift.EvrovanProzentText = "0,00000"
        Me.txtGutschrift.EvrovanWinContextMenuEnabled = True
        Me.txtGutschrift.TabIndex = 2
        Me.txtGutschrift.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Location = New System.Drawing.Point(103, 18)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.ReadOnly = True
        Me.txtOPBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtOPBetrag.EvrovanDataBoundProzentBox = False
        Me.txtOPBetrag.EvrovanFormatEnabled = True
        Me.txtOPBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtOPBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOPBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOPBetrag.EvrovanOnFocusTextSelected = False
        Me.txtOPBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtOPBetrag.EvrovanProzentText = "0,00000"
        Me.txtOPBetrag.EvrovanWinContextMenuEnabled = True
        Me.txtOPBetrag.TabIndex = 1
        Me.txtOPBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 21)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "OPBetrag"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(518, 414)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(108, 23)
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.ToolTip1.SetToolTip(Me.btnAbbrechen, "Buchungen verwerfen")
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnBuchen
        '
        Me.btnBuchen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuchen.Location = New System.Drawing.Point(404, 414)
        Me.btnBuchen.Name = "btnBuchen"
        Me.btnBuchen.Size = New System.Drawing.Size(108, 23)
        Me.btnBuchen.TabIndex = 6
        Me.btnBuchen.Text = "&Buchen"
        Me.ToolTip1.SetToolTip(Me.btnBuchen, "Gutschriften buchen")
        Me.btnBuchen.UseVisualStyleBackColor = True
        '
        'KrediVerwGutschriftAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(638, 449)
        Me.Controls.Add(Me.btnBuchen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.grpGutschriften)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KrediVerwGutschriftAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Gutschriften Auswahl"
        Me.TopMost = True
        Me.grpGutschriften.ResumeLayout(False)
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpGutschriften As System.Windows.Forms.GroupBox
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRechNr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtRest As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtGutschrift As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtOPBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnBuchen As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtGutschriftSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtSkonto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
End Class
