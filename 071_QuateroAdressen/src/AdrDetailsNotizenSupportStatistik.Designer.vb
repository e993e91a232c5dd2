<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrDetailsNotizenSupportStatistik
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrDetailsNotizenSupportStatistik))
        Me.grdSupportStatistik = New Quatero.Controls.EvrovanDataGridView()
        Me.Datum = New Quatero.Controls.evrovanDataGridDatumAnzeige()
        Me.Erfasser = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bemerkung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dauer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bNavStatistik = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.bsStatistik = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.lblGesamtStunden = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.EvrovanSmallToolStripButton1 = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grpEingrenzung = New System.Windows.Forms.GroupBox()
        Me.txtKundenNr = New Quatero.Controls.EvrovanTextBox()
        Me.lblKunde = New System.Windows.Forms.Label()
        Me.cmbNotizmodus = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ctlEingAnlageDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpAnlageDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpAnlageDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label14 = New System.Windows.Forms.Label()
        CType(Me.grdSupportStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavStatistik.SuspendLayout()
        CType(Me.bsStatistik, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpEingrenzung.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdSupportStatistik
        '
        Me.grdSupportStatistik.AllowUserToAddRows = False
        Me.grdSupportStatistik.AllowUserToDeleteRows = False
        Me.grdSupportStatistik.AllowUserToResizeRows = False
        Me.grdSupportStatistik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdSupportStatistik.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdSupportStatistik.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSupportStatistik.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.grdSupportStatistik.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Datum, Me.Erfasser, Me.Bemerkung, Me.Dauer})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdSupportStatistik.DefaultCellStyle = DataGridViewCellStyle1
        Me.grdSupportStatistik.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdSupportStatistik.Location = New System.Drawing.Point(12, 103)
        Me.grdSupportStatistik.MultiSelect = False
        Me.grdSupportStatistik.Name = "grdSupportStatistik"
        Me.grdSupportStatistik.RowHeadersVisible = False
        Me.grdSupportStatistik.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdSupportStatistik.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdSupportStatistik.ShowCellToolTips = False
        Me.grdSupportStatistik.Size = New System.Drawing.Size(942, 460)
        Me.grdSupportStatistik.EvrovanAllowUsersToSortColumns = False
        Me.grdSupportStatistik.EvrovanDGVColsNotInvisible = Nothing
        Me.grdSupportStatistik.EvrovanDGVEditColumns = Nothing
        Me.grdSupportStatistik.EvrovanDGVNoCellMoveInEditModeOnEnter = True
        Me.grdSupportStatistik.EvrovanDGVRegistryKey = "AdrSupStat_grdStat"
        Me.grdSupportStatistik.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdSupportStatistik.EvrovanDGVShowColumnsMenue = False
        Me.grdSupportStatistik.TabIndex = 1
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        '
        'Erfasser
        '
        Me.Erfasser.DataPropertyName = "Erfasser"
        Me.Erfasser.HeaderText = "Erfasser"
        Me.Erfasser.Name = "Erfasser"
        Me.Erfasser.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Bemerkung
        '
        Me.Bemerkung.DataPropertyName = "Bemerkung"
        Me.Bemerkung.HeaderText = "Bemerkung"
        Me.Bemerkung.Name = "Bemerkung"
        Me.Bemerkung.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Dauer
        '
        Me.Dauer.DataPropertyName = "Dauer"
        DataGridViewCellStyle2.Format = "T"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Dauer.DefaultCellStyle = DataGridViewCellStyle2
        Me.Dauer.HeaderText = "Dauer"
        Me.Dauer.Name = "Dauer"
        Me.Dauer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'bNavStatistik
        '
        Me.bNavStatistik.AddNewItem = Nothing
        Me.bNavStatistik.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavStatistik.AutoSize = False
        Me.bNavStatistik.BindingSource = Me.bsStatistik
        Me.bNavStatistik.CountItem = Me.BindingNavigatorCountItem
        Me.bNavStatistik.CountItemFormat = "{0} Sätze"
        Me.bNavStatistik.DeleteItem = Nothing
        Me.bNavStatistik.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavStatistik.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavStatistik.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.lblGesamtStunden, Me.ToolStripSeparator1, Me.EvrovanSmallToolStripButton1})
        Me.bNavStatistik.Location = New System.Drawing.Point(9, 566)
        Me.bNavStatistik.MoveFirstItem = Nothing
        Me.bNavStatistik.MoveLastItem = Nothing
        Me.bNavStatistik.MoveNextItem = Nothing
        Me.bNavStatistik.MovePreviousItem = Nothing
        Me.bNavStatistik.Name = "bNavStatistik"
        Me.bNavStatistik.PositionItem = Nothing
        Me.bNavStatistik.Size = New System.Drawing.Size(948, 25)
        Me.bNavStatistik.TabIndex = 2
        Me.bNavStatistik.Text = "EvrovanBindingNavigator1"
        '
        'bsStatistik
        '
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
        'lblGesamtStunden
        '
        Me.lblGesamtStunden.Name = "lblGesamtStunden"
        Me.lblGesamtStunden.Size = New System.Drawing.Size(105, 22)
        Me.lblGesamtStunden.Text = "Dauer: {0} Stunden"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'EvrovanSmallToolStripButton1
        '
        Me.EvrovanSmallToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EvrovanSmallToolStripButton1.Image = CType(resources.GetObject("EvrovanSmallToolStripButton1.Image"), System.Drawing.Image)
        Me.EvrovanSmallToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EvrovanSmallToolStripButton1.Name = "EvrovanSmallToolStripButton1"
        Me.EvrovanSmallToolStripButton1.Size = New System.Drawing.Size(23, 22)
        Me.EvrovanSmallToolStripButton1.EvrovanImageKey = "Refresh"
        Me.EvrovanSmallToolStripButton1.Text = "EvrovanSmallToolStripButton1"
        '
        'grpEingrenzung
        '
        Me.grpEingrenzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpEingrenzung.Controls.Add(Me.txtKundenNr)
        Me.grpEingrenzung.Controls.Add(Me.lblKunde)
        Me.grpEingrenzung.Controls.Add(Me.cmbNotizmodus)
        Me.grpEingrenzung.Controls.Add(Me.Label1)
        Me.grpEingrenzung.Controls.Add(Me.ctlEingAnlageDatum)
        Me.grpEingrenzung.Controls.Add(Me.dtpAnlageDatumVon)
        Me.grpEingrenzung.Controls.Add(Me.dtpAnlageDatumBis)
        Me.grpEingrenzung.Controls.Add(Me.Label14)
        Me.grpEingrenzung.Location = New System.Drawing.Point(12, 12)
        Me.grpEingrenzung.Name = "grpEingrenzung"
        Me.grpEingrenzung.Size = New System.Drawing.Size(942, 85)
        Me.grpEingrenzung.TabIndex = 4
        Me.grpEingrenzung.TabStop = False
        Me.grpEingrenzung.Text = "Eingrenzung"
        '
        'txtKundenNr
        '
        Me.txtKundenNr.Location = New System.Drawing.Point(442, 52)
        Me.txtKundenNr.Name = "txtKundenNr"
        Me.txtKundenNr.Size = New System.Drawing.Size(190, 20)
        Me.txtKundenNr.EvrovanDataBoundProzentBox = False
        Me.txtKundenNr.EvrovanFormatEnabled = False
        Me.txtKundenNr.EvrovanFormatString = "#,##0.00"
        Me.txtKundenNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKundenNr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKundenNr.EvrovanOnFocusTextSelected = False
        Me.txtKundenNr.EvrovanProzentAusgabeAktivieren = False
        Me.txtKundenNr.EvrovanProzentText = "0,00000"
        Me.txtKundenNr.EvrovanSetDefaultValue = True
        Me.txtKundenNr.EvrovanWinContextMenuEnabled = True
        Me.txtKundenNr.TabIndex = 57
        '
        'lblKunde
        '
        Me.lblKunde.Location = New System.Drawing.Point(365, 55)
        Me.lblKunde.Name = "lblKunde"
        Me.lblKunde.Size = New System.Drawing.Size(71, 13)
        Me.lblKunde.TabIndex = 56
        Me.lblKunde.Text = "Kunde"
        Me.lblKunde.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbNotizmodus
        '
        Me.cmbNotizmodus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbNotizmodus.FormattingEnabled = True
        Me.cmbNotizmodus.Location = New System.Drawing.Point(442, 22)
        Me.cmbNotizmodus.MaxLength = 30
        Me.cmbNotizmodus.Name = "cmbNotizmodus"
        Me.cmbNotizmodus.Size = New System.Drawing.Size(190, 21)
        Me.cmbNotizmodus.TabIndex = 55
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(365, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 54
        Me.Label1.Text = "Notizmodus"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlEingAnlageDatum
        '
        Me.ctlEingAnlageDatum.CtlEingrenzDtpBis = Me.dtpAnlageDatumBis
        Me.ctlEingAnlageDatum.CtlEingrenzDtpVon = Me.dtpAnlageDatumVon
        Me.ctlEingAnlageDatum.FormattingEnabled = True
        Me.ctlEingAnlageDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Aktuelle Woche", "Letzte Woche", "Aktueller Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingAnlageDatum.Location = New System.Drawing.Point(84, 22)
        Me.ctlEingAnlageDatum.Name = "ctlEingAnlageDatum"
        Me.ctlEingAnlageDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingAnlageDatum.TabIndex = 50
        '
        'dtpAnlageDatumBis
        '
        Me.dtpAnlageDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumBis.Location = New System.Drawing.Point(227, 49)
        Me.dtpAnlageDatumBis.Name = "dtpAnlageDatumBis"
        Me.dtpAnlageDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumBis.TabIndex = 52
        Me.dtpAnlageDatumBis.Value = New Date(2019, 8, 6, 0, 0, 0, 0)
        Me.dtpAnlageDatumBis.ValueChangedCallback = Nothing
        '
        'dtpAnlageDatumVon
        '
        Me.dtpAnlageDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumVon.Location = New System.Drawing.Point(84, 49)
        Me.dtpAnlageDatumVon.Name = "dtpAnlageDatumVon"
        Me.dtpAnlageDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumVon.TabIndex = 51
        Me.dtpAnlageDatumVon.Value = New Date(2019, 8, 6, 0, 0, 0, 0)
        Me.dtpAnlageDatumVon.ValueChangedCallback = Nothing
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 25)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 53
        Me.Label14.Text = "Datum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'AdrDetailsNotizenSupportStatistik
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(966, 600)
        Me.Controls.Add(Me.grpEingrenzung)
        Me.Controls.Add(Me.bNavStatistik)
        Me.Controls.Add(Me.grdSupportStatistik)
        Me.Name = "AdrDetailsNotizenSupportStatistik"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Supportstatistik"
        CType(Me.grdSupportStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavStatistik.ResumeLayout(False)
        Me.bNavStatistik.PerformLayout()
        CType(Me.bsStatistik, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpEingrenzung.ResumeLayout(False)
        Me.grpEingrenzung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents grdSupportStatistik As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavStatistik As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grpEingrenzung As System.Windows.Forms.GroupBox
    Friend WithEvents lblGesamtStunden As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EvrovanSmallToolStripButton1 As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ctlEingAnlageDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents dtpAnlageDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpAnlageDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents bsStatistik As System.Windows.Forms.BindingSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbNotizmodus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Datum As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents Erfasser As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bemerkung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dauer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents txtKundenNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblKunde As Label
End Class
