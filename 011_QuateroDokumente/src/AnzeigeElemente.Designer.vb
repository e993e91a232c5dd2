<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AnzeigeElemente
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
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn1 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Controls.EvrovanDataGridViewDefaultColumn = New Controls.EvrovanDataGridViewDefaultColumn
        Me.gridDokumente = New Controls.EvrovanDataGridView
        Me.bNavDokumente = New Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.colDatei = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDateiMitPfad = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colArt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBeschreibung = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDokumentDatum = New Controls.evrovanDataGridDatumAnzeigeDefaultLeer
        Me.colSuchname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colOrt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHinzugefügt = New Controls.evrovanDataGridDatumAnzeigeDefaultLeer
        Me.colGeändert = New Controls.evrovanDataGridDatumAnzeigeDefaultLeer
        Me.colVomWebservice = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colManuell = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colVorgangNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProjektNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRegieNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAdressNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.gridDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavDokumente.SuspendLayout()
        Me.SuspendLayout()
        '
        'gridDokumente
        '
        Me.gridDokumente.AllowUserToAddRows = False
        Me.gridDokumente.AllowUserToDeleteRows = False
        Me.gridDokumente.AllowUserToOrderColumns = True
        Me.gridDokumente.AllowUserToResizeRows = False
        Me.gridDokumente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.gridDokumente.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDatei, Me.colDateiMitPfad, Me.colArt, Me.colBeschreibung, Me.colDokumentDatum, Me.colSuchname, Me.colOrt, Me.colHinzugefügt, Me.colGeändert, Me.colVomWebservice, Me.colManuell, Me.colVorgangNr, Me.colProjektNr, Me.colRegieNr, Me.colID, Me.colAdressNr})
        Me.gridDokumente.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.gridDokumente.Location = New System.Drawing.Point(2, 2)
        Me.gridDokumente.MultiSelect = False
        Me.gridDokumente.Name = "gridDokumente"
        Me.gridDokumente.RowHeadersVisible = False
        Me.gridDokumente.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.gridDokumente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.gridDokumente.Size = New System.Drawing.Size(766, 428)
        Me.gridDokumente.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Datei"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "PfadMitDatei"
        EvrovanDataGridViewDefaultColumn2.Width = 150
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Art"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Hinzugefügt"
        EvrovanDataGridViewDefaultColumn5.Width = 50
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Geändert"
        EvrovanDataGridViewDefaultColumn6.Width = 50
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "VomWebservice"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Suchname"
        EvrovanDataGridViewDefaultColumn8.Width = 150
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Ort"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "RegieNr"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "ID"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.gridDokumente.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.gridDokumente.EvrovanDGVEditColumns = Nothing
        Me.gridDokumente.EvrovanDGVRegistryKey = "Dokumente_AnzeigeGrid"
        Me.gridDokumente.EvrovanDGVSaveOption = CType(0, Controls.EvrovanDataGridViewSaveOption)
        Me.gridDokumente.EvrovanDGVStyle = True
        Me.gridDokumente.TabIndex = 0
        '
        'bNavDokumente
        '
        Me.bNavDokumente.AddNewItem = Nothing
        Me.bNavDokumente.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavDokumente.AutoSize = False
        Me.bNavDokumente.CountItem = Me.BindingNavigatorCountItem
        Me.bNavDokumente.CountItemFormat = "{0} Sätze"
        Me.bNavDokumente.DeleteItem = Nothing
        Me.bNavDokumente.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavDokumente.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavDokumente.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavDokumente.Location = New System.Drawing.Point(2, 433)
        Me.bNavDokumente.MoveFirstItem = Nothing
        Me.bNavDokumente.MoveLastItem = Nothing
        Me.bNavDokumente.MoveNextItem = Nothing
        Me.bNavDokumente.MovePreviousItem = Nothing
        Me.bNavDokumente.Name = "bNavDokumente"
        Me.bNavDokumente.PositionItem = Nothing
        Me.bNavDokumente.Size = New System.Drawing.Size(766, 28)
        Me.bNavDokumente.TabIndex = 31
        Me.bNavDokumente.Text = "Kopfdaten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 25)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 28)
        '
        'colDatei
        '
        Me.colDatei.DataPropertyName = "Datei"
        Me.colDatei.HeaderText = "Datei"
        Me.colDatei.Name = "colDatei"
        '
        'colDateiMitPfad
        '
        Me.colDateiMitPfad.DataPropertyName = "PfadMitDatei"
        Me.colDateiMitPfad.HeaderText = "Datei/Pfad"
        Me.colDateiMitPfad.Name = "colDateiMitPfad"
        '
        'colArt
        '
        Me.colArt.DataPropertyName = "Art"
        Me.colArt.HeaderText = "Status"
        Me.colArt.Name = "colArt"
        '
        'colBeschreibung
        '
        Me.colBeschreibung.DataPropertyName = "Beschreibung"
        Me.colBeschreibung.HeaderText = "Beschreibung"
        Me.colBeschreibung.Name = "colBeschreibung"
        '
        'colDokumentDatum
        '
        Me.colDokumentDatum.DataPropertyName = "DokumentDatum"
        Me.colDokumentDatum.HeaderText = "Dateidatum"
        Me.colDokumentDatum.Name = "colDokumentDatum"
        Me.colDokumentDatum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colDokumentDatum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colSuchname
        '
        Me.colSuchname.DataPropertyName = "Suchname"
        Me.colSuchname.HeaderText = "Kunde"
        Me.colSuchname.Name = "colSuchname"
        '
        'colOrt
        '
        Me.colOrt.DataPropertyName = "Ort"
        Me.colOrt.HeaderText = "Ort"
        Me.colOrt.Name = "colOrt"
        Me.colOrt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colHinzugefügt
        '
        Me.colHinzugefügt.DataPropertyName = "Hinzugefügt"
        Me.colHinzugefügt.HeaderText = "Hinzugefügt"
        Me.colHinzugefügt.Name = "colHinzugefügt"
        Me.colHinzugefügt.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colHinzugefügt.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colGeändert
        '
        Me.colGeändert.DataPropertyName = "Geändert"
        Me.colGeändert.HeaderText = "Geändert"
        Me.colGeändert.Name = "colGeändert"
        Me.colGeändert.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colGeändert.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'colVomWebservice
        '
        Me.colVomWebservice.DataPropertyName = "VomWebservice"
        Me.colVomWebservice.HeaderText = "Empfangen"
        Me.colVomWebservice.Name = "colVomWebservice"
        Me.colVomWebservice.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colManuell
        '
        Me.colManuell.DataPropertyName = "Manuell"
        Me.colManuell.HeaderText = "Manuell"
        Me.colManuell.Name = "colManuell"
        Me.colManuell.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colVorgangNr
        '
        Me.colVorgangNr.DataPropertyName = "VorgangsNr"
        Me.colVorgangNr.HeaderText = "Vorgang"
        Me.colVorgangNr.Name = "colVorgangNr"
        '
        'colProjektNr
        '
        Me.colProjektNr.DataPropertyName = "ProjektNr"
        Me.colProjektNr.HeaderText = "Projekt"
        Me.colProjektNr.Name = "colProjektNr"
        '
        'colRegieNr
        '
        Me.colRegieNr.DataPropertyName = "RegieNr"
        Me.colRegieNr.HeaderText = "Regie"
        Me.colRegieNr.Name = "colRegieNr"
        '
        'colID
        '
        Me.colID.DataPropertyName = "ID"
        Me.colID.HeaderText = "ID"
        Me.colID.Name = "colID"
        Me.colID.Visible = False
        '
        'colAdressNr
        '
        Me.colAdressNr.DataPropertyName = "AdressNr"
        Me.colAdressNr.HeaderText = "AdressNr"
        Me.colAdressNr.Name = "colAdressNr"
        Me.colAdressNr.Visible = False
        '
        'AnzeigeElemente
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(771, 470)
        Me.Controls.Add(Me.bNavDokumente)
        Me.Controls.Add(Me.gridDokumente)
        Me.Name = "AnzeigeElemente"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -97
        CType(Me.gridDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavDokumente.ResumeLayout(False)
        Me.bNavDokumente.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gridDokumente As Controls.EvrovanDataGridView
    Friend WithEvents bNavDokumente As Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents colDatei As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateiMitPfad As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colArt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBeschreibung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDokumentDatum As Controls.evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents colSuchname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOrt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHinzugefügt As Controls.evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents colGeändert As Controls.evrovanDataGridDatumAnzeigeDefaultLeer
    Friend WithEvents colVomWebservice As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colManuell As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colVorgangNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProjektNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRegieNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAdressNr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
