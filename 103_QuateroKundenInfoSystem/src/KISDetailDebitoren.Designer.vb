<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailDebitoren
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailDebitoren))
        Me.grdDebitoren = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavDebitoren = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsDebitoren = New System.Windows.Forms.BindingSource(Me.components)
        Me.grdDebitorenFooter = New Quatero.Controls.DataGridViewFooter()
        Me.btnDebitorAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.grdDebitoren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavDebitoren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavDebitoren.SuspendLayout()
        CType(Me.bsDebitoren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdDebitoren
        '
        Me.grdDebitoren.AllowUserToAddRows = False
        Me.grdDebitoren.AllowUserToDeleteRows = False
        Me.grdDebitoren.AllowUserToOrderColumns = True
        Me.grdDebitoren.AllowUserToResizeRows = False
        Me.grdDebitoren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdDebitoren.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdDebitoren.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDebitoren.Location = New System.Drawing.Point(4, 36)
        Me.grdDebitoren.MultiSelect = False
        Me.grdDebitoren.Name = "grdDebitoren"
        Me.grdDebitoren.RowHeadersVisible = False
        Me.grdDebitoren.RowHeadersWidth = 44
        Me.grdDebitoren.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdDebitoren.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDebitoren.ShowCellToolTips = False
        Me.grdDebitoren.Size = New System.Drawing.Size(682, 403)
        Me.grdDebitoren.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KdNr"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "VorgNr"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Art"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Nettobetrag"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "USTBetrag"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "USTSatz"
        EvrovanDataGridViewDefaultColumn8.Visible = False
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "Bruttobetrag"
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "ZahlDatum"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "ZahlungGebucht"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "SkontoGebucht"
        EvrovanDataGridViewDefaultColumn12.Visible = False
        EvrovanDataGridViewDefaultColumn13.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn13.Name = "MinderungGebucht"
        EvrovanDataGridViewDefaultColumn13.Visible = False
        EvrovanDataGridViewDefaultColumn14.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn14.Name = "SicherheitGebucht"
        EvrovanDataGridViewDefaultColumn14.Visible = False
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "MahnDatum"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Mahnstufe"
        EvrovanDataGridViewDefaultColumn16.Width = 80
        EvrovanDataGridViewDefaultColumn17.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn17.Name = "MahngebührGebucht"
        EvrovanDataGridViewDefaultColumn17.Visible = False
        EvrovanDataGridViewDefaultColumn18.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn18.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn19.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn19.Name = "Material"
        EvrovanDataGridViewDefaultColumn19.Visible = False
        EvrovanDataGridViewDefaultColumn20.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn20.Name = "Lohn"
        EvrovanDataGridViewDefaultColumn20.Visible = False
        EvrovanDataGridViewDefaultColumn21.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn21.Name = "Wartung"
        EvrovanDataGridViewDefaultColumn21.Visible = False
        EvrovanDataGridViewDefaultColumn22.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn22.Name = "Sonderwartung"
        EvrovanDataGridViewDefaultColumn22.Visible = False
        EvrovanDataGridViewDefaultColumn23.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn23.Name = "Fremdleistung"
        EvrovanDataGridViewDefaultColumn23.Visible = False
        EvrovanDataGridViewDefaultColumn24.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn24.Name = "Konto"
        EvrovanDataGridViewDefaultColumn24.Visible = False
        EvrovanDataGridViewDefaultColumn25.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn25.Name = "GegenKonto"
        EvrovanDataGridViewDefaultColumn25.Visible = False
        EvrovanDataGridViewDefaultColumn26.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn26.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn26.Visible = False
        Array.ForEach(New Quatero.Controls.EvrovanDataGridViewDefaultColumn() {EvrovanDataGridViewDefaultColumn1, EvrovanDataGridViewDefaultColumn2, EvrovanDataGridViewDefaultColumn3, EvrovanDataGridViewDefaultColumn4, EvrovanDataGridViewDefaultColumn5, EvrovanDataGridViewDefaultColumn6, EvrovanDataGridViewDefaultColumn7, EvrovanDataGridViewDefaultColumn8, EvrovanDataGridViewDefaultColumn9, EvrovanDataGridViewDefaultColumn10, EvrovanDataGridViewDefaultColumn11, EvrovanDataGridViewDefaultColumn12, EvrovanDataGridViewDefaultColumn13, EvrovanDataGridViewDefaultColumn14, EvrovanDataGridViewDefaultColumn15, EvrovanDataGridViewDefaultColumn16, EvrovanDataGridViewDefaultColumn17, EvrovanDataGridViewDefaultColumn18, EvrovanDataGridViewDefaultColumn19, EvrovanDataGridViewDefaultColumn20, EvrovanDataGridViewDefaultColumn21, EvrovanDataGridViewDefaultColumn22, EvrovanDataGridViewDefaultColumn23, EvrovanDataGridViewDefaultColumn24, EvrovanDataGridViewDefaultColumn25, EvrovanDataGridViewDefaultColumn26}, AddressOf Me.grdDebitoren.EvrovanDGVDefaultColumns.Add)
        Me.grdDebitoren.EvrovanDGVEditColumns = Nothing
        Me.grdDebitoren.EvrovanDGVEnableFilter = True
        Me.grdDebitoren.EvrovanDGVRegistryKey = "KISDetailDebitoren_grdDebitoren"
        Me.grdDebitoren.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdDebitoren.EvrovanDGVStyle = True
        Me.grdDebitoren.TabIndex = 2
        '
        'bNavDebitoren
        '
        Me.bNavDebitoren.AddNewItem = Nothing
        Me.bNavDebitoren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavDebitoren.AutoSize = False
        Me.bNavDebitoren.CountItem = Me.BindingNavigatorCountItem
        Me.bNavDebitoren.CountItemFormat = "{0} Sätze"
        Me.bNavDebitoren.DeleteItem = Nothing
        Me.bNavDebitoren.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavDebitoren.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavDebitoren.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavDebitoren.Location = New System.Drawing.Point(4, 465)
        Me.bNavDebitoren.MoveFirstItem = Nothing
        Me.bNavDebitoren.MoveLastItem = Nothing
        Me.bNavDebitoren.MoveNextItem = Nothing
        Me.bNavDebitoren.MovePreviousItem = Nothing
        Me.bNavDebitoren.Name = "bNavDebitoren"
        Me.bNavDebitoren.PositionItem = Nothing
        Me.bNavDebitoren.Size = New System.Drawing.Size(682, 25)
        Me.bNavDebitoren.TabIndex = 5
        Me.bNavDebitoren.Text = "Terminarten"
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
        'grdDebitorenFooter
        '
        Me.grdDebitorenFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDebitorenFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdDebitorenFooter.Location = New System.Drawing.Point(4, 438)
        Me.grdDebitorenFooter.Name = "grdDebitorenFooter"
        Me.grdDebitorenFooter.ReferedDataGridView = Me.grdDebitoren
        Me.grdDebitorenFooter.Size = New System.Drawing.Size(682, 25)
        Me.grdDebitorenFooter.SummenLabelText = "Summe"
        Me.grdDebitorenFooter.SummenLabelVisible = False
        Me.grdDebitorenFooter.SummenLabelWidht = 44
        Me.grdDebitorenFooter.TabIndex = 41
        '
        'btnDebitorAnzeigen
        '
        Me.btnDebitorAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDebitorAnzeigen.Image = CType(resources.GetObject("btnDebitorAnzeigen.Image"), System.Drawing.Image)
        Me.btnDebitorAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDebitorAnzeigen.Location = New System.Drawing.Point(4, 494)
        Me.btnDebitorAnzeigen.Name = "btnDebitorAnzeigen"
        Me.btnDebitorAnzeigen.Size = New System.Drawing.Size(133, 32)
        Me.btnDebitorAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDebitorAnzeigen.EvrovanClickOnEnter = False
        Me.btnDebitorAnzeigen.EvrovanImageKey = "Debitoren"
        Me.btnDebitorAnzeigen.TabIndex = 42
        Me.btnDebitorAnzeigen.Text = "Debitor anzeigen"
        Me.btnDebitorAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDebitorAnzeigen.UseVisualStyleBackColor = True
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = My.Resources.Resources.Maennle_MitEuro_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(697, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Debitoren"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailDebitoren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 537)
        Me.Controls.Add(Me.btnDebitorAnzeigen)
        Me.Controls.Add(Me.grdDebitorenFooter)
        Me.Controls.Add(Me.bNavDebitoren)
        Me.Controls.Add(Me.grdDebitoren)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailDebitoren"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Debitoren"
        CType(Me.grdDebitoren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavDebitoren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavDebitoren.ResumeLayout(False)
        Me.bNavDebitoren.PerformLayout()
        CType(Me.bsDebitoren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As KISHeaderLabel
    Friend WithEvents grdDebitoren As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavDebitoren As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsDebitoren As System.Windows.Forms.BindingSource
    Friend WithEvents grdDebitorenFooter As Quatero.Controls.DataGridViewFooter
    Friend WithEvents btnDebitorAnzeigen As Quatero.Controls.EvrovanButton
End Class
