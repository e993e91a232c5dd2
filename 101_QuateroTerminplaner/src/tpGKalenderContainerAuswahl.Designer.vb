<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class tpGKalenderContainerAuswahl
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
        Me.components = New System.ComponentModel.Container
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn9 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn10 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn11 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn12 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn13 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn14 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tpGKalenderContainerAuswahl))
        Me.btnOK = New Quatero.Controls.EvrovanButton
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
        Me.grpTermineAuswahl = New Quatero.Controls.EvrovanGroupBox
        Me.btnAlleNichtLöschen = New Quatero.Controls.EvrovanButton
        Me.EvrovanSplitContainer1 = New Quatero.Controls.EvrovanSplitContainer
        Me.bNavTermineAuswahl = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.grdTermineAuswahl = New Quatero.Controls.EvrovanDataGridView
        Me.grpGoogle = New Quatero.Controls.EvrovanGroupBox
        Me.btnGKLöschNicht = New Quatero.Controls.EvrovanButton
        Me.btnGKLöschBestätigung = New Quatero.Controls.EvrovanButton
        Me.btnGKverwenden = New Quatero.Controls.EvrovanButton
        Me.txtGKGeändert = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel
        Me.txtGKKunde = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel
        Me.txtGKEnde = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel
        Me.txtGKAnfang = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel
        Me.txtGKBeschreibung = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel17 = New Quatero.Controls.evrovanLabel
        Me.txtGKKalender = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel18 = New Quatero.Controls.evrovanLabel
        Me.grpTerminplaner = New Quatero.Controls.EvrovanGroupBox
        Me.btnTPLöschNicht = New Quatero.Controls.EvrovanButton
        Me.btnTPLöschBestätigung = New Quatero.Controls.EvrovanButton
        Me.btnTPverwenden = New Quatero.Controls.EvrovanButton
        Me.txtTPGeändert = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel
        Me.txtTPKunde = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel
        Me.txtTPEnde = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel
        Me.txtTPAnfang = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel
        Me.txtTPBeschreibung = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel
        Me.txtTPKalender = New Quatero.Controls.EvrovanTextBox
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.btnAlleTerminplaner = New Quatero.Controls.EvrovanButton
        Me.btnAlleLöschenBestätigen = New Quatero.Controls.EvrovanButton
        Me.btnAlleGoogle = New Quatero.Controls.EvrovanButton
        Me.bsTermineAuswahl = New System.Windows.Forms.BindingSource(Me.components)
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel
        Me.lblGK_Gelöscht = New Quatero.Controls.evrovanLabel
        Me.lblGK_Bearbeitet = New Quatero.Controls.evrovanLabel
        Me.lblGK_Neu = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel
        Me.lblTP_Gelöscht = New Quatero.Controls.evrovanLabel
        Me.lblTP_Bearbeitet = New Quatero.Controls.evrovanLabel
        Me.lblTP_AnzahlNeu = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.bsTerminplaner = New System.Windows.Forms.BindingSource(Me.components)
        Me.bsGoogleKalender = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpTermineAuswahl.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel1.SuspendLayout()
        Me.EvrovanSplitContainer1.Panel2.SuspendLayout()
        Me.EvrovanSplitContainer1.SuspendLayout()
        CType(Me.bNavTermineAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavTermineAuswahl.SuspendLayout()
        CType(Me.grdTermineAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpGoogle.SuspendLayout()
        Me.grpTerminplaner.SuspendLayout()
        CType(Me.bsTermineAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox2.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsTerminplaner, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsGoogleKalender, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(596, 549)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(113, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 10
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(715, 549)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(113, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 11
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'grpTermineAuswahl
        '
        Me.grpTermineAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTermineAuswahl.Controls.Add(Me.btnAlleNichtLöschen)
        Me.grpTermineAuswahl.Controls.Add(Me.EvrovanSplitContainer1)
        Me.grpTermineAuswahl.Controls.Add(Me.btnAlleTerminplaner)
        Me.grpTermineAuswahl.Controls.Add(Me.btnAlleLöschenBestätigen)
        Me.grpTermineAuswahl.Controls.Add(Me.btnAlleGoogle)
        Me.grpTermineAuswahl.Location = New System.Drawing.Point(12, 106)
        Me.grpTermineAuswahl.Name = "grpTermineAuswahl"
        Me.grpTermineAuswahl.Size = New System.Drawing.Size(816, 427)
        Me.grpTermineAuswahl.EvrovanScalingEnabled = True
        Me.grpTermineAuswahl.TabIndex = 2
        Me.grpTermineAuswahl.TabStop = False
        Me.grpTermineAuswahl.Text = "Gleichzeitige  Änderung - Google gelöscht - Terminplaner gelöscht"
        '
        'btnAlleNichtLöschen
        '
        Me.btnAlleNichtLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlleNichtLöschen.Location = New System.Drawing.Point(312, 382)
        Me.btnAlleNichtLöschen.Name = "btnAlleNichtLöschen"
        Me.btnAlleNichtLöschen.Size = New System.Drawing.Size(98, 36)
        Me.btnAlleNichtLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleNichtLöschen.EvrovanClickOnEnter = False
        Me.btnAlleNichtLöschen.EvrovanImageKey = Nothing
        Me.btnAlleNichtLöschen.TabIndex = 28
        Me.btnAlleNichtLöschen.Text = "Alle nicht löschen"
        Me.btnAlleNichtLöschen.UseVisualStyleBackColor = True
        '
        'EvrovanSplitContainer1
        '
        Me.EvrovanSplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanSplitContainer1.Location = New System.Drawing.Point(3, 16)
        Me.EvrovanSplitContainer1.Name = "EvrovanSplitContainer1"
        '
        'EvrovanSplitContainer1.Panel1
        '
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.bNavTermineAuswahl)
        Me.EvrovanSplitContainer1.Panel1.Controls.Add(Me.grdTermineAuswahl)
        '
        'EvrovanSplitContainer1.Panel2
        '
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.grpGoogle)
        Me.EvrovanSplitContainer1.Panel2.Controls.Add(Me.grpTerminplaner)
        Me.EvrovanSplitContainer1.Size = New System.Drawing.Size(807, 364)
        Me.EvrovanSplitContainer1.SplitterDistance = 414
        Me.EvrovanSplitContainer1.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.EvrovanSplitContainer1.EvrovanSCPanel2MinSize = 25
        Me.EvrovanSplitContainer1.EvrovanSCSplitterRegistryKey = "tpGKalender_AbglAuswahlSplitter"
        Me.EvrovanSplitContainer1.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.EvrovanSplitContainer1.EvrovanSplitterLineEnabled = True
        Me.EvrovanSplitContainer1.TabIndex = 25
        Me.EvrovanSplitContainer1.TabStop = False
        '
        'bNavTermineAuswahl
        '
        Me.bNavTermineAuswahl.AddNewItem = Nothing
        Me.bNavTermineAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavTermineAuswahl.AutoSize = False
        Me.bNavTermineAuswahl.CountItem = Me.BindingNavigatorCountItem
        Me.bNavTermineAuswahl.CountItemFormat = "{0} Sätze"
        Me.bNavTermineAuswahl.DeleteItem = Nothing
        Me.bNavTermineAuswahl.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavTermineAuswahl.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavTermineAuswahl.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.ToolStripSeparator1})
        Me.bNavTermineAuswahl.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.bNavTermineAuswahl.Location = New System.Drawing.Point(3, 332)
        Me.bNavTermineAuswahl.MoveFirstItem = Nothing
        Me.bNavTermineAuswahl.MoveLastItem = Nothing
        Me.bNavTermineAuswahl.MoveNextItem = Nothing
        Me.bNavTermineAuswahl.MovePreviousItem = Nothing
        Me.bNavTermineAuswahl.Name = "bNavTermineAuswahl"
        Me.bNavTermineAuswahl.PositionItem = Nothing
        Me.bNavTermineAuswahl.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.bNavTermineAuswahl.Size = New System.Drawing.Size(408, 25)
        Me.bNavTermineAuswahl.TabIndex = 26
        Me.bNavTermineAuswahl.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 22)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'grdTermineAuswahl
        '
        Me.grdTermineAuswahl.AllowUserToAddRows = False
        Me.grdTermineAuswahl.AllowUserToDeleteRows = False
        Me.grdTermineAuswahl.AllowUserToResizeRows = False
        Me.grdTermineAuswahl.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdTermineAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdTermineAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdTermineAuswahl.Location = New System.Drawing.Point(3, 4)
        Me.grdTermineAuswahl.MultiSelect = False
        Me.grdTermineAuswahl.Name = "grdTermineAuswahl"
        Me.grdTermineAuswahl.RowHeadersVisible = False
        Me.grdTermineAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdTermineAuswahl.ShowCellToolTips = False
        Me.grdTermineAuswahl.Size = New System.Drawing.Size(408, 326)
        Me.grdTermineAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "MeldID"
        EvrovanDataGridViewDefaultColumn1.Visible = False
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Meldung"
        EvrovanDataGridViewDefaultColumn2.Width = 150
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "ID"
        EvrovanDataGridViewDefaultColumn3.Visible = False
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "IDLöschSatz"
        EvrovanDataGridViewDefaultColumn4.Visible = False
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Status"
        EvrovanDataGridViewDefaultColumn5.Width = 81
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Kalender"
        EvrovanDataGridViewDefaultColumn6.Width = 155
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Beschreibung"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Anfang"
        EvrovanDataGridViewDefaultColumn8.Width = 104
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Ende"
        EvrovanDataGridViewDefaultColumn9.Width = 104
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Kunde"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "Geändert"
        EvrovanDataGridViewDefaultColumn11.Width = 104
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "LfdNr"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "EventID"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "KalenderID"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdTermineAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdTermineAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdTermineAuswahl.EvrovanDGVRegistryKey = "ContainerAuswahl_grdTermineAuswahl"
        Me.grdTermineAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdTermineAuswahl.EvrovanDGVStyle = True
        Me.grdTermineAuswahl.TabIndex = 0
        '
        'grpGoogle
        '
        Me.grpGoogle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpGoogle.Controls.Add(Me.btnGKLöschNicht)
        Me.grpGoogle.Controls.Add(Me.btnGKLöschBestätigung)
        Me.grpGoogle.Controls.Add(Me.btnGKverwenden)
        Me.grpGoogle.Controls.Add(Me.txtGKGeändert)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel13)
        Me.grpGoogle.Controls.Add(Me.txtGKKunde)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel14)
        Me.grpGoogle.Controls.Add(Me.txtGKEnde)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel15)
        Me.grpGoogle.Controls.Add(Me.txtGKAnfang)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel16)
        Me.grpGoogle.Controls.Add(Me.txtGKBeschreibung)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel17)
        Me.grpGoogle.Controls.Add(Me.txtGKKalender)
        Me.grpGoogle.Controls.Add(Me.EvrovanLabel18)
        Me.grpGoogle.Location = New System.Drawing.Point(3, 184)
        Me.grpGoogle.Name = "grpGoogle"
        Me.grpGoogle.Size = New System.Drawing.Size(383, 174)
        Me.grpGoogle.EvrovanScalingEnabled = True
        Me.grpGoogle.TabIndex = 1
        Me.grpGoogle.TabStop = False
        Me.grpGoogle.Text = "Google Termin"
        '
        'btnGKLöschNicht
        '
        Me.btnGKLöschNicht.Location = New System.Drawing.Point(235, 146)
        Me.btnGKLöschNicht.Name = "btnGKLöschNicht"
        Me.btnGKLöschNicht.Size = New System.Drawing.Size(140, 23)
        Me.btnGKLöschNicht.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGKLöschNicht.EvrovanClickOnEnter = False
        Me.btnGKLöschNicht.EvrovanImageKey = Nothing
        Me.btnGKLöschNicht.TabIndex = 6
        Me.btnGKLöschNicht.Text = "&Nicht löschen"
        Me.btnGKLöschNicht.UseVisualStyleBackColor = True
        Me.btnGKLöschNicht.Visible = False
        '
        'btnGKLöschBestätigung
        '
        Me.btnGKLöschBestätigung.Location = New System.Drawing.Point(86, 146)
        Me.btnGKLöschBestätigung.Name = "btnGKLöschBestätigung"
        Me.btnGKLöschBestätigung.Size = New System.Drawing.Size(140, 23)
        Me.btnGKLöschBestätigung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGKLöschBestätigung.EvrovanClickOnEnter = False
        Me.btnGKLöschBestätigung.EvrovanImageKey = Nothing
        Me.btnGKLöschBestätigung.TabIndex = 5
        Me.btnGKLöschBestätigung.Text = "&Löschen bestätigen"
        Me.btnGKLöschBestätigung.UseVisualStyleBackColor = True
        Me.btnGKLöschBestätigung.Visible = False
        '
        'btnGKverwenden
        '
        Me.btnGKverwenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnGKverwenden.Location = New System.Drawing.Point(235, 117)
        Me.btnGKverwenden.Name = "btnGKverwenden"
        Me.btnGKverwenden.Size = New System.Drawing.Size(140, 23)
        Me.btnGKverwenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnGKverwenden.EvrovanClickOnEnter = False
        Me.btnGKverwenden.EvrovanImageKey = Nothing
        Me.btnGKverwenden.TabIndex = 4
        Me.btnGKverwenden.Text = "&Google verwenden"
        Me.btnGKverwenden.UseVisualStyleBackColor = True
        Me.btnGKverwenden.Visible = False
        '
        'txtGKGeändert
        '
        Me.txtGKGeändert.Location = New System.Drawing.Point(86, 120)
        Me.txtGKGeändert.Name = "txtGKGeändert"
        Me.txtGKGeändert.ReadOnly = True
        Me.txtGKGeändert.Size = New System.Drawing.Size(108, 20)
        Me.txtGKGeändert.EvrovanDataBoundProzentBox = False
        Me.txtGKGeändert.EvrovanFormatEnabled = False
        Me.txtGKGeändert.EvrovanFormatString = "#,##0.00"
        Me.txtGKGeändert.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKGeändert.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKGeändert.EvrovanOnFocusTextSelected = False
        Me.txtGKGeändert.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKGeändert.EvrovanProzentText = "0,00000"
        Me.txtGKGeändert.EvrovanWinContextMenuEnabled = True
        Me.txtGKGeändert.TabIndex = 11
        Me.txtGKGeändert.TabStop = False
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.Location = New System.Drawing.Point(6, 123)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 10
        Me.EvrovanLabel13.Text = "Geändert"
        Me.EvrovanLabel13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGKKunde
        '
        Me.txtGKKunde.Location = New System.Drawing.Point(86, 94)
        Me.txtGKKunde.Name = "txtGKKunde"
        Me.txtGKKunde.ReadOnly = True
        Me.txtGKKunde.Size = New System.Drawing.Size(289, 20)
        Me.txtGKKunde.EvrovanDataBoundProzentBox = False
        Me.txtGKKunde.EvrovanFormatEnabled = False
        Me.txtGKKunde.EvrovanFormatString = "#,##0.00"
        Me.txtGKKunde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKKunde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKKunde.EvrovanOnFocusTextSelected = False
        Me.txtGKKunde.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKKunde.EvrovanProzentText = "0,00000"
        Me.txtGKKunde.EvrovanWinContextMenuEnabled = True
        Me.txtGKKunde.TabIndex = 9
        Me.txtGKKunde.TabStop = False
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.Location = New System.Drawing.Point(6, 97)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 8
        Me.EvrovanLabel14.Text = "Kunde"
        Me.EvrovanLabel14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGKEnde
        '
        Me.txtGKEnde.Location = New System.Drawing.Point(267, 68)
        Me.txtGKEnde.Name = "txtGKEnde"
        Me.txtGKEnde.ReadOnly = True
        Me.txtGKEnde.Size = New System.Drawing.Size(108, 20)
        Me.txtGKEnde.EvrovanDataBoundProzentBox = False
        Me.txtGKEnde.EvrovanFormatEnabled = False
        Me.txtGKEnde.EvrovanFormatString = "#,##0.00"
        Me.txtGKEnde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKEnde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKEnde.EvrovanOnFocusTextSelected = False
        Me.txtGKEnde.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKEnde.EvrovanProzentText = "0,00000"
        Me.txtGKEnde.EvrovanWinContextMenuEnabled = True
        Me.txtGKEnde.TabIndex = 7
        Me.txtGKEnde.TabStop = False
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.Location = New System.Drawing.Point(200, 71)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(61, 23)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 6
        Me.EvrovanLabel15.Text = "Ende"
        Me.EvrovanLabel15.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGKAnfang
        '
        Me.txtGKAnfang.Location = New System.Drawing.Point(86, 68)
        Me.txtGKAnfang.Name = "txtGKAnfang"
        Me.txtGKAnfang.ReadOnly = True
        Me.txtGKAnfang.Size = New System.Drawing.Size(108, 20)
        Me.txtGKAnfang.EvrovanDataBoundProzentBox = False
        Me.txtGKAnfang.EvrovanFormatEnabled = False
        Me.txtGKAnfang.EvrovanFormatString = "#,##0.00"
        Me.txtGKAnfang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKAnfang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKAnfang.EvrovanOnFocusTextSelected = False
        Me.txtGKAnfang.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKAnfang.EvrovanProzentText = "0,00000"
        Me.txtGKAnfang.EvrovanWinContextMenuEnabled = True
        Me.txtGKAnfang.TabIndex = 5
        Me.txtGKAnfang.TabStop = False
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.Location = New System.Drawing.Point(6, 71)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 4
        Me.EvrovanLabel16.Text = "Anfang"
        Me.EvrovanLabel16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGKBeschreibung
        '
        Me.txtGKBeschreibung.Location = New System.Drawing.Point(86, 42)
        Me.txtGKBeschreibung.Name = "txtGKBeschreibung"
        Me.txtGKBeschreibung.ReadOnly = True
        Me.txtGKBeschreibung.Size = New System.Drawing.Size(289, 20)
        Me.txtGKBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtGKBeschreibung.EvrovanFormatEnabled = False
        Me.txtGKBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtGKBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtGKBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtGKBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtGKBeschreibung.TabIndex = 3
        Me.txtGKBeschreibung.TabStop = False
        '
        'EvrovanLabel17
        '
        Me.EvrovanLabel17.Location = New System.Drawing.Point(6, 45)
        Me.EvrovanLabel17.Name = "EvrovanLabel17"
        Me.EvrovanLabel17.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel17.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel17.TabIndex = 2
        Me.EvrovanLabel17.Text = "Beschreibung"
        Me.EvrovanLabel17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtGKKalender
        '
        Me.txtGKKalender.Location = New System.Drawing.Point(86, 16)
        Me.txtGKKalender.Name = "txtGKKalender"
        Me.txtGKKalender.ReadOnly = True
        Me.txtGKKalender.Size = New System.Drawing.Size(198, 20)
        Me.txtGKKalender.EvrovanDataBoundProzentBox = False
        Me.txtGKKalender.EvrovanFormatEnabled = False
        Me.txtGKKalender.EvrovanFormatString = "#,##0.00"
        Me.txtGKKalender.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtGKKalender.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtGKKalender.EvrovanOnFocusTextSelected = False
        Me.txtGKKalender.EvrovanProzentAusgabeAktivieren = False
        Me.txtGKKalender.EvrovanProzentText = "0,00000"
        Me.txtGKKalender.EvrovanWinContextMenuEnabled = True
        Me.txtGKKalender.TabIndex = 1
        Me.txtGKKalender.TabStop = False
        '
        'EvrovanLabel18
        '
        Me.EvrovanLabel18.Location = New System.Drawing.Point(6, 19)
        Me.EvrovanLabel18.Name = "EvrovanLabel18"
        Me.EvrovanLabel18.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel18.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel18.TabIndex = 0
        Me.EvrovanLabel18.Text = "Kalender"
        Me.EvrovanLabel18.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'grpTerminplaner
        '
        Me.grpTerminplaner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpTerminplaner.Controls.Add(Me.btnTPLöschNicht)
        Me.grpTerminplaner.Controls.Add(Me.btnTPLöschBestätigung)
        Me.grpTerminplaner.Controls.Add(Me.btnTPverwenden)
        Me.grpTerminplaner.Controls.Add(Me.txtTPGeändert)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel9)
        Me.grpTerminplaner.Controls.Add(Me.txtTPKunde)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel8)
        Me.grpTerminplaner.Controls.Add(Me.txtTPEnde)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel7)
        Me.grpTerminplaner.Controls.Add(Me.txtTPAnfang)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel6)
        Me.grpTerminplaner.Controls.Add(Me.txtTPBeschreibung)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel5)
        Me.grpTerminplaner.Controls.Add(Me.txtTPKalender)
        Me.grpTerminplaner.Controls.Add(Me.EvrovanLabel4)
        Me.grpTerminplaner.Location = New System.Drawing.Point(3, 4)
        Me.grpTerminplaner.Name = "grpTerminplaner"
        Me.grpTerminplaner.Size = New System.Drawing.Size(383, 174)
        Me.grpTerminplaner.EvrovanScalingEnabled = True
        Me.grpTerminplaner.TabIndex = 0
        Me.grpTerminplaner.TabStop = False
        Me.grpTerminplaner.Text = "Terminplaner Termin"
        '
        'btnTPLöschNicht
        '
        Me.btnTPLöschNicht.Location = New System.Drawing.Point(235, 146)
        Me.btnTPLöschNicht.Name = "btnTPLöschNicht"
        Me.btnTPLöschNicht.Size = New System.Drawing.Size(140, 23)
        Me.btnTPLöschNicht.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTPLöschNicht.EvrovanClickOnEnter = False
        Me.btnTPLöschNicht.EvrovanImageKey = Nothing
        Me.btnTPLöschNicht.TabIndex = 3
        Me.btnTPLöschNicht.Text = "&Nicht löschen"
        Me.btnTPLöschNicht.UseVisualStyleBackColor = True
        Me.btnTPLöschNicht.Visible = False
        '
        'btnTPLöschBestätigung
        '
        Me.btnTPLöschBestätigung.Location = New System.Drawing.Point(86, 146)
        Me.btnTPLöschBestätigung.Name = "btnTPLöschBestätigung"
        Me.btnTPLöschBestätigung.Size = New System.Drawing.Size(140, 23)
        Me.btnTPLöschBestätigung.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTPLöschBestätigung.EvrovanClickOnEnter = False
        Me.btnTPLöschBestätigung.EvrovanImageKey = Nothing
        Me.btnTPLöschBestätigung.TabIndex = 2
        Me.btnTPLöschBestätigung.Text = "&Löschen bestätigen"
        Me.btnTPLöschBestätigung.UseVisualStyleBackColor = True
        Me.btnTPLöschBestätigung.Visible = False
        '
        'btnTPverwenden
        '
        Me.btnTPverwenden.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTPverwenden.Location = New System.Drawing.Point(235, 117)
        Me.btnTPverwenden.Name = "btnTPverwenden"
        Me.btnTPverwenden.Size = New System.Drawing.Size(140, 23)
        Me.btnTPverwenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnTPverwenden.EvrovanClickOnEnter = False
        Me.btnTPverwenden.EvrovanImageKey = Nothing
        Me.btnTPverwenden.TabIndex = 1
        Me.btnTPverwenden.Text = "&Terminplaner verwenden"
        Me.btnTPverwenden.UseVisualStyleBackColor = True
        Me.btnTPverwenden.Visible = False
        '
        'txtTPGeändert
        '
        Me.txtTPGeändert.Location = New System.Drawing.Point(86, 120)
        Me.txtTPGeändert.Name = "txtTPGeändert"
        Me.txtTPGeändert.ReadOnly = True
        Me.txtTPGeändert.Size = New System.Drawing.Size(108, 20)
        Me.txtTPGeändert.EvrovanDataBoundProzentBox = False
        Me.txtTPGeändert.EvrovanFormatEnabled = False
        Me.txtTPGeändert.EvrovanFormatString = "#,##0.00"
        Me.txtTPGeändert.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPGeändert.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPGeändert.EvrovanOnFocusTextSelected = False
        Me.txtTPGeändert.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPGeändert.EvrovanProzentText = "0,00000"
        Me.txtTPGeändert.EvrovanWinContextMenuEnabled = True
        Me.txtTPGeändert.TabIndex = 11
        Me.txtTPGeändert.TabStop = False
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.Location = New System.Drawing.Point(6, 123)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 10
        Me.EvrovanLabel9.Text = "Geändert"
        Me.EvrovanLabel9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTPKunde
        '
        Me.txtTPKunde.Location = New System.Drawing.Point(86, 94)
        Me.txtTPKunde.Name = "txtTPKunde"
        Me.txtTPKunde.ReadOnly = True
        Me.txtTPKunde.Size = New System.Drawing.Size(289, 20)
        Me.txtTPKunde.EvrovanDataBoundProzentBox = False
        Me.txtTPKunde.EvrovanFormatEnabled = False
        Me.txtTPKunde.EvrovanFormatString = "#,##0.00"
        Me.txtTPKunde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPKunde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPKunde.EvrovanOnFocusTextSelected = False
        Me.txtTPKunde.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPKunde.EvrovanProzentText = "0,00000"
        Me.txtTPKunde.EvrovanWinContextMenuEnabled = True
        Me.txtTPKunde.TabIndex = 9
        Me.txtTPKunde.TabStop = False
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Location = New System.Drawing.Point(6, 97)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 8
        Me.EvrovanLabel8.Text = "Kunde"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTPEnde
        '
        Me.txtTPEnde.Location = New System.Drawing.Point(267, 68)
        Me.txtTPEnde.Name = "txtTPEnde"
        Me.txtTPEnde.ReadOnly = True
        Me.txtTPEnde.Size = New System.Drawing.Size(108, 20)
        Me.txtTPEnde.EvrovanDataBoundProzentBox = False
        Me.txtTPEnde.EvrovanFormatEnabled = False
        Me.txtTPEnde.EvrovanFormatString = "#,##0.00"
        Me.txtTPEnde.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPEnde.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPEnde.EvrovanOnFocusTextSelected = False
        Me.txtTPEnde.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPEnde.EvrovanProzentText = "0,00000"
        Me.txtTPEnde.EvrovanWinContextMenuEnabled = True
        Me.txtTPEnde.TabIndex = 7
        Me.txtTPEnde.TabStop = False
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(200, 71)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(61, 23)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 6
        Me.EvrovanLabel7.Text = "Ende"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTPAnfang
        '
        Me.txtTPAnfang.Location = New System.Drawing.Point(86, 68)
        Me.txtTPAnfang.Name = "txtTPAnfang"
        Me.txtTPAnfang.ReadOnly = True
        Me.txtTPAnfang.Size = New System.Drawing.Size(108, 20)
        Me.txtTPAnfang.EvrovanDataBoundProzentBox = False
        Me.txtTPAnfang.EvrovanFormatEnabled = False
        Me.txtTPAnfang.EvrovanFormatString = "#,##0.00"
        Me.txtTPAnfang.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPAnfang.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPAnfang.EvrovanOnFocusTextSelected = False
        Me.txtTPAnfang.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPAnfang.EvrovanProzentText = "0,00000"
        Me.txtTPAnfang.EvrovanWinContextMenuEnabled = True
        Me.txtTPAnfang.TabIndex = 5
        Me.txtTPAnfang.TabStop = False
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Location = New System.Drawing.Point(6, 71)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 4
        Me.EvrovanLabel6.Text = "Anfang"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTPBeschreibung
        '
        Me.txtTPBeschreibung.Location = New System.Drawing.Point(86, 42)
        Me.txtTPBeschreibung.Name = "txtTPBeschreibung"
        Me.txtTPBeschreibung.ReadOnly = True
        Me.txtTPBeschreibung.Size = New System.Drawing.Size(289, 20)
        Me.txtTPBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtTPBeschreibung.EvrovanFormatEnabled = False
        Me.txtTPBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtTPBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtTPBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtTPBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtTPBeschreibung.TabIndex = 3
        Me.txtTPBeschreibung.TabStop = False
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(6, 45)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 2
        Me.EvrovanLabel5.Text = "Beschreibung"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtTPKalender
        '
        Me.txtTPKalender.Location = New System.Drawing.Point(86, 16)
        Me.txtTPKalender.Name = "txtTPKalender"
        Me.txtTPKalender.ReadOnly = True
        Me.txtTPKalender.Size = New System.Drawing.Size(198, 20)
        Me.txtTPKalender.EvrovanDataBoundProzentBox = False
        Me.txtTPKalender.EvrovanFormatEnabled = False
        Me.txtTPKalender.EvrovanFormatString = "#,##0.00"
        Me.txtTPKalender.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtTPKalender.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtTPKalender.EvrovanOnFocusTextSelected = False
        Me.txtTPKalender.EvrovanProzentAusgabeAktivieren = False
        Me.txtTPKalender.EvrovanProzentText = "0,00000"
        Me.txtTPKalender.EvrovanWinContextMenuEnabled = True
        Me.txtTPKalender.TabIndex = 1
        Me.txtTPKalender.TabStop = False
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(6, 19)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(74, 23)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 0
        Me.EvrovanLabel4.Text = "Kalender"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAlleTerminplaner
        '
        Me.btnAlleTerminplaner.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlleTerminplaner.Location = New System.Drawing.Point(6, 382)
        Me.btnAlleTerminplaner.Name = "btnAlleTerminplaner"
        Me.btnAlleTerminplaner.Size = New System.Drawing.Size(98, 36)
        Me.btnAlleTerminplaner.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleTerminplaner.EvrovanClickOnEnter = False
        Me.btnAlleTerminplaner.EvrovanImageKey = Nothing
        Me.btnAlleTerminplaner.TabIndex = 12
        Me.btnAlleTerminplaner.Text = "Alle Terminplaner verwenden"
        Me.btnAlleTerminplaner.UseVisualStyleBackColor = True
        '
        'btnAlleLöschenBestätigen
        '
        Me.btnAlleLöschenBestätigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlleLöschenBestätigen.Location = New System.Drawing.Point(210, 382)
        Me.btnAlleLöschenBestätigen.Name = "btnAlleLöschenBestätigen"
        Me.btnAlleLöschenBestätigen.Size = New System.Drawing.Size(98, 36)
        Me.btnAlleLöschenBestätigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleLöschenBestätigen.EvrovanClickOnEnter = False
        Me.btnAlleLöschenBestätigen.EvrovanImageKey = Nothing
        Me.btnAlleLöschenBestätigen.TabIndex = 27
        Me.btnAlleLöschenBestätigen.Text = "Alle Löschen bestätigen"
        Me.btnAlleLöschenBestätigen.UseVisualStyleBackColor = True
        '
        'btnAlleGoogle
        '
        Me.btnAlleGoogle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAlleGoogle.Location = New System.Drawing.Point(108, 382)
        Me.btnAlleGoogle.Name = "btnAlleGoogle"
        Me.btnAlleGoogle.Size = New System.Drawing.Size(98, 36)
        Me.btnAlleGoogle.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAlleGoogle.EvrovanClickOnEnter = False
        Me.btnAlleGoogle.EvrovanImageKey = Nothing
        Me.btnAlleGoogle.TabIndex = 13
        Me.btnAlleGoogle.Text = "Alle Google verwenden"
        Me.btnAlleGoogle.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel20)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel19)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblGK_Gelöscht)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblGK_Bearbeitet)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblGK_Neu)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel10)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel11)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel12)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblTP_Gelöscht)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblTP_Bearbeitet)
        Me.EvrovanGroupBox2.Controls.Add(Me.lblTP_AnzahlNeu)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox2.Controls.Add(Me.PictureBox2)
        Me.EvrovanGroupBox2.Controls.Add(Me.PictureBox1)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(801, 88)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 3
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Abgleich Informationen"
        '
        'EvrovanLabel20
        '
        Me.EvrovanLabel20.Location = New System.Drawing.Point(346, 19)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.Size = New System.Drawing.Size(100, 17)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 47
        Me.EvrovanLabel20.Text = "Google Kalender"
        '
        'EvrovanLabel19
        '
        Me.EvrovanLabel19.Location = New System.Drawing.Point(36, 19)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.Size = New System.Drawing.Size(82, 17)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 46
        Me.EvrovanLabel19.Text = "Terminplaner"
        '
        'lblGK_Gelöscht
        '
        Me.lblGK_Gelöscht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGK_Gelöscht.Location = New System.Drawing.Point(518, 57)
        Me.lblGK_Gelöscht.Name = "lblGK_Gelöscht"
        Me.lblGK_Gelöscht.Size = New System.Drawing.Size(97, 17)
        Me.lblGK_Gelöscht.EvrovanWährungAnzeigen = False
        Me.lblGK_Gelöscht.TabIndex = 45
        Me.lblGK_Gelöscht.Text = "0"
        '
        'lblGK_Bearbeitet
        '
        Me.lblGK_Bearbeitet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGK_Bearbeitet.Location = New System.Drawing.Point(518, 38)
        Me.lblGK_Bearbeitet.Name = "lblGK_Bearbeitet"
        Me.lblGK_Bearbeitet.Size = New System.Drawing.Size(97, 17)
        Me.lblGK_Bearbeitet.EvrovanWährungAnzeigen = False
        Me.lblGK_Bearbeitet.TabIndex = 44
        Me.lblGK_Bearbeitet.Text = "0"
        '
        'lblGK_Neu
        '
        Me.lblGK_Neu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGK_Neu.Location = New System.Drawing.Point(518, 19)
        Me.lblGK_Neu.Name = "lblGK_Neu"
        Me.lblGK_Neu.Size = New System.Drawing.Size(97, 17)
        Me.lblGK_Neu.EvrovanWährungAnzeigen = False
        Me.lblGK_Neu.TabIndex = 43
        Me.lblGK_Neu.Text = "0"
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Location = New System.Drawing.Point(443, 57)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 42
        Me.EvrovanLabel10.Text = "Gelöscht"
        Me.EvrovanLabel10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.Location = New System.Drawing.Point(443, 38)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 41
        Me.EvrovanLabel11.Text = "Bearbeitet"
        Me.EvrovanLabel11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.Location = New System.Drawing.Point(443, 19)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 40
        Me.EvrovanLabel12.Text = "Neu"
        Me.EvrovanLabel12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblTP_Gelöscht
        '
        Me.lblTP_Gelöscht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP_Gelöscht.Location = New System.Drawing.Point(186, 57)
        Me.lblTP_Gelöscht.Name = "lblTP_Gelöscht"
        Me.lblTP_Gelöscht.Size = New System.Drawing.Size(97, 17)
        Me.lblTP_Gelöscht.EvrovanWährungAnzeigen = False
        Me.lblTP_Gelöscht.TabIndex = 39
        Me.lblTP_Gelöscht.Text = "0"
        '
        'lblTP_Bearbeitet
        '
        Me.lblTP_Bearbeitet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP_Bearbeitet.Location = New System.Drawing.Point(186, 38)
        Me.lblTP_Bearbeitet.Name = "lblTP_Bearbeitet"
        Me.lblTP_Bearbeitet.Size = New System.Drawing.Size(97, 17)
        Me.lblTP_Bearbeitet.EvrovanWährungAnzeigen = False
        Me.lblTP_Bearbeitet.TabIndex = 38
        Me.lblTP_Bearbeitet.Text = "0"
        '
        'lblTP_AnzahlNeu
        '
        Me.lblTP_AnzahlNeu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTP_AnzahlNeu.Location = New System.Drawing.Point(186, 19)
        Me.lblTP_AnzahlNeu.Name = "lblTP_AnzahlNeu"
        Me.lblTP_AnzahlNeu.Size = New System.Drawing.Size(97, 17)
        Me.lblTP_AnzahlNeu.EvrovanWährungAnzeigen = False
        Me.lblTP_AnzahlNeu.TabIndex = 37
        Me.lblTP_AnzahlNeu.Text = "0"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(111, 57)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 36
        Me.EvrovanLabel3.Text = "Gelöscht"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(111, 38)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 35
        Me.EvrovanLabel2.Text = "Bearbeitet"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(111, 19)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(69, 17)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 34
        Me.EvrovanLabel1.Text = "Neu"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.Google24
        Me.PictureBox2.Location = New System.Drawing.Point(319, 19)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 33
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Resources.Terminplaner_24
        Me.PictureBox1.Location = New System.Drawing.Point(6, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.TabIndex = 32
        Me.PictureBox1.TabStop = False
        '
        'tpGKalenderContainerAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(840, 584)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.grpTermineAuswahl)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(841, 586)
        Me.Name = "tpGKalenderContainerAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Termine abgleichen - Termin Auswahl"
        Me.grpTermineAuswahl.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel1.ResumeLayout(False)
        Me.EvrovanSplitContainer1.Panel2.ResumeLayout(False)
        Me.EvrovanSplitContainer1.ResumeLayout(False)
        CType(Me.bNavTermineAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavTermineAuswahl.ResumeLayout(False)
        Me.bNavTermineAuswahl.PerformLayout()
        CType(Me.grdTermineAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpGoogle.ResumeLayout(False)
        Me.grpGoogle.PerformLayout()
        Me.grpTerminplaner.ResumeLayout(False)
        Me.grpTerminplaner.PerformLayout()
        CType(Me.bsTermineAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsTerminplaner, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsGoogleKalender, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents grpTermineAuswahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents bsTermineAuswahl As System.Windows.Forms.BindingSource
    Friend WithEvents EvrovanSplitContainer1 As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents bNavTermineAuswahl As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdTermineAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lblGK_Gelöscht As Quatero.Controls.evrovanLabel
    Friend WithEvents lblGK_Bearbeitet As Quatero.Controls.evrovanLabel
    Friend WithEvents lblGK_Neu As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel10 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel11 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel12 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblTP_Gelöscht As Quatero.Controls.evrovanLabel
    Friend WithEvents lblTP_Bearbeitet As Quatero.Controls.evrovanLabel
    Friend WithEvents lblTP_AnzahlNeu As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents grpTerminplaner As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtTPEnde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTPAnfang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTPBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTPKalender As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTPGeändert As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel9 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtTPKunde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents bsTerminplaner As System.Windows.Forms.BindingSource
    Friend WithEvents bsGoogleKalender As System.Windows.Forms.BindingSource
    Friend WithEvents grpGoogle As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtGKGeändert As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel13 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGKKunde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel14 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGKEnde As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel15 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGKAnfang As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel16 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGKBeschreibung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel17 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtGKKalender As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel18 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnGKverwenden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTPverwenden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnGKLöschBestätigung As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTPLöschBestätigung As Quatero.Controls.EvrovanButton
    Friend WithEvents btnGKLöschNicht As Quatero.Controls.EvrovanButton
    Friend WithEvents btnTPLöschNicht As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel20 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel19 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAlleTerminplaner As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAlleGoogle As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAlleNichtLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAlleLöschenBestätigen As Quatero.Controls.EvrovanButton

End Class
