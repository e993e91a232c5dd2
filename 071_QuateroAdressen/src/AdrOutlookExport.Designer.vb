<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrOutlookExport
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrOutlookExport))
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbKundePersonal = New Quatero.Controls.EvrovanComboBox()
        Me.SubFormHolder1 = New Quatero.Controls.SubFormHolder()
        Me.BS_OutlookFelder = New System.Windows.Forms.BindingSource(Me.components)
        Me.cb = New System.Windows.Forms.BindingSource(Me.components)
        Me.lblPfad = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdFestlegen = New Quatero.Controls.EvrovanButton()
        Me.btnStart = New Quatero.Controls.EvrovanButton()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.PanelProgress = New System.Windows.Forms.Panel()
        Me.lblZeit = New System.Windows.Forms.Label()
        Me.lbZaeler = New System.Windows.Forms.Label()
        Me.lbProzent = New System.Windows.Forms.Label()
        Me.ProgBar = New System.Windows.Forms.ProgressBar()
        Me.GridOutlookFelder = New Quatero.Controls.EvrovanDataGridView()
        Me.FeldName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.OutlookFeld = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.CBSonderzeichenErsetzen = New System.Windows.Forms.CheckBox()
        Me.CBNullErsetzen = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtNullErsatz = New Quatero.Controls.EvrovanTextBox()
        Me.cbKontakt = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.BS_OutlookFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cb, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.PanelProgress.SuspendLayout()
        CType(Me.GridOutlookFelder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.cbKundePersonal)
        Me.GroupBox1.Controls.Add(Me.SubFormHolder1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(657, 389)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "1. Adressen auswählen"
        '
        'cbKundePersonal
        '
        Me.cbKundePersonal.FormattingEnabled = True
        Me.cbKundePersonal.Items.AddRange(New Object() {"Kunden", "Personal"})
        Me.cbKundePersonal.Location = New System.Drawing.Point(14, 16)
        Me.cbKundePersonal.Name = "cbKundePersonal"
        Me.cbKundePersonal.Size = New System.Drawing.Size(121, 21)
        Me.cbKundePersonal.TabIndex = 1000
        Me.cbKundePersonal.TabStop = False
        '
        'SubFormHolder1
        '
        Me.SubFormHolder1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SubFormHolder1.BackColor = System.Drawing.Color.Transparent
        Me.SubFormHolder1.Location = New System.Drawing.Point(3, 38)
        Me.SubFormHolder1.Name = "SubFormHolder1"
        Me.SubFormHolder1.Size = New System.Drawing.Size(651, 348)
        Me.SubFormHolder1.SubForm = Nothing
        Me.SubFormHolder1.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SubFormHolder1.SubFormOhneClose = Nothing
        Me.SubFormHolder1.TabIndex = 9
        '
        'lblPfad
        '
        Me.lblPfad.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblPfad.AutoSize = True
        Me.lblPfad.Location = New System.Drawing.Point(145, 713)
        Me.lblPfad.Name = "lblPfad"
        Me.lblPfad.Size = New System.Drawing.Size(45, 13)
        Me.lblPfad.TabIndex = 17
        Me.lblPfad.Text = "Ordner.."
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 713)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(121, 13)
        Me.Label1.TabIndex = 18
        Me.Label1.Text = "Aktueller Kontaktordner:"
        '
        'cmdFestlegen
        '
        Me.cmdFestlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdFestlegen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdFestlegen.Location = New System.Drawing.Point(432, 713)
        Me.cmdFestlegen.Name = "cmdFestlegen"
        Me.cmdFestlegen.Size = New System.Drawing.Size(105, 38)
        Me.cmdFestlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.cmdFestlegen.EvrovanClickOnEnter = False
        Me.cmdFestlegen.EvrovanImageKey = "Outlook"
        Me.cmdFestlegen.TabIndex = 16
        Me.cmdFestlegen.Text = "Kontaktordner festlegen"
        Me.cmdFestlegen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdFestlegen.UseVisualStyleBackColor = True
        '
        'btnStart
        '
        Me.btnStart.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStart.Image = CType(resources.GetObject("btnStart.Image"), System.Drawing.Image)
        Me.btnStart.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStart.Location = New System.Drawing.Point(542, 713)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(105, 38)
        Me.btnStart.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStart.EvrovanClickOnEnter = False
        Me.btnStart.EvrovanImageKey = "Outlook"
        Me.btnStart.TabIndex = 11
        Me.btnStart.Text = "Export"
        Me.btnStart.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.PanelProgress)
        Me.EvrovanGroupBox1.Controls.Add(Me.GridOutlookFelder)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(5, 399)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(657, 308)
        Me.EvrovanGroupBox1.TabIndex = 10
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "2. Felder zuordnen"
        '
        'PanelProgress
        '
        Me.PanelProgress.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanelProgress.BackColor = System.Drawing.Color.Transparent
        Me.PanelProgress.Controls.Add(Me.lblZeit)
        Me.PanelProgress.Controls.Add(Me.lbZaeler)
        Me.PanelProgress.Controls.Add(Me.lbProzent)
        Me.PanelProgress.Controls.Add(Me.ProgBar)
        Me.PanelProgress.Location = New System.Drawing.Point(14, 16)
        Me.PanelProgress.Name = "PanelProgress"
        Me.PanelProgress.Size = New System.Drawing.Size(628, 286)
        Me.PanelProgress.TabIndex = 1
        Me.PanelProgress.Visible = False
        '
        'lblZeit
        '
        Me.lblZeit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblZeit.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.lblZeit.Location = New System.Drawing.Point(308, 38)
        Me.lblZeit.Name = "lblZeit"
        Me.lblZeit.Size = New System.Drawing.Size(283, 23)
        Me.lblZeit.TabIndex = 19
        Me.lblZeit.Tag = ""
        Me.lblZeit.Text = "Geschätzte Zeit wird berechnet"
        Me.lblZeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblZeit.Visible = False
        '
        'lbZaeler
        '
        Me.lbZaeler.AutoSize = True
        Me.lbZaeler.BackColor = System.Drawing.Color.Transparent
        Me.lbZaeler.Location = New System.Drawing.Point(6, 38)
        Me.lbZaeler.Name = "lbZaeler"
        Me.lbZaeler.Size = New System.Drawing.Size(35, 13)
        Me.lbZaeler.TabIndex = 18
        Me.lbZaeler.Text = "zähler"
        '
        'lbProzent
        '
        Me.lbProzent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbProzent.AutoSize = True
        Me.lbProzent.Location = New System.Drawing.Point(597, 13)
        Me.lbProzent.Name = "lbProzent"
        Me.lbProzent.Size = New System.Drawing.Size(15, 13)
        Me.lbProzent.TabIndex = 17
        Me.lbProzent.Text = "%"
        '
        'ProgBar
        '
        Me.ProgBar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgBar.Location = New System.Drawing.Point(3, 3)
        Me.ProgBar.Name = "ProgBar"
        Me.ProgBar.Size = New System.Drawing.Size(588, 32)
        Me.ProgBar.TabIndex = 16
        Me.ProgBar.Tag = ""
        Me.ProgBar.Visible = False
        '
        'GridOutlookFelder
        '
        Me.GridOutlookFelder.AllowUserToAddRows = False
        Me.GridOutlookFelder.AllowUserToDeleteRows = False
        Me.GridOutlookFelder.AllowUserToResizeRows = False
        Me.GridOutlookFelder.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridOutlookFelder.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridOutlookFelder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.FeldName, Me.ID, Me.OutlookFeld})
        Me.GridOutlookFelder.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.GridOutlookFelder.Location = New System.Drawing.Point(14, 16)
        Me.GridOutlookFelder.MultiSelect = False
        Me.GridOutlookFelder.Name = "GridOutlookFelder"
        Me.GridOutlookFelder.RowHeadersVisible = False
        Me.GridOutlookFelder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.GridOutlookFelder.ShowCellToolTips = False
        Me.GridOutlookFelder.Size = New System.Drawing.Size(628, 286)
        Me.GridOutlookFelder.EvrovanAllowUsersToSortColumns = False
        Me.GridOutlookFelder.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ID"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "FelderName"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "OutlookFeld"
        Me.GridOutlookFelder.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.GridOutlookFelder.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.GridOutlookFelder.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.GridOutlookFelder.EvrovanDGVEditColumns = Nothing
        Me.GridOutlookFelder.EvrovanDGVRegistryKey = "EvrovanDGV_OutlookExport"
        Me.GridOutlookFelder.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.GridOutlookFelder.EvrovanDGVStyle = True
        Me.GridOutlookFelder.TabIndex = 0
        '
        'FeldName
        '
        Me.FeldName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FeldName.DataPropertyName = "FeldName"
        Me.FeldName.FillWeight = 1.0!
        Me.FeldName.HeaderText = "Evrovan Feld"
        Me.FeldName.Name = "FeldName"
        Me.FeldName.ReadOnly = True
        Me.FeldName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.FeldName.Width = 234
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ID.Visible = False
        '
        'OutlookFeld
        '
        Me.OutlookFeld.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.OutlookFeld.DataPropertyName = "OutlookFeld"
        Me.OutlookFeld.FillWeight = 1.0!
        Me.OutlookFeld.HeaderText = "Outlook Feld"
        Me.OutlookFeld.Items.AddRange(New Object() {"Nicht zugewiesen", "Anrede", "Nachname", "Weitere Vornamen", "Vorname", "Adresse geschäftlich: Strasse", "Adresse geschäftlich: PLZ", "Adresse geschäftlich: Ort", "Adresse geschäftlich: Land", "Adresse geschäftlich: Postfach", "Telefon geschäftlich", "Fax geschäftlich", "Adresse privat: Strasse", "Adresse privat: PLZ", "Adresse privat: Ort", "Adresse privat: Land", "Adresse privat: Postfach", "Telefon privat", "Fax privat", "Weitere Adresse: Strasse", "Weitere Adresse: PLZ", "Weitere Adresse: Ort", "Weiter Adresse: Land", "Weitere Adresse: Postfach", "Telefon weiteres", "Fax weiteres", "Firma", "Mobiltelefon", "E-Mail", "Notizen"})
        Me.OutlookFeld.Name = "OutlookFeld"
        Me.OutlookFeld.Width = 350
        '
        'CBSonderzeichenErsetzen
        '
        Me.CBSonderzeichenErsetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBSonderzeichenErsetzen.AutoSize = True
        Me.CBSonderzeichenErsetzen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBSonderzeichenErsetzen.Location = New System.Drawing.Point(269, 713)
        Me.CBSonderzeichenErsetzen.Name = "CBSonderzeichenErsetzen"
        Me.CBSonderzeichenErsetzen.Size = New System.Drawing.Size(157, 17)
        Me.CBSonderzeichenErsetzen.TabIndex = 19
        Me.CBSonderzeichenErsetzen.Text = "Sonderzeichen herausfiltern"
        Me.ToolTip1.SetToolTip(Me.CBSonderzeichenErsetzen, "Sonderzeichen aus Tel.- & Faxnummern herrausfiltern")
        Me.CBSonderzeichenErsetzen.UseVisualStyleBackColor = True
        '
        'CBNullErsetzen
        '
        Me.CBNullErsetzen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CBNullErsetzen.AutoSize = True
        Me.CBNullErsetzen.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CBNullErsetzen.Location = New System.Drawing.Point(411, 735)
        Me.CBNullErsetzen.Name = "CBNullErsetzen"
        Me.CBNullErsetzen.Size = New System.Drawing.Size(15, 14)
        Me.CBNullErsetzen.TabIndex = 20
        Me.CBNullErsetzen.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(278, 735)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "0 durch"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(362, 735)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "ersetzen"
        '
        'txtNullErsatz
        '
        Me.txtNullErsatz.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtNullErsatz.Location = New System.Drawing.Point(327, 731)
        Me.txtNullErsatz.Name = "txtNullErsatz"
        Me.txtNullErsatz.Size = New System.Drawing.Size(33, 20)
        Me.txtNullErsatz.EvrovanDataBoundProzentBox = False
        Me.txtNullErsatz.EvrovanFormatEnabled = False
        Me.txtNullErsatz.EvrovanFormatString = "#,##0.00"
        Me.txtNullErsatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtNullErsatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNullErsatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtNullErsatz.EvrovanProzentText = "0,00000"
        Me.txtNullErsatz.TabIndex = 23
        Me.txtNullErsatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cbKontakt
        '
        Me.cbKontakt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cbKontakt.AutoSize = True
        Me.cbKontakt.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cbKontakt.Location = New System.Drawing.Point(22, 735)
        Me.cbKontakt.Name = "cbKontakt"
        Me.cbKontakt.Size = New System.Drawing.Size(217, 17)
        Me.cbKontakt.TabIndex = 24
        Me.cbKontakt.Text = "Adressen-Kontakte in Notizen anhängen"
        Me.cbKontakt.UseVisualStyleBackColor = True
        '
        'AdrOutlookExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(674, 757)
        Me.Controls.Add(Me.cbKontakt)
        Me.Controls.Add(Me.txtNullErsatz)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CBNullErsetzen)
        Me.Controls.Add(Me.CBSonderzeichenErsetzen)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmdFestlegen)
        Me.Controls.Add(Me.lblPfad)
        Me.Controls.Add(Me.btnStart)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(650, 670)
        Me.Name = "AdrOutlookExport"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -26
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPosition
        Me.Text = "Quatero - Outlook Export"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.BS_OutlookFelder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cb, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.PanelProgress.ResumeLayout(False)
        Me.PanelProgress.PerformLayout()
        CType(Me.GridOutlookFelder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SubFormHolder1 As Quatero.Controls.SubFormHolder
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnStart As Quatero.Controls.EvrovanButton
    Friend WithEvents GridOutlookFelder As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BS_OutlookFelder As System.Windows.Forms.BindingSource
    Friend WithEvents cbKundePersonal As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cb As System.Windows.Forms.BindingSource
    Friend WithEvents cmdFestlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblPfad As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelProgress As System.Windows.Forms.Panel
    Friend WithEvents lbZaeler As System.Windows.Forms.Label
    Friend WithEvents lbProzent As System.Windows.Forms.Label
    Friend WithEvents ProgBar As System.Windows.Forms.ProgressBar
    Friend WithEvents CBSonderzeichenErsetzen As System.Windows.Forms.CheckBox
    Friend WithEvents CBNullErsetzen As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtNullErsatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblZeit As System.Windows.Forms.Label
    Friend WithEvents FeldName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutlookFeld As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents cbKontakt As System.Windows.Forms.CheckBox
End Class
