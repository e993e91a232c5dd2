<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_GelöschteBearbeiten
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
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn7 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Dim EvrovanDataGridViewDefaultColumn8 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.bNavArtikel = New Quatero.Controls.EvrovanBindingNavigator
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.LöschenVorDatum = New Quatero.Controls.ctlEingrenzDatum
        Me.lblDatum = New System.Windows.Forms.Label
        Me.btnLöschen = New Quatero.Controls.EvrovanButton
        Me.txtVonDatum = New Quatero.Controls.EvrovanTextBox
        Me.chkVerwendeteNichtLöschen = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip
        Me.ctlHändlerGrid = New Quatero.Artikel.Suchen.EvrovanHändlerCtrl
        Me.btnWiederherstellen = New Quatero.Controls.EvrovanButton
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavArtikel.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Location = New System.Drawing.Point(258, 133)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.Size = New System.Drawing.Size(662, 293)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Gelöscht"
        EvrovanDataGridViewDefaultColumn1.Width = 50
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Löschdatum"
        EvrovanDataGridViewDefaultColumn2.Width = 80
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Bestellnr"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Kurztext"
        EvrovanDataGridViewDefaultColumn4.Width = 200
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "EK"
        EvrovanDataGridViewDefaultColumn5.Width = 70
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "VkListe"
        EvrovanDataGridViewDefaultColumn6.Width = 70
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn7.Visible = False
        EvrovanDataGridViewDefaultColumn7.Width = 40
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "InventurBestand"
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdArtikel.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = "EvrovanForm_grdArtikel_Gelöschte"
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.grdArtikel, "Liste der geöschten Artikel")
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
        Me.bNavArtikel.Location = New System.Drawing.Point(255, 427)
        Me.bNavArtikel.MoveFirstItem = Nothing
        Me.bNavArtikel.MoveLastItem = Nothing
        Me.bNavArtikel.MoveNextItem = Nothing
        Me.bNavArtikel.MovePreviousItem = Nothing
        Me.bNavArtikel.Name = "bNavArtikel"
        Me.bNavArtikel.PositionItem = Nothing
        Me.bNavArtikel.Size = New System.Drawing.Size(665, 20)
        Me.bNavArtikel.TabIndex = 23
        Me.bNavArtikel.Text = "Terminarten"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 17)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 20)
        '
        'LöschenVorDatum
        '
        Me.LöschenVorDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.LöschenVorDatum.FormattingEnabled = True
        Me.LöschenVorDatum.Items.AddRange(New Object() {"", "Heute", "Morgen", "Übermorgen", "Aktuelle Woche", "Nächste Woche", "Aktueller Monat", "Nächster Monat", "Letzter Monat", "Aktuelles Jahr", "Nächstes Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.LöschenVorDatum.Location = New System.Drawing.Point(549, 6)
        Me.LöschenVorDatum.Name = "LöschenVorDatum"
        Me.LöschenVorDatum.Size = New System.Drawing.Size(121, 21)
        Me.LöschenVorDatum.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.LöschenVorDatum, "Nur Artikel, die vor dem hier gewählten Datum liegen werden pysikalisch gelöscht")
        '
        'lblDatum
        '
        Me.lblDatum.AutoSize = True
        Me.lblDatum.Location = New System.Drawing.Point(360, 9)
        Me.lblDatum.Name = "lblDatum"
        Me.lblDatum.Size = New System.Drawing.Size(189, 13)
        Me.lblDatum.TabIndex = 25
        Me.lblDatum.Text = "Alle Artikel physikalisch löschen vor ...."
        Me.lblDatum.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnLöschen
        '
        Me.btnLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschen.Location = New System.Drawing.Point(428, 95)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(121, 32)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = Nothing
        Me.btnLöschen.TabIndex = 26
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'txtVonDatum
        '
        Me.txtVonDatum.Location = New System.Drawing.Point(549, 33)
        Me.txtVonDatum.Name = "txtVonDatum"
        Me.txtVonDatum.Size = New System.Drawing.Size(121, 20)
        Me.txtVonDatum.EvrovanDataBoundProzentBox = False
        Me.txtVonDatum.EvrovanFormatEnabled = False
        Me.txtVonDatum.EvrovanFormatString = "#,##0.00"
        Me.txtVonDatum.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVonDatum.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVonDatum.EvrovanOnFocusTextSelected = False
        Me.txtVonDatum.EvrovanProzentAusgabeAktivieren = False
        Me.txtVonDatum.EvrovanProzentText = "0,00000"
        Me.txtVonDatum.EvrovanWinContextMenuEnabled = True
        Me.txtVonDatum.TabIndex = 27
        Me.ToolTip1.SetToolTip(Me.txtVonDatum, "Nur Artikel, die vor dem hier gewählten Datum liegen werden pysikalisch gelöscht")
        '
        'chkVerwendeteNichtLöschen
        '
        Me.chkVerwendeteNichtLöschen.AutoSize = True
        Me.chkVerwendeteNichtLöschen.Location = New System.Drawing.Point(382, 59)
        Me.chkVerwendeteNichtLöschen.Name = "chkVerwendeteNichtLöschen"
        Me.chkVerwendeteNichtLöschen.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkVerwendeteNichtLöschen.Size = New System.Drawing.Size(181, 17)
        Me.chkVerwendeteNichtLöschen.TabIndex = 28
        Me.chkVerwendeteNichtLöschen.Text = "Verwendete Artikel nicht löschen"
        Me.ToolTip1.SetToolTip(Me.chkVerwendeteNichtLöschen, "Artikel, die in der Kasse, Regie, Preisspiegel oder im Projetkauftrag vorhanden s" & _
                "ind werden nicht gelöscht")
        Me.chkVerwendeteNichtLöschen.UseVisualStyleBackColor = True
        '
        'ctlHändlerGrid
        '
        Me.ctlHändlerGrid.Location = New System.Drawing.Point(13, 6)
        Me.ctlHändlerGrid.Margin = New System.Windows.Forms.Padding(4)
        Me.ctlHändlerGrid.Name = "ctlHändlerGrid"
        Me.ctlHändlerGrid.Size = New System.Drawing.Size(215, 449)
        Me.ctlHändlerGrid.TabIndex = 29
        Me.ToolTip1.SetToolTip(Me.ctlHändlerGrid, "Hier werden nur Händler mit geöschten Artikeln angezeigt")
        '
        'btnWiederherstellen
        '
        Me.btnWiederherstellen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWiederherstellen.Location = New System.Drawing.Point(555, 95)
        Me.btnWiederherstellen.Name = "btnWiederherstellen"
        Me.btnWiederherstellen.Size = New System.Drawing.Size(121, 32)
        Me.btnWiederherstellen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnWiederherstellen.EvrovanClickOnEnter = False
        Me.btnWiederherstellen.EvrovanImageKey = Nothing
        Me.btnWiederherstellen.TabIndex = 30
        Me.btnWiederherstellen.Text = "Wiederherstellen"
        Me.btnWiederherstellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnWiederherstellen.UseVisualStyleBackColor = True
        '
        'Artikel_GelöschteBearbeiten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(932, 458)
        Me.Controls.Add(Me.btnWiederherstellen)
        Me.Controls.Add(Me.ctlHändlerGrid)
        Me.Controls.Add(Me.chkVerwendeteNichtLöschen)
        Me.Controls.Add(Me.txtVonDatum)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.lblDatum)
        Me.Controls.Add(Me.LöschenVorDatum)
        Me.Controls.Add(Me.bNavArtikel)
        Me.Controls.Add(Me.grdArtikel)
        Me.Name = "Artikel_GelöschteBearbeiten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavArtikel.ResumeLayout(False)
        Me.bNavArtikel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavArtikel As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LöschenVorDatum As Quatero.Controls.ctlEingrenzDatum
    Friend WithEvents lblDatum As System.Windows.Forms.Label
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents txtVonDatum As Quatero.Controls.EvrovanTextBox
    Friend WithEvents chkVerwendeteNichtLöschen As System.Windows.Forms.CheckBox
    Friend WithEvents ctlHändlerGrid As Quatero.Artikel.Suchen.EvrovanHändlerCtrl
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents btnWiederherstellen As Quatero.Controls.EvrovanButton
End Class
