<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfKolonnenAnlegen
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfKonfKolonnenAnlegen))
        Me.grpBoxKolonnen = New System.Windows.Forms.GroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.BSKolonne = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdAddKolonne = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.cmdDelKolonne = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdvKolonnen = New Quatero.Controls.EvrovanDataGridView()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SFHKolonne = New Quatero.Controls.SubFormHolder()
        Me.grpBoxKolonnen.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSKolonne, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvKolonnen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpBoxKolonnen
        '
        Me.grpBoxKolonnen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBoxKolonnen.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.grpBoxKolonnen.Controls.Add(Me.grdvKolonnen)
        Me.grpBoxKolonnen.Location = New System.Drawing.Point(3, 3)
        Me.grpBoxKolonnen.Name = "grpBoxKolonnen"
        Me.grpBoxKolonnen.Size = New System.Drawing.Size(281, 446)
        Me.grpBoxKolonnen.TabIndex = 0
        Me.grpBoxKolonnen.TabStop = False
        Me.grpBoxKolonnen.Tag = "ZeitErfKonfKolonnenAnlegen"
        Me.grpBoxKolonnen.Text = "Kolonnen"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Nothing
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSKolonne
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Nothing
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.cmdAddKolonne, Me.cmdDelKolonne})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 421)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(269, 22)
        Me.EvrovanBindingNavigator1.TabIndex = 2
        Me.EvrovanBindingNavigator1.Tag = "ZeitErfKonfKolonnenAnlegen"
        Me.EvrovanBindingNavigator1.Text = "EvrovanBindingNavigator1"
        '
        'BSKolonne
        '
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 19)
        Me.BindingNavigatorCountItem.Tag = "ZeitErfKonfKolonnenAnlegen"
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'cmdAddKolonne
        '
        Me.cmdAddKolonne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddKolonne.Image = CType(resources.GetObject("cmdAddKolonne.Image"), System.Drawing.Image)
        Me.cmdAddKolonne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddKolonne.Name = "cmdAddKolonne"
        Me.cmdAddKolonne.Size = New System.Drawing.Size(23, 19)
        Me.cmdAddKolonne.EvrovanImageKey = "Plus"
        Me.cmdAddKolonne.Text = "EvrovanSmallToolStripButton1"
        '
        'cmdDelKolonne
        '
        Me.cmdDelKolonne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelKolonne.Image = CType(resources.GetObject("cmdDelKolonne.Image"), System.Drawing.Image)
        Me.cmdDelKolonne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelKolonne.Name = "cmdDelKolonne"
        Me.cmdDelKolonne.Size = New System.Drawing.Size(23, 19)
        Me.cmdDelKolonne.EvrovanImageKey = "minus"
        Me.cmdDelKolonne.Text = "löschen"
        '
        'grdvKolonnen
        '
        Me.grdvKolonnen.AllowUserToAddRows = False
        Me.grdvKolonnen.AllowUserToDeleteRows = False
        Me.grdvKolonnen.AllowUserToResizeRows = False
        Me.grdvKolonnen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvKolonnen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdvKolonnen.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdvKolonnen.Location = New System.Drawing.Point(6, 19)
        Me.grdvKolonnen.Name = "grdvKolonnen"
        Me.grdvKolonnen.ReadOnly = True
        Me.grdvKolonnen.RowHeadersVisible = False
        Me.grdvKolonnen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvKolonnen.ShowEditingIcon = False
        Me.grdvKolonnen.Size = New System.Drawing.Size(269, 399)
        Me.grdvKolonnen.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvKolonnen.EvrovanDGVEditColumns = Nothing
        Me.grdvKolonnen.EvrovanDGVRegistryKey = ""
        Me.grdvKolonnen.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.grdvKolonnen.TabIndex = 0
        Me.grdvKolonnen.Tag = "ZeitErfKonfKolonnenAnlegen"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 12)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.grpBoxKolonnen)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SFHKolonne)
        Me.SplitContainer1.Size = New System.Drawing.Size(927, 452)
        Me.SplitContainer1.SplitterDistance = 287
        Me.SplitContainer1.TabIndex = 1
        '
        'SFHKolonne
        '
        Me.SFHKolonne.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SFHKolonne.Location = New System.Drawing.Point(3, 3)
        Me.SFHKolonne.Name = "SFHKolonne"
        Me.SFHKolonne.Size = New System.Drawing.Size(630, 446)
        Me.SFHKolonne.SubForm = Nothing
        Me.SFHKolonne.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHKolonne.SubFormOhneClose = Nothing
        Me.SFHKolonne.TabIndex = 0
        Me.SFHKolonne.Tag = "ZeitErfKonfKolonnenAnlegen"
        '
        'ZeitErfKonfKolonnenAnlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(951, 476)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "ZeitErfKonfKolonnenAnlegen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfKonfKolonnenAnlegen"
        Me.grpBoxKolonnen.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSKolonne, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvKolonnen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpBoxKolonnen As System.Windows.Forms.GroupBox
    Friend WithEvents lblKolonnenName As Quatero.Controls.evrovanLabel
    Friend WithEvents SFHKolonne As Quatero.Controls.SubFormHolder
    Friend WithEvents grdvKolonnen As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdAddKolonne As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdDelKolonne As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BSKolonne As System.Windows.Forms.BindingSource
End Class
