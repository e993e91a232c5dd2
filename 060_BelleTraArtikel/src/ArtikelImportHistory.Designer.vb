<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelImportHistory
    Inherits System.Windows.Forms.Form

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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.cmd_Löschen = New System.Windows.Forms.Button()
        Me.cmdAlleAnzeigen = New System.Windows.Forms.Button()
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView()
        Me.Artikelident = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Matchcode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bestand = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.grdArtikel,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'cmd_Löschen
        '
        Me.cmd_Löschen.BackColor = System.Drawing.Color.White
        Me.cmd_Löschen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmd_Löschen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmd_Löschen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Löschen.Location = New System.Drawing.Point(262, 304)
        Me.cmd_Löschen.Name = "cmd_Löschen"
        Me.cmd_Löschen.Size = New System.Drawing.Size(220, 22)
        Me.cmd_Löschen.TabIndex = 1
        Me.cmd_Löschen.Text = "Liste leeren"
        Me.cmd_Löschen.UseVisualStyleBackColor = false
        '
        'cmdAlleAnzeigen
        '
        Me.cmdAlleAnzeigen.BackColor = System.Drawing.Color.White
        Me.cmdAlleAnzeigen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdAlleAnzeigen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdAlleAnzeigen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdAlleAnzeigen.Location = New System.Drawing.Point(0, 304)
        Me.cmdAlleAnzeigen.Name = "cmdAlleAnzeigen"
        Me.cmdAlleAnzeigen.Size = New System.Drawing.Size(220, 22)
        Me.cmdAlleAnzeigen.TabIndex = 2
        Me.cmdAlleAnzeigen.Text = "Alle anzeigen"
        Me.cmdAlleAnzeigen.UseVisualStyleBackColor = false
        '
        'grdArtikel
        '
        Me.grdArtikel.AllowUserToDeleteRows = false
        Me.grdArtikel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
            Or System.Windows.Forms.AnchorStyles.Left)  _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdArtikel.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Artikelident, Me.ISBN, Me.Matchcode, Me.VK, Me.Bestand})
        Me.grdArtikel.GridColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.grdArtikel.Location = New System.Drawing.Point(0, 0)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.ReadOnly = true
        Me.grdArtikel.RowHeadersVisible = false
        Me.grdArtikel.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdArtikel.Size = New System.Drawing.Size(482, 297)
        Me.grdArtikel.TabIndex = 0
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = ""
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        '
        'Artikelident
        '
        Me.Artikelident.DataPropertyName = "Artikelident"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Artikelident.DefaultCellStyle = DataGridViewCellStyle1
        Me.Artikelident.HeaderText = "Artikelident"
        Me.Artikelident.Name = "Artikelident"
        Me.Artikelident.ReadOnly = true
        Me.Artikelident.Visible = false
        '
        'ISBN
        '
        Me.ISBN.DataPropertyName = "ISBN"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.ISBN.DefaultCellStyle = DataGridViewCellStyle4
        Me.ISBN.FillWeight = 20!
        Me.ISBN.HeaderText = "ISBN"
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = true
        '
        'Matchcode
        '
        Me.Matchcode.DataPropertyName = "Matchcode"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Matchcode.DefaultCellStyle = DataGridViewCellStyle5
        Me.Matchcode.FillWeight = 50!
        Me.Matchcode.HeaderText = "Matchcode"
        Me.Matchcode.Name = "Matchcode"
        Me.Matchcode.ReadOnly = true
        '
        'VK
        '
        Me.VK.DataPropertyName = "VK"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.VK.DefaultCellStyle = DataGridViewCellStyle3
        Me.VK.FillWeight = 15!
        Me.VK.HeaderText = "VK"
        Me.VK.Name = "VK"
        Me.VK.ReadOnly = true
        '
        'Bestand
        '
        Me.Bestand.DataPropertyName = "Bestand"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(221, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(222, Byte), Integer))
        Me.Bestand.DefaultCellStyle = DataGridViewCellStyle2
        Me.Bestand.FillWeight = 15!
        Me.Bestand.HeaderText = "Bestand"
        Me.Bestand.Name = "Bestand"
        Me.Bestand.ReadOnly = true
        '
        'ArtikelImportHistory
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(482, 326)
        Me.Controls.Add(Me.cmdAlleAnzeigen)
        Me.Controls.Add(Me.cmd_Löschen)
        Me.Controls.Add(Me.grdArtikel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = true
        Me.Name = "ArtikelImportHistory"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Letzte Importierte Artikel"
        CType(Me.grdArtikel,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents cmd_Löschen As System.Windows.Forms.Button
    Friend WithEvents cmdAlleAnzeigen As System.Windows.Forms.Button
    Friend WithEvents Artikelident As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Matchcode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestand As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
