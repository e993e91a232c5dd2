<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailKreditoren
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailKreditoren))
        Me.grdKreditoren = New Quatero.Controls.EvrovanDataGridView()
        Me.bNavKreditoren = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.bsKreditoren = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnKreditorAnzeigen = New Quatero.Controls.EvrovanButton()
        Me.grdKreditorenFooter = New Quatero.Controls.DataGridViewFooter()
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel()
        CType(Me.grdKreditoren, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavKreditoren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavKreditoren.SuspendLayout()
        CType(Me.bsKreditoren, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdKreditoren
        '
        Me.grdKreditoren.AllowUserToAddRows = False
        Me.grdKreditoren.AllowUserToDeleteRows = False
        Me.grdKreditoren.AllowUserToOrderColumns = True
        Me.grdKreditoren.AllowUserToResizeRows = False
        Me.grdKreditoren.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKreditoren.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdKreditoren.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdKreditoren.Location = New System.Drawing.Point(4, 36)
        Me.grdKreditoren.MultiSelect = False
        Me.grdKreditoren.Name = "grdKreditoren"
        Me.grdKreditoren.RowHeadersVisible = False
        Me.grdKreditoren.RowHeadersWidth = 44
        Me.grdKreditoren.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdKreditoren.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdKreditoren.ShowCellToolTips = False
        Me.grdKreditoren.Size = New System.Drawing.Size(682, 403)
        Me.grdKreditoren.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "RechNr"
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "LiefNr"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "BelegNr"
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Art"
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "RechDatum"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "ValutaDatum"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "Nettobetrag"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "USTBetrag"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "USTSatz"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "Bruttobetrag"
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
        EvrovanDataGridViewDefaultColumn14.Name = "OPBetrag"
        EvrovanDataGridViewDefaultColumn15.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn15.Name = "Konto"
        EvrovanDataGridViewDefaultColumn15.Visible = False
        EvrovanDataGridViewDefaultColumn16.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn16.Name = "Sachbearbeiter"
        EvrovanDataGridViewDefaultColumn16.Visible = False
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn13)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn14)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn15)
        Me.grdKreditoren.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn16)
        Me.grdKreditoren.EvrovanDGVEditColumns = Nothing
        Me.grdKreditoren.EvrovanDGVEnableFilter = True
        Me.grdKreditoren.EvrovanDGVRegistryKey = "KISDetailKreditoren_grdKreditoren"
        Me.grdKreditoren.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdKreditoren.EvrovanDGVStyle = True
        Me.grdKreditoren.TabIndex = 2
        '
        'bNavKreditoren
        '
        Me.bNavKreditoren.AddNewItem = Nothing
        Me.bNavKreditoren.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavKreditoren.AutoSize = False
        Me.bNavKreditoren.CountItem = Me.BindingNavigatorCountItem
        Me.bNavKreditoren.CountItemFormat = "{0} Sätze"
        Me.bNavKreditoren.DeleteItem = Nothing
        Me.bNavKreditoren.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavKreditoren.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavKreditoren.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavKreditoren.Location = New System.Drawing.Point(4, 465)
        Me.bNavKreditoren.MoveFirstItem = Nothing
        Me.bNavKreditoren.MoveLastItem = Nothing
        Me.bNavKreditoren.MoveNextItem = Nothing
        Me.bNavKreditoren.MovePreviousItem = Nothing
        Me.bNavKreditoren.Name = "bNavKreditoren"
        Me.bNavKreditoren.PositionItem = Nothing
        Me.bNavKreditoren.Size = New System.Drawing.Size(682, 25)
        Me.bNavKreditoren.TabIndex = 5
        Me.bNavKreditoren.Text = "Terminarten"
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
        'btnKreditorAnzeigen
        '
        Me.btnKreditorAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnKreditorAnzeigen.Image = CType(resources.GetObject("btnKreditorAnzeigen.Image"), System.Drawing.Image)
        Me.btnKreditorAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnKreditorAnzeigen.Location = New System.Drawing.Point(4, 493)
        Me.btnKreditorAnzeigen.Name = "btnKreditorAnzeigen"
        Me.btnKreditorAnzeigen.Size = New System.Drawing.Size(128, 32)
        Me.btnKreditorAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnKreditorAnzeigen.EvrovanClickOnEnter = False
        Me.btnKreditorAnzeigen.EvrovanImageKey = "Kreditoren"
        Me.btnKreditorAnzeigen.TabIndex = 40
        Me.btnKreditorAnzeigen.Text = "Kreditor anzeigen"
        Me.btnKreditorAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnKreditorAnzeigen.UseVisualStyleBackColor = True
        '
        'grdKreditorenFooter
        '
        Me.grdKreditorenFooter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdKreditorenFooter.BackColor = System.Drawing.Color.Transparent
        Me.grdKreditorenFooter.Location = New System.Drawing.Point(4, 438)
        Me.grdKreditorenFooter.Name = "grdKreditorenFooter"
        Me.grdKreditorenFooter.ReferedDataGridView = Me.grdKreditoren
        Me.grdKreditorenFooter.Size = New System.Drawing.Size(682, 25)
        Me.grdKreditorenFooter.SummenLabelText = "Summe"
        Me.grdKreditorenFooter.SummenLabelVisible = False
        Me.grdKreditorenFooter.SummenLabelWidht = 44
        Me.grdKreditorenFooter.TabIndex = 41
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
        Me.KdHeaderLabel1.Text = "          Kreditoren"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailKreditoren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 537)
        Me.Controls.Add(Me.grdKreditorenFooter)
        Me.Controls.Add(Me.btnKreditorAnzeigen)
        Me.Controls.Add(Me.bNavKreditoren)
        Me.Controls.Add(Me.grdKreditoren)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailKreditoren"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Kreditoren"
        CType(Me.grdKreditoren, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavKreditoren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavKreditoren.ResumeLayout(False)
        Me.bNavKreditoren.PerformLayout()
        CType(Me.bsKreditoren, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents grdKreditoren As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavKreditoren As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsKreditoren As System.Windows.Forms.BindingSource
    Friend WithEvents btnKreditorAnzeigen As Quatero.Controls.EvrovanButton
    Friend WithEvents grdKreditorenFooter As Quatero.Controls.DataGridViewFooter
End Class
