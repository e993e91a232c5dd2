<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Suchen_Liste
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
        Dim EvrovanDataGridViewDefaultColumn20 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn21 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn22 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn23 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.BS_Artikel = New System.Windows.Forms.BindingSource(Me.components)
        Me.BS_Warengruppen = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        CType(Me.BS_Artikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Warengruppen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToAddRows = False
        Me.grdArtikel.AllowUserToDeleteRows = False
        Me.grdArtikel.AllowUserToResizeRows = False
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Location = New System.Drawing.Point(1, 1)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.RowHeadersVisible = False
        Me.grdArtikel.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(846, 389)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = New String() {"ProgId", "ID", "OK", "Ebene", "Zeile"}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "HKZ"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Händlerbez"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnr"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Kurztext"
        EvrovanDataGridViewDefaultColumn4.Width = 250
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "ListenVK"
        EvrovanDataGridViewDefaultColumn5.Width = 60
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Ek"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Aenderungsdatum"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Lager"
        EvrovanDataGridViewDefaultColumn8.Width = 50
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Lagerbestand"
        EvrovanDataGridViewDefaultColumn9.Width = 50
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Matchcode"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "EuroArtikelNr"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "AlternativeArtikelNr"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "HerstellerNr"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Zeile"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "AnlageDatum"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "Preisaenderungsdatum"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "ID"
        EvrovanDataGridViewDefaultColumn18.Visible = False
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "ProgID"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "OK"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Ebene"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Menge"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "AnzahlVerkauft"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "grdArtikelGrosseSuche_Liste"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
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
        Me.bNavArtikel.Location = New System.Drawing.Point(1, 393)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(846, 30)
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
        'Artikel_Suchen_Liste
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(846, 422)
        Me.Controls.Add(Me.bNavArtikel)
        Me.Controls.Add(Me.grdArtikel)
        Me.Name = "Artikel_Suchen_Liste"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.Forms.UtilFormWindowSaveOption.SaveNone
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
    Friend WithEvents BS_Artikel As System.Windows.Forms.BindingSource
    Friend WithEvents BS_Warengruppen As System.Windows.Forms.BindingSource
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
