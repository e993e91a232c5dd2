<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBriefGleicherBetreff
    Inherits Quatero.Basis.FormsCore.EvrovanFormCore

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBriefGleicherBetreff))
        Me.gbEingrenzung = New Quatero.Controls.EvrovanGroupBox()
        Me.txtBetreff = New Quatero.Controls.EvrovanTextBox()
        Me.lblBetreff = New System.Windows.Forms.Label()
        Me.dtpAnlageDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpAnlageDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.ctlEingAnlageDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.grdBriefe = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavBriefe = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.bsBriefe = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnExcelExport = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.tBetreffTimer = New System.Windows.Forms.Timer(Me.components)
        Me.BriefID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Betreff = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New Quatero.Controls.evrovanDataGridDatumAnzeige()
        Me.KundenNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Anrede = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.zuHänden = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Straße = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PLZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Land = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Name3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.gbEingrenzung.SuspendLayout()
        CType(Me.grdBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBriefe.SuspendLayout()
        CType(Me.bsBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'gbEingrenzung
        '
        Me.gbEingrenzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbEingrenzung.Controls.Add(Me.txtBetreff)
        Me.gbEingrenzung.Controls.Add(Me.lblBetreff)
        Me.gbEingrenzung.Controls.Add(Me.dtpAnlageDatumVon)
        Me.gbEingrenzung.Controls.Add(Me.dtpAnlageDatumBis)
        Me.gbEingrenzung.Controls.Add(Me.ctlEingAnlageDatum)
        Me.gbEingrenzung.Controls.Add(Me.Label14)
        Me.gbEingrenzung.Location = New System.Drawing.Point(12, 12)
        Me.gbEingrenzung.Name = "gbEingrenzung"
        Me.gbEingrenzung.Size = New System.Drawing.Size(810, 81)
        Me.gbEingrenzung.EvrovanScalingEnabled = True
        Me.gbEingrenzung.TabIndex = 0
        Me.gbEingrenzung.TabStop = False
        Me.gbEingrenzung.Text = "Eingrenzung"
        '
        'txtBetreff
        '
        Me.txtBetreff.Location = New System.Drawing.Point(430, 21)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(192, 20)
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanOnFocusTextSelected = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.EvrovanSetDefaultValue = True
        Me.txtBetreff.EvrovanWinContextMenuEnabled = True
        Me.txtBetreff.TabIndex = 60
        '
        'lblBetreff
        '
        Me.lblBetreff.Location = New System.Drawing.Point(353, 23)
        Me.lblBetreff.Name = "lblBetreff"
        Me.lblBetreff.Size = New System.Drawing.Size(71, 13)
        Me.lblBetreff.TabIndex = 59
        Me.lblBetreff.Text = "Betreff"
        Me.lblBetreff.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpAnlageDatumVon
        '
        Me.dtpAnlageDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumVon.Location = New System.Drawing.Point(83, 47)
        Me.dtpAnlageDatumVon.Name = "dtpAnlageDatumVon"
        Me.dtpAnlageDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumVon.TabIndex = 56
        Me.dtpAnlageDatumVon.Value = New Date(2020, 6, 12, 0, 0, 0, 0)
        Me.dtpAnlageDatumVon.ValueChangedCallback = Nothing
        '
        'dtpAnlageDatumBis
        '
        Me.dtpAnlageDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpAnlageDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpAnlageDatumBis.Location = New System.Drawing.Point(226, 47)
        Me.dtpAnlageDatumBis.Name = "dtpAnlageDatumBis"
        Me.dtpAnlageDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpAnlageDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpAnlageDatumBis.TabIndex = 57
        Me.dtpAnlageDatumBis.Value = New Date(2020, 6, 12, 0, 0, 0, 0)
        Me.dtpAnlageDatumBis.ValueChangedCallback = Nothing
        '
        'ctlEingAnlageDatum
        '
        Me.ctlEingAnlageDatum.CtlEingrenzDtpBis = Me.dtpAnlageDatumBis
        Me.ctlEingAnlageDatum.CtlEingrenzDtpVon = Me.dtpAnlageDatumVon
        Me.ctlEingAnlageDatum.FormattingEnabled = True
        Me.ctlEingAnlageDatum.Items.AddRange(New Object() {"Eingrenzung", "Bis Heute", "Heute", "Aktuelle Woche", "Letzte Woche", "Aktueller Monat", "Letzter Monat", "Vorletzter Monat", "Aktuelles Jahr", "Letztes Jahr", "Vorletztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingAnlageDatum.Location = New System.Drawing.Point(83, 20)
        Me.ctlEingAnlageDatum.Name = "ctlEingAnlageDatum"
        Me.ctlEingAnlageDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingAnlageDatum.TabIndex = 55
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(71, 13)
        Me.Label14.TabIndex = 54
        Me.Label14.Text = "Datum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdBriefe
        '
        Me.grdBriefe.AllowUserToAddRows = False
        Me.grdBriefe.AllowUserToDeleteRows = False
        Me.grdBriefe.AllowUserToResizeRows = False
        Me.grdBriefe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBriefe.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBriefe.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.grdBriefe.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.BriefID, Me.Betreff, Me.Datum, Me.KundenNr, Me.Anrede, Me.Name1, Me.Name2, Me.zuHänden, Me.Straße, Me.PLZ, Me.Ort, Me.Land, Me.Name3})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grdBriefe.DefaultCellStyle = DataGridViewCellStyle2
        Me.grdBriefe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBriefe.Location = New System.Drawing.Point(12, 99)
        Me.grdBriefe.MultiSelect = False
        Me.grdBriefe.Name = "grdBriefe"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grdBriefe.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.grdBriefe.RowHeadersVisible = False
        Me.grdBriefe.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBriefe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBriefe.ShowCellToolTips = False
        Me.grdBriefe.Size = New System.Drawing.Size(810, 375)
        Me.grdBriefe.EvrovanDGVColsNotInvisible = New String() {"ID", "KundenGr"}
        Me.grdBriefe.EvrovanDGVEditColumns = Nothing
        Me.grdBriefe.EvrovanDGVNoCellMoveInEditModeOnEnter = True
        Me.grdBriefe.EvrovanDGVRegistryKey = "gridBriefBetreffSuche"
        Me.grdBriefe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBriefe.TabIndex = 1
        '
        'bNavBriefe
        '
        Me.bNavBriefe.AddNewItem = Nothing
        Me.bNavBriefe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBriefe.AutoSize = False
        Me.bNavBriefe.BindingSource = Me.bsBriefe
        Me.bNavBriefe.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBriefe.CountItemFormat = "{0} Sätze"
        Me.bNavBriefe.DeleteItem = Nothing
        Me.bNavBriefe.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBriefe.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBriefe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2, Me.btnExcelExport})
        Me.bNavBriefe.Location = New System.Drawing.Point(9, 477)
        Me.bNavBriefe.MoveFirstItem = Nothing
        Me.bNavBriefe.MoveLastItem = Nothing
        Me.bNavBriefe.MoveNextItem = Nothing
        Me.bNavBriefe.MovePreviousItem = Nothing
        Me.bNavBriefe.Name = "bNavBriefe"
        Me.bNavBriefe.PositionItem = Nothing
        Me.bNavBriefe.Size = New System.Drawing.Size(816, 25)
        Me.bNavBriefe.TabIndex = 2
        Me.bNavBriefe.Text = "EvrovanBindingNavigator1"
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
        'btnExcelExport
        '
        Me.btnExcelExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExcelExport.Image = CType(resources.GetObject("btnExcelExport.Image"), System.Drawing.Image)
        Me.btnExcelExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(23, 22)
        Me.btnExcelExport.EvrovanImageKey = "Excel"
        Me.btnExcelExport.Text = "EvrovanSmallToolStripButton1"
        Me.btnExcelExport.ToolTipText = "Excel-Export"
        '
        'tBetreffTimer
        '
        Me.tBetreffTimer.Interval = 1500
        '
        'BriefID
        '
        Me.BriefID.DataPropertyName = "BriefID"
        Me.BriefID.HeaderText = "BriefID"
        Me.BriefID.Name = "BriefID"
        Me.BriefID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.BriefID.Width = 62
        '
        'Betreff
        '
        Me.Betreff.DataPropertyName = "Betreff"
        Me.Betreff.HeaderText = "Betreff"
        Me.Betreff.Name = "Betreff"
        Me.Betreff.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Betreff.Width = 62
        '
        'Datum
        '
        Me.Datum.DataPropertyName = "Datum"
        Me.Datum.HeaderText = "Datum"
        Me.Datum.Name = "Datum"
        Me.Datum.Width = 62
        '
        'KundenNr
        '
        Me.KundenNr.DataPropertyName = "KundenNr"
        Me.KundenNr.HeaderText = "KundenNr"
        Me.KundenNr.Name = "KundenNr"
        Me.KundenNr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.KundenNr.Width = 62
        '
        'Anrede
        '
        Me.Anrede.DataPropertyName = "Anrede"
        Me.Anrede.HeaderText = "Anrede"
        Me.Anrede.Name = "Anrede"
        Me.Anrede.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Anrede.Width = 62
        '
        'Name1
        '
        Me.Name1.DataPropertyName = "Name1"
        Me.Name1.HeaderText = "Name1"
        Me.Name1.Name = "Name1"
        Me.Name1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Name1.Width = 62
        '
        'Name2
        '
        Me.Name2.DataPropertyName = "Name2"
        Me.Name2.HeaderText = "Name2"
        Me.Name2.Name = "Name2"
        Me.Name2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Name2.Width = 63
        '
        'zuHänden
        '
        Me.zuHänden.DataPropertyName = "zuHänden"
        Me.zuHänden.HeaderText = "zuHänden"
        Me.zuHänden.Name = "zuHänden"
        Me.zuHänden.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.zuHänden.Width = 62
        '
        'Straße
        '
        Me.Straße.DataPropertyName = "Straße"
        Me.Straße.HeaderText = "Straße"
        Me.Straße.Name = "Straße"
        Me.Straße.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Straße.Width = 62
        '
        'PLZ
        '
        Me.PLZ.DataPropertyName = "PLZ"
        Me.PLZ.HeaderText = "PLZ"
        Me.PLZ.Name = "PLZ"
        Me.PLZ.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.PLZ.Width = 62
        '
        'Ort
        '
        Me.Ort.DataPropertyName = "Ort"
        Me.Ort.HeaderText = "Ort"
        Me.Ort.Name = "Ort"
        Me.Ort.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Ort.Width = 62
        '
        'Land
        '
        Me.Land.DataPropertyName = "Land"
        Me.Land.HeaderText = "Land"
        Me.Land.Name = "Land"
        Me.Land.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Land.Width = 62
        '
        'Name3
        '
        Me.Name3.DataPropertyName = "Name3"
        Me.Name3.HeaderText = "Name3"
        Me.Name3.Name = "Name3"
        Me.Name3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Name3.Width = 62
        '
        'frmBriefGleicherBetreff
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 511)
        Me.Controls.Add(Me.bNavBriefe)
        Me.Controls.Add(Me.grdBriefe)
        Me.Controls.Add(Me.gbEingrenzung)
        Me.Name = "frmBriefGleicherBetreff"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Briefe nach Betreff"
        Me.gbEingrenzung.ResumeLayout(False)
        Me.gbEingrenzung.PerformLayout()
        CType(Me.grdBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBriefe.ResumeLayout(False)
        Me.bNavBriefe.PerformLayout()
        CType(Me.bsBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbEingrenzung As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtBetreff As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblBetreff As System.Windows.Forms.Label
    Friend WithEvents dtpAnlageDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpAnlageDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents ctlEingAnlageDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents grdBriefe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBriefe As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents bsBriefe As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnExcelExport As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents tBetreffTimer As System.Windows.Forms.Timer
    Friend WithEvents BriefID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Betreff As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents KundenNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Anrede As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents zuHänden As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Straße As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PLZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Ort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Land As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Name3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
