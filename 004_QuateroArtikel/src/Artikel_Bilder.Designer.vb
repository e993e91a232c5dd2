<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Bilder
    Inherits Basis.Forms.EvrovanForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Artikel_Bilder))
        Me.grdBilder = New System.Windows.Forms.DataGridView()
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dateiname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BildTyp = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.HKZ = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Bestellnummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.picBild = New System.Windows.Forms.PictureBox()
        Me.BS_Bilder = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BildMinus = New Quatero.Controls.EvrovanButton()
        Me.BildPlus = New Quatero.Controls.EvrovanButton()
        CType(Me.grdBilder, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBild, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BS_Bilder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdBilder
        '
        Me.grdBilder.AllowUserToResizeRows = False
        Me.grdBilder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdBilder.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdBilder.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.grdBilder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdBilder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Dateiname, Me.BildTyp, Me.HKZ, Me.Bestellnummer})
        Me.grdBilder.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.grdBilder.Location = New System.Drawing.Point(3, 12)
        Me.grdBilder.MultiSelect = False
        Me.grdBilder.Name = "grdBilder"
        Me.grdBilder.Size = New System.Drawing.Size(374, 84)
        Me.grdBilder.TabIndex = 2
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'Dateiname
        '
        Me.Dateiname.DataPropertyName = "Dateiname"
        Me.Dateiname.HeaderText = "Dateiname"
        Me.Dateiname.Name = "Dateiname"
        '
        'BildTyp
        '
        Me.BildTyp.DataPropertyName = "BildTyp"
        Me.BildTyp.HeaderText = "Bildtyp"
        Me.BildTyp.Name = "BildTyp"
        '
        'HKZ
        '
        Me.HKZ.DataPropertyName = "hkz"
        Me.HKZ.HeaderText = "HKZ"
        Me.HKZ.Name = "HKZ"
        Me.HKZ.Visible = False
        '
        'Bestellnummer
        '
        Me.Bestellnummer.DataPropertyName = "BestellNummer"
        Me.Bestellnummer.HeaderText = "BestellNummer"
        Me.Bestellnummer.Name = "Bestellnummer"
        Me.Bestellnummer.Visible = False
        '
        'picBild
        '
        Me.picBild.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picBild.BackColor = System.Drawing.Color.Transparent
        Me.picBild.Location = New System.Drawing.Point(3, 102)
        Me.picBild.Name = "picBild"
        Me.picBild.Size = New System.Drawing.Size(372, 155)
        Me.picBild.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picBild.TabIndex = 3
        Me.picBild.TabStop = False
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "ID"
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Dateiname"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Dateiname"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        Me.DataGridViewTextBoxColumn2.Width = 150
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "hkz"
        Me.DataGridViewTextBoxColumn3.HeaderText = "HKZ"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        Me.DataGridViewTextBoxColumn3.Visible = False
        Me.DataGridViewTextBoxColumn3.Width = 5
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "BestellNummer"
        Me.DataGridViewTextBoxColumn4.HeaderText = "BestellNummer"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.Visible = False
        Me.DataGridViewTextBoxColumn4.Width = 5
        '
        'BildMinus
        '
        Me.BildMinus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BildMinus.Image = CType(resources.GetObject("BildMinus.Image"), System.Drawing.Image)
        Me.BildMinus.Location = New System.Drawing.Point(31, 263)
        Me.BildMinus.Name = "BildMinus"
        Me.BildMinus.Size = New System.Drawing.Size(26, 24)
        Me.BildMinus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.BildMinus.EvrovanClickOnEnter = False
        Me.BildMinus.EvrovanImageKey = "Minus"
        Me.BildMinus.TabIndex = 28
        Me.BildMinus.UseVisualStyleBackColor = True
        '
        'BildPlus
        '
        Me.BildPlus.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.BildPlus.Image = CType(resources.GetObject("BildPlus.Image"), System.Drawing.Image)
        Me.BildPlus.Location = New System.Drawing.Point(4, 263)
        Me.BildPlus.Name = "BildPlus"
        Me.BildPlus.Size = New System.Drawing.Size(26, 24)
        Me.BildPlus.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.BildPlus.EvrovanClickOnEnter = False
        Me.BildPlus.EvrovanImageKey = "Plus"
        Me.BildPlus.TabIndex = 27
        Me.BildPlus.UseVisualStyleBackColor = True
        '
        'Artikel_Bilder
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(378, 301)
        Me.Controls.Add(Me.BildMinus)
        Me.Controls.Add(Me.BildPlus)
        Me.Controls.Add(Me.picBild)
        Me.Controls.Add(Me.grdBilder)
        Me.Name = "Artikel_Bilder"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        CType(Me.grdBilder, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBild, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BS_Bilder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdBilder As System.Windows.Forms.DataGridView
    Friend WithEvents picBild As System.Windows.Forms.PictureBox
    Friend WithEvents BS_Bilder As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BildMinus As Quatero.Controls.EvrovanButton
    Friend WithEvents BildPlus As Quatero.Controls.EvrovanButton
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dateiname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BildTyp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents HKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Bestellnummer As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
