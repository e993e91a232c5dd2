<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeolocateTermineAuswahl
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
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeolocateTermineAuswahl))
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.bNavAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAktualisieren = New System.Windows.Forms.ToolStripButton()
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.bsAuswahl = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnAbbrechen = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.dtpVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbDatum = New Quatero.Controls.ctlEingrenzDatum()
        Me.radVonBis = New System.Windows.Forms.RadioButton()
        Me.radDirekt = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkAlle = New System.Windows.Forms.CheckBox()
        Me.chkListObjekte = New System.Windows.Forms.CheckedListBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbTerminarten = New System.Windows.Forms.ComboBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmbObjekttypen = New System.Windows.Forms.ComboBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cmbFahrtzone = New System.Windows.Forms.ComboBox()
        Me.btnFinden = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.txtAusgangsbunktAdr = New Quatero.Controls.EvrovanTextBox()
        Me.cmbImUmkreis = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavAuswahl.SuspendLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'bs
        '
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
        Me.bNavAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1, Me.btnAktualisieren})
        Me.bNavAuswahl.Location = New System.Drawing.Point(170, 394)
        Me.bNavAuswahl.MoveFirstItem = Nothing
        Me.bNavAuswahl.MoveLastItem = Nothing
        Me.bNavAuswahl.MoveNextItem = Nothing
        Me.bNavAuswahl.MovePreviousItem = Nothing
        Me.bNavAuswahl.Name = "bNavAuswahl"
        Me.bNavAuswahl.PositionItem = Nothing
        Me.bNavAuswahl.Size = New System.Drawing.Size(589, 26)
        Me.bNavAuswahl.TabIndex = 6
        Me.bNavAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.BackColor = System.Drawing.Color.Transparent
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 23)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 26)
        '
        'btnAktualisieren
        '
        Me.btnAktualisieren.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnAktualisieren.Image = My.Resources.Resources.Refresh
        Me.btnAktualisieren.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnAktualisieren.Name = "btnAktualisieren"
        Me.btnAktualisieren.Size = New System.Drawing.Size(23, 23)
        Me.btnAktualisieren.Text = "Ansicht aktualisieren"
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        DataGridViewCellStyle7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.grdAuswahl.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grdAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdAuswahl.Location = New System.Drawing.Point(170, 137)
        Me.grdAuswahl.MultiSelect = False
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.Size = New System.Drawing.Size(589, 257)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVRegistryKey = "Tp_GeolocateAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswahl.TabIndex = 5
        '
        'bsAuswahl
        '
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(673, 446)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(86, 24)
        Me.btnAbbrechen.TabIndex = 8
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.dtpVon)
        Me.GroupBox4.Controls.Add(Me.dtpBis)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.cmbDatum)
        Me.GroupBox4.Controls.Add(Me.radVonBis)
        Me.GroupBox4.Controls.Add(Me.radDirekt)
        Me.GroupBox4.Location = New System.Drawing.Point(170, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(403, 112)
        Me.GroupBox4.TabIndex = 18
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Zeitraum"
        '
        'dtpVon
        '
        Me.dtpVon.CustomFormat = "ddd, dd.MM.yyyy HH:mm"
        Me.dtpVon.Enabled = False
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVon.Location = New System.Drawing.Point(43, 63)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(154, 20)
        Me.dtpVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpVon.TabIndex = 16
        Me.dtpVon.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpVon.ValueChangedCallback = Nothing
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "ddd, dd.MM.yyyy HH:mm"
        Me.dtpBis.Enabled = False
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBis.Location = New System.Drawing.Point(219, 63)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(154, 20)
        Me.dtpBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Standard
        Me.dtpBis.TabIndex = 15
        Me.dtpBis.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpBis.ValueChangedCallback = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(203, 67)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "-"
        '
        'cmbDatum
        '
        Me.cmbDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatum.FormattingEnabled = True
        Me.cmbDatum.Items.AddRange(New Object() {"", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.cmbDatum.Location = New System.Drawing.Point(43, 31)
        Me.cmbDatum.Name = "cmbDatum"
        Me.cmbDatum.Size = New System.Drawing.Size(154, 21)
        Me.cmbDatum.TabIndex = 11
        '
        'radVonBis
        '
        Me.radVonBis.AutoSize = True
        Me.radVonBis.Location = New System.Drawing.Point(23, 67)
        Me.radVonBis.Name = "radVonBis"
        Me.radVonBis.Size = New System.Drawing.Size(14, 13)
        Me.radVonBis.TabIndex = 2
        Me.radVonBis.TabStop = True
        Me.radVonBis.UseVisualStyleBackColor = True
        '
        'radDirekt
        '
        Me.radDirekt.AutoSize = True
        Me.radDirekt.Checked = True
        Me.radDirekt.Location = New System.Drawing.Point(23, 34)
        Me.radDirekt.Name = "radDirekt"
        Me.radDirekt.Size = New System.Drawing.Size(14, 13)
        Me.radDirekt.TabIndex = 1
        Me.radDirekt.TabStop = True
        Me.radDirekt.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.chkAlle)
        Me.GroupBox3.Controls.Add(Me.chkListObjekte)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 130)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(152, 293)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Personal/Arbeitsmittel"
        '
        'chkAlle
        '
        Me.chkAlle.AutoSize = True
        Me.chkAlle.Location = New System.Drawing.Point(9, 25)
        Me.chkAlle.Name = "chkAlle"
        Me.chkAlle.Size = New System.Drawing.Size(43, 17)
        Me.chkAlle.TabIndex = 1
        Me.chkAlle.Text = "Alle"
        Me.chkAlle.UseVisualStyleBackColor = True
        '
        'chkListObjekte
        '
        Me.chkListObjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkListObjekte.FormattingEnabled = True
        Me.chkListObjekte.Location = New System.Drawing.Point(6, 49)
        Me.chkListObjekte.Name = "chkListObjekte"
        Me.chkListObjekte.Size = New System.Drawing.Size(139, 229)
        Me.chkListObjekte.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbTerminarten)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(152, 53)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Terminarten"
        '
        'cmbTerminarten
        '
        Me.cmbTerminarten.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTerminarten.Location = New System.Drawing.Point(6, 19)
        Me.cmbTerminarten.Name = "cmbTerminarten"
        Me.cmbTerminarten.Size = New System.Drawing.Size(139, 21)
        Me.cmbTerminarten.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmbObjekttypen)
        Me.GroupBox1.Location = New System.Drawing.Point(11, 70)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(152, 54)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Typen"
        '
        'cmbObjekttypen
        '
        Me.cmbObjekttypen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbObjekttypen.FormattingEnabled = True
        Me.cmbObjekttypen.Location = New System.Drawing.Point(6, 19)
        Me.cmbObjekttypen.Name = "cmbObjekttypen"
        Me.cmbObjekttypen.Size = New System.Drawing.Size(139, 21)
        Me.cmbObjekttypen.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cmbFahrtzone)
        Me.GroupBox5.Location = New System.Drawing.Point(579, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(182, 53)
        Me.GroupBox5.TabIndex = 19
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Fahrtzone"
        '
        'cmbFahrtzone
        '
        Me.cmbFahrtzone.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmbFahrtzone.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFahrtzone.Location = New System.Drawing.Point(7, 19)
        Me.cmbFahrtzone.Name = "cmbFahrtzone"
        Me.cmbFahrtzone.Size = New System.Drawing.Size(169, 21)
        Me.cmbFahrtzone.TabIndex = 1
        '
        'btnFinden
        '
        Me.btnFinden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFinden.Image = CType(resources.GetObject("btnFinden.Image"), System.Drawing.Image)
        Me.btnFinden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnFinden.Location = New System.Drawing.Point(580, 446)
        Me.btnFinden.Name = "btnFinden"
        Me.btnFinden.Size = New System.Drawing.Size(87, 24)
        Me.btnFinden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnFinden.EvrovanClickOnEnter = False
        Me.btnFinden.EvrovanImageKey = "GPS"
        Me.btnFinden.TabIndex = 20
        Me.btnFinden.Text = "Finden"
        Me.btnFinden.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.Location = New System.Drawing.Point(14, 450)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(86, 23)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 22
        Me.EvrovanLabel2.Text = "Ausgangspunkt"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAusgangsbunktAdr
        '
        Me.txtAusgangsbunktAdr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtAusgangsbunktAdr.Location = New System.Drawing.Point(106, 448)
        Me.txtAusgangsbunktAdr.Name = "txtAusgangsbunktAdr"
        Me.txtAusgangsbunktAdr.ReadOnly = True
        Me.txtAusgangsbunktAdr.Size = New System.Drawing.Size(264, 20)
        Me.txtAusgangsbunktAdr.EvrovanDataBoundProzentBox = False
        Me.txtAusgangsbunktAdr.EvrovanFormatEnabled = False
        Me.txtAusgangsbunktAdr.EvrovanFormatString = "#,##0.00"
        Me.txtAusgangsbunktAdr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAusgangsbunktAdr.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAusgangsbunktAdr.EvrovanOnFocusTextSelected = False
        Me.txtAusgangsbunktAdr.EvrovanProzentAusgabeAktivieren = False
        Me.txtAusgangsbunktAdr.EvrovanProzentText = "0,00000"
        Me.txtAusgangsbunktAdr.EvrovanSetDefaultValue = True
        Me.txtAusgangsbunktAdr.EvrovanWinContextMenuEnabled = True
        Me.txtAusgangsbunktAdr.TabIndex = 23
        '
        'cmbImUmkreis
        '
        Me.cmbImUmkreis.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmbImUmkreis.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbImUmkreis.FormattingEnabled = True
        Me.cmbImUmkreis.Location = New System.Drawing.Point(475, 448)
        Me.cmbImUmkreis.Name = "cmbImUmkreis"
        Me.cmbImUmkreis.Size = New System.Drawing.Size(83, 21)
        Me.cmbImUmkreis.TabIndex = 24
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel3.Location = New System.Drawing.Point(376, 451)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(93, 23)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 25
        Me.EvrovanLabel3.Text = "im Umkreis von"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'frmGeolocateTermineAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(768, 482)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.cmbImUmkreis)
        Me.Controls.Add(Me.txtAusgangsbunktAdr)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.btnFinden)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.bNavAuswahl)
        Me.Controls.Add(Me.grdAuswahl)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(784, 520)
        Me.Name = "frmGeolocateTermineAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "Geocoding - Termine eingrenzen"
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavAuswahl.ResumeLayout(False)
        Me.bNavAuswahl.PerformLayout()
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents bNavAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents grdAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bsAuswahl As System.Windows.Forms.BindingSource
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents dtpVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbDatum As Quatero.Controls.ctlEingrenzDatum
    Friend WithEvents radVonBis As System.Windows.Forms.RadioButton
    Friend WithEvents radDirekt As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents chkAlle As System.Windows.Forms.CheckBox
    Friend WithEvents chkListObjekte As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbTerminarten As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbObjekttypen As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbFahrtzone As System.Windows.Forms.ComboBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAktualisieren As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnFinden As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtAusgangsbunktAdr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbImUmkreis As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
End Class
