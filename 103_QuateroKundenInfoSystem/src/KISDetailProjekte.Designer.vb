<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailProjekte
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailProjekte))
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
        Dim EvrovanDataGridViewDefaultColumn19 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grpProjekt = New Quatero.Controls.EvrovanGroupBox()
        Me.btnProjektAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.txtBemerkungBaustelle = New Quatero.Controls.EvrovanTextBox()
        Me.txtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.txtArbeitsstelle = New Quatero.Controls.EvrovanTextBox()
        Me.txtAdrRechnung = New Quatero.Controls.EvrovanTextBox()
        Me.lblMonteur = New System.Windows.Forms.Label()
        Me.lblBaustelle = New System.Windows.Forms.Label()
        Me.lblRechnung = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdProjekte = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavProjekte = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsProjekte = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        Me.grpProjekt.SuspendLayout()
        CType(Me.grdProjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavProjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavProjekte.SuspendLayout()
        CType(Me.bsProjekte, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpProjekt
        '
        Me.grpProjekt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpProjekt.Controls.Add(Me.btnProjektAnzeigen)
        Me.grpProjekt.Controls.Add(Me.txtBemerkungBaustelle)
        Me.grpProjekt.Controls.Add(Me.txtBemerkung)
        Me.grpProjekt.Controls.Add(Me.txtArbeitsstelle)
        Me.grpProjekt.Controls.Add(Me.txtAdrRechnung)
        Me.grpProjekt.Controls.Add(Me.lblMonteur)
        Me.grpProjekt.Controls.Add(Me.lblBaustelle)
        Me.grpProjekt.Controls.Add(Me.lblRechnung)
        Me.grpProjekt.Controls.Add(Me.Label1)
        Me.grpProjekt.Controls.Add(Me.Label2)
        Me.grpProjekt.Location = New System.Drawing.Point(4, 440)
        Me.grpProjekt.Name = "grpProjekt"
        Me.grpProjekt.Size = New System.Drawing.Size(712, 125)
        Me.grpProjekt.EvrovanScalingEnabled = True
        Me.grpProjekt.TabIndex = 1
        Me.grpProjekt.TabStop = False
        Me.grpProjekt.Text = "Projekt"
        '
        'btnProjektAnzeigen
        '
        Me.btnProjektAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnProjektAnzeigen.Image = CType(resources.GetObject("btnProjektAnzeigen.Image"), System.Drawing.Image)
        Me.btnProjektAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnProjektAnzeigen.Location = New System.Drawing.Point(503, 22)
        Me.btnProjektAnzeigen.Name = "btnProjektAnzeigen"
        Me.btnProjektAnzeigen.Size = New System.Drawing.Size(126, 32)
        Me.btnProjektAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnProjektAnzeigen.EvrovanClickOnEnter = False
        Me.btnProjektAnzeigen.EvrovanImageKey = "Projektauftrag"
        Me.btnProjektAnzeigen.TabIndex = 80
        Me.btnProjektAnzeigen.Text = "Projekt anzeigen"
        Me.btnProjektAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnProjektAnzeigen.UseVisualStyleBackColor = True
        '
        'txtBemerkungBaustelle
        '
        Me.txtBemerkungBaustelle.Location = New System.Drawing.Point(112, 93)
        Me.txtBemerkungBaustelle.MaxLength = 2147483646
        Me.txtBemerkungBaustelle.Name = "txtBemerkungBaustelle"
        Me.txtBemerkungBaustelle.ReadOnly = True
        Me.txtBemerkungBaustelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBemerkungBaustelle.Size = New System.Drawing.Size(374, 20)
        Me.txtBemerkungBaustelle.EvrovanDataBoundProzentBox = False
        Me.txtBemerkungBaustelle.EvrovanFormatEnabled = False
        Me.txtBemerkungBaustelle.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkungBaustelle.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkungBaustelle.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtBemerkungBaustelle.EvrovanOnFocusTextSelected = False
        Me.txtBemerkungBaustelle.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkungBaustelle.EvrovanProzentText = "0,00000"
        Me.txtBemerkungBaustelle.EvrovanSetDefaultValue = True
        Me.txtBemerkungBaustelle.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkungBaustelle.TabIndex = 79
        Me.txtBemerkungBaustelle.TabStop = False
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(112, 41)
        Me.txtBemerkung.MaxLength = 2147483646
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.ReadOnly = True
        Me.txtBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBemerkung.Size = New System.Drawing.Size(374, 20)
        Me.txtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung.EvrovanFormatEnabled = False
        Me.txtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtBemerkung.EvrovanSetDefaultValue = True
        Me.txtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung.TabIndex = 78
        Me.txtBemerkung.TabStop = False
        '
        'txtArbeitsstelle
        '
        Me.txtArbeitsstelle.Location = New System.Drawing.Point(112, 71)
        Me.txtArbeitsstelle.MaxLength = 2147483646
        Me.txtArbeitsstelle.Name = "txtArbeitsstelle"
        Me.txtArbeitsstelle.ReadOnly = True
        Me.txtArbeitsstelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbeitsstelle.Size = New System.Drawing.Size(374, 20)
        Me.txtArbeitsstelle.EvrovanDataBoundProzentBox = False
        Me.txtArbeitsstelle.EvrovanFormatEnabled = False
        Me.txtArbeitsstelle.EvrovanFormatString = "#,##0.00"
        Me.txtArbeitsstelle.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtArbeitsstelle.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtArbeitsstelle.EvrovanOnFocusTextSelected = False
        Me.txtArbeitsstelle.EvrovanProzentAusgabeAktivieren = False
        Me.txtArbeitsstelle.EvrovanProzentText = "0,00000"
        Me.txtArbeitsstelle.EvrovanSetDefaultValue = True
        Me.txtArbeitsstelle.EvrovanWinContextMenuEnabled = True
        Me.txtArbeitsstelle.TabIndex = 77
        Me.txtArbeitsstelle.TabStop = False
        '
        'txtAdrRechnung
        '
        Me.txtAdrRechnung.Location = New System.Drawing.Point(112, 19)
        Me.txtAdrRechnung.MaxLength = 2147483646
        Me.txtAdrRechnung.Name = "txtAdrRechnung"
        Me.txtAdrRechnung.ReadOnly = True
        Me.txtAdrRechnung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAdrRechnung.Size = New System.Drawing.Size(374, 20)
        Me.txtAdrRechnung.EvrovanDataBoundProzentBox = False
        Me.txtAdrRechnung.EvrovanFormatEnabled = False
        Me.txtAdrRechnung.EvrovanFormatString = "#,##0.00"
        Me.txtAdrRechnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtAdrRechnung.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtAdrRechnung.EvrovanOnFocusTextSelected = False
        Me.txtAdrRechnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtAdrRechnung.EvrovanProzentText = "0,00000"
        Me.txtAdrRechnung.EvrovanSetDefaultValue = True
        Me.txtAdrRechnung.EvrovanWinContextMenuEnabled = True
        Me.txtAdrRechnung.TabIndex = 76
        Me.txtAdrRechnung.TabStop = False
        '
        'lblMonteur
        '
        Me.lblMonteur.Location = New System.Drawing.Point(112, 100)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(374, 13)
        Me.lblMonteur.TabIndex = 50
        '
        'lblBaustelle
        '
        Me.lblBaustelle.Location = New System.Drawing.Point(112, 48)
        Me.lblBaustelle.Name = "lblBaustelle"
        Me.lblBaustelle.Size = New System.Drawing.Size(374, 13)
        Me.lblBaustelle.TabIndex = 48
        '
        'lblRechnung
        '
        Me.lblRechnung.Location = New System.Drawing.Point(112, 22)
        Me.lblRechnung.Name = "lblRechnung"
        Me.lblRechnung.Size = New System.Drawing.Size(374, 13)
        Me.lblRechnung.TabIndex = 47
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(98, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Arbeitsstelle"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(98, 13)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "Rechnung"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grdProjekte
        '
        Me.grdProjekte.AllowUserToAddRows = False
        Me.grdProjekte.AllowUserToDeleteRows = False
        Me.grdProjekte.AllowUserToOrderColumns = True
        Me.grdProjekte.AllowUserToResizeRows = False
        Me.grdProjekte.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdProjekte.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdProjekte.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdProjekte.Location = New System.Drawing.Point(4, 36)
        Me.grdProjekte.MultiSelect = False
        Me.grdProjekte.Name = "grdProjekte"
        Me.grdProjekte.RowHeadersVisible = False
        Me.grdProjekte.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdProjekte.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdProjekte.ShowCellToolTips = False
        Me.grdProjekte.Size = New System.Drawing.Size(712, 373)
        Me.grdProjekte.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Datum"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Status"
        EvrovanDataGridViewDefaultColumn3.Width = 152
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn4.Width = 120
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "RechnungsNr"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Rech_Suchname"
        EvrovanDataGridViewDefaultColumn6.Width = 123
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn7.Width = 108
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Interne Bemerkung"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Externe Bemerkung"
        EvrovanDataGridViewDefaultColumn9.Width = 148
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Name1"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Strasse"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Ort"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Bemerkung"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "B_Name1"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "B_Strasse"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "B_PLZ"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "B_Ort"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "B_Bemerkung"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdProjekte.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdProjekte.EvrovanDGVEditColumns = Nothing
        Me.grdProjekte.EvrovanDGVEnableFilter = True
        Me.grdProjekte.EvrovanDGVRegistryKey = "KISDetailProjekte_grdProjekte"
        Me.grdProjekte.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdProjekte.EvrovanDGVStyle = True
        Me.grdProjekte.TabIndex = 2
        '
        'bNavProjekte
        '
        Me.bNavProjekte.AddNewItem = Nothing
        Me.bNavProjekte.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavProjekte.AutoSize = False
        Me.bNavProjekte.CountItem = Me.BindingNavigatorCountItem
        Me.bNavProjekte.CountItemFormat = "{0} Sätze"
        Me.bNavProjekte.DeleteItem = Nothing
        Me.bNavProjekte.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavProjekte.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavProjekte.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavProjekte.Location = New System.Drawing.Point(4, 410)
        Me.bNavProjekte.MoveFirstItem = Nothing
        Me.bNavProjekte.MoveLastItem = Nothing
        Me.bNavProjekte.MoveNextItem = Nothing
        Me.bNavProjekte.MovePreviousItem = Nothing
        Me.bNavProjekte.Name = "bNavProjekte"
        Me.bNavProjekte.PositionItem = Nothing
        Me.bNavProjekte.Size = New System.Drawing.Size(712, 25)
        Me.bNavProjekte.TabIndex = 5
        Me.bNavProjekte.Text = "Terminarten"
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
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitGabel_oRand_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(727, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Projekte"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailProjekte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 577)
        Me.Controls.Add(Me.bNavProjekte)
        Me.Controls.Add(Me.grdProjekte)
        Me.Controls.Add(Me.grpProjekt)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailProjekte"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Vorgänge"
        Me.grpProjekt.ResumeLayout(False)
        Me.grpProjekt.PerformLayout()
        CType(Me.grdProjekte, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavProjekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavProjekte.ResumeLayout(False)
        Me.bNavProjekte.PerformLayout()
        CType(Me.bsProjekte, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents grpProjekt As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdProjekte As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavProjekte As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsProjekte As System.Windows.Forms.BindingSource
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblRechnung As System.Windows.Forms.Label
    Friend WithEvents lblBaustelle As System.Windows.Forms.Label
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents txtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbeitsstelle As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrRechnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBemerkungBaustelle As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnProjektAnzeigen As Quatero.Controls.EvrovanButton
End Class
