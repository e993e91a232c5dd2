<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AutoImport
    Inherits System.Windows.Forms.Form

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
    Me.components = New System.ComponentModel.Container
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AutoImport))
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
    Me.trayicon_Import = New System.Windows.Forms.NotifyIcon(Me.components)
    Me.trayicon_Menu = New System.Windows.Forms.ContextMenuStrip(Me.components)
    Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.MinimierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.ImportAusschaltenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
    Me.timer_Import = New System.Windows.Forms.Timer(Me.components)
    Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
    Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Autor = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Titel = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Verlag = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Preis = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Commands = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.cmd_setBestelldaten = New System.Windows.Forms.ToolStripButton
    Me.cmd_BestellbuchSpeichern = New System.Windows.Forms.ToolStripButton
    Me.cmd_NotizzettelSpeichern = New System.Windows.Forms.ToolStripButton
    Me.cmd_WarenkorbSpeichern = New System.Windows.Forms.ToolStripButton
    Me.BindingNavigator1 = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.cmd_Minimize = New System.Windows.Forms.ToolStripButton
    Me.BindingNavigator2 = New System.Windows.Forms.BindingNavigator(Me.components)
    Me.cmd_DeleteCurrentPosition = New System.Windows.Forms.ToolStripButton
    Me.cmd_DeleteAllPositions = New System.Windows.Forms.ToolStripButton
    Me.grp_Lagerbestand = New System.Windows.Forms.GroupBox
    Me.Label1 = New System.Windows.Forms.Label
    Me.txt_KOE_Preis = New System.Windows.Forms.TextBox
    Me.pic_WaitLoad = New System.Windows.Forms.PictureBox
    Me.cmd_Umbreit_rabatt = New System.Windows.Forms.Button
    Me.cmd_KNV_Rabatt = New System.Windows.Forms.Button
    Me.cmd_Bratavan_Rabatt = New System.Windows.Forms.Button
    Me.cmd_KOE_Rabatt = New System.Windows.Forms.Button
    Me.Label17 = New System.Windows.Forms.Label
    Me.Label8 = New System.Windows.Forms.Label
    Me.Label7 = New System.Windows.Forms.Label
    Me.Label24 = New System.Windows.Forms.Label
    Me.Label16 = New System.Windows.Forms.Label
    Me.Label23 = New System.Windows.Forms.Label
    Me.Label14 = New System.Windows.Forms.Label
    Me.Label22 = New System.Windows.Forms.Label
    Me.Label12 = New System.Windows.Forms.Label
    Me.Label21 = New System.Windows.Forms.Label
    Me.Label10 = New System.Windows.Forms.Label
    Me.Label15 = New System.Windows.Forms.Label
    Me.Label13 = New System.Windows.Forms.Label
    Me.txt_Umbreit_Meldenummer = New System.Windows.Forms.TextBox
    Me.txt_Umbreit_Menge = New System.Windows.Forms.TextBox
    Me.txt_KNV_Meldenummer = New System.Windows.Forms.TextBox
    Me.Label11 = New System.Windows.Forms.Label
    Me.txt_KNV_Menge = New System.Windows.Forms.TextBox
    Me.Label9 = New System.Windows.Forms.Label
    Me.txt_Bratavan_Meldenummer = New System.Windows.Forms.TextBox
    Me.txt_Umbreit_Verfuegbar = New System.Windows.Forms.TextBox
    Me.txt_Bratavan_Menge = New System.Windows.Forms.TextBox
    Me.txt_KNV_Verfuegbar = New System.Windows.Forms.TextBox
    Me.Label4 = New System.Windows.Forms.Label
    Me.txt_KOE_Meldenummer = New System.Windows.Forms.TextBox
    Me.txt_Bratavan_Verfuegbar = New System.Windows.Forms.TextBox
    Me.txt_KOE_Menge = New System.Windows.Forms.TextBox
    Me.txt_KOE_Verfuegbar = New System.Windows.Forms.TextBox
    Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
    Me.trayicon_Menu.SuspendLayout()
    CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Commands, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.Commands.SuspendLayout()
    CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.BindingNavigator1.SuspendLayout()
    CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.BindingNavigator2.SuspendLayout()
    Me.grp_Lagerbestand.SuspendLayout()
    CType(Me.pic_WaitLoad, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'trayicon_Import
    '
    Me.trayicon_Import.BalloonTipIcon = System.Windows.Forms.ToolTipIcon.Info
    Me.trayicon_Import.BalloonTipText = "Autoimport wird ausgeführt."
    Me.trayicon_Import.BalloonTipTitle = "GALRIVIK"
    Me.trayicon_Import.ContextMenuStrip = Me.trayicon_Menu
    Me.trayicon_Import.Icon = CType(resources.GetObject("trayicon_Import.Icon"), System.Drawing.Icon)
    Me.trayicon_Import.Text = "GALRIVIK"
    Me.trayicon_Import.Visible = True
    '
    'trayicon_Menu
    '
    Me.trayicon_Menu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.MinimierenToolStripMenuItem, Me.ImportAusschaltenToolStripMenuItem})
    Me.trayicon_Menu.Name = "trayicon_Menu"
    Me.trayicon_Menu.Size = New System.Drawing.Size(160, 70)
    '
    'AnzeigenToolStripMenuItem
    '
    Me.AnzeigenToolStripMenuItem.Image = My.Resources.window
    Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
    Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
    Me.AnzeigenToolStripMenuItem.Text = "Anzeigen"
    '
    'MinimierenToolStripMenuItem
    '
    Me.MinimierenToolStripMenuItem.Image = My.Resources.window
    Me.MinimierenToolStripMenuItem.Name = "MinimierenToolStripMenuItem"
    Me.MinimierenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
    Me.MinimierenToolStripMenuItem.Text = "Minimieren"
    '
    'ImportAusschaltenToolStripMenuItem
    '
    Me.ImportAusschaltenToolStripMenuItem.Image = My.Resources.close
    Me.ImportAusschaltenToolStripMenuItem.Name = "ImportAusschaltenToolStripMenuItem"
    Me.ImportAusschaltenToolStripMenuItem.Size = New System.Drawing.Size(159, 22)
    Me.ImportAusschaltenToolStripMenuItem.Text = "Import beenden"
    '
    'timer_Import
    '
    Me.timer_Import.Interval = 2000
    '
    'grdArtikel
    '
    Me.grdArtikel.AllowUserToAddRows = False
    Me.grdArtikel.AllowUserToDeleteRows = False
    Me.grdArtikel.AllowUserToOrderColumns = True
    Me.grdArtikel.AllowUserToResizeRows = False
    DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(239, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(204, Byte), Integer))
    Me.grdArtikel.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
    Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grdArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.grdArtikel.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCellsExceptHeaders
    Me.grdArtikel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
    DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.grdArtikel.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
    Me.grdArtikel.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
    Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNr, Me.Menge, Me.Autor, Me.Titel, Me.ISBN, Me.Verlag, Me.Preis})
    DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Window
    DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.ControlText
    DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
    Me.grdArtikel.DefaultCellStyle = DataGridViewCellStyle3
    Me.grdArtikel.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
    Me.grdArtikel.Location = New System.Drawing.Point(-1, 32)
    Me.grdArtikel.MultiSelect = False
    Me.grdArtikel.Name = "grdArtikel"
    DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
    DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
    DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
    DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
    DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
    DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
    Me.grdArtikel.RowHeadersDefaultCellStyle = DataGridViewCellStyle4
    Me.grdArtikel.RowHeadersVisible = False
    Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
    DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
    Me.grdArtikel.RowsDefaultCellStyle = DataGridViewCellStyle5
    Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
    Me.grdArtikel.ShowCellToolTips = False
    Me.grdArtikel.Size = New System.Drawing.Size(867, 163)
    Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
    EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn1.Name = "LfdNr"
    EvrovanDataGridViewDefaultColumn1.Width = 50
    EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn2.Name = "Menge"
    EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn3.Name = "Autor"
    EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn4.Name = "Titel"
    EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn5.Name = "ISBN"
    EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn6.Name = "Verlag"
    EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
    EvrovanDataGridViewDefaultColumn7.Name = "Preis"
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
    Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
    Me.grdArtikel.EvrovanDGVEditColumns = Nothing
    Me.grdArtikel.EvrovanDGVMoveNextFirstCellOnEnter = True
    Me.grdArtikel.EvrovanDGVRegistryKey = "EvrovanForm_grdArtikel"
    Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
    Me.grdArtikel.EvrovanDGVStyle = True
    Me.grdArtikel.TabIndex = 58
    '
    'LfdNr
    '
    Me.LfdNr.FillWeight = 30.0!
    Me.LfdNr.HeaderText = "LfdNr"
    Me.LfdNr.MinimumWidth = 30
    Me.LfdNr.Name = "LfdNr"
    Me.LfdNr.ReadOnly = True
    Me.LfdNr.Visible = False
    '
    'Menge
    '
    Me.Menge.FillWeight = 30.0!
    Me.Menge.HeaderText = "Menge"
    Me.Menge.MinimumWidth = 30
    Me.Menge.Name = "Menge"
    '
    'Autor
    '
    Me.Autor.FillWeight = 150.0!
    Me.Autor.HeaderText = "Autor"
    Me.Autor.MinimumWidth = 150
    Me.Autor.Name = "Autor"
    Me.Autor.ReadOnly = True
    '
    'Titel
    '
    Me.Titel.FillWeight = 200.0!
    Me.Titel.HeaderText = "Titel"
    Me.Titel.MinimumWidth = 200
    Me.Titel.Name = "Titel"
    Me.Titel.ReadOnly = True
    '
    'ISBN
    '
    Me.ISBN.FillWeight = 60.0!
    Me.ISBN.HeaderText = "ISBN"
    Me.ISBN.MinimumWidth = 60
    Me.ISBN.Name = "ISBN"
    Me.ISBN.ReadOnly = True
    '
    'Verlag
    '
    Me.Verlag.FillWeight = 110.0!
    Me.Verlag.HeaderText = "Verlag"
    Me.Verlag.MinimumWidth = 110
    Me.Verlag.Name = "Verlag"
    Me.Verlag.ReadOnly = True
    '
    'Preis
    '
    Me.Preis.FillWeight = 40.0!
    Me.Preis.HeaderText = "Preis"
    Me.Preis.MinimumWidth = 40
    Me.Preis.Name = "Preis"
    Me.Preis.ReadOnly = True
    '
    'Commands
    '
    Me.Commands.AddNewItem = Nothing
    Me.Commands.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Commands.AutoSize = False
    Me.Commands.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.Commands.CountItem = Nothing
    Me.Commands.DeleteItem = Nothing
    Me.Commands.Dock = System.Windows.Forms.DockStyle.None
    Me.Commands.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.Commands.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_setBestelldaten, Me.cmd_BestellbuchSpeichern, Me.cmd_NotizzettelSpeichern, Me.cmd_WarenkorbSpeichern})
    Me.Commands.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
    Me.Commands.Location = New System.Drawing.Point(0, 198)
    Me.Commands.MoveFirstItem = Nothing
    Me.Commands.MoveLastItem = Nothing
    Me.Commands.MoveNextItem = Nothing
    Me.Commands.MovePreviousItem = Nothing
    Me.Commands.Name = "Commands"
    Me.Commands.PositionItem = Nothing
    Me.Commands.Size = New System.Drawing.Size(866, 29)
    Me.Commands.Stretch = True
    Me.Commands.TabIndex = 125
    Me.Commands.Text = "BindingNavigator1"
    '
    'cmd_setBestelldaten
    '
    Me.cmd_setBestelldaten.Image = My.Resources.edit
    Me.cmd_setBestelldaten.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_setBestelldaten.Name = "cmd_setBestelldaten"
    Me.cmd_setBestelldaten.Size = New System.Drawing.Size(297, 20)
    Me.cmd_setBestelldaten.Text = "Bestelldaten für alle Positionen festlegen"
    '
    'cmd_BestellbuchSpeichern
    '
    Me.cmd_BestellbuchSpeichern.Image = My.Resources.Bestellbuch
    Me.cmd_BestellbuchSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_BestellbuchSpeichern.Name = "cmd_BestellbuchSpeichern"
    Me.cmd_BestellbuchSpeichern.Size = New System.Drawing.Size(226, 20)
    Me.cmd_BestellbuchSpeichern.Text = "In das Bestellbuch übertragen"
    '
    'cmd_NotizzettelSpeichern
    '
    Me.cmd_NotizzettelSpeichern.Image = My.Resources.neuesDokument
    Me.cmd_NotizzettelSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_NotizzettelSpeichern.Name = "cmd_NotizzettelSpeichern"
    Me.cmd_NotizzettelSpeichern.Size = New System.Drawing.Size(146, 20)
    Me.cmd_NotizzettelSpeichern.Text = "In den Notizzettel"
    '
    'cmd_WarenkorbSpeichern
    '
    Me.cmd_WarenkorbSpeichern.Image = My.Resources.bestellen
    Me.cmd_WarenkorbSpeichern.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_WarenkorbSpeichern.Name = "cmd_WarenkorbSpeichern"
    Me.cmd_WarenkorbSpeichern.Size = New System.Drawing.Size(145, 20)
    Me.cmd_WarenkorbSpeichern.Text = "In den Warenkorb"
    '
    'BindingNavigator1
    '
    Me.BindingNavigator1.AddNewItem = Nothing
    Me.BindingNavigator1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BindingNavigator1.AutoSize = False
    Me.BindingNavigator1.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.BindingNavigator1.CountItem = Nothing
    Me.BindingNavigator1.DeleteItem = Nothing
    Me.BindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
    Me.BindingNavigator1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_Minimize})
    Me.BindingNavigator1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
    Me.BindingNavigator1.Location = New System.Drawing.Point(709, 0)
    Me.BindingNavigator1.MoveFirstItem = Nothing
    Me.BindingNavigator1.MoveLastItem = Nothing
    Me.BindingNavigator1.MoveNextItem = Nothing
    Me.BindingNavigator1.MovePreviousItem = Nothing
    Me.BindingNavigator1.Name = "BindingNavigator1"
    Me.BindingNavigator1.PositionItem = Nothing
    Me.BindingNavigator1.Size = New System.Drawing.Size(157, 54)
    Me.BindingNavigator1.Stretch = True
    Me.BindingNavigator1.TabIndex = 126
    Me.BindingNavigator1.Text = "BindingNavigator1"
    '
    'cmd_Minimize
    '
    Me.cmd_Minimize.Image = My.Resources.window
    Me.cmd_Minimize.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_Minimize.Name = "cmd_Minimize"
    Me.cmd_Minimize.Size = New System.Drawing.Size(151, 20)
    Me.cmd_Minimize.Text = "Fenster minimieren"
    '
    'BindingNavigator2
    '
    Me.BindingNavigator2.AddNewItem = Nothing
    Me.BindingNavigator2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.BindingNavigator2.AutoSize = False
    Me.BindingNavigator2.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
    Me.BindingNavigator2.CountItem = Nothing
    Me.BindingNavigator2.DeleteItem = Nothing
    Me.BindingNavigator2.Dock = System.Windows.Forms.DockStyle.None
    Me.BindingNavigator2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.BindingNavigator2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.cmd_DeleteCurrentPosition, Me.cmd_DeleteAllPositions})
    Me.BindingNavigator2.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.Flow
    Me.BindingNavigator2.Location = New System.Drawing.Point(0, 0)
    Me.BindingNavigator2.MoveFirstItem = Nothing
    Me.BindingNavigator2.MoveLastItem = Nothing
    Me.BindingNavigator2.MoveNextItem = Nothing
    Me.BindingNavigator2.MovePreviousItem = Nothing
    Me.BindingNavigator2.Name = "BindingNavigator2"
    Me.BindingNavigator2.PositionItem = Nothing
    Me.BindingNavigator2.Size = New System.Drawing.Size(709, 29)
    Me.BindingNavigator2.Stretch = True
    Me.BindingNavigator2.TabIndex = 127
    Me.BindingNavigator2.Text = "BindingNavigator1"
    '
    'cmd_DeleteCurrentPosition
    '
    Me.cmd_DeleteCurrentPosition.Image = My.Resources.close
    Me.cmd_DeleteCurrentPosition.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_DeleteCurrentPosition.Name = "cmd_DeleteCurrentPosition"
    Me.cmd_DeleteCurrentPosition.Size = New System.Drawing.Size(191, 20)
    Me.cmd_DeleteCurrentPosition.Text = "Aktuelle Position löschen"
    '
    'cmd_DeleteAllPositions
    '
    Me.cmd_DeleteAllPositions.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
    Me.cmd_DeleteAllPositions.Image = My.Resources.Loeschen
    Me.cmd_DeleteAllPositions.ImageTransparentColor = System.Drawing.Color.Magenta
    Me.cmd_DeleteAllPositions.Name = "cmd_DeleteAllPositions"
    Me.cmd_DeleteAllPositions.Size = New System.Drawing.Size(175, 20)
    Me.cmd_DeleteAllPositions.Text = "Alle Positonen löschen"
    '
    'grp_Lagerbestand
    '
    Me.grp_Lagerbestand.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.grp_Lagerbestand.Controls.Add(Me.Label1)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KOE_Preis)
    Me.grp_Lagerbestand.Controls.Add(Me.pic_WaitLoad)
    Me.grp_Lagerbestand.Controls.Add(Me.cmd_Umbreit_rabatt)
    Me.grp_Lagerbestand.Controls.Add(Me.cmd_KNV_Rabatt)
    Me.grp_Lagerbestand.Controls.Add(Me.cmd_Bratavan_Rabatt)
    Me.grp_Lagerbestand.Controls.Add(Me.cmd_KOE_Rabatt)
    Me.grp_Lagerbestand.Controls.Add(Me.Label17)
    Me.grp_Lagerbestand.Controls.Add(Me.Label8)
    Me.grp_Lagerbestand.Controls.Add(Me.Label7)
    Me.grp_Lagerbestand.Controls.Add(Me.Label24)
    Me.grp_Lagerbestand.Controls.Add(Me.Label16)
    Me.grp_Lagerbestand.Controls.Add(Me.Label23)
    Me.grp_Lagerbestand.Controls.Add(Me.Label14)
    Me.grp_Lagerbestand.Controls.Add(Me.Label22)
    Me.grp_Lagerbestand.Controls.Add(Me.Label12)
    Me.grp_Lagerbestand.Controls.Add(Me.Label21)
    Me.grp_Lagerbestand.Controls.Add(Me.Label10)
    Me.grp_Lagerbestand.Controls.Add(Me.Label15)
    Me.grp_Lagerbestand.Controls.Add(Me.Label13)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Umbreit_Meldenummer)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Umbreit_Menge)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KNV_Meldenummer)
    Me.grp_Lagerbestand.Controls.Add(Me.Label11)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KNV_Menge)
    Me.grp_Lagerbestand.Controls.Add(Me.Label9)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Bratavan_Meldenummer)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Umbreit_Verfuegbar)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Bratavan_Menge)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KNV_Verfuegbar)
    Me.grp_Lagerbestand.Controls.Add(Me.Label4)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KOE_Meldenummer)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_Bratavan_Verfuegbar)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KOE_Menge)
    Me.grp_Lagerbestand.Controls.Add(Me.txt_KOE_Verfuegbar)
    Me.grp_Lagerbestand.Location = New System.Drawing.Point(0, 238)
    Me.grp_Lagerbestand.Name = "grp_Lagerbestand"
    Me.grp_Lagerbestand.Size = New System.Drawing.Size(866, 134)
    Me.grp_Lagerbestand.TabIndex = 128
    Me.grp_Lagerbestand.TabStop = False
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(580, 22)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(30, 13)
    Me.Label1.TabIndex = 70
    Me.Label1.Text = "Preis"
    '
    'txt_KOE_Preis
    '
    Me.txt_KOE_Preis.BackColor = System.Drawing.Color.White
    Me.txt_KOE_Preis.Location = New System.Drawing.Point(616, 19)
    Me.txt_KOE_Preis.Name = "txt_KOE_Preis"
    Me.txt_KOE_Preis.ReadOnly = True
    Me.txt_KOE_Preis.Size = New System.Drawing.Size(69, 20)
    Me.txt_KOE_Preis.TabIndex = 69
    Me.txt_KOE_Preis.Text = "n.v."
    Me.txt_KOE_Preis.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'pic_WaitLoad
    '
    Me.pic_WaitLoad.Image = My.Resources.loading
    Me.pic_WaitLoad.Location = New System.Drawing.Point(694, 56)
    Me.pic_WaitLoad.Name = "pic_WaitLoad"
    Me.pic_WaitLoad.Size = New System.Drawing.Size(32, 32)
    Me.pic_WaitLoad.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
    Me.pic_WaitLoad.TabIndex = 66
    Me.pic_WaitLoad.TabStop = False
    Me.pic_WaitLoad.Visible = False
    '
    'cmd_Umbreit_rabatt
    '
    Me.cmd_Umbreit_rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmd_Umbreit_rabatt.Location = New System.Drawing.Point(312, 97)
    Me.cmd_Umbreit_rabatt.Name = "cmd_Umbreit_rabatt"
    Me.cmd_Umbreit_rabatt.Size = New System.Drawing.Size(26, 20)
    Me.cmd_Umbreit_rabatt.TabIndex = 65
    Me.cmd_Umbreit_rabatt.UseVisualStyleBackColor = True
    '
    'cmd_KNV_Rabatt
    '
    Me.cmd_KNV_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmd_KNV_Rabatt.Location = New System.Drawing.Point(312, 71)
    Me.cmd_KNV_Rabatt.Name = "cmd_KNV_Rabatt"
    Me.cmd_KNV_Rabatt.Size = New System.Drawing.Size(26, 20)
    Me.cmd_KNV_Rabatt.TabIndex = 65
    Me.cmd_KNV_Rabatt.UseVisualStyleBackColor = True
    '
    'cmd_Bratavan_Rabatt
    '
    Me.cmd_Bratavan_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmd_Bratavan_Rabatt.Location = New System.Drawing.Point(312, 43)
    Me.cmd_Bratavan_Rabatt.Name = "cmd_Bratavan_Rabatt"
    Me.cmd_Bratavan_Rabatt.Size = New System.Drawing.Size(26, 20)
    Me.cmd_Bratavan_Rabatt.TabIndex = 65
    Me.cmd_Bratavan_Rabatt.UseVisualStyleBackColor = True
    '
    'cmd_KOE_Rabatt
    '
    Me.cmd_KOE_Rabatt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
    Me.cmd_KOE_Rabatt.ForeColor = System.Drawing.Color.Black
    Me.cmd_KOE_Rabatt.Location = New System.Drawing.Point(312, 19)
    Me.cmd_KOE_Rabatt.Name = "cmd_KOE_Rabatt"
    Me.cmd_KOE_Rabatt.Size = New System.Drawing.Size(26, 20)
    Me.cmd_KOE_Rabatt.TabIndex = 65
    Me.cmd_KOE_Rabatt.UseVisualStyleBackColor = True
    '
    'Label17
    '
    Me.Label17.AutoSize = True
    Me.Label17.Location = New System.Drawing.Point(6, 101)
    Me.Label17.Name = "Label17"
    Me.Label17.Size = New System.Drawing.Size(43, 13)
    Me.Label17.TabIndex = 1
    Me.Label17.Text = "Umbreit"
    '
    'Label8
    '
    Me.Label8.AutoSize = True
    Me.Label8.Location = New System.Drawing.Point(6, 75)
    Me.Label8.Name = "Label8"
    Me.Label8.Size = New System.Drawing.Size(29, 13)
    Me.Label8.TabIndex = 1
    Me.Label8.Text = "KNV"
    '
    'Label7
    '
    Me.Label7.AutoSize = True
    Me.Label7.Location = New System.Drawing.Point(6, 48)
    Me.Label7.Name = "Label7"
    Me.Label7.Size = New System.Drawing.Size(26, 13)
    Me.Label7.TabIndex = 1
    Me.Label7.Text = "Bratavan"
    '
    'Label24
    '
    Me.Label24.AutoSize = True
    Me.Label24.Location = New System.Drawing.Point(344, 101)
    Me.Label24.Name = "Label24"
    Me.Label24.Size = New System.Drawing.Size(73, 13)
    Me.Label24.TabIndex = 1
    Me.Label24.Text = "Meldenummer"
    '
    'Label16
    '
    Me.Label16.AutoSize = True
    Me.Label16.Location = New System.Drawing.Point(217, 101)
    Me.Label16.Name = "Label16"
    Me.Label16.Size = New System.Drawing.Size(40, 13)
    Me.Label16.TabIndex = 1
    Me.Label16.Text = "Menge"
    '
    'Label23
    '
    Me.Label23.AutoSize = True
    Me.Label23.Location = New System.Drawing.Point(344, 74)
    Me.Label23.Name = "Label23"
    Me.Label23.Size = New System.Drawing.Size(73, 13)
    Me.Label23.TabIndex = 1
    Me.Label23.Text = "Meldenummer"
    '
    'Label14
    '
    Me.Label14.AutoSize = True
    Me.Label14.Location = New System.Drawing.Point(217, 74)
    Me.Label14.Name = "Label14"
    Me.Label14.Size = New System.Drawing.Size(40, 13)
    Me.Label14.TabIndex = 1
    Me.Label14.Text = "Menge"
    '
    'Label22
    '
    Me.Label22.AutoSize = True
    Me.Label22.Location = New System.Drawing.Point(344, 47)
    Me.Label22.Name = "Label22"
    Me.Label22.Size = New System.Drawing.Size(73, 13)
    Me.Label22.TabIndex = 1
    Me.Label22.Text = "Meldenummer"
    '
    'Label12
    '
    Me.Label12.AutoSize = True
    Me.Label12.Location = New System.Drawing.Point(217, 47)
    Me.Label12.Name = "Label12"
    Me.Label12.Size = New System.Drawing.Size(40, 13)
    Me.Label12.TabIndex = 1
    Me.Label12.Text = "Menge"
    '
    'Label21
    '
    Me.Label21.AutoSize = True
    Me.Label21.Location = New System.Drawing.Point(344, 22)
    Me.Label21.Name = "Label21"
    Me.Label21.Size = New System.Drawing.Size(73, 13)
    Me.Label21.TabIndex = 1
    Me.Label21.Text = "Meldenummer"
    '
    'Label10
    '
    Me.Label10.AutoSize = True
    Me.Label10.Location = New System.Drawing.Point(217, 22)
    Me.Label10.Name = "Label10"
    Me.Label10.Size = New System.Drawing.Size(40, 13)
    Me.Label10.TabIndex = 1
    Me.Label10.Text = "Menge"
    '
    'Label15
    '
    Me.Label15.AutoSize = True
    Me.Label15.Location = New System.Drawing.Point(79, 101)
    Me.Label15.Name = "Label15"
    Me.Label15.Size = New System.Drawing.Size(52, 13)
    Me.Label15.TabIndex = 1
    Me.Label15.Text = "verfügbar"
    '
    'Label13
    '
    Me.Label13.AutoSize = True
    Me.Label13.Location = New System.Drawing.Point(79, 74)
    Me.Label13.Name = "Label13"
    Me.Label13.Size = New System.Drawing.Size(52, 13)
    Me.Label13.TabIndex = 1
    Me.Label13.Text = "verfügbar"
    '
    'txt_Umbreit_Meldenummer
    '
    Me.txt_Umbreit_Meldenummer.BackColor = System.Drawing.Color.White
    Me.txt_Umbreit_Meldenummer.Location = New System.Drawing.Point(423, 98)
    Me.txt_Umbreit_Meldenummer.Name = "txt_Umbreit_Meldenummer"
    Me.txt_Umbreit_Meldenummer.ReadOnly = True
    Me.txt_Umbreit_Meldenummer.Size = New System.Drawing.Size(145, 20)
    Me.txt_Umbreit_Meldenummer.TabIndex = 0
    Me.txt_Umbreit_Meldenummer.Text = "n.v."
    Me.txt_Umbreit_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_Umbreit_Menge
    '
    Me.txt_Umbreit_Menge.BackColor = System.Drawing.Color.White
    Me.txt_Umbreit_Menge.Location = New System.Drawing.Point(263, 98)
    Me.txt_Umbreit_Menge.Name = "txt_Umbreit_Menge"
    Me.txt_Umbreit_Menge.ReadOnly = True
    Me.txt_Umbreit_Menge.Size = New System.Drawing.Size(43, 20)
    Me.txt_Umbreit_Menge.TabIndex = 0
    Me.txt_Umbreit_Menge.Text = "n.v."
    Me.txt_Umbreit_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_KNV_Meldenummer
    '
    Me.txt_KNV_Meldenummer.BackColor = System.Drawing.Color.White
    Me.txt_KNV_Meldenummer.Location = New System.Drawing.Point(423, 71)
    Me.txt_KNV_Meldenummer.Name = "txt_KNV_Meldenummer"
    Me.txt_KNV_Meldenummer.ReadOnly = True
    Me.txt_KNV_Meldenummer.Size = New System.Drawing.Size(145, 20)
    Me.txt_KNV_Meldenummer.TabIndex = 0
    Me.txt_KNV_Meldenummer.Text = "n.v."
    Me.txt_KNV_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label11
    '
    Me.Label11.AutoSize = True
    Me.Label11.Location = New System.Drawing.Point(79, 47)
    Me.Label11.Name = "Label11"
    Me.Label11.Size = New System.Drawing.Size(52, 13)
    Me.Label11.TabIndex = 1
    Me.Label11.Text = "verfügbar"
    '
    'txt_KNV_Menge
    '
    Me.txt_KNV_Menge.BackColor = System.Drawing.Color.White
    Me.txt_KNV_Menge.Location = New System.Drawing.Point(263, 71)
    Me.txt_KNV_Menge.Name = "txt_KNV_Menge"
    Me.txt_KNV_Menge.ReadOnly = True
    Me.txt_KNV_Menge.Size = New System.Drawing.Size(43, 20)
    Me.txt_KNV_Menge.TabIndex = 0
    Me.txt_KNV_Menge.Text = "n.v."
    Me.txt_KNV_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label9
    '
    Me.Label9.AutoSize = True
    Me.Label9.Location = New System.Drawing.Point(79, 22)
    Me.Label9.Name = "Label9"
    Me.Label9.Size = New System.Drawing.Size(52, 13)
    Me.Label9.TabIndex = 1
    Me.Label9.Text = "verfügbar"
    '
    'txt_Bratavan_Meldenummer
    '
    Me.txt_Bratavan_Meldenummer.BackColor = System.Drawing.Color.White
    Me.txt_Bratavan_Meldenummer.Location = New System.Drawing.Point(423, 44)
    Me.txt_Bratavan_Meldenummer.Name = "txt_Bratavan_Meldenummer"
    Me.txt_Bratavan_Meldenummer.ReadOnly = True
    Me.txt_Bratavan_Meldenummer.Size = New System.Drawing.Size(145, 20)
    Me.txt_Bratavan_Meldenummer.TabIndex = 0
    Me.txt_Bratavan_Meldenummer.Text = "n.v."
    Me.txt_Bratavan_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_Umbreit_Verfuegbar
    '
    Me.txt_Umbreit_Verfuegbar.BackColor = System.Drawing.Color.White
    Me.txt_Umbreit_Verfuegbar.Location = New System.Drawing.Point(140, 98)
    Me.txt_Umbreit_Verfuegbar.Name = "txt_Umbreit_Verfuegbar"
    Me.txt_Umbreit_Verfuegbar.ReadOnly = True
    Me.txt_Umbreit_Verfuegbar.Size = New System.Drawing.Size(69, 20)
    Me.txt_Umbreit_Verfuegbar.TabIndex = 0
    Me.txt_Umbreit_Verfuegbar.Text = "n.v."
    Me.txt_Umbreit_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_Bratavan_Menge
    '
    Me.txt_Bratavan_Menge.BackColor = System.Drawing.Color.White
    Me.txt_Bratavan_Menge.Location = New System.Drawing.Point(263, 44)
    Me.txt_Bratavan_Menge.Name = "txt_Bratavan_Menge"
    Me.txt_Bratavan_Menge.ReadOnly = True
    Me.txt_Bratavan_Menge.Size = New System.Drawing.Size(43, 20)
    Me.txt_Bratavan_Menge.TabIndex = 0
    Me.txt_Bratavan_Menge.Text = "n.v."
    Me.txt_Bratavan_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_KNV_Verfuegbar
    '
    Me.txt_KNV_Verfuegbar.BackColor = System.Drawing.Color.White
    Me.txt_KNV_Verfuegbar.Location = New System.Drawing.Point(140, 71)
    Me.txt_KNV_Verfuegbar.Name = "txt_KNV_Verfuegbar"
    Me.txt_KNV_Verfuegbar.ReadOnly = True
    Me.txt_KNV_Verfuegbar.Size = New System.Drawing.Size(69, 20)
    Me.txt_KNV_Verfuegbar.TabIndex = 0
    Me.txt_KNV_Verfuegbar.Text = "n.v."
    Me.txt_KNV_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(6, 22)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(64, 13)
    Me.Label4.TabIndex = 1
    Me.Label4.Text = "Könemann: "
    '
    'txt_KOE_Meldenummer
    '
    Me.txt_KOE_Meldenummer.BackColor = System.Drawing.Color.White
    Me.txt_KOE_Meldenummer.Location = New System.Drawing.Point(423, 19)
    Me.txt_KOE_Meldenummer.Name = "txt_KOE_Meldenummer"
    Me.txt_KOE_Meldenummer.ReadOnly = True
    Me.txt_KOE_Meldenummer.Size = New System.Drawing.Size(145, 20)
    Me.txt_KOE_Meldenummer.TabIndex = 0
    Me.txt_KOE_Meldenummer.Text = "n.v."
    Me.txt_KOE_Meldenummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_Bratavan_Verfuegbar
    '
    Me.txt_Bratavan_Verfuegbar.BackColor = System.Drawing.Color.White
    Me.txt_Bratavan_Verfuegbar.Location = New System.Drawing.Point(140, 44)
    Me.txt_Bratavan_Verfuegbar.Name = "txt_Bratavan_Verfuegbar"
    Me.txt_Bratavan_Verfuegbar.ReadOnly = True
    Me.txt_Bratavan_Verfuegbar.Size = New System.Drawing.Size(69, 20)
    Me.txt_Bratavan_Verfuegbar.TabIndex = 0
    Me.txt_Bratavan_Verfuegbar.Text = "n.v."
    Me.txt_Bratavan_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_KOE_Menge
    '
    Me.txt_KOE_Menge.BackColor = System.Drawing.Color.White
    Me.txt_KOE_Menge.Location = New System.Drawing.Point(263, 19)
    Me.txt_KOE_Menge.Name = "txt_KOE_Menge"
    Me.txt_KOE_Menge.ReadOnly = True
    Me.txt_KOE_Menge.Size = New System.Drawing.Size(43, 20)
    Me.txt_KOE_Menge.TabIndex = 0
    Me.txt_KOE_Menge.Text = "n.v."
    Me.txt_KOE_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'txt_KOE_Verfuegbar
    '
    Me.txt_KOE_Verfuegbar.BackColor = System.Drawing.Color.White
    Me.txt_KOE_Verfuegbar.Location = New System.Drawing.Point(140, 19)
    Me.txt_KOE_Verfuegbar.Name = "txt_KOE_Verfuegbar"
    Me.txt_KOE_Verfuegbar.ReadOnly = True
    Me.txt_KOE_Verfuegbar.Size = New System.Drawing.Size(69, 20)
    Me.txt_KOE_Verfuegbar.TabIndex = 0
    Me.txt_KOE_Verfuegbar.Text = "n.v."
    Me.txt_KOE_Verfuegbar.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
    '
    'AutoImport
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(873, 398)
    Me.ControlBox = False
    Me.Controls.Add(Me.grp_Lagerbestand)
    Me.Controls.Add(Me.BindingNavigator2)
    Me.Controls.Add(Me.Commands)
    Me.Controls.Add(Me.grdArtikel)
    Me.Controls.Add(Me.BindingNavigator1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
    Me.MaximizeBox = False
    Me.MinimumSize = New System.Drawing.Size(875, 400)
    Me.Name = "AutoImport"
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
    Me.Text = "GALRIVIK Autoimport"
    Me.trayicon_Menu.ResumeLayout(False)
    CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Commands, System.ComponentModel.ISupportInitialize).EndInit()
    Me.Commands.ResumeLayout(False)
    Me.Commands.PerformLayout()
    CType(Me.BindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.BindingNavigator1.ResumeLayout(False)
    Me.BindingNavigator1.PerformLayout()
    CType(Me.BindingNavigator2, System.ComponentModel.ISupportInitialize).EndInit()
    Me.BindingNavigator2.ResumeLayout(False)
    Me.BindingNavigator2.PerformLayout()
    Me.grp_Lagerbestand.ResumeLayout(False)
    Me.grp_Lagerbestand.PerformLayout()
    CType(Me.pic_WaitLoad, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents trayicon_Import As System.Windows.Forms.NotifyIcon
  Friend WithEvents timer_Import As System.Windows.Forms.Timer
  Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
  Friend WithEvents Commands As System.Windows.Forms.BindingNavigator
  Friend WithEvents cmd_setBestelldaten As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmd_BestellbuchSpeichern As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmd_NotizzettelSpeichern As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmd_WarenkorbSpeichern As System.Windows.Forms.ToolStripButton
  Friend WithEvents trayicon_Menu As System.Windows.Forms.ContextMenuStrip
  Friend WithEvents AnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents ImportAusschaltenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents MinimierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
  Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Autor As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Titel As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Verlag As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents Preis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents cmd_Minimize As System.Windows.Forms.ToolStripButton
  Friend WithEvents BindingNavigator2 As System.Windows.Forms.BindingNavigator
  Friend WithEvents cmd_DeleteCurrentPosition As System.Windows.Forms.ToolStripButton
  Friend WithEvents cmd_DeleteAllPositions As System.Windows.Forms.ToolStripButton
  Friend WithEvents grp_Lagerbestand As System.Windows.Forms.GroupBox
  Friend WithEvents cmd_Umbreit_rabatt As System.Windows.Forms.Button
  Friend WithEvents cmd_KNV_Rabatt As System.Windows.Forms.Button
  Friend WithEvents cmd_Bratavan_Rabatt As System.Windows.Forms.Button
  Friend WithEvents cmd_KOE_Rabatt As System.Windows.Forms.Button
  Friend WithEvents Label17 As System.Windows.Forms.Label
  Friend WithEvents Label8 As System.Windows.Forms.Label
  Friend WithEvents Label7 As System.Windows.Forms.Label
  Friend WithEvents Label24 As System.Windows.Forms.Label
  Friend WithEvents Label16 As System.Windows.Forms.Label
  Friend WithEvents Label23 As System.Windows.Forms.Label
  Friend WithEvents Label14 As System.Windows.Forms.Label
  Friend WithEvents Label22 As System.Windows.Forms.Label
  Friend WithEvents Label12 As System.Windows.Forms.Label
  Friend WithEvents Label21 As System.Windows.Forms.Label
  Friend WithEvents Label10 As System.Windows.Forms.Label
  Friend WithEvents Label15 As System.Windows.Forms.Label
  Friend WithEvents Label13 As System.Windows.Forms.Label
  Friend WithEvents txt_Umbreit_Meldenummer As System.Windows.Forms.TextBox
  Friend WithEvents txt_Umbreit_Menge As System.Windows.Forms.TextBox
  Friend WithEvents txt_KNV_Meldenummer As System.Windows.Forms.TextBox
  Friend WithEvents Label11 As System.Windows.Forms.Label
  Friend WithEvents txt_KNV_Menge As System.Windows.Forms.TextBox
  Friend WithEvents Label9 As System.Windows.Forms.Label
  Friend WithEvents txt_Bratavan_Meldenummer As System.Windows.Forms.TextBox
  Friend WithEvents txt_Umbreit_Verfuegbar As System.Windows.Forms.TextBox
  Friend WithEvents txt_Bratavan_Menge As System.Windows.Forms.TextBox
  Friend WithEvents txt_KNV_Verfuegbar As System.Windows.Forms.TextBox
  Friend WithEvents Label4 As System.Windows.Forms.Label
  Friend WithEvents txt_KOE_Meldenummer As System.Windows.Forms.TextBox
  Friend WithEvents txt_Bratavan_Verfuegbar As System.Windows.Forms.TextBox
  Friend WithEvents txt_KOE_Menge As System.Windows.Forms.TextBox
  Friend WithEvents txt_KOE_Verfuegbar As System.Windows.Forms.TextBox
  Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
  Friend WithEvents pic_WaitLoad As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txt_KOE_Preis As System.Windows.Forms.TextBox
End Class
