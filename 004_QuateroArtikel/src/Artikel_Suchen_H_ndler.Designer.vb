Imports Quatero.Basis.Forms
Imports Quatero.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Händler
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim HKZ As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Verkauft As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Bestellnr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Kurztext As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Listenvk As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Lagerbestand As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Ek As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Matchcode As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Euroartikelnr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim AlternativeArtikelNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim HerstellerNr As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Nummer As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Lager As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Zeile As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim AnlageDatum As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim AenderungsDatum As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Preisaenderungsdatum As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Progid As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim ID As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim ArtikelNummer As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Ebene As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim OK As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim Menge As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim AnzahlVerkauft As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.cntSuchErgebnis = New Quatero.Controls.EvrovanSplitContainer()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdCtrlHändler = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl()
        Me.cntSuchErgebnis.Panel1.SuspendLayout()
        Me.cntSuchErgebnis.Panel2.SuspendLayout()
        Me.cntSuchErgebnis.SuspendLayout()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cntSuchErgebnis
        '
        Me.cntSuchErgebnis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.cntSuchErgebnis.Location = New System.Drawing.Point(4, 4)
        Me.cntSuchErgebnis.Margin = New System.Windows.Forms.Padding(4)
        Me.cntSuchErgebnis.Name = "cntSuchErgebnis"
        '
        'cntSuchErgebnis.Panel1
        '
        Me.cntSuchErgebnis.Panel1.Controls.Add(Me.grdCtrlHändler)
        '
        'cntSuchErgebnis.Panel2
        '
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.grdArtikel)
        Me.cntSuchErgebnis.Panel2.Controls.Add(Me.bNavArtikel)
        Me.cntSuchErgebnis.Size = New System.Drawing.Size(1033, 528)
        Me.cntSuchErgebnis.SplitterDistance = 243
        Me.cntSuchErgebnis.SplitterWidth = 5
        Me.cntSuchErgebnis.EvrovanSCFixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.cntSuchErgebnis.EvrovanSCPanel2MinSize = 25
        Me.cntSuchErgebnis.EvrovanSCSplitterRegistryKey = "ArtikelGrosseSuche_Splitter"
        Me.cntSuchErgebnis.EvrovanSCSplitterSaveOption = Quatero.Controls.EvrovanSplitContainerSaveOption.SaveSplitterWidht
        Me.cntSuchErgebnis.EvrovanSplitterLineEnabled = True
        Me.cntSuchErgebnis.TabIndex = 60
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Location = New System.Drawing.Point(8, 10)
        Me.grdArtikel.Margin = New System.Windows.Forms.Padding(4)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArtikel.RowTemplate.Height = 24
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(768, 470)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = New String() {"ID", "ProgId", "OK", "Ebene", "Zeile"}
        HKZ.DisplayIndex = 0
        HKZ.Name = "HKZ"
        HKZ.Width = 50
        Verkauft.DisplayIndex = 0
        Verkauft.Name = "Händlerbez"
        Bestellnr.DisplayIndex = 0
        Bestellnr.Name = "Bestellnr"
        Kurztext.DisplayIndex = 0
        Kurztext.Name = "Kurztext"
        Kurztext.Width = 250
        Listenvk.DisplayIndex = 0
        Listenvk.Name = "ListenVK"
        Lagerbestand.DisplayIndex = 0
        Lagerbestand.Name = "Lagerbestand"
        Lagerbestand.Visible = False
        Lagerbestand.Width = 30
        Ek.DisplayIndex = 0
        Ek.Name = "Ek"
        Matchcode.DisplayIndex = 0
        Matchcode.Name = "Matchcode"
        Matchcode.Visible = False
        Euroartikelnr.DisplayIndex = 0
        Euroartikelnr.Name = "EuroArtikelNr"
        Euroartikelnr.Visible = False
        AlternativeArtikelNr.DisplayIndex = 0
        AlternativeArtikelNr.Name = "AlternativeArtikelNr"
        AlternativeArtikelNr.Visible = False
        HerstellerNr.DisplayIndex = 0
        HerstellerNr.Name = "HerstellerNr"
        HerstellerNr.Visible = False
        Nummer.DisplayIndex = 0
        Nummer.Name = "Nummer"
        Nummer.Visible = False
        Lager.DisplayIndex = 0
        Lager.Name = "Lager"
        Lager.Visible = False
        Lager.Width = 30
        Zeile.DisplayIndex = 0
        Zeile.Name = "Zeile"
        Zeile.Visible = False
        AnlageDatum.DisplayIndex = 0
        AnlageDatum.Name = "AnlageDatum"
        AnlageDatum.Visible = False
        AenderungsDatum.DisplayIndex = 0
        AenderungsDatum.Name = "AenderungsDatum"
        AenderungsDatum.Visible = False
        Preisaenderungsdatum.DisplayIndex = 0
        Preisaenderungsdatum.Name = "Preisaenderungsdatum"
        Preisaenderungsdatum.Visible = False
        Progid.DisplayIndex = 0
        Progid.Name = "ProgId"
        Progid.Visible = False
        ID.DisplayIndex = 0
        ID.Name = "ID"
        ID.Visible = False
        ArtikelNummer.DisplayIndex = 0
        ArtikelNummer.Name = "ArtikelNummer"
        ArtikelNummer.Visible = False
        Ebene.DisplayIndex = 0
        Ebene.Name = "Ebene"
        Ebene.Visible = False
        OK.DisplayIndex = 0
        OK.Name = "OK"
        OK.Visible = False
        Menge.DisplayIndex = 0
        Menge.Name = "Menge"
        Menge.Visible = False
        AnzahlVerkauft.DisplayIndex = 0
        AnzahlVerkauft.Name = "AnzahlVerkauft"
        AnzahlVerkauft.Visible = False
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(HKZ)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Verkauft)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Bestellnr)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Kurztext)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Listenvk)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Lagerbestand)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Ek)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Matchcode)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Euroartikelnr)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(AlternativeArtikelNr)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(HerstellerNr)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Nummer)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Lager)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Zeile)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(AnlageDatum)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(AenderungsDatum)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Preisaenderungsdatum)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Progid)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(ID)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(ArtikelNummer)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Ebene)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(OK)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(Menge)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(AnzahlVerkauft)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "grdArtikel_Suche_Händler"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdArtikel.EvrovanDGVStyle = True
        Me.grdArtikel.TabIndex = 57
        '
        'bNavArtikel
        '
        Me.bNavArtikel.AddNewItem = Nothing
        Me.bNavArtikel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.bNavArtikel.AutoSize = False
        Me.bNavArtikel.CountItem = Me.BindingNavigatorCountItem
        Me.bNavArtikel.CountItemFormat = "{0} Sätze"
        Me.bNavArtikel.DeleteItem = Nothing
        Me.bNavArtikel.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavArtikel.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavArtikel.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavArtikel.Location = New System.Drawing.Point(8, 484)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(768, 33)
        Me.bNavArtikel.TabIndex = 56
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 30)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 33)
        '
        'BS_Artikel
        '
        '
        'BS_Warengruppen
        '
        '
        'grdCtrlHändler
        '
        Me.grdCtrlHändler.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdCtrlHändler.Location = New System.Drawing.Point(2, 7)
        Me.grdCtrlHändler.Margin = New System.Windows.Forms.Padding(4)
        Me.grdCtrlHändler.Name = "grdCtrlHändler"
        Me.grdCtrlHändler.Size = New System.Drawing.Size(237, 510)
        Me.grdCtrlHändler.TabIndex = 0
        '
        'Artikel_Suchen_Händler
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1044, 543)
        Me.Controls.Add(Me.cntSuchErgebnis)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "Artikel_Suchen_Händler"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -31
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Artikel
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone
        Me.cntSuchErgebnis.Panel1.ResumeLayout(False)
        Me.cntSuchErgebnis.Panel2.ResumeLayout(False)
        Me.cntSuchErgebnis.ResumeLayout(False)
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
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents grdCtrlHändler As Quatero.Artikel.Suchen.EvrovanHändlerCtrl
End Class
