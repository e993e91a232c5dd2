Imports Quatero.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfKostenstellen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfKonfKostenstellen))
        Me.grpKST = New System.Windows.Forms.GroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.cmdAddKST = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BSKST = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDelKST = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.grdvKST = New Quatero.Controls.EvrovanDataGridView()
        Me.grpKST.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSKST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvKST, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpKST
        '
        Me.grpKST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpKST.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.grpKST.Controls.Add(Me.grdvKST)
        Me.grpKST.Location = New System.Drawing.Point(12, 12)
        Me.grpKST.Name = "grpKST"
        Me.grpKST.Size = New System.Drawing.Size(709, 451)
        Me.grpKST.TabIndex = 1
        Me.grpKST.TabStop = False
        Me.grpKST.Tag = "ZeitErfKonfLohnarten"
        Me.grpKST.Text = "Kostenstellen"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Me.cmdAddKST
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSKST
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Me.cmdDelKST
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.cmdAddKST, Me.cmdDelKST})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 426)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(697, 22)
        Me.EvrovanBindingNavigator1.TabIndex = 5
        Me.EvrovanBindingNavigator1.Tag = "ZeitErfKonfLohnarten"
        '
        'cmdAddKST
        '
        Me.cmdAddKST.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdAddKST.Image = CType(resources.GetObject("cmdAddKST.Image"), System.Drawing.Image)
        Me.cmdAddKST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdAddKST.Name = "cmdAddKST"
        Me.cmdAddKST.Size = New System.Drawing.Size(23, 19)
        Me.cmdAddKST.EvrovanImageKey = "Plus"
        Me.cmdAddKST.Text = "EvrovanSmallToolStripButton1"
        Me.cmdAddKST.ToolTipText = "Neue Kostenstelle hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 19)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'cmdDelKST
        '
        Me.cmdDelKST.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.cmdDelKST.Image = CType(resources.GetObject("cmdDelKST.Image"), System.Drawing.Image)
        Me.cmdDelKST.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdDelKST.Name = "cmdDelKST"
        Me.cmdDelKST.Size = New System.Drawing.Size(23, 19)
        Me.cmdDelKST.EvrovanImageKey = "minus"
        Me.cmdDelKST.Text = "löschen"
        Me.cmdDelKST.ToolTipText = "Kostenstelle löschen"
        '
        'grdvKST
        '
        Me.grdvKST.AllowUserToAddRows = False
        Me.grdvKST.AllowUserToDeleteRows = False
        Me.grdvKST.AllowUserToResizeRows = False
        Me.grdvKST.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvKST.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdvKST.Location = New System.Drawing.Point(6, 19)
        Me.grdvKST.Name = "grdvKST"
        Me.grdvKST.RowHeadersVisible = False
        Me.grdvKST.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvKST.Size = New System.Drawing.Size(697, 404)
        Me.grdvKST.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvKST.EvrovanDGVEditColumns = Nothing
        Me.grdvKST.EvrovanDGVRegistryKey = ""
        Me.grdvKST.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvKST.TabIndex = 4
        Me.grdvKST.Tag = "ZeitErfKonfLohnarten"
        '
        'ZeitErfKonfKostenstellen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(733, 475)
        Me.Controls.Add(Me.grpKST)
        Me.Name = "ZeitErfKonfKostenstellen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfEinstellungen
        Me.Text = "ZeitErfKonfKostenstellen"
        Me.grpKST.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSKST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvKST, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpKST As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents cmdAddKST As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdDelKST As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents grdvKST As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents BSKST As System.Windows.Forms.BindingSource
End Class
