<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KISDetailBriefe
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KISDetailBriefe))
        Me.grdBriefe = New Quatero.Controls.EvrovanDataGridView
        Me.bNavBriefe = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.bsBriefe = New System.Windows.Forms.BindingSource(Me.components)
        Me.btnBriefAnzeigen = New Quatero.Controls.EvrovanButton
        Me.KdHeaderLabel1 = New Quatero.KundenInfoSystem.KISHeaderLabel
        CType(Me.grdBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavBriefe.SuspendLayout()
        CType(Me.bsBriefe, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdBriefe
        '
        Me.grdBriefe.AllowUserToAddRows = False
        Me.grdBriefe.AllowUserToDeleteRows = False
        Me.grdBriefe.AllowUserToOrderColumns = True
        Me.grdBriefe.AllowUserToResizeRows = False
        Me.grdBriefe.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBriefe.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBriefe.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdBriefe.Location = New System.Drawing.Point(4, 36)
        Me.grdBriefe.MultiSelect = False
        Me.grdBriefe.Name = "grdBriefe"
        Me.grdBriefe.RowHeadersVisible = False
        Me.grdBriefe.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.grdBriefe.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdBriefe.ShowCellToolTips = False
        Me.grdBriefe.Size = New System.Drawing.Size(712, 472)
        Me.grdBriefe.EvrovanDGVColsNotInvisible = New String(-1) {}
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "BriefID"
        EvrovanDataGridViewDefaultColumn1.Width = 80
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "KundenNr"
        EvrovanDataGridViewDefaultColumn2.Visible = False
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Datum"
        EvrovanDataGridViewDefaultColumn3.Width = 90
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "Betreff"
        EvrovanDataGridViewDefaultColumn4.Width = 120
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "UnserZeichen"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "UnsereNachrichtVom"
        EvrovanDataGridViewDefaultColumn7.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn7.Name = "IhrZeichen"
        EvrovanDataGridViewDefaultColumn8.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn8.Name = "IhreNachrichtVom"
        EvrovanDataGridViewDefaultColumn9.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn9.Name = "VorgangsNr"
        EvrovanDataGridViewDefaultColumn9.Visible = False
        EvrovanDataGridViewDefaultColumn10.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn10.Name = "ProjektNr"
        EvrovanDataGridViewDefaultColumn10.Visible = False
        EvrovanDataGridViewDefaultColumn11.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn11.Name = "BestellNr"
        EvrovanDataGridViewDefaultColumn11.Visible = False
        EvrovanDataGridViewDefaultColumn12.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn12.Name = "Sachbearbeiter"
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn7)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn8)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn9)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn10)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn11)
        Me.grdBriefe.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn12)
        Me.grdBriefe.EvrovanDGVEditColumns = Nothing
        Me.grdBriefe.EvrovanDGVEnableFilter = True
        Me.grdBriefe.EvrovanDGVRegistryKey = "KISDetailBriefe_grdBriefe"
        Me.grdBriefe.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdBriefe.EvrovanDGVStyle = True
        Me.grdBriefe.TabIndex = 2
        '
        'bNavBriefe
        '
        Me.bNavBriefe.AddNewItem = Nothing
        Me.bNavBriefe.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavBriefe.AutoSize = False
        Me.bNavBriefe.CountItem = Me.BindingNavigatorCountItem
        Me.bNavBriefe.CountItemFormat = "{0} Sätze"
        Me.bNavBriefe.DeleteItem = Nothing
        Me.bNavBriefe.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavBriefe.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavBriefe.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.BindingNavigatorSeparator2})
        Me.bNavBriefe.Location = New System.Drawing.Point(4, 509)
        Me.bNavBriefe.MoveFirstItem = Nothing
        Me.bNavBriefe.MoveLastItem = Nothing
        Me.bNavBriefe.MoveNextItem = Nothing
        Me.bNavBriefe.MovePreviousItem = Nothing
        Me.bNavBriefe.Name = "bNavBriefe"
        Me.bNavBriefe.PositionItem = Nothing
        Me.bNavBriefe.Size = New System.Drawing.Size(712, 25)
        Me.bNavBriefe.TabIndex = 5
        Me.bNavBriefe.Text = "Terminarten"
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
        'btnBriefAnzeigen
        '
        Me.btnBriefAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnBriefAnzeigen.Image = CType(resources.GetObject("btnBriefAnzeigen.Image"), System.Drawing.Image)
        Me.btnBriefAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBriefAnzeigen.Location = New System.Drawing.Point(4, 539)
        Me.btnBriefAnzeigen.Name = "btnBriefAnzeigen"
        Me.btnBriefAnzeigen.Size = New System.Drawing.Size(118, 32)
        Me.btnBriefAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBriefAnzeigen.EvrovanClickOnEnter = False
        Me.btnBriefAnzeigen.EvrovanImageKey = "Brief"
        Me.btnBriefAnzeigen.TabIndex = 41
        Me.btnBriefAnzeigen.Text = "Brief anzeigen"
        Me.btnBriefAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBriefAnzeigen.UseVisualStyleBackColor = True
        '
        'KdHeaderLabel1
        '
        Me.KdHeaderLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.KdHeaderLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(168, Byte), Integer), CType(CType(125, Byte), Integer))
        Me.KdHeaderLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!)
        Me.KdHeaderLabel1.ForeColor = System.Drawing.Color.Black
        Me.KdHeaderLabel1.Image = Global.Quatero.KundenInfoSystem.My.Resources.Resources.Brief_Dokument_32
        Me.KdHeaderLabel1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.KdHeaderLabel1.Location = New System.Drawing.Point(0, -2)
        Me.KdHeaderLabel1.Name = "KdHeaderLabel1"
        Me.KdHeaderLabel1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.KdHeaderLabel1.Size = New System.Drawing.Size(727, 35)
        Me.KdHeaderLabel1.TabIndex = 0
        Me.KdHeaderLabel1.Text = "          Briefe"
        Me.KdHeaderLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'KISDetailBriefe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(725, 583)
        Me.Controls.Add(Me.btnBriefAnzeigen)
        Me.Controls.Add(Me.bNavBriefe)
        Me.Controls.Add(Me.grdBriefe)
        Me.Controls.Add(Me.KdHeaderLabel1)
        Me.Name = "KISDetailBriefe"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.KIS
        Me.Text = "Briefe"
        CType(Me.grdBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavBriefe.ResumeLayout(False)
        Me.bNavBriefe.PerformLayout()
        CType(Me.bsBriefe, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents KdHeaderLabel1 As Quatero.KundenInfoSystem.KISHeaderLabel
    Friend WithEvents grdBriefe As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavBriefe As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents bsBriefe As System.Windows.Forms.BindingSource
    Friend WithEvents btnBriefAnzeigen As Quatero.Controls.EvrovanButton
End Class
