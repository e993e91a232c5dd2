<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelDSGVOPruefenDetail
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
        Dim EvrovanDataGridViewDefaultColumn24 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn25 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn26 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn27 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelDSGVOPruefenDetail))
        Me.grdAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.btnAnwenden = New System.Windows.Forms.Button()
        Me.lblAdresseLoeschen = New System.Windows.Forms.Label()
        Me.lblAdresseBereinigen = New System.Windows.Forms.Label()
        Me.lblAdresse = New System.Windows.Forms.Label()
        Me.lblSaetze = New System.Windows.Forms.Label()
        Me.lblAdresseAlle = New System.Windows.Forms.Label()
        Me.lblAdresseLoeschenRect = New System.Windows.Forms.Label()
        Me.lblAdresseAlleRect = New System.Windows.Forms.Label()
        Me.lblAdresseRect = New System.Windows.Forms.Label()
        Me.lblAdresseBereinigenRect = New System.Windows.Forms.Label()
        Me.btnExcelExport = New Quatero.Controls.EvrovanButton()
        Me.ttAdressenSelektion = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdAuswahl
        '
        Me.grdAuswahl.AllowUserToAddRows = False
        Me.grdAuswahl.AllowUserToDeleteRows = False
        Me.grdAuswahl.AllowUserToOrderColumns = True
        Me.grdAuswahl.AllowUserToResizeRows = False
        Me.grdAuswahl.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdAuswahl.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdAuswahl.Cursor = System.Windows.Forms.Cursors.Default
        Me.grdAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdAuswahl.Location = New System.Drawing.Point(12, 12)
        Me.grdAuswahl.MultiSelect = False
        Me.grdAuswahl.Name = "grdAuswahl"
        Me.grdAuswahl.RowHeadersVisible = False
        Me.grdAuswahl.RowHeadersWidth = 44
        Me.grdAuswahl.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdAuswahl.ShowCellToolTips = False
        Me.grdAuswahl.Size = New System.Drawing.Size(1347, 463)
        Me.grdAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Löschen"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Bereinigen"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Gruppe"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Name1"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Name2"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Strasse"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "Ort"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "RegieIn"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "RegieOut"
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "KasseIn"
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "KasseOut"
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "BestellungenIn"
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "BestellungenOut"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "ProjektIn"
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "ProjektOut"
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "DebitorenIn"
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "DebitorenOut"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "KreditorenIn"
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "KreditorenOut"
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Kostenüberwachung"
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "GeparkteVorgängeIn"
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "GeparkteVorgängeOut"
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "TermineIn"
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "TermineOut"
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Preisspiegel"
        EvrovanDataGridViewDefaultColumn27.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn27.Name = "Kundendienstanlage"
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn17)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn18)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn19)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn20)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn21)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn22)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn23)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn24)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn25)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn26)
        Me.grdAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn27)
        Me.grdAuswahl.EvrovanDGVEditColumns = Nothing
        Me.grdAuswahl.EvrovanDGVEnableFilter = True
        Me.grdAuswahl.EvrovanDGVFlackerfreiZeichnen = True
        Me.grdAuswahl.EvrovanDGVRegistryKey = "DSGVO_grdAuswahl"
        Me.grdAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdAuswahl.EvrovanDGVStyle = True
        Me.grdAuswahl.TabIndex = 0
        '
        'btnAnwenden
        '
        Me.btnAnwenden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnwenden.Location = New System.Drawing.Point(1166, 485)
        Me.btnAnwenden.Name = "btnAnwenden"
        Me.btnAnwenden.Size = New System.Drawing.Size(193, 33)
        Me.btnAnwenden.TabIndex = 1
        Me.btnAnwenden.Text = "Anwenden"
        Me.btnAnwenden.UseVisualStyleBackColor = True
        '
        'lblAdresseLoeschen
        '
        Me.lblAdresseLoeschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseLoeschen.AutoSize = True
        Me.lblAdresseLoeschen.Location = New System.Drawing.Point(109, 495)
        Me.lblAdresseLoeschen.Name = "lblAdresseLoeschen"
        Me.lblAdresseLoeschen.Size = New System.Drawing.Size(223, 13)
        Me.lblAdresseLoeschen.TabIndex = 5
        Me.lblAdresseLoeschen.Text = "Adresse kann gelöscht oder bereinigt werden."
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresseLoeschen, "Es sind keine Daten innerhalb der 10-Jahres-Frist vorhanden, die Adresse kann gel" &
        "öscht oder bereinigt werden." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        '
        'lblAdresseBereinigen
        '
        Me.lblAdresseBereinigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseBereinigen.AutoSize = True
        Me.lblAdresseBereinigen.Location = New System.Drawing.Point(412, 495)
        Me.lblAdresseBereinigen.Name = "lblAdresseBereinigen"
        Me.lblAdresseBereinigen.Size = New System.Drawing.Size(174, 13)
        Me.lblAdresseBereinigen.TabIndex = 6
        Me.lblAdresseBereinigen.Text = "Adresse kann nur bereinigt werden."
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresseBereinigen, "Es sind sowohl Daten innerhalb, als auch außerhalb der 10-Jahres-Frist vorhanden," &
        " die Adresse kann nur bereinigt werden.")
        '
        'lblAdresse
        '
        Me.lblAdresse.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresse.AutoSize = True
        Me.lblAdresse.Location = New System.Drawing.Point(672, 495)
        Me.lblAdresse.Name = "lblAdresse"
        Me.lblAdresse.Size = New System.Drawing.Size(182, 13)
        Me.lblAdresse.TabIndex = 7
        Me.lblAdresse.Text = "Adresse kann nicht gelöscht werden."
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresse, "Es sind nur Daten innerhalb der 10-Jahres-Frist vorhanden, die Adresse kann weder " &
        "gelöscht, noch bereinigt werden.")
        '
        'lblSaetze
        '
        Me.lblSaetze.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSaetze.AutoSize = True
        Me.lblSaetze.Location = New System.Drawing.Point(12, 478)
        Me.lblSaetze.Name = "lblSaetze"
        Me.lblSaetze.Size = New System.Drawing.Size(0, 13)
        Me.lblSaetze.TabIndex = 8
        '
        'lblAdresseAlle
        '
        Me.lblAdresseAlle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseAlle.AutoSize = True
        Me.lblAdresseAlle.BackColor = System.Drawing.Color.Transparent
        Me.lblAdresseAlle.Location = New System.Drawing.Point(927, 495)
        Me.lblAdresseAlle.Name = "lblAdresseAlle"
        Me.lblAdresseAlle.Size = New System.Drawing.Size(74, 13)
        Me.lblAdresseAlle.TabIndex = 10
        Me.lblAdresseAlle.Text = "Alle Adressen."
        '
        'lblAdresseLoeschenRect
        '
        Me.lblAdresseLoeschenRect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseLoeschenRect.BackColor = System.Drawing.Color.LightGreen
        Me.lblAdresseLoeschenRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdresseLoeschenRect.Location = New System.Drawing.Point(69, 495)
        Me.lblAdresseLoeschenRect.Name = "lblAdresseLoeschenRect"
        Me.lblAdresseLoeschenRect.Size = New System.Drawing.Size(34, 13)
        Me.lblAdresseLoeschenRect.TabIndex = 11
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresseLoeschenRect, "Es sind keine Daten innerhalb der 10-Jahres-Frist vorhanden, die Adresse kann gel" &
        "öscht oder bereinigt werden.")
        '
        'lblAdresseAlleRect
        '
        Me.lblAdresseAlleRect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseAlleRect.BackColor = System.Drawing.Color.White
        Me.lblAdresseAlleRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdresseAlleRect.Location = New System.Drawing.Point(887, 495)
        Me.lblAdresseAlleRect.Name = "lblAdresseAlleRect"
        Me.lblAdresseAlleRect.Size = New System.Drawing.Size(34, 13)
        Me.lblAdresseAlleRect.TabIndex = 12
        '
        'lblAdresseRect
        '
        Me.lblAdresseRect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseRect.BackColor = System.Drawing.Color.Red
        Me.lblAdresseRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdresseRect.Location = New System.Drawing.Point(632, 495)
        Me.lblAdresseRect.Name = "lblAdresseRect"
        Me.lblAdresseRect.Size = New System.Drawing.Size(34, 13)
        Me.lblAdresseRect.TabIndex = 13
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresseRect, "Es sind nur Daten innerhalb der 10-Jahres-Frist vorhanden, die Adresse kann weder " &
        "gelöscht, noch bereinigt werden.")
        '
        'lblAdresseBereinigenRect
        '
        Me.lblAdresseBereinigenRect.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblAdresseBereinigenRect.BackColor = System.Drawing.Color.Orange
        Me.lblAdresseBereinigenRect.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblAdresseBereinigenRect.Location = New System.Drawing.Point(372, 495)
        Me.lblAdresseBereinigenRect.Name = "lblAdresseBereinigenRect"
        Me.lblAdresseBereinigenRect.Size = New System.Drawing.Size(34, 13)
        Me.lblAdresseBereinigenRect.TabIndex = 14
        Me.ttAdressenSelektion.SetToolTip(Me.lblAdresseBereinigenRect, "Es sind sowohl Daten innerhalb, als auch außerhalb der 10-Jahres-Frist vorhanden," &
        " die Adresse kann nur bereinigt werden.")
        '
        'btnExcelExport
        '
        Me.btnExcelExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExcelExport.Image = CType(resources.GetObject("btnExcelExport.Image"), System.Drawing.Image)
        Me.btnExcelExport.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnExcelExport.Location = New System.Drawing.Point(1057, 485)
        Me.btnExcelExport.Name = "btnExcelExport"
        Me.btnExcelExport.Size = New System.Drawing.Size(105, 32)
        Me.btnExcelExport.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnExcelExport.EvrovanClickOnEnter = False
        Me.btnExcelExport.EvrovanImageKey = "Excel"
        Me.btnExcelExport.TabIndex = 15
        Me.btnExcelExport.Text = "&Excel"
        Me.btnExcelExport.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnExcelExport.UseVisualStyleBackColor = True
        '
        'AdrStapelDSGVOPruefenDetail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1371, 530)
        Me.Controls.Add(Me.btnExcelExport)
        Me.Controls.Add(Me.lblAdresseBereinigenRect)
        Me.Controls.Add(Me.lblAdresseRect)
        Me.Controls.Add(Me.lblAdresseAlleRect)
        Me.Controls.Add(Me.lblAdresseLoeschenRect)
        Me.Controls.Add(Me.lblAdresseAlle)
        Me.Controls.Add(Me.lblSaetze)
        Me.Controls.Add(Me.lblAdresse)
        Me.Controls.Add(Me.lblAdresseBereinigen)
        Me.Controls.Add(Me.lblAdresseLoeschen)
        Me.Controls.Add(Me.btnAnwenden)
        Me.Controls.Add(Me.grdAuswahl)
        Me.Name = "AdrStapelDSGVOPruefenDetail"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -63
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveNone
        Me.Text = "DSGVO Details"
        CType(Me.grdAuswahl, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grdAuswahl As Controls.EvrovanDataGridView
    Friend WithEvents btnAnwenden As System.Windows.Forms.Button
    Friend WithEvents lblAdresseLoeschen As System.Windows.Forms.Label
    Friend WithEvents lblAdresseBereinigen As Label
    Friend WithEvents lblAdresse As Label
    Friend WithEvents lblSaetze As Label
    Friend WithEvents lblAdresseAlle As Label
    Friend WithEvents lblAdresseLoeschenRect As Label
    Friend WithEvents lblAdresseAlleRect As Label
    Friend WithEvents lblAdresseRect As Label
    Friend WithEvents lblAdresseBereinigenRect As Label
    Friend WithEvents btnExcelExport As Controls.EvrovanButton
    Friend WithEvents ttAdressenSelektion As ToolTip
End Class
