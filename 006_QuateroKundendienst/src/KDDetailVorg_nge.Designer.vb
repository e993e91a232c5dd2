Imports Quatero.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDDetailVorgänge
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDDetailVorgänge))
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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.txtMonteur = New Quatero.Controls.EvrovanTextBox()
        Me.txtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.txtArbeitsstelle = New Quatero.Controls.EvrovanTextBox()
        Me.txtAdrRechnung = New Quatero.Controls.EvrovanTextBox()
        Me.lblMonteur = New System.Windows.Forms.Label()
        Me.lblKommentar = New System.Windows.Forms.Label()
        Me.lblBaustelle = New System.Windows.Forms.Label()
        Me.lblRechnung = New System.Windows.Forms.Label()
        Me.btnVorgangAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.grdVorgänge = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavVorgänge = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsVorgänge = New System.Windows.Forms.BindingSource(Me.components)
        Me.KdHeaderLabel1 = New Quatero.Kundendienst.KDHeaderLabel()
        Me.EvrovanGroupBox1.SuspendLayout()
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavVorgänge.SuspendLayout()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtBemerkung)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtArbeitsstelle)
        Me.EvrovanGroupBox1.Controls.Add(Me.txtAdrRechnung)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblKommentar)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblBaustelle)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblRechnung)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnVorgangAnzeigen)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label4)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label3)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox1.Controls.Add(Me.Label2)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(4, 446)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(712, 125)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Vorgang"
        '
        'txtMonteur
        '
        Me.txtMonteur.Location = New System.Drawing.Point(112, 97)
        Me.txtMonteur.MaxLength = 2147483646
        Me.txtMonteur.Name = "txtMonteur"
        Me.txtMonteur.ReadOnly = True
        Me.txtMonteur.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMonteur.Size = New System.Drawing.Size(374, 20)
        Me.txtMonteur.EvrovanDataBoundProzentBox = False
        Me.txtMonteur.EvrovanFormatEnabled = False
        Me.txtMonteur.EvrovanFormatString = "#,##0.00"
        Me.txtMonteur.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtMonteur.EvrovanOnFocusCursorOnTextEnd = True
        Me.txtMonteur.EvrovanOnFocusTextSelected = False
        Me.txtMonteur.EvrovanProzentAusgabeAktivieren = False
        Me.txtMonteur.EvrovanProzentText = "0,00000"
        Me.txtMonteur.EvrovanSetDefaultValue = True
        Me.txtMonteur.EvrovanWinContextMenuEnabled = True
        Me.txtMonteur.TabIndex = 79
        Me.txtMonteur.TabStop = False
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(112, 71)
        Me.txtBemerkung.MaxLength = 2147483646
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.ReadOnly = True
        Me.txtBemerkung.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtBemerkung.Size = New System.Drawing.Size(374, 20)
        Me.txtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung.EvrovanFormatEnabled = False
        Me.txtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtArbeitsstelle.Location = New System.Drawing.Point(112, 45)
        Me.txtArbeitsstelle.MaxLength = 2147483646
        Me.txtArbeitsstelle.Name = "txtArbeitsstelle"
        Me.txtArbeitsstelle.ReadOnly = True
        Me.txtArbeitsstelle.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtArbeitsstelle.Size = New System.Drawing.Size(374, 20)
        Me.txtArbeitsstelle.EvrovanDataBoundProzentBox = False
        Me.txtArbeitsstelle.EvrovanFormatEnabled = False
        Me.txtArbeitsstelle.EvrovanFormatString = "#,##0.00"
        Me.txtArbeitsstelle.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        Me.txtAdrRechnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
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
        'lblKommentar
        '
        Me.lblKommentar.Location = New System.Drawing.Point(112, 74)
        Me.lblKommentar.Name = "lblKommentar"
        Me.lblKommentar.Size = New System.Drawing.Size(374, 13)
        Me.lblKommentar.TabIndex = 49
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
        'btnVorgangAnzeigen
        '
        Me.btnVorgangAnzeigen.Image = CType(resources.GetObject("btnVorgangAnzeigen.Image"), System.Drawing.Image)
        Me.btnVorgangAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorgangAnzeigen.Location = New System.Drawing.Point(513, 22)
        Me.btnVorgangAnzeigen.Name = "btnVorgangAnzeigen"
        Me.btnVorgangAnzeigen.Size = New System.Drawing.Size(145, 32)
        Me.btnVorgangAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnVorgangAnzeigen.EvrovanClickOnEnter = False
        Me.btnVorgangAnzeigen.EvrovanImageKey = "Regie"
        Me.btnVorgangAnzeigen.TabIndex = 39
        Me.btnVorgangAnzeigen.Text = "Vorgang anzeigen"
        Me.btnVorgangAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorgangAnzeigen.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 100)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(98, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Monteur"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(98, 13)
        Me.Label3.TabIndex = 35
        Me.Label3.Text = "Bemerkung"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 48)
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
        'grdVorgänge
        '
        Me.grdVorgänge.AllowUserToAddRows = False
        Me.grdVorgänge.AllowUserToDeleteRows = False
        Me.grdVorgänge.AllowUserToResizeRows = False
        Me.grdVorgänge.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdVorgänge.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdVorgänge.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdVorgänge.Location = New System.Drawing.Point(4, 36)
        Me.grdVorgänge.MultiSelect = False
        Me.grdVorgänge.Name = "grdVorgänge"
        Me.grdVorgänge.RowHeadersVisible = False
        Me.grdVorgänge.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdVorgänge.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdVorgänge.ShowCellToolTips = False
        Me.grdVorgänge.Size = New System.Drawing.Size(712, 379)
        Me.grdVorgänge.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Datum"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Status"
        EvrovanDataGridViewDefaultColumn3.Width = 152
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Bezeichnung"
        EvrovanDataGridViewDefaultColumn4.Width = 120
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Rech_Suchname"
        EvrovanDataGridViewDefaultColumn5.Width = 123
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn6.Width = 108
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "InterneInfo"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Externe Bemerkung"
        EvrovanDataGridViewDefaultColumn8.Width = 148
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Name1"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Strasse"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "PLZ"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Ort"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "B_Name1"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "B_Strasse"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "B_PLZ"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "B_Ort"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "Monteur"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "ErfassungsDatum"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdVorgänge.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdVorgänge.EvrovanDGVEditColumns = Nothing
        Me.grdVorgänge.EvrovanDGVRegistryKey = "KdDetailVorgänge_grdVorgänge"
        Me.grdVorgänge.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdVorgänge.EvrovanDGVStyle = True
        Me.grdVorgänge.TabIndex = 2
        '
        'bNavVorgänge
        '
        Me.bNavVorgänge.AddNewItem = Nothing
        Me.bNavVorgänge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavVorgänge.AutoSize = False
        Me.bNavVorgänge.CountItem = Me.BindingNavigatorCountItem
        Me.bNavVorgänge.CountItemFormat = "{0} Sätze"
        Me.bNavVorgänge.DeleteItem = Nothing
        Me.bNavVorgänge.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavVorgänge.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavVorgänge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavVorgänge.Location = New System.Drawing.Point(4, 418)
        Me.bNavVorgänge.MoveFirstItem = Nothing
        Me.bNavVorgänge.MoveLastItem = Nothing
        Me.bNavVorgänge.MoveNextItem = Nothing
        Me.bNavVorgänge.MovePreviousItem = Nothing
        Me.bNavVorgänge.Name = "bNavVorgänge"
        Me.bNavVorgänge.PositionItem = Nothing
        Me.bNavVorgänge.Size = New System.Drawing.Size(712, 25)
        Me.bNavVorgänge.TabIndex = 5
        Me.bNavVorgänge.Text = "Terminarten"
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
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(168, Byte), Integer), CType(CType(199, Byte), Integer), CType(CType(244, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitGabel_oRand_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(727, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Vorgänge"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KDDetailVorgänge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 583)
        Me.Controls.Add(Me.bNavVorgänge)
        Me.Controls.Add(Me.grdVorgänge)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KDDetailVorgänge"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Vorgänge"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        CType(Me.grdVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavVorgänge.ResumeLayout(False)
        Me.bNavVorgänge.PerformLayout()
        CType(Me.bsVorgänge, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.Kundendienst.KDHeaderLabel
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents grdVorgänge As EvrovanDataGridView
    Friend WithEvents bNavVorgänge As EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsVorgänge As System.Windows.Forms.BindingSource
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnVorgangAnzeigen As EvrovanButton
    Friend WithEvents lblRechnung As System.Windows.Forms.Label
    Friend WithEvents lblBaustelle As System.Windows.Forms.Label
    Friend WithEvents lblKommentar As System.Windows.Forms.Label
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents txtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtArbeitsstelle As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtAdrRechnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtMonteur As Quatero.Controls.EvrovanTextBox

End Class
