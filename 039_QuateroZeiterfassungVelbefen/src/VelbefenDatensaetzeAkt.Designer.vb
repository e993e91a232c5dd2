<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VelbefenDatensaetzeAkt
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VelbefenDatensaetzeAkt))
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
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn15 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn16 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn17 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn18 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnAllesLoesch = New System.Windows.Forms.Button()
        Me.btnAllesAusw = New System.Windows.Forms.Button()
        Me.btnEinsLoesch = New System.Windows.Forms.Button()
        Me.btnEinsAusw = New System.Windows.Forms.Button()
        Me.dgrvZuAktualisierende = New Quatero.Controls.EvrovanDataGridView()
        Me.dgrvVorhandeneDaten = New Quatero.Controls.EvrovanDataGridView()
        Me.lblAuswUpdate = New Quatero.Controls.evrovanLabel()
        Me.lblAuswVorhandene = New Quatero.Controls.evrovanLabel()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnAktialisieren = New Quatero.Controls.EvrovanButton()
        Me.BWLoadData = New System.ComponentModel.BackgroundWorker()
        Me.cbUnterschiede = New System.Windows.Forms.CheckBox()
        Me.BWAktualisieren = New System.ComponentModel.BackgroundWorker()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.BSDaten = New System.Windows.Forms.BindingSource(Me.components)
        Me.BSAktualDaten = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.dgrvZuAktualisierende, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgrvVorhandeneDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BSAktualDaten, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnAllesLoesch
        '
        Me.btnAllesLoesch.Image = CType(resources.GetObject("btnAllesLoesch.Image"), System.Drawing.Image)
        Me.btnAllesLoesch.Location = New System.Drawing.Point(392, 182)
        Me.btnAllesLoesch.Name = "btnAllesLoesch"
        Me.btnAllesLoesch.Size = New System.Drawing.Size(26, 26)
        Me.btnAllesLoesch.TabIndex = 37
        Me.btnAllesLoesch.UseVisualStyleBackColor = True
        '
        'btnAllesAusw
        '
        Me.btnAllesAusw.Image = CType(resources.GetObject("btnAllesAusw.Image"), System.Drawing.Image)
        Me.btnAllesAusw.Location = New System.Drawing.Point(392, 150)
        Me.btnAllesAusw.Name = "btnAllesAusw"
        Me.btnAllesAusw.Size = New System.Drawing.Size(26, 26)
        Me.btnAllesAusw.TabIndex = 36
        Me.btnAllesAusw.UseVisualStyleBackColor = True
        '
        'btnEinsLoesch
        '
        Me.btnEinsLoesch.Image = CType(resources.GetObject("btnEinsLoesch.Image"), System.Drawing.Image)
        Me.btnEinsLoesch.Location = New System.Drawing.Point(392, 88)
        Me.btnEinsLoesch.Name = "btnEinsLoesch"
        Me.btnEinsLoesch.Size = New System.Drawing.Size(26, 26)
        Me.btnEinsLoesch.TabIndex = 35
        Me.btnEinsLoesch.UseVisualStyleBackColor = True
        '
        'btnEinsAusw
        '
        Me.btnEinsAusw.Image = CType(resources.GetObject("btnEinsAusw.Image"), System.Drawing.Image)
        Me.btnEinsAusw.Location = New System.Drawing.Point(392, 56)
        Me.btnEinsAusw.Name = "btnEinsAusw"
        Me.btnEinsAusw.Size = New System.Drawing.Size(26, 26)
        Me.btnEinsAusw.TabIndex = 34
        Me.btnEinsAusw.UseVisualStyleBackColor = True
        '
        'dgrvZuAktualisierende
        '
        Me.dgrvZuAktualisierende.AllowDrop = True
        Me.dgrvZuAktualisierende.AllowUserToAddRows = False
        Me.dgrvZuAktualisierende.AllowUserToDeleteRows = False
        Me.dgrvZuAktualisierende.AllowUserToOrderColumns = True
        Me.dgrvZuAktualisierende.AllowUserToResizeRows = False
        Me.dgrvZuAktualisierende.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrvZuAktualisierende.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgrvZuAktualisierende.Location = New System.Drawing.Point(424, 16)
        Me.dgrvZuAktualisierende.Name = "dgrvZuAktualisierende"
        Me.dgrvZuAktualisierende.RowHeadersWidth = 20
        Me.TableLayoutPanel1.SetRowSpan(Me.dgrvZuAktualisierende, 6)
        Me.dgrvZuAktualisierende.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgrvZuAktualisierende.Size = New System.Drawing.Size(383, 480)
        Me.dgrvZuAktualisierende.EvrovanDGVColsNotInvisible = New String() {"ID, Anders"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "VorgangsArt"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Straße"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Ort"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Projektname"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "RechAdr"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "MonteurNr"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Anders"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.dgrvZuAktualisierende.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.dgrvZuAktualisierende.EvrovanDGVEditColumns = Nothing
        Me.dgrvZuAktualisierende.EvrovanDGVFlackerfreiZeichnen = True
        Me.dgrvZuAktualisierende.EvrovanDGVRegistryKey = "VelbeFenAktAktGrid"
        Me.dgrvZuAktualisierende.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgrvZuAktualisierende.EvrovanDGVStyle = True
        Me.dgrvZuAktualisierende.TabIndex = 33
        '
        'dgrvVorhandeneDaten
        '
        Me.dgrvVorhandeneDaten.AllowDrop = True
        Me.dgrvVorhandeneDaten.AllowUserToAddRows = False
        Me.dgrvVorhandeneDaten.AllowUserToDeleteRows = False
        Me.dgrvVorhandeneDaten.AllowUserToOrderColumns = True
        Me.dgrvVorhandeneDaten.AllowUserToResizeRows = False
        Me.dgrvVorhandeneDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrvVorhandeneDaten.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgrvVorhandeneDaten.Location = New System.Drawing.Point(3, 16)
        Me.dgrvVorhandeneDaten.Name = "dgrvVorhandeneDaten"
        Me.dgrvVorhandeneDaten.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgrvVorhandeneDaten.RowHeadersWidth = 20
        Me.TableLayoutPanel1.SetRowSpan(Me.dgrvVorhandeneDaten, 6)
        Me.dgrvVorhandeneDaten.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgrvVorhandeneDaten.Size = New System.Drawing.Size(383, 480)
        Me.dgrvVorhandeneDaten.EvrovanDGVColsNotInvisible = New String() {"ID", "Anders"}
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "VorgangsArt"
        EvrovanDataGridViewDefaultColumn10.Width = 50
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Straße"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Ort"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Projektname"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "RechAdr"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "MonteurNr"
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Anders"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.dgrvVorhandeneDaten.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.dgrvVorhandeneDaten.EvrovanDGVEditColumns = Nothing
        Me.dgrvVorhandeneDaten.EvrovanDGVFlackerfreiZeichnen = True
        Me.dgrvVorhandeneDaten.EvrovanDGVRegistryKey = "VelbeFenAktExportGrid"
        Me.dgrvVorhandeneDaten.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.dgrvVorhandeneDaten.EvrovanDGVStyle = True
        Me.dgrvVorhandeneDaten.TabIndex = 32
        '
        'lblAuswUpdate
        '
        Me.lblAuswUpdate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAuswUpdate.AutoSize = True
        Me.lblAuswUpdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuswUpdate.Location = New System.Drawing.Point(602, 0)
        Me.lblAuswUpdate.Name = "lblAuswUpdate"
        Me.lblAuswUpdate.Size = New System.Drawing.Size(205, 13)
        Me.lblAuswUpdate.EvrovanWährungAnzeigen = False
        Me.lblAuswUpdate.TabIndex = 31
        Me.lblAuswUpdate.Text = "zu aktualisierende Baustellendaten"
        '
        'lblAuswVorhandene
        '
        Me.lblAuswVorhandene.AutoSize = True
        Me.lblAuswVorhandene.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAuswVorhandene.Location = New System.Drawing.Point(3, 0)
        Me.lblAuswVorhandene.Name = "lblAuswVorhandene"
        Me.lblAuswVorhandene.Size = New System.Drawing.Size(162, 13)
        Me.lblAuswVorhandene.EvrovanWährungAnzeigen = False
        Me.lblAuswVorhandene.TabIndex = 30
        Me.lblAuswVorhandene.Text = "exportierte Baustellendaten"
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbbrechen.Location = New System.Drawing.Point(717, 517)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(105, 32)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = ""
        Me.btnAbbrechen.TabIndex = 38
        Me.btnAbbrechen.Text = "A&bbrechen"
        Me.btnAbbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnAktialisieren
        '
        Me.btnAktialisieren.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAktialisieren.Image = CType(resources.GetObject("btnAktialisieren.Image"), System.Drawing.Image)
        Me.btnAktialisieren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAktialisieren.Location = New System.Drawing.Point(606, 517)
        Me.btnAktialisieren.Name = "btnAktialisieren"
        Me.btnAktialisieren.Size = New System.Drawing.Size(105, 32)
        Me.btnAktialisieren.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAktialisieren.EvrovanClickOnEnter = False
        Me.btnAktialisieren.EvrovanImageKey = "Abgleich"
        Me.btnAktialisieren.TabIndex = 39
        Me.btnAktialisieren.Text = "&Aktualisieren"
        Me.btnAktialisieren.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAktialisieren.UseVisualStyleBackColor = True
        '
        'BWLoadData
        '
        '
        'cbUnterschiede
        '
        Me.cbUnterschiede.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbUnterschiede.AutoSize = True
        Me.cbUnterschiede.Checked = True
        Me.cbUnterschiede.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbUnterschiede.Location = New System.Drawing.Point(12, 517)
        Me.cbUnterschiede.Name = "cbUnterschiede"
        Me.cbUnterschiede.Size = New System.Drawing.Size(153, 17)
        Me.cbUnterschiede.TabIndex = 40
        Me.cbUnterschiede.Text = "nur Unterschiede anzeigen"
        Me.cbUnterschiede.UseVisualStyleBackColor = True
        '
        'BWAktualisieren
        '
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblAuswVorhandene, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblAuswUpdate, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.dgrvVorhandeneDaten, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEinsAusw, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAllesLoesch, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.dgrvZuAktualisierende, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAllesAusw, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEinsLoesch, 1, 3)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(810, 499)
        Me.TableLayoutPanel1.TabIndex = 41
        '
        'BSDaten
        '
        '
        'BSAktualDaten
        '
        '
        'VelbefenDatensaetzeAkt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(834, 561)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.cbUnterschiede)
        Me.Controls.Add(Me.btnAktialisieren)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Name = "VelbefenDatensaetzeAkt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Datensätze aktualisieren"
        CType(Me.dgrvZuAktualisierende, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgrvVorhandeneDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.BSDaten, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BSAktualDaten, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAllesLoesch As System.Windows.Forms.Button
    Friend WithEvents btnAllesAusw As System.Windows.Forms.Button
    Friend WithEvents btnEinsLoesch As System.Windows.Forms.Button
    Friend WithEvents btnEinsAusw As System.Windows.Forms.Button
    Friend WithEvents dgrvZuAktualisierende As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents dgrvVorhandeneDaten As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents lblAuswUpdate As Quatero.Controls.evrovanLabel
    Friend WithEvents lblAuswVorhandene As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAktialisieren As Quatero.Controls.EvrovanButton
    Friend WithEvents BWLoadData As System.ComponentModel.BackgroundWorker
    Friend WithEvents cbUnterschiede As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn1 As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents BWAktualisieren As System.ComponentModel.BackgroundWorker
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents BSDaten As System.Windows.Forms.BindingSource
    Friend WithEvents BSAktualDaten As System.Windows.Forms.BindingSource
End Class
