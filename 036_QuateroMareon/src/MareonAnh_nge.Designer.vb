<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MareonAnhänge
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MareonAnhänge))
        Me.grdDokumente = New Quatero.Controls.EvrovanDataGridView
        Me.btnDownload = New Quatero.Controls.EvrovanButton
        Me.btnSchließen = New Quatero.Controls.EvrovanButton
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
        Me.bsDokumente = New System.Windows.Forms.BindingSource(Me.components)
        Me.grpDokumente = New Quatero.Controls.EvrovanGroupBox
        Me.btnDownloadPfadÖffnen = New Quatero.Controls.EvrovanButton
        Me.btnEinstellungen = New Quatero.Controls.EvrovanButton
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.txtZielPfad = New Quatero.Controls.EvrovanTextBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.grdDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bsDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDokumente.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdDokumente
        '
        Me.grdDokumente.AllowUserToAddRows = False
        Me.grdDokumente.AllowUserToDeleteRows = False
        Me.grdDokumente.AllowUserToResizeRows = False
        Me.grdDokumente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdDokumente.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grdDokumente.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.grdDokumente.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.grdDokumente.Location = New System.Drawing.Point(6, 19)
        Me.grdDokumente.Name = "grdDokumente"
        Me.grdDokumente.RowHeadersVisible = False
        Me.grdDokumente.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdDokumente.ShowCellToolTips = False
        Me.grdDokumente.Size = New System.Drawing.Size(540, 159)
        Me.grdDokumente.EvrovanDGVColsNotInvisible = Nothing
        Me.grdDokumente.EvrovanDGVEditColumns = Nothing
        Me.grdDokumente.EvrovanDGVRegistryKey = ""
        Me.grdDokumente.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdDokumente.EvrovanDGVShowColumnsMenue = False
        Me.grdDokumente.EvrovanDGVStyle = True
        Me.grdDokumente.TabIndex = 0
        '
        'btnDownload
        '
        Me.btnDownload.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDownload.Location = New System.Drawing.Point(438, 184)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(108, 25)
        Me.btnDownload.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnDownload.EvrovanClickOnEnter = False
        Me.btnDownload.EvrovanImageKey = Nothing
        Me.btnDownload.TabIndex = 1
        Me.btnDownload.Text = "Downloaden"
        Me.btnDownload.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'btnSchließen
        '
        Me.btnSchließen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSchließen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSchließen.Location = New System.Drawing.Point(450, 235)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(108, 25)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSchließen.EvrovanClickOnEnter = False
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 2
        Me.btnSchließen.Text = "Schließen"
        Me.btnSchließen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnSchließen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(12, 236)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(108, 24)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 3
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'grpDokumente
        '
        Me.grpDokumente.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpDokumente.Controls.Add(Me.btnDownloadPfadÖffnen)
        Me.grpDokumente.Controls.Add(Me.btnEinstellungen)
        Me.grpDokumente.Controls.Add(Me.EvrovanLabel1)
        Me.grpDokumente.Controls.Add(Me.txtZielPfad)
        Me.grpDokumente.Controls.Add(Me.grdDokumente)
        Me.grpDokumente.Controls.Add(Me.btnDownload)
        Me.grpDokumente.Location = New System.Drawing.Point(12, 12)
        Me.grpDokumente.Name = "grpDokumente"
        Me.grpDokumente.Size = New System.Drawing.Size(552, 217)
        Me.grpDokumente.TabIndex = 4
        Me.grpDokumente.TabStop = False
        Me.grpDokumente.Text = "Auftragsdokumente"
        '
        'btnDownloadPfadÖffnen
        '
        Me.btnDownloadPfadÖffnen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDownloadPfadÖffnen.Image = CType(resources.GetObject("btnDownloadPfadÖffnen.Image"), System.Drawing.Image)
        Me.btnDownloadPfadÖffnen.Location = New System.Drawing.Point(376, 184)
        Me.btnDownloadPfadÖffnen.Name = "btnDownloadPfadÖffnen"
        Me.btnDownloadPfadÖffnen.Size = New System.Drawing.Size(26, 24)
        Me.btnDownloadPfadÖffnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnDownloadPfadÖffnen.EvrovanClickOnEnter = False
        Me.btnDownloadPfadÖffnen.EvrovanImageKey = "OpenFolder"
        Me.btnDownloadPfadÖffnen.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnDownloadPfadÖffnen, "Pfad öffnen")
        Me.btnDownloadPfadÖffnen.UseVisualStyleBackColor = True
        '
        'btnEinstellungen
        '
        Me.btnEinstellungen.AccessibleDescription = ""
        Me.btnEinstellungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEinstellungen.Image = CType(resources.GetObject("btnEinstellungen.Image"), System.Drawing.Image)
        Me.btnEinstellungen.Location = New System.Drawing.Point(402, 184)
        Me.btnEinstellungen.Name = "btnEinstellungen"
        Me.btnEinstellungen.Size = New System.Drawing.Size(26, 24)
        Me.btnEinstellungen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnEinstellungen.EvrovanClickOnEnter = False
        Me.btnEinstellungen.EvrovanImageKey = "Einstellungen"
        Me.btnEinstellungen.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.btnEinstellungen, "Einstellungen öffnen")
        Me.btnEinstellungen.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 188)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel1.TabIndex = 5
        Me.EvrovanLabel1.Text = "Downloadpfad"
        '
        'txtZielPfad
        '
        Me.txtZielPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZielPfad.Location = New System.Drawing.Point(87, 185)
        Me.txtZielPfad.Name = "txtZielPfad"
        Me.txtZielPfad.ReadOnly = True
        Me.txtZielPfad.Size = New System.Drawing.Size(283, 20)
        Me.txtZielPfad.EvrovanDataBoundProzentBox = False
        Me.txtZielPfad.EvrovanFormatEnabled = False
        Me.txtZielPfad.EvrovanFormatString = "#,##0.00"
        Me.txtZielPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZielPfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZielPfad.TabIndex = 2
        '
        'MareonAnhänge
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(576, 272)
        Me.Controls.Add(Me.grpDokumente)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSchließen)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(592, 310)
        Me.Name = "MareonAnhänge"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Mareon Anhangdokumente"
        CType(Me.grdDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bsDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDokumente.ResumeLayout(False)
        Me.grpDokumente.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdDokumente As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnDownload As Quatero.Controls.EvrovanButton
    Friend WithEvents btnSchließen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents bsDokumente As System.Windows.Forms.BindingSource
    Friend WithEvents grpDokumente As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents txtZielPfad As Quatero.Controls.EvrovanTextBox
    Friend WithEvents btnEinstellungen As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnDownloadPfadÖffnen As Quatero.Controls.EvrovanButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
