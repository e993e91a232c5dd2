Imports Quatero.Controls

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lager_Konsistenz
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lager_Konsistenz))
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.Lagernummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lagerartikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.HKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BestellNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Lagerbestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnReorg = New Quatero.Controls.EvrovanButton()
        Me.btnLöschen = New Quatero.Controls.EvrovanButton()
        Me.btnDoppelteAnzeigen = New Quatero.Controls.EvrovanButton()
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Lagernummer, Me.Lagerartikelident, Me.HKZ, Me.BestellNr, Me.Lagerbestand})
        Me.grdArtikel.Location = New System.Drawing.Point(10, 4)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.Size = New System.Drawing.Size(475, 352)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = ""
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidth
        Me.grdArtikel.TabIndex = 0
        '
        'Lagernummer
        '
        Me.Lagernummer.DataPropertyName = "Lagernummer"
        Me.Lagernummer.HeaderText = "Lager"
        Me.Lagernummer.Name = "Lagernummer"
        Me.Lagernummer.Width = 50
        '
        'Lagerartikelident
        '
        Me.Lagerartikelident.DataPropertyName = "Lagerartikelident"
        Me.Lagerartikelident.HeaderText = "Lagerartikelident"
        Me.Lagerartikelident.Name = "Lagerartikelident"
        '
        'HKZ
        '
        Me.HKZ.DataPropertyName = "HKZ"
        Me.HKZ.HeaderText = "HKZ"
        Me.HKZ.Name = "HKZ"
        Me.HKZ.Width = 75
        '
        'BestellNr
        '
        Me.BestellNr.DataPropertyName = "Bestellnr"
        Me.BestellNr.HeaderText = "Bestellnummer"
        Me.BestellNr.Name = "BestellNr"
        Me.BestellNr.Width = 125
        '
        'Lagerbestand
        '
        Me.Lagerbestand.DataPropertyName = "Lagerbestand"
        Me.Lagerbestand.HeaderText = "Lagerbestand"
        Me.Lagerbestand.Name = "Lagerbestand"
        '
        'btnReorg
        '
        Me.btnReorg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReorg.Image = CType(resources.GetObject("btnReorg.Image"), System.Drawing.Image)
        Me.btnReorg.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReorg.Location = New System.Drawing.Point(244, 362)
        Me.btnReorg.Name = "btnReorg"
        Me.btnReorg.Size = New System.Drawing.Size(105, 32)
        Me.btnReorg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnReorg.EvrovanClickOnEnter = False
        Me.btnReorg.EvrovanImageKey = "Refresh"
        Me.btnReorg.TabIndex = 1
        Me.btnReorg.Text = "Reorg"
        Me.btnReorg.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnReorg.UseVisualStyleBackColor = True
        '
        'btnLöschen
        '
        Me.btnLöschen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLöschen.Image = CType(resources.GetObject("btnLöschen.Image"), System.Drawing.Image)
        Me.btnLöschen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnLöschen.Location = New System.Drawing.Point(380, 362)
        Me.btnLöschen.Name = "btnLöschen"
        Me.btnLöschen.Size = New System.Drawing.Size(105, 32)
        Me.btnLöschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnLöschen.EvrovanClickOnEnter = False
        Me.btnLöschen.EvrovanImageKey = "Minus"
        Me.btnLöschen.TabIndex = 2
        Me.btnLöschen.Text = "Löschen"
        Me.btnLöschen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnLöschen.UseVisualStyleBackColor = True
        '
        'btnDoppelteAnzeigen
        '
        Me.btnDoppelteAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDoppelteAnzeigen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDoppelteAnzeigen.Location = New System.Drawing.Point(133, 362)
        Me.btnDoppelteAnzeigen.Name = "btnDoppelteAnzeigen"
        Me.btnDoppelteAnzeigen.Size = New System.Drawing.Size(105, 32)
        Me.btnDoppelteAnzeigen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDoppelteAnzeigen.EvrovanClickOnEnter = False
        Me.btnDoppelteAnzeigen.EvrovanImageKey = ""
        Me.btnDoppelteAnzeigen.TabIndex = 3
        Me.btnDoppelteAnzeigen.Text = "Doppelte Artikel"
        Me.btnDoppelteAnzeigen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDoppelteAnzeigen.UseVisualStyleBackColor = True
        '
        'Lager_Konsistenz
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(496, 413)
        Me.Controls.Add(Me.btnDoppelteAnzeigen)
        Me.Controls.Add(Me.btnLöschen)
        Me.Controls.Add(Me.btnReorg)
        Me.Controls.Add(Me.grdArtikel)
        Me.Name = "Lager_Konsistenz"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Konisitenzcheck"
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdArtikel As EvrovanDataGridView
    Friend WithEvents Lagernummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lagerartikelident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BestellNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lagerbestand As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnReorg As Quatero.Controls.EvrovanButton
    Friend WithEvents btnLöschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDoppelteAnzeigen As Quatero.Controls.EvrovanButton
End Class
