<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GeräteManager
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(GeräteManager))
        Me.grdGeräte = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavGeräte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel2 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.BsGerät = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnBearbeiten = New System.Windows.Forms.Button()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GeraeteArt = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.Bezeichnung = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Monteur = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.clm_Email = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Benutzer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_PreiseAnzeigen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Zeitraster = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.TerminAendern = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.StatusTimerMinuten = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ArtikelNummerDrucken = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_AdressenAbrufen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_RechnungsAdresseAnzeigen = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Hintergrund = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.GeräteID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDS_Benutzer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.IDS_Passwort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.clmMesswerteBearbeiten = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.clmAussttatungBearbeiten = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavGeräte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavGeräte.SuspendLayout()
        CType(Me.BsGerät, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdGeräte
        '
        Me.grdGeräte.AllowUserToAddRows = False
        Me.grdGeräte.AllowUserToDeleteRows = False
        Me.grdGeräte.AllowUserToResizeRows = False
        Me.grdGeräte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdGeräte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdGeräte.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nummer, Me.GeraeteArt, Me.Bezeichnung, Me.Monteur, Me.clm_Email, Me.Benutzer, Me.col_PreiseAnzeigen, Me.col_Zeitraster, Me.TerminAendern, Me.StatusTimerMinuten, Me.col_ArtikelNummerDrucken, Me.col_AdressenAbrufen, Me.col_RechnungsAdresseAnzeigen, Me.col_Hintergrund, Me.GeräteID, Me.ID, Me.IDS_Benutzer, Me.IDS_Passwort, Me.clmMesswerteBearbeiten, Me.clmAussttatungBearbeiten})
        Me.grdGeräte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdGeräte.Location = New System.Drawing.Point(12, 12)
        Me.grdGeräte.Name = "grdGeräte"
        Me.grdGeräte.RowHeadersVisible = False
        Me.grdGeräte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdGeräte.ShowCellToolTips = False
        Me.grdGeräte.Size = New System.Drawing.Size(661, 452)
        Me.grdGeräte.EvrovanDGVColsNotInvisible = Nothing
        Me.grdGeräte.EvrovanDGVEditColumns = Nothing
        Me.grdGeräte.EvrovanDGVRegistryKey = "KT_ABA_GeräteManager"
        Me.grdGeräte.EvrovanDGVSaveOption = CType(0, Quatero.Controls.EvrovanDataGridViewSaveOption)
        Me.grdGeräte.EvrovanDGVStyle = True
        Me.grdGeräte.TabIndex = 0
        '
        'bNavGeräte
        '
        Me.bNavGeräte.AddNewItem = Nothing
        Me.bNavGeräte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavGeräte.AutoSize = False
        Me.bNavGeräte.CountItem = Me.ToolStripLabel2
        Me.bNavGeräte.CountItemFormat = "{0} Sätze"
        Me.bNavGeräte.DeleteItem = Nothing
        Me.bNavGeräte.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavGeräte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavGeräte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel2, Me.ToolStripSeparator2})
        Me.bNavGeräte.Location = New System.Drawing.Point(12, 467)
        Me.bNavGeräte.MoveFirstItem = Nothing
        Me.bNavGeräte.MoveLastItem = Nothing
        Me.bNavGeräte.MoveNextItem = Nothing
        Me.bNavGeräte.MovePreviousItem = Nothing
        Me.bNavGeräte.Name = "bNavGeräte"
        Me.bNavGeräte.PositionItem = Nothing
        Me.bNavGeräte.Size = New System.Drawing.Size(661, 30)
        Me.bNavGeräte.TabIndex = 62
        Me.bNavGeräte.Text = "Terminarten"
        '
        'ToolStripLabel2
        '
        Me.ToolStripLabel2.Name = "ToolStripLabel2"
        Me.ToolStripLabel2.Size = New System.Drawing.Size(51, 27)
        Me.ToolStripLabel2.Text = "{0} Sätze"
        Me.ToolStripLabel2.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.Image = CType(resources.GetObject("btnAnlegen.Image"), System.Drawing.Image)
        Me.btnAnlegen.Location = New System.Drawing.Point(12, 500)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(26, 24)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAnlegen.EvrovanClickOnEnter = False
        Me.btnAnlegen.EvrovanImageKey = "Plus"
        Me.btnAnlegen.TabIndex = 63
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'btnLöschen
        '
        Me.btnLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.Location = New System.Drawing.Point(44, 500)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(26, 24)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 64
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'btnBearbeiten
        '
        Me.btnBearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBearbeiten.Location = New System.Drawing.Point(585, 501)
        Me.btnBearbeiten.Name = "btnBearbeiten"
        Me.btnBearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.btnBearbeiten.TabIndex = 65
        Me.btnBearbeiten.Text = "&Bearbeiten"
        Me.btnBearbeiten.UseVisualStyleBackColor = True
        '
        'Nummer
        '
        Me.Nummer.DataPropertyName = "Nummer"
        Me.Nummer.HeaderText = "GeräteID"
        Me.Nummer.Name = "Nummer"
        '
        'GeraeteArt
        '
        Me.GeraeteArt.DataPropertyName = "GeraeteArt"
        Me.GeraeteArt.HeaderText = "Typ"
        Me.GeraeteArt.Name = "GeraeteArt"
        '
        'Bezeichnung
        '
        Me.Bezeichnung.DataPropertyName = "Bezeichnung"
        Me.Bezeichnung.HeaderText = "Bezeichnung"
        Me.Bezeichnung.Name = "Bezeichnung"
        '
        'Monteur
        '
        Me.Monteur.DataPropertyName = "MonteurNummer"
        Me.Monteur.HeaderText = "Monteur"
        Me.Monteur.Name = "Monteur"
        Me.Monteur.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'clm_Email
        '
        Me.clm_Email.DataPropertyName = "Email"
        Me.clm_Email.HeaderText = "Email"
        Me.clm_Email.Name = "clm_Email"
        '
        'Benutzer
        '
        Me.Benutzer.DataPropertyName = "Benutzer"
        Me.Benutzer.HeaderText = "Benutzer"
        Me.Benutzer.Name = "Benutzer"
        '
        'col_PreiseAnzeigen
        '
        Me.col_PreiseAnzeigen.DataPropertyName = "PreiseAnzeigen"
        Me.col_PreiseAnzeigen.HeaderText = "Preise anzeigen"
        Me.col_PreiseAnzeigen.Name = "col_PreiseAnzeigen"
        Me.col_PreiseAnzeigen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_PreiseAnzeigen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_PreiseAnzeigen.Width = 150
        '
        'col_Zeitraster
        '
        Me.col_Zeitraster.DataPropertyName = "Zeitraster"
        Me.col_Zeitraster.HeaderText = "Zeitraster"
        Me.col_Zeitraster.Name = "col_Zeitraster"
        '
        'TerminAendern
        '
        Me.TerminAendern.DataPropertyName = "TerminAendern"
        Me.TerminAendern.HeaderText = "Termin ändern"
        Me.TerminAendern.Name = "TerminAendern"
        Me.TerminAendern.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.TerminAendern.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.TerminAendern.ToolTipText = "Dürfen Termine auf dem mobilen Gerät geändert werden"
        '
        'StatusTimerMinuten
        '
        Me.StatusTimerMinuten.DataPropertyName = "StatusTimerMinuten"
        Me.StatusTimerMinuten.HeaderText = "Neue Check Minuten"
        Me.StatusTimerMinuten.Name = "StatusTimerMinuten"
        '
        'col_ArtikelNummerDrucken
        '
        Me.col_ArtikelNummerDrucken.DataPropertyName = "ArtikelNummerDrucken"
        Me.col_ArtikelNummerDrucken.HeaderText = "Artikelnummer drucken"
        Me.col_ArtikelNummerDrucken.Name = "col_ArtikelNummerDrucken"
        Me.col_ArtikelNummerDrucken.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_ArtikelNummerDrucken.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'col_AdressenAbrufen
        '
        Me.col_AdressenAbrufen.DataPropertyName = "AdressenAbrufen"
        Me.col_AdressenAbrufen.HeaderText = "Adressen auf Gerät übertragen"
        Me.col_AdressenAbrufen.Name = "col_AdressenAbrufen"
        Me.col_AdressenAbrufen.Width = 150
        '
        'col_RechnungsAdresseAnzeigen
        '
        Me.col_RechnungsAdresseAnzeigen.DataPropertyName = "RechnungsAdresseAnzeigen"
        Me.col_RechnungsAdresseAnzeigen.HeaderText = "Rechnungsadresse anzeigen"
        Me.col_RechnungsAdresseAnzeigen.Name = "col_RechnungsAdresseAnzeigen"
        Me.col_RechnungsAdresseAnzeigen.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_RechnungsAdresseAnzeigen.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.col_RechnungsAdresseAnzeigen.Width = 150
        '
        'col_Hintergrund
        '
        Me.col_Hintergrund.DataPropertyName = "Hintergrund"
        Me.col_Hintergrund.HeaderText = "Hintergrund"
        Me.col_Hintergrund.Name = "col_Hintergrund"
        '
        'GeräteID
        '
        Me.GeräteID.DataPropertyName = "GeräteID"
        Me.GeräteID.HeaderText = "GeräteID"
        Me.GeräteID.Name = "GeräteID"
        Me.GeräteID.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'IDS_Benutzer
        '
        Me.IDS_Benutzer.DataPropertyName = "IDS_Benutzer"
        Me.IDS_Benutzer.HeaderText = "IDS Benutzer"
        Me.IDS_Benutzer.Name = "IDS_Benutzer"
        '
        'IDS_Passwort
        '
        Me.IDS_Passwort.DataPropertyName = "IDS_Passwort"
        Me.IDS_Passwort.HeaderText = "IDS Passwort"
        Me.IDS_Passwort.Name = "IDS_Passwort"
        '
        'clmMesswerteBearbeiten
        '
        Me.clmMesswerteBearbeiten.DataPropertyName = "MesswerteBearbeiten"
        Me.clmMesswerteBearbeiten.HeaderText = "Messwerte bearbeiten"
        Me.clmMesswerteBearbeiten.Name = "clmMesswerteBearbeiten"
        Me.clmMesswerteBearbeiten.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmMesswerteBearbeiten.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'clmAussttatungBearbeiten
        '
        Me.clmAussttatungBearbeiten.DataPropertyName = "AusstattungBearbeiten"
        Me.clmAussttatungBearbeiten.HeaderText = "Ausstattung Bearbeiten"
        Me.clmAussttatungBearbeiten.Name = "clmAussttatungBearbeiten"
        Me.clmAussttatungBearbeiten.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmAussttatungBearbeiten.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'GeräteManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(689, 555)
        Me.Controls.Add(Me.btnBearbeiten)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.btnAnlegen)
        Me.Controls.Add(Me.bNavGeräte)
        Me.Controls.Add(Me.grdGeräte)
        Me.Name = "GeräteManager"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormControlsEnabledSetzen = True
        Me.EvrovanFormWindowSaveOption = CType(0, Quatero.Basis.FormsCore.UtilFormWindowSaveOption)
        CType(Me.grdGeräte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavGeräte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavGeräte.ResumeLayout(False)
        Me.bNavGeräte.PerformLayout()
        CType(Me.BsGerät, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdGeräte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavGeräte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel2 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents BsGerät As System.Windows.Forms.BindingSource
    Friend WithEvents btnBearbeiten As System.Windows.Forms.Button
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GeraeteArt As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Bezeichnung As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Monteur As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents clm_Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Benutzer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_PreiseAnzeigen As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_Zeitraster As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents TerminAendern As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents StatusTimerMinuten As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ArtikelNummerDrucken As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_AdressenAbrufen As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_RechnungsAdresseAnzeigen As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_Hintergrund As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents GeräteID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDS_Benutzer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDS_Passwort As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmMesswerteBearbeiten As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmAussttatungBearbeiten As System.Windows.Forms.DataGridViewCheckBoxColumn
End Class
