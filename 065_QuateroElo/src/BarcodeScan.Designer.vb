<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BarcodeScan
    Inherits Basis.Forms.EvrovanForm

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
        Me.btnScanStart = New Quatero.Controls.EvrovanButton
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.dtpBelegDatum = New Quatero.Controls.EvrovanDateTimePicker
        Me.chkOhneBarcode = New System.Windows.Forms.CheckBox
        Me.btnPostboxEinlesen = New Quatero.Controls.EvrovanButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmbScanProfil = New Quatero.Controls.EvrovanComboBox
        Me.btnScannerAuswahl = New Quatero.Controls.EvrovanButton
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.btnArchivieren = New Quatero.Controls.EvrovanButton
        Me.grdData = New Quatero.Controls.EvrovanDataGridView
        Me.chkBarcodesVerarbeiten = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnScanStart
        '
        Me.btnScanStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnScanStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnScanStart.Location = New System.Drawing.Point(538, 19)
        Me.btnScanStart.Name = "btnScanStart"
        Me.btnScanStart.Size = New System.Drawing.Size(125, 33)
        Me.btnScanStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnScanStart.EvrovanClickOnEnter = False
        Me.btnScanStart.EvrovanImageKey = Nothing
        Me.btnScanStart.TabIndex = 0
        Me.btnScanStart.Text = "Scannen starten"
        Me.btnScanStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnScanStart.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkBarcodesVerarbeiten)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.dtpBelegDatum)
        Me.GroupBox1.Controls.Add(Me.chkOhneBarcode)
        Me.GroupBox1.Controls.Add(Me.btnPostboxEinlesen)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbScanProfil)
        Me.GroupBox1.Controls.Add(Me.btnScanStart)
        Me.GroupBox1.Controls.Add(Me.btnScannerAuswahl)
        Me.GroupBox1.Location = New System.Drawing.Point(9, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(672, 128)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Scannen"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(13, 68)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 16)
        Me.Label4.TabIndex = 45
        Me.Label4.Tag = "BelegdatumFelder"
        Me.Label4.Text = "Belegdatum"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dtpBelegDatum
        '
        Me.dtpBelegDatum.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpBelegDatum.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBelegDatum.Location = New System.Drawing.Point(86, 64)
        Me.dtpBelegDatum.Name = "dtpBelegDatum"
        Me.dtpBelegDatum.Size = New System.Drawing.Size(116, 20)
        Me.dtpBelegDatum.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpBelegDatum.TabIndex = 44
        Me.dtpBelegDatum.Tag = "BelegdatumFelder"
        Me.dtpBelegDatum.Value = New Date(2010, 10, 20, 0, 0, 0, 0)
        Me.dtpBelegDatum.ValueChangedCallback = Nothing
        '
        'chkOhneBarcode
        '
        Me.chkOhneBarcode.Location = New System.Drawing.Point(235, 67)
        Me.chkOhneBarcode.Name = "chkOhneBarcode"
        Me.chkOhneBarcode.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkOhneBarcode.Size = New System.Drawing.Size(286, 17)
        Me.chkOhneBarcode.TabIndex = 5
        Me.chkOhneBarcode.Text = "Dokumente ohne Barcode einlesen"
        Me.chkOhneBarcode.UseVisualStyleBackColor = True
        '
        'btnPostboxEinlesen
        '
        Me.btnPostboxEinlesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPostboxEinlesen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPostboxEinlesen.Location = New System.Drawing.Point(538, 58)
        Me.btnPostboxEinlesen.Name = "btnPostboxEinlesen"
        Me.btnPostboxEinlesen.Size = New System.Drawing.Size(125, 33)
        Me.btnPostboxEinlesen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPostboxEinlesen.EvrovanClickOnEnter = False
        Me.btnPostboxEinlesen.EvrovanImageKey = Nothing
        Me.btnPostboxEinlesen.TabIndex = 4
        Me.btnPostboxEinlesen.Text = "Postbox einlesen"
        Me.btnPostboxEinlesen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnPostboxEinlesen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(201, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label1.Size = New System.Drawing.Size(65, 18)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Scanprofil"
        '
        'cmbScanProfil
        '
        Me.cmbScanProfil.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbScanProfil.FormattingEnabled = True
        Me.cmbScanProfil.Location = New System.Drawing.Point(272, 26)
        Me.cmbScanProfil.Name = "cmbScanProfil"
        Me.cmbScanProfil.Size = New System.Drawing.Size(249, 21)
        Me.cmbScanProfil.TabIndex = 2
        '
        'btnScannerAuswahl
        '
        Me.btnScannerAuswahl.Location = New System.Drawing.Point(16, 24)
        Me.btnScannerAuswahl.Name = "btnScannerAuswahl"
        Me.btnScannerAuswahl.Size = New System.Drawing.Size(176, 23)
        Me.btnScannerAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnScannerAuswahl.EvrovanClickOnEnter = False
        Me.btnScannerAuswahl.EvrovanImageKey = Nothing
        Me.btnScannerAuswahl.TabIndex = 1
        Me.btnScannerAuswahl.Text = "Scanner auswählen..."
        Me.btnScannerAuswahl.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.btnArchivieren)
        Me.GroupBox2.Controls.Add(Me.grdData)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 141)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(672, 271)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Archivieren"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(53, 242)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(224, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Barcode erkannt aber kein Vorgang gefunden"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label3.Location = New System.Drawing.Point(14, 242)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 12)
        Me.Label3.TabIndex = 10
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(53, 225)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(160, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "zum Barcode Vorgang gefunden"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.BackColor = System.Drawing.Color.LightGreen
        Me.Label9.Location = New System.Drawing.Point(14, 225)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(33, 12)
        Me.Label9.TabIndex = 8
        '
        'btnArchivieren
        '
        Me.btnArchivieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnArchivieren.Enabled = False
        Me.btnArchivieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArchivieren.Location = New System.Drawing.Point(538, 222)
        Me.btnArchivieren.Name = "btnArchivieren"
        Me.btnArchivieren.Size = New System.Drawing.Size(128, 33)
        Me.btnArchivieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnArchivieren.EvrovanClickOnEnter = False
        Me.btnArchivieren.EvrovanImageKey = Nothing
        Me.btnArchivieren.TabIndex = 1
        Me.btnArchivieren.Text = "Dokumente archivieren"
        Me.btnArchivieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnArchivieren.UseVisualStyleBackColor = True
        '
        'grdData
        '
        Me.grdData.AllowUserToAddRows = False
        Me.grdData.AllowUserToDeleteRows = False
        Me.grdData.AllowUserToResizeRows = False
        Me.grdData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdData.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdData.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdData.Location = New System.Drawing.Point(6, 19)
        Me.grdData.Name = "grdData"
        Me.grdData.RowHeadersVisible = False
        Me.grdData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdData.ShowCellToolTips = False
        Me.grdData.Size = New System.Drawing.Size(660, 197)
        Me.grdData.EvrovanDGVColsNotInvisible = Nothing
        Me.grdData.EvrovanDGVEditColumns = Nothing
        Me.grdData.EvrovanDGVRegistryKey = ""
        Me.grdData.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdData.EvrovanDGVStyle = True
        Me.grdData.TabIndex = 0
        '
        'chkBarcodesVerarbeiten
        '
        Me.chkBarcodesVerarbeiten.Location = New System.Drawing.Point(235, 90)
        Me.chkBarcodesVerarbeiten.Name = "chkBarcodesVerarbeiten"
        Me.chkBarcodesVerarbeiten.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkBarcodesVerarbeiten.Size = New System.Drawing.Size(286, 17)
        Me.chkBarcodesVerarbeiten.TabIndex = 46
        Me.chkBarcodesVerarbeiten.Text = "Barcodes verarbeiten"
        Me.chkBarcodesVerarbeiten.UseVisualStyleBackColor = True
        '
        'BarcodeScan
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(689, 424)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(697, 458)
        Me.Name = "BarcodeScan"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Tag = "BelegdatumFelder"
        Me.Text = "Barcode - Dokumentenarchivierung"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.grdData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnScanStart As Quatero.Controls.EvrovanButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents grdData As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnArchivieren As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbScanProfil As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnScannerAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPostboxEinlesen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkOhneBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents dtpBelegDatum As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents chkBarcodesVerarbeiten As System.Windows.Forms.CheckBox
End Class
