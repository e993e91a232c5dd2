<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfKonfLohnarten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfKonfLohnarten))
        Me.grpBoxLohnartNr = New System.Windows.Forms.GroupBox()
        Me.EvrovanBindingNavigator1 = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.cmdAddKolonne = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.BSLohnartNr = New System.Windows.Forms.BindingSource(Me.components)
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel()
        Me.cmdDelKolonne = New Quatero.Controls.EvrovanSmallToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdStandardSetzen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.cmdZurücksetzen = New System.Windows.Forms.ToolStripButton()
        Me.grdvLohnartNr = New Quatero.Controls.EvrovanDataGridView()
        Me.grpBoxLohnartNr.SuspendLayout()
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanBindingNavigator1.SuspendLayout()
        CType(Me.BSLohnartNr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdvLohnartNr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpBoxLohnartNr
        '
        Me.grpBoxLohnartNr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpBoxLohnartNr.Controls.Add(Me.EvrovanBindingNavigator1)
        Me.grpBoxLohnartNr.Controls.Add(Me.grdvLohnartNr)
        Me.grpBoxLohnartNr.Location = New System.Drawing.Point(12, 12)
        Me.grpBoxLohnartNr.Name = "grpBoxLohnartNr"
        Me.grpBoxLohnartNr.Size = New System.Drawing.Size(554, 407)
        Me.grpBoxLohnartNr.TabIndex = 0
        Me.grpBoxLohnartNr.TabStop = False
        Me.grpBoxLohnartNr.Tag = "ZeitErfKonfLohnarten"
        Me.grpBoxLohnartNr.Text = "Lohnartnummer"
        '
        'EvrovanBindingNavigator1
        '
        Me.EvrovanBindingNavigator1.AddNewItem = Me.cmdAddKolonne
        Me.EvrovanBindingNavigator1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanBindingNavigator1.AutoSize = False
        Me.EvrovanBindingNavigator1.BindingSource = Me.BSLohnartNr
        Me.EvrovanBindingNavigator1.CountItem = Me.BindingNavigatorCountItem
        Me.EvrovanBindingNavigator1.CountItemFormat = "{0} Sätze"
        Me.EvrovanBindingNavigator1.DeleteItem = Me.cmdDelKolonne
        Me.EvrovanBindingNavigator1.Dock = System.Windows.Forms.DockStyle.None
        Me.EvrovanBindingNavigator1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.EvrovanBindingNavigator1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BindingNavigatorCountItem, Me.cmdAddKolonne, Me.cmdDelKolonne, Me.ToolStripSeparator1, Me.cmdStandardSetzen, Me.ToolStripSeparator2, Me.cmdZurücksetzen})
        Me.EvrovanBindingNavigator1.Location = New System.Drawing.Point(6, 382)
        Me.EvrovanBindingNavigator1.MoveFirstItem = Nothing
        Me.EvrovanBindingNavigator1.MoveLastItem = Nothing
        Me.EvrovanBindingNavigator1.MoveNextItem = Nothing
        Me.EvrovanBindingNavigator1.MovePreviousItem = Nothing
        Me.EvrovanBindingNavigator1.Name = "EvrovanBindingNavigator1"
        Me.EvrovanBindingNavigator1.PositionItem = Nothing
        Me.EvrovanBindingNavigator1.Size = New System.Drawing.Size(542, 22)
        Me.EvrovanBindingNavigator1.TabIndex = 5
        Me.EvrovanBindingNavigator1.Tag = "ZeitErfKonfLohnarten"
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
        Me.cmdAddKolonne.ToolTipText = "Neue Lohnart hinzufügen"
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(51, 19)
        Me.BindingNavigatorCountItem.Text = "{0} Sätze"
        Me.BindingNavigatorCountItem.ToolTipText = "Die Gesamtanzahl der Elemente."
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
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 22)
        '
        'cmdStandardSetzen
        '
        Me.cmdStandardSetzen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdStandardSetzen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdStandardSetzen.Name = "cmdStandardSetzen"
        Me.cmdStandardSetzen.Size = New System.Drawing.Size(186, 19)
        Me.cmdStandardSetzen.Text = "Standard Lohnarten übernehmen"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 22)
        '
        'cmdZurücksetzen
        '
        Me.cmdZurücksetzen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.cmdZurücksetzen.Image = CType(resources.GetObject("cmdZurücksetzen.Image"), System.Drawing.Image)
        Me.cmdZurücksetzen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.cmdZurücksetzen.Name = "cmdZurücksetzen"
        Me.cmdZurücksetzen.Size = New System.Drawing.Size(136, 19)
        Me.cmdZurücksetzen.Text = "Lohnarten zurücksetzen"
        '
        'grdvLohnartNr
        '
        Me.grdvLohnartNr.AllowUserToAddRows = False
        Me.grdvLohnartNr.AllowUserToDeleteRows = False
        Me.grdvLohnartNr.AllowUserToResizeRows = False
        Me.grdvLohnartNr.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdvLohnartNr.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnF2
        Me.grdvLohnartNr.Location = New System.Drawing.Point(6, 19)
        Me.grdvLohnartNr.Name = "grdvLohnartNr"
        Me.grdvLohnartNr.RowHeadersVisible = False
        Me.grdvLohnartNr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdvLohnartNr.Size = New System.Drawing.Size(542, 360)
        Me.grdvLohnartNr.EvrovanDGVColsNotInvisible = Nothing
        Me.grdvLohnartNr.EvrovanDGVEditColumns = Nothing
        Me.grdvLohnartNr.EvrovanDGVRegistryKey = ""
        Me.grdvLohnartNr.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdvLohnartNr.TabIndex = 4
        Me.grdvLohnartNr.Tag = "ZeitErfKonfLohnarten"
        '
        'ZeitErfKonfLohnarten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(578, 431)
        Me.Controls.Add(Me.grpBoxLohnartNr)
        Me.Name = "ZeitErfKonfLohnarten"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.Zeiterfassung
        Me.Text = "ZeitErfKonfLohnarten"
        Me.grpBoxLohnartNr.ResumeLayout(False)
        CType(Me.EvrovanBindingNavigator1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanBindingNavigator1.ResumeLayout(False)
        Me.EvrovanBindingNavigator1.PerformLayout()
        CType(Me.BSLohnartNr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdvLohnartNr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpBoxLohnartNr As System.Windows.Forms.GroupBox
    Friend WithEvents grdvLohnartNr As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents EvrovanBindingNavigator1 As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents BSLohnartNr As System.Windows.Forms.BindingSource
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdAddKolonne As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents cmdDelKolonne As Quatero.Controls.EvrovanSmallToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdStandardSetzen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdZurücksetzen As System.Windows.Forms.ToolStripButton
End Class
