<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfImport
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.btnDateiEinlesen = New System.Windows.Forms.Button()
        Me.CBLA = New Quatero.Controls.EvrovanComboBox()
        Me.CBKST = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.btnImportDateiAuswahl = New Quatero.Controls.EvrovanButton()
        Me.txtImportPfad = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.TVMA = New System.Windows.Forms.TreeView()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.dgvZeiten = New Quatero.Controls.EvrovanDataGridView()
        Me.btnImportStart = New Quatero.Controls.EvrovanButton()
        Me.ofd = New System.Windows.Forms.OpenFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.lblFelderNichtGefüllt = New System.Windows.Forms.Label()
        Me.lblFelderNichtAusgefüllt2 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        CType(Me.dgvZeiten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnDateiEinlesen)
        Me.EvrovanGroupBox1.Controls.Add(Me.CBLA)
        Me.EvrovanGroupBox1.Controls.Add(Me.CBKST)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnImportDateiAuswahl)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtImportPfad)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(878, 105)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 0
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Einstellungen"
        '
        'btnDateiEinlesen
        '
        Me.btnDateiEinlesen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDateiEinlesen.Location = New System.Drawing.Point(773, 17)
        Me.btnDateiEinlesen.Name = "btnDateiEinlesen"
        Me.btnDateiEinlesen.Size = New System.Drawing.Size(99, 23)
        Me.btnDateiEinlesen.TabIndex = 7
        Me.btnDateiEinlesen.Text = "Datei einlesen"
        Me.btnDateiEinlesen.UseVisualStyleBackColor = True
        '
        'CBLA
        '
        Me.CBLA.FormattingEnabled = True
        Me.CBLA.Location = New System.Drawing.Point(113, 72)
        Me.CBLA.Name = "CBLA"
        Me.CBLA.Size = New System.Drawing.Size(110, 21)
        Me.CBLA.TabIndex = 6
        '
        'CBKST
        '
        Me.CBKST.FormattingEnabled = True
        Me.CBKST.Location = New System.Drawing.Point(113, 45)
        Me.CBKST.Name = "CBKST"
        Me.CBKST.Size = New System.Drawing.Size(110, 21)
        Me.CBKST.TabIndex = 5
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(8, 75)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(99, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 4
        Me.EvrovanLabel3.Text = "Lohnart für Rüstzeit"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(23, 48)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(84, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "KST für Rüstzeit"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(43, 22)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(64, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Import Datei"
        '
        'btnImportDateiAuswahl
        '
        Me.btnImportDateiAuswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportDateiAuswahl.Location = New System.Drawing.Point(744, 17)
        Me.btnImportDateiAuswahl.Name = "btnImportDateiAuswahl"
        Me.btnImportDateiAuswahl.Size = New System.Drawing.Size(26, 24)
        Me.btnImportDateiAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnImportDateiAuswahl.EvrovanClickOnEnter = False
        Me.btnImportDateiAuswahl.EvrovanImageKey = Nothing
        Me.btnImportDateiAuswahl.TabIndex = 1
        Me.btnImportDateiAuswahl.Text = "..."
        Me.btnImportDateiAuswahl.UseVisualStyleBackColor = True
        '
        'txtImportPfad
        '
        Me.txtImportPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtImportPfad.Location = New System.Drawing.Point(113, 19)
        Me.txtImportPfad.Name = "txtImportPfad"
        Me.txtImportPfad.Size = New System.Drawing.Size(625, 20)
        Me.txtImportPfad.EvrovanDataBoundProzentBox = False
        Me.txtImportPfad.EvrovanFormatEnabled = False
        Me.txtImportPfad.EvrovanFormatString = "#,##0.00"
        Me.txtImportPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtImportPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtImportPfad.EvrovanOnFocusTextSelected = False
        Me.txtImportPfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtImportPfad.EvrovanProzentText = "0,00000"
        Me.txtImportPfad.EvrovanSetDefaultValue = True
        Me.txtImportPfad.EvrovanWinContextMenuEnabled = True
        Me.txtImportPfad.TabIndex = 0
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox2.Controls.Add(Me.TVMA)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(13, 124)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(193, 404)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 1
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Mitarbeiter"
        '
        'TVMA
        '
        Me.TVMA.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TVMA.Location = New System.Drawing.Point(11, 19)
        Me.TVMA.Name = "TVMA"
        Me.TVMA.Size = New System.Drawing.Size(176, 379)
        Me.TVMA.TabIndex = 0
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox3.Controls.Add(Me.dgvZeiten)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(212, 124)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(679, 404)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 2
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Zeiten"
        '
        'dgvZeiten
        '
        Me.dgvZeiten.AllowUserToAddRows = False
        Me.dgvZeiten.AllowUserToDeleteRows = False
        Me.dgvZeiten.AllowUserToResizeRows = False
        Me.dgvZeiten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvZeiten.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvZeiten.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvZeiten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.dgvZeiten.Location = New System.Drawing.Point(6, 19)
        Me.dgvZeiten.Name = "dgvZeiten"
        Me.dgvZeiten.RowHeadersVisible = False
        Me.dgvZeiten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvZeiten.ShowCellToolTips = False
        Me.dgvZeiten.Size = New System.Drawing.Size(667, 379)
        Me.dgvZeiten.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Art"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "PersNummer"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Info"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Datum"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "ZeitVon"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "ZeitBis"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Stunden"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Pause"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Rüstzeit"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Bem"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "LA"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Erfasser"
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.dgvZeiten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.dgvZeiten.EvrovanDGVEditColumns = Nothing
        Me.dgvZeiten.EvrovanDGVRegistryKey = ""
        Me.dgvZeiten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.dgvZeiten.EvrovanDGVStyle = True
        Me.dgvZeiten.TabIndex = 0
        '
        'btnImportStart
        '
        Me.btnImportStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnImportStart.Location = New System.Drawing.Point(786, 534)
        Me.btnImportStart.Name = "btnImportStart"
        Me.btnImportStart.Size = New System.Drawing.Size(105, 32)
        Me.btnImportStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnImportStart.EvrovanClickOnEnter = False
        Me.btnImportStart.EvrovanImageKey = Nothing
        Me.btnImportStart.TabIndex = 3
        Me.btnImportStart.Text = "Import Starten"
        Me.btnImportStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnImportStart.UseVisualStyleBackColor = True
        '
        'ofd
        '
        Me.ofd.FileName = "OpenFileDialog1"
        Me.ofd.Filter = "Alle Dateien|*.*|CSV-Dateien|*.csv|Text Dateien|*.txt"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'lblFelderNichtGefüllt
        '
        Me.lblFelderNichtGefüllt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFelderNichtGefüllt.BackColor = System.Drawing.Color.LightCoral
        Me.lblFelderNichtGefüllt.Location = New System.Drawing.Point(215, 531)
        Me.lblFelderNichtGefüllt.Name = "lblFelderNichtGefüllt"
        Me.lblFelderNichtGefüllt.Size = New System.Drawing.Size(33, 12)
        Me.lblFelderNichtGefüllt.TabIndex = 4
        '
        'lblFelderNichtAusgefüllt2
        '
        Me.lblFelderNichtAusgefüllt2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblFelderNichtAusgefüllt2.AutoSize = True
        Me.lblFelderNichtAusgefüllt2.Location = New System.Drawing.Point(254, 531)
        Me.lblFelderNichtAusgefüllt2.Name = "lblFelderNichtAusgefüllt2"
        Me.lblFelderNichtAusgefüllt2.Size = New System.Drawing.Size(110, 13)
        Me.lblFelderNichtAusgefüllt2.TabIndex = 5
        Me.lblFelderNichtAusgefüllt2.Text = "Felder nicht ausgefüllt"
        '
        'ZeitErfImport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(903, 578)
        Me.Controls.Add(Me.lblFelderNichtAusgefüllt2)
        Me.Controls.Add(Me.lblFelderNichtGefüllt)
        Me.Controls.Add(Me.btnImportStart)
        Me.Controls.Add(Me.EvrovanGroupBox3)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Name = "ZeitErfImport"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -124
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfZeitenImport
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox3.ResumeLayout(False)
        CType(Me.dgvZeiten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents CBLA As Quatero.Controls.EvrovanComboBox
    Friend WithEvents CBKST As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnImportDateiAuswahl As Quatero.Controls.EvrovanButton
    Friend WithEvents txtImportPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnImportStart As Quatero.Controls.EvrovanButton
    Friend WithEvents TVMA As System.Windows.Forms.TreeView
    Friend WithEvents dgvZeiten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ofd As OpenFileDialog
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents btnDateiEinlesen As Button
    Friend WithEvents lblFelderNichtGefüllt As Label
    Friend WithEvents lblFelderNichtAusgefüllt2 As Label
End Class
