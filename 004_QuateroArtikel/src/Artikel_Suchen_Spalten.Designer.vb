<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Spalten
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
        Dim DataGridViewDefaultColumn37 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn35 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn38 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn40 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn41 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn42 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn43 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn47 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn53 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn39 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn48 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn49 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn50 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn51 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn52 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn54 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn55 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn56 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn57 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn58 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn59 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn60 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn61 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim DataGridViewDefaultColumn62 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.cntSuchErgebnis = New Quatero.Controls.EvrovanSplitContainer()
        Me.SpaltenContainer_Links = New Quatero.Controls.EvrovanSplitContainer()
        Me.grdCtrlHändler = New EvrovanHändlerCtrl()
        Me.bNavWarengruppen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.grdWarengruppen = New Quatero.Controls.EvrovanDataGridView()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.cntSuchErgebnis.Panel1.SuspendLayout()
        Me.cntSuchErgebnis.Panel2.SuspendLayout()
        Me.cntSuchErgebnis.SuspendLayout()
        Me.SpaltenContainer_Links.Panel1.SuspendLayout()
        Me.SpaltenContainer_Links.Panel2.SuspendLayout()
        Me.SpaltenContainer_Links.SuspendLayout()
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavWarengruppen.SuspendLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cntSuchErgebnis
        '
        Me.cntSuchErgebnis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cntSuchErgebnis.Location = New System.Drawing.Point(3, 3)
        Me.cntSuchErgebnis.Name = "cntSuchErgebnis"
        '
        'cntSuchErgebnis.Panel1
        '
        Me.cntSuchErgebnis.Panel1.Controls.Add(Me.SpaltenContainer_Links)
        '
        'cntSuchErgebnis.Panel2
        '
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.grdArtikel)
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.bNavArtikel)
        Me.cntSuchErgebnis.Size = New System.Drawing.Size(775, 429)
        Me.cntSuchErgebnis.SplitterDistance = 330
        Me.cntSuchErgebnis.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntSuchErgebnis.EvrovanSCPanel2MinSize = 25
        Me.cntSuchErgebnis.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_Splitter"
        Me.cntSuchErgebnis.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntSuchErgebnis.EvrovanSplitterLineEnabled = True
        Me.cntSuchErgebnis.TabIndex = 60
        '
        'SpaltenContainer_Links
        '
        Me.SpaltenContainer_Links.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SpaltenContainer_Links.Location = New System.Drawing.Point(0, 0)
        Me.SpaltenContainer_Links.Name = "SpaltenContainer_Links"
        '
        'SpaltenContainer_Links.Panel1
        '
        Me.SpaltenContainer_Links.Panel1.Controls.Add(Me.grdCtrlHändler)
        '
        'SpaltenContainer_Links.Panel2
        '
        Me.SpaltenContainer_Links.Panel2.Controls.Add(Me.bNavWarengruppen)
        Me.SpaltenContainer_Links.Panel2.Controls.Add(Me.grdWarengruppen)
        Me.SpaltenContainer_Links.Size = New System.Drawing.Size(330, 429)
        Me.SpaltenContainer_Links.SplitterDistance = 195
        Me.SpaltenContainer_Links.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SpaltenContainer_Links.EvrovanSCPanel2MinSize = 25
        Me.SpaltenContainer_Links.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_SplitterLinks"
        Me.SpaltenContainer_Links.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.SpaltenContainer_Links.EvrovanSplitterLineEnabled = True
        Me.SpaltenContainer_Links.TabIndex = 0
        '
        'grdCtrlHändler
        '
        Me.grdCtrlHändler.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdCtrlHändler.Location = New System.Drawing.Point(3, 8)
        Me.grdCtrlHändler.Margin = New System.Windows.Forms.Padding(4)
        Me.grdCtrlHändler.Name = "grdCtrlHändler"
        Me.grdCtrlHändler.Size = New System.Drawing.Size(189, 415)
        Me.grdCtrlHändler.TabIndex = 0
        '
        'bNavWarengruppen
        '
        Me.bNavWarengruppen.AddNewItem = Nothing
        Me.bNavWarengruppen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavWarengruppen.AutoSize = False
        Me.bNavWarengruppen.CountItem = Me.ToolStripLabel1
        Me.bNavWarengruppen.CountItemFormat = "{0} Sätze"
        Me.bNavWarengruppen.DeleteItem = Nothing
        Me.bNavWarengruppen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavWarengruppen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavWarengruppen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavWarengruppen.Location = New System.Drawing.Point(8, 393)
        Me.bNavWarengruppen.MoveFirstItem = Nothing
        Me.bNavWarengruppen.MoveLastItem = Nothing
        Me.bNavWarengruppen.MoveNextItem = Nothing
        Me.bNavWarengruppen.MovePreviousItem = Nothing
        Me.bNavWarengruppen.Name = "bNavWarengruppen"
        Me.bNavWarengruppen.PositionItem = Nothing
        Me.bNavWarengruppen.Size = New System.Drawing.Size(117, 30)
        Me.bNavWarengruppen.TabIndex = 25
        Me.bNavWarengruppen.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 27)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 30)
        '
        'grdWarengruppen
        '
        Me.grdWarengruppen.AllowUserToAddRows = False
        Me.grdWarengruppen.AllowUserToDeleteRows = False
        Me.grdWarengruppen.AllowUserToResizeRows = False
        Me.grdWarengruppen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdWarengruppen.Location = New System.Drawing.Point(8, 8)
        Me.grdWarengruppen.MultiSelect = False
        Me.grdWarengruppen.Name = "grdWarengruppen"
        Me.grdWarengruppen.RowHeadersVisible = False
        Me.grdWarengruppen.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdWarengruppen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdWarengruppen.Size = New System.Drawing.Size(117, 382)
        Me.grdWarengruppen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdWarengruppen.EvrovanDGVEditColumns = Nothing
        Me.grdWarengruppen.EvrovanDGVRegistryKey = "grdWarenGrosseSuche"
        Me.grdWarengruppen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdWarengruppen.EvrovanDGVStyle = True
        Me.grdWarengruppen.TabIndex = 24
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Location = New System.Drawing.Point(6, 8)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(428, 382)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = New String() {"ID", "ProgId", "OK", "Ebene", "Zeile"}
        DataGridViewDefaultColumn37.DisplayIndex = 0
        DataGridViewDefaultColumn37.Name = "HKZ"
        DataGridViewDefaultColumn37.Width = 50
        DataGridViewDefaultColumn35.DisplayIndex = 0
        DataGridViewDefaultColumn35.Name = "Händlerbez"
        DataGridViewDefaultColumn38.DisplayIndex = 0
        DataGridViewDefaultColumn38.Name = "Bestellnr"
        DataGridViewDefaultColumn40.DisplayIndex = 0
        DataGridViewDefaultColumn40.Name = "Kurztext"
        DataGridViewDefaultColumn40.Width = 250
        DataGridViewDefaultColumn41.DisplayIndex = 0
        DataGridViewDefaultColumn41.Name = "ListenVK"
        DataGridViewDefaultColumn42.DisplayIndex = 0
        DataGridViewDefaultColumn42.Name = "Lagerbestand"
        DataGridViewDefaultColumn42.Visible = False
        DataGridViewDefaultColumn42.Width = 30
        DataGridViewDefaultColumn43.DisplayIndex = 0
        DataGridViewDefaultColumn43.Name = "Ek"
        DataGridViewDefaultColumn47.DisplayIndex = 0
        DataGridViewDefaultColumn47.Name = "Matchcode"
        DataGridViewDefaultColumn47.Visible = False
        DataGridViewDefaultColumn53.DisplayIndex = 0
        DataGridViewDefaultColumn53.Name = "EuroArtikelNr"
        DataGridViewDefaultColumn53.Visible = False
        DataGridViewDefaultColumn39.DisplayIndex = 0
        DataGridViewDefaultColumn39.Name = "AlternativeArtikelNr"
        DataGridViewDefaultColumn39.Visible = False
        DataGridViewDefaultColumn48.DisplayIndex = 0
        DataGridViewDefaultColumn48.Name = "HerstellerNr"
        DataGridViewDefaultColumn48.Visible = False
        DataGridViewDefaultColumn49.DisplayIndex = 0
        DataGridViewDefaultColumn49.Name = "Nummer"
        DataGridViewDefaultColumn49.Visible = False
        DataGridViewDefaultColumn50.DisplayIndex = 0
        DataGridViewDefaultColumn50.Name = "Lager"
        DataGridViewDefaultColumn50.Visible = False
        DataGridViewDefaultColumn50.Width = 30
        DataGridViewDefaultColumn51.DisplayIndex = 0
        DataGridViewDefaultColumn51.Name = "Zeile"
        DataGridViewDefaultColumn51.Visible = False
        DataGridViewDefaultColumn52.DisplayIndex = 0
        DataGridViewDefaultColumn52.Name = "AnlageDatum"
        DataGridViewDefaultColumn52.Visible = False
        DataGridViewDefaultColumn54.DisplayIndex = 0
        DataGridViewDefaultColumn54.Name = "AenderungsDatum"
        DataGridViewDefaultColumn54.Visible = False
        DataGridViewDefaultColumn55.DisplayIndex = 0
        DataGridViewDefaultColumn55.Name = "Preisaenderungsdatum"
        DataGridViewDefaultColumn55.Visible = False
        DataGridViewDefaultColumn56.DisplayIndex = 0
        DataGridViewDefaultColumn56.Name = "ProgId"
        DataGridViewDefaultColumn56.Visible = False
        DataGridViewDefaultColumn57.DisplayIndex = 0
        DataGridViewDefaultColumn57.Name = "ID"
        DataGridViewDefaultColumn57.Visible = False
        DataGridViewDefaultColumn58.DisplayIndex = 0
        DataGridViewDefaultColumn58.Name = "ArtikelNummer"
        DataGridViewDefaultColumn58.Visible = False
        DataGridViewDefaultColumn59.DisplayIndex = 0
        DataGridViewDefaultColumn59.Name = "Ebene"
        DataGridViewDefaultColumn59.Visible = False
        DataGridViewDefaultColumn60.DisplayIndex = 0
        DataGridViewDefaultColumn60.Name = "OK"
        DataGridViewDefaultColumn60.Visible = False
        DataGridViewDefaultColumn61.DisplayIndex = 0
        DataGridViewDefaultColumn61.Name = "Menge"
        DataGridViewDefaultColumn61.Visible = False
        DataGridViewDefaultColumn62.DisplayIndex = 0
        DataGridViewDefaultColumn62.Name = "AnzahlVerkauft"
        DataGridViewDefaultColumn62.Visible = False
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn37)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn35)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn38)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn40)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn41)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn42)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn43)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn47)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn53)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn39)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn48)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn49)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn50)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn51)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn52)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn54)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn55)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn56)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn57)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn58)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn59)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn60)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn61)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(DataGridViewDefaultColumn62)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "grdArtikelGrosseSuche"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(6, 393)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(428, 30)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 27)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 30)
        '
        'Artikel_Suchen_Spalten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(783, 433)
        Me.Controls.Add(Me.cntSuchErgebnis)
        Me.Name = "Artikel_Suchen_Spalten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveWindowPosition
        Me.cntSuchErgebnis.Panel1.ResumeLayout(False)
        Me.cntSuchErgebnis.Panel2.ResumeLayout(False)
        Me.cntSuchErgebnis.ResumeLayout(False)
        Me.SpaltenContainer_Links.Panel1.ResumeLayout(False)
        Me.SpaltenContainer_Links.Panel2.ResumeLayout(False)
        Me.SpaltenContainer_Links.ResumeLayout(False)
        CType(Me.bNavWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavWarengruppen.ResumeLayout(False)
        Me.bNavWarengruppen.PerformLayout()
        CType(Me.grdWarengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cntSuchErgebnis As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents SpaltenContainer_Links As Quatero.Controls.EvrovanSplitContainer
    Friend WithEvents grdCtrlHändler As EvrovanHändlerCtrl
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents bNavWarengruppen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents grdWarengruppen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
