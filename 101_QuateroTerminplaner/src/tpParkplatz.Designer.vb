Imports Quatero.Basis.FormsCore
Imports Quatero.Controls
Imports Quatero.Basis.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpParkplatz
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpParkplatz))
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
		Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.btnParkSuche = New Quatero.Controls.EvrovanButton()
		Me.grdPark = New Quatero.Controls.EvrovanDataGridView()
		Me.bNavPark = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
		Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
		Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnParkplatzTerminAnlegen = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.btnParkplatzTerminLöschen = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.ToolStripSeparator7 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnParkplatzRefresh = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
		Me.btnMaps = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.btnParkplatzExcelExport = New Quatero.Controls.EvrovanSmallToolStripButton()
		Me.txtParkSuche = New Quatero.Controls.EvrovanTextBox()
		Me.chkNurZustädige = New System.Windows.Forms.CheckBox()
		Me.btnPin = New Quatero.Controls.EvrovanButton()
		Me.bsPark = New System.Windows.Forms.BindingSource(Me.components)
		Me.TableLayoutPanel1.SuspendLayout()
		CType(Me.grdPark, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.bNavPark, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.bNavPark.SuspendLayout()
		CType(Me.bsPark, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Transparent
		Me.TableLayoutPanel1.ColumnCount = 3
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
		Me.TableLayoutPanel1.Controls.Add(Me.btnParkSuche, 1, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.grdPark, 0, 2)
		Me.TableLayoutPanel1.Controls.Add(Me.bNavPark, 0, 3)
		Me.TableLayoutPanel1.Controls.Add(Me.txtParkSuche, 0, 0)
		Me.TableLayoutPanel1.Controls.Add(Me.chkNurZustädige, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.btnPin, 2, 0)
		Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 4
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(358, 442)
		Me.TableLayoutPanel1.TabIndex = 4
		'
		'btnParkSuche
		'
		Me.btnParkSuche.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.btnParkSuche.Image = CType(resources.GetObject("btnParkSuche.Image"), System.Drawing.Image)
		Me.btnParkSuche.Location = New System.Drawing.Point(300, 3)
		Me.btnParkSuche.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
		Me.btnParkSuche.Name = "btnParkSuche"
		Me.btnParkSuche.Size = New System.Drawing.Size(26, 24)
		Me.btnParkSuche.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
		Me.btnParkSuche.EvrovanClickOnEnter = False
		Me.btnParkSuche.EvrovanImageKey = "Suchen"
		Me.btnParkSuche.TabIndex = 24
		Me.btnParkSuche.UseVisualStyleBackColor = True
		'
		'grdPark
		'
		Me.grdPark.AllowDrop = True
		Me.grdPark.AllowUserToAddRows = False
		Me.grdPark.AllowUserToDeleteRows = False
		Me.grdPark.AllowUserToOrderColumns = True
		Me.grdPark.AllowUserToResizeRows = False
		Me.grdPark.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
		Me.TableLayoutPanel1.SetColumnSpan(Me.grdPark, 3)
		Me.grdPark.Dock = System.Windows.Forms.DockStyle.Fill
		Me.grdPark.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
		Me.grdPark.Location = New System.Drawing.Point(0, 56)
		Me.grdPark.Margin = New System.Windows.Forms.Padding(0, 3, 0, 0)
		Me.grdPark.Name = "grdPark"
		Me.grdPark.RowHeadersVisible = False
		Me.grdPark.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.grdPark.ShowCellToolTips = False
		Me.grdPark.Size = New System.Drawing.Size(358, 361)
		Me.grdPark.EvrovanDGVColsNotInvisible = Nothing
		EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn3.Name = "ID"
		EvrovanDataGridViewDefaultColumn3.Visible = False
		EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn4.Name = "RessourceID"
		EvrovanDataGridViewDefaultColumn4.Visible = False
		EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn5.Name = "ProjektID"
		EvrovanDataGridViewDefaultColumn5.Visible = False
		EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn6.Name = "Herkunft"
		EvrovanDataGridViewDefaultColumn6.Width = 20
		EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn7.Name = "Beschreibung"
		EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn8.Name = "Kunde"
		EvrovanDataGridViewDefaultColumn8.Width = 160
		EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn9.Name = "KundenNr"
		EvrovanDataGridViewDefaultColumn9.Visible = False
		EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn10.Name = "KundenName"
		EvrovanDataGridViewDefaultColumn10.Visible = False
		EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn11.Name = "KundenStraße"
		EvrovanDataGridViewDefaultColumn11.Visible = False
		EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn12.Name = "KundenPLZ"
		EvrovanDataGridViewDefaultColumn12.Visible = False
		EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn13.Name = "KundenOrt"
		EvrovanDataGridViewDefaultColumn13.Visible = False
		EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn14.Name = "Anlagedatum"
		EvrovanDataGridViewDefaultColumn14.Visible = False
		EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn15.Name = "PersonalArb"
		EvrovanDataGridViewDefaultColumn15.Visible = False
		EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn16.Name = "Terminart"
		EvrovanDataGridViewDefaultColumn16.Visible = False
		EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn17.Name = "ProjektNr"
		EvrovanDataGridViewDefaultColumn17.Visible = False
		EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn18.Name = "Sachbearbeiter"
		EvrovanDataGridViewDefaultColumn18.Visible = False
		EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn19.Name = "Zuständiger"
		EvrovanDataGridViewDefaultColumn19.Visible = False
		EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn20.Name = "Beginn"
		EvrovanDataGridViewDefaultColumn20.Visible = False
		EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn21.Name = "Ende"
		EvrovanDataGridViewDefaultColumn21.Visible = False
		EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn22.Name = "KundenTelefon"
		EvrovanDataGridViewDefaultColumn22.Visible = False
		EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn23.Name = "Gewerk"
		EvrovanDataGridViewDefaultColumn23.Visible = False
		EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn24.Name = "Status"
		EvrovanDataGridViewDefaultColumn24.Visible = False
		EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn25.Name = "VorgangNr"
		EvrovanDataGridViewDefaultColumn25.Visible = False
		EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
		EvrovanDataGridViewDefaultColumn26.Name = "Priorität"
		EvrovanDataGridViewDefaultColumn26.Visible = False
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
		Me.grdPark.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
		Me.grdPark.EvrovanDGVEditColumns = Nothing
		Me.grdPark.EvrovanDGVRegistryKey = "tpMain_grdPark"
		Me.grdPark.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
		Me.grdPark.EvrovanDGVStyle = True
		Me.grdPark.TabIndex = 1
		'
		'bNavPark
		'
		Me.bNavPark.AddNewItem = Nothing
		Me.TableLayoutPanel1.SetColumnSpan(Me.bNavPark, 3)
		Me.bNavPark.CountItem = Me.BindingNavigatorCountItem
		Me.bNavPark.CountItemFormat = "{0} Sätze"
		Me.bNavPark.DeleteItem = Nothing
		Me.bNavPark.Dock = System.Windows.Forms.DockStyle.Fill
		Me.bNavPark.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
		Me.bNavPark.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator1, Me.btnParkplatzTerminAnlegen, Me.btnParkplatzTerminLöschen, Me.ToolStripSeparator7, Me.btnParkplatzRefresh, Me.ToolStripSeparator1, Me.btnMaps, Me.btnParkplatzExcelExport})
		Me.bNavPark.Location = New System.Drawing.Point(0, 417)
		Me.bNavPark.MoveFirstItem = Nothing
		Me.bNavPark.MoveLastItem = Nothing
		Me.bNavPark.MoveNextItem = Nothing
		Me.bNavPark.MovePreviousItem = Nothing
		Me.bNavPark.Name = "bNavPark"
		Me.bNavPark.PositionItem = Nothing
		Me.bNavPark.Size = New System.Drawing.Size(358, 25)
		Me.bNavPark.TabIndex = 2
		Me.bNavPark.Text = "Terminarten"
		'
		'BindingNavigatorCountItem
		'
		Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
		Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
		Me.BindingNavigatorCountItem.Text = "{0} Sätze"
		Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
		'
		'BindingNavigatorSeparator1
		'
		Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
		Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'btnParkplatzTerminAnlegen
		'
		Me.btnParkplatzTerminAnlegen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnParkplatzTerminAnlegen.Image = CType(resources.GetObject("btnParkplatzTerminAnlegen.Image"), System.Drawing.Image)
		Me.btnParkplatzTerminAnlegen.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnParkplatzTerminAnlegen.Name = "btnParkplatzTerminAnlegen"
		Me.btnParkplatzTerminAnlegen.Size = New System.Drawing.Size(23, 22)
		Me.btnParkplatzTerminAnlegen.EvrovanImageKey = "Plus"
		'
		'btnParkplatzTerminLöschen
		'
		Me.btnParkplatzTerminLöschen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnParkplatzTerminLöschen.Image = CType(resources.GetObject("btnParkplatzTerminLöschen.Image"), System.Drawing.Image)
		Me.btnParkplatzTerminLöschen.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnParkplatzTerminLöschen.Name = "btnParkplatzTerminLöschen"
		Me.btnParkplatzTerminLöschen.Size = New System.Drawing.Size(23, 22)
		Me.btnParkplatzTerminLöschen.EvrovanImageKey = "Minus"
		'
		'ToolStripSeparator7
		'
		Me.ToolStripSeparator7.Name = "ToolStripSeparator7"
		Me.ToolStripSeparator7.Size = New System.Drawing.Size(6, 25)
		'
		'btnParkplatzRefresh
		'
		Me.btnParkplatzRefresh.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.btnParkplatzRefresh.Image = CType(resources.GetObject("btnParkplatzRefresh.Image"), System.Drawing.Image)
		Me.btnParkplatzRefresh.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnParkplatzRefresh.Name = "btnParkplatzRefresh"
		Me.btnParkplatzRefresh.Size = New System.Drawing.Size(23, 22)
		Me.btnParkplatzRefresh.EvrovanImageKey = "Refresh"
		Me.btnParkplatzRefresh.Text = "Liste aktualisieren"
		Me.btnParkplatzRefresh.ToolTipText = "Parkplatz aktualisieren"
		'
		'ToolStripSeparator1
		'
		Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
		Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
		'
		'btnMaps
		'
		Me.btnMaps.Image = CType(resources.GetObject("btnMaps.Image"), System.Drawing.Image)
		Me.btnMaps.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnMaps.Name = "btnMaps"
		Me.btnMaps.Size = New System.Drawing.Size(62, 22)
		Me.btnMaps.EvrovanImageKey = "Globus"
		Me.btnMaps.Text = "Karte+"
		Me.btnMaps.ToolTipText = "Ausgewählte Termine auf Karte anzeigen"
		'
		'btnParkplatzExcelExport
		'
		Me.btnParkplatzExcelExport.Image = CType(resources.GetObject("btnParkplatzExcelExport.Image"), System.Drawing.Image)
		Me.btnParkplatzExcelExport.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.btnParkplatzExcelExport.Name = "btnParkplatzExcelExport"
		Me.btnParkplatzExcelExport.Size = New System.Drawing.Size(60, 22)
		Me.btnParkplatzExcelExport.EvrovanImageKey = "Excel"
		Me.btnParkplatzExcelExport.Text = "Export"
		Me.btnParkplatzExcelExport.ToolTipText = "Parkplatz nach Excel exportieren"
		'
		'txtParkSuche
		'
		Me.txtParkSuche.Dock = System.Windows.Forms.DockStyle.Fill
		Me.txtParkSuche.Location = New System.Drawing.Point(5, 5)
		Me.txtParkSuche.Margin = New System.Windows.Forms.Padding(5, 5, 3, 3)
		Me.txtParkSuche.Name = "txtParkSuche"
		Me.txtParkSuche.Size = New System.Drawing.Size(292, 20)
		Me.txtParkSuche.EvrovanDataBoundProzentBox = False
		Me.txtParkSuche.EvrovanFormatEnabled = False
		Me.txtParkSuche.EvrovanFormatString = "#,##0.00"
		Me.txtParkSuche.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
		Me.txtParkSuche.EvrovanOnFocusCursorOnTextEnd = False
		Me.txtParkSuche.EvrovanOnFocusTextSelected = False
		Me.txtParkSuche.EvrovanProzentAusgabeAktivieren = False
		Me.txtParkSuche.EvrovanProzentText = "0,00000"
		Me.txtParkSuche.EvrovanSetDefaultValue = True
		Me.txtParkSuche.EvrovanWinContextMenuEnabled = True
		Me.txtParkSuche.TabIndex = 3
		'
		'chkNurZustädige
		'
		Me.chkNurZustädige.AutoSize = True
		Me.TableLayoutPanel1.SetColumnSpan(Me.chkNurZustädige, 3)
		Me.chkNurZustädige.Location = New System.Drawing.Point(5, 33)
		Me.chkNurZustädige.Margin = New System.Windows.Forms.Padding(5, 3, 3, 3)
		Me.chkNurZustädige.Name = "chkNurZustädige"
		Me.chkNurZustädige.Size = New System.Drawing.Size(202, 17)
		Me.chkNurZustädige.TabIndex = 25
		Me.chkNurZustädige.Text = "Meine zuständigen Termine anzeigen"
		Me.chkNurZustädige.UseVisualStyleBackColor = True
		'
		'btnPin
		'
		Me.btnPin.Image = CType(resources.GetObject("btnPin.Image"), System.Drawing.Image)
		Me.btnPin.Location = New System.Drawing.Point(329, 3)
		Me.btnPin.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
		Me.btnPin.Name = "btnPin"
		Me.btnPin.Size = New System.Drawing.Size(26, 24)
		Me.btnPin.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
		Me.btnPin.EvrovanClickOnEnter = False
		Me.btnPin.EvrovanImageKey = "Pin"
		Me.btnPin.TabIndex = 26
		Me.btnPin.UseVisualStyleBackColor = True
		'
		'tpParkplatz
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(358, 442)
		Me.Controls.Add(Me.TableLayoutPanel1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "tpParkplatz"
		Me.EvrovanFormBackupLeft = 15
		Me.EvrovanFormBackupTop = 15
		Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Terminplaner
		Me.Text = "Parkplatz"
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.TableLayoutPanel1.PerformLayout()
		CType(Me.grdPark, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.bNavPark, System.ComponentModel.ISupportInitialize).EndInit()
		Me.bNavPark.ResumeLayout(False)
		Me.bNavPark.PerformLayout()
		CType(Me.bsPark, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnParkSuche As Quatero.Controls.EvrovanButton
    Friend WithEvents grdPark As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPark As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnParkplatzTerminAnlegen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents btnParkplatzTerminLöschen As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnParkplatzRefresh As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents txtParkSuche As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkNurZustädige As System.Windows.Forms.CheckBox
    Friend WithEvents bsPark As System.Windows.Forms.BindingSource
    Friend WithEvents btnPin As Quatero.Controls.EvrovanButton
    Friend WithEvents btnParkplatzExcelExport As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnMaps As Quatero.Controls.EvrovanSmallToolStripButton
End Class
