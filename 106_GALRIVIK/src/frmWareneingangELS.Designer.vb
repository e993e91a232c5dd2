<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareneingangELS
    Inherits System.Windows.Forms.Form

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareneingangELS))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grdELS = New System.Windows.Forms.DataGridView()
        Me.Nummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Verzeichnis = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Dateiname = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Datum = New Quatero.Controls.evrovanDataGridDatumAnzeige()
        Me.verarbeiten = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.grdELSPositionen = New System.Windows.Forms.DataGridView()
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ISBN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Menge = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.MWST = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.EK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.VK = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Rabatt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txt_ELSPath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmd_BrowsePath = New System.Windows.Forms.Button()
        Me.cmd_ELSAbholen = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.cmb_ELSFilter = New System.Windows.Forms.ComboBox()
        Me.lbl_Filter = New System.Windows.Forms.Label()
        Me.cmb_Barsortiment = New System.Windows.Forms.ComboBox()
        Me.lbl_Barsortiment = New System.Windows.Forms.Label()
        CType(Me.grdELS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grdELSPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(9, 92)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(241, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Verfügbare elektronische Lieferscheine"
        '
        'grdELS
        '
        Me.grdELS.AllowUserToAddRows = False
        Me.grdELS.AllowUserToDeleteRows = False
        Me.grdELS.AllowUserToOrderColumns = True
        Me.grdELS.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdELS.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdELS.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdELS.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdELS.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Nummer, Me.Verzeichnis, Me.Dateiname, Me.Datum, Me.verarbeiten})
        Me.grdELS.Location = New System.Drawing.Point(12, 111)
        Me.grdELS.Name = "grdELS"
        Me.grdELS.RowHeadersVisible = False
        Me.grdELS.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdELS.Size = New System.Drawing.Size(750, 114)
        Me.grdELS.TabIndex = 2
        '
        'Nummer
        '
        Me.Nummer.HeaderText = "Nummer"
        Me.Nummer.Name = "Nummer"
        Me.Nummer.Visible = False
        '
        'Verzeichnis
        '
        Me.Verzeichnis.FillWeight = 200.0!
        Me.Verzeichnis.HeaderText = "Verzeichnis"
        Me.Verzeichnis.MinimumWidth = 200
        Me.Verzeichnis.Name = "Verzeichnis"
        Me.Verzeichnis.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'Dateiname
        '
        Me.Dateiname.HeaderText = "Dateiname"
        Me.Dateiname.MinimumWidth = 100
        Me.Dateiname.Name = "Dateiname"
        '
        'Datum
        '
        Me.Datum.FillWeight = 60.0!
        Me.Datum.HeaderText = "Datum"
        Me.Datum.MinimumWidth = 100
        Me.Datum.Name = "Datum"
        Me.Datum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Datum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'verarbeiten
        '
        Me.verarbeiten.HeaderText = "verarbeiten"
        Me.verarbeiten.Name = "verarbeiten"
        Me.verarbeiten.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.verarbeiten.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        '
        'grdELSPositionen
        '
        Me.grdELSPositionen.AllowUserToAddRows = False
        Me.grdELSPositionen.AllowUserToDeleteRows = False
        Me.grdELSPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdELSPositionen.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdELSPositionen.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(237, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.grdELSPositionen.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdELSPositionen.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNr, Me.ISBN, Me.Menge, Me.MWST, Me.EK, Me.VK, Me.Rabatt})
        Me.grdELSPositionen.Location = New System.Drawing.Point(12, 231)
        Me.grdELSPositionen.Name = "grdELSPositionen"
        Me.grdELSPositionen.ReadOnly = True
        Me.grdELSPositionen.RowHeadersVisible = False
        Me.grdELSPositionen.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdELSPositionen.Size = New System.Drawing.Size(750, 226)
        Me.grdELSPositionen.TabIndex = 3
        '
        'LfdNr
        '
        Me.LfdNr.FillWeight = 30.0!
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.MinimumWidth = 30
        Me.LfdNr.Name = "LfdNr"
        Me.LfdNr.ReadOnly = True
        '
        'ISBN
        '
        Me.ISBN.FillWeight = 80.0!
        Me.ISBN.HeaderText = "ISBN"
        Me.ISBN.MinimumWidth = 80
        Me.ISBN.Name = "ISBN"
        Me.ISBN.ReadOnly = True
        '
        'Menge
        '
        Me.Menge.FillWeight = 60.0!
        Me.Menge.HeaderText = "Menge"
        Me.Menge.MinimumWidth = 60
        Me.Menge.Name = "Menge"
        Me.Menge.ReadOnly = True
        '
        'MWST
        '
        Me.MWST.FillWeight = 60.0!
        Me.MWST.HeaderText = "MWST"
        Me.MWST.MinimumWidth = 60
        Me.MWST.Name = "MWST"
        Me.MWST.ReadOnly = True
        '
        'EK
        '
        Me.EK.FillWeight = 60.0!
        Me.EK.HeaderText = "EK"
        Me.EK.MinimumWidth = 60
        Me.EK.Name = "EK"
        Me.EK.ReadOnly = True
        '
        'VK
        '
        Me.VK.FillWeight = 60.0!
        Me.VK.HeaderText = "VK"
        Me.VK.MinimumWidth = 60
        Me.VK.Name = "VK"
        Me.VK.ReadOnly = True
        '
        'Rabatt
        '
        Me.Rabatt.FillWeight = 60.0!
        Me.Rabatt.HeaderText = "Rabatt"
        Me.Rabatt.MinimumWidth = 60
        Me.Rabatt.Name = "Rabatt"
        Me.Rabatt.ReadOnly = True
        '
        'txt_ELSPath
        '
        Me.txt_ELSPath.Enabled = False
        Me.txt_ELSPath.Location = New System.Drawing.Point(101, 9)
        Me.txt_ELSPath.Name = "txt_ELSPath"
        Me.txt_ELSPath.Size = New System.Drawing.Size(234, 20)
        Me.txt_ELSPath.TabIndex = 5
        Me.txt_ELSPath.Text = "C:\TEMP\"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(36, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Pfad"
        '
        'cmd_BrowsePath
        '
        Me.cmd_BrowsePath.Location = New System.Drawing.Point(335, 8)
        Me.cmd_BrowsePath.Name = "cmd_BrowsePath"
        Me.cmd_BrowsePath.Size = New System.Drawing.Size(26, 21)
        Me.cmd_BrowsePath.TabIndex = 7
        Me.cmd_BrowsePath.Text = "..."
        Me.cmd_BrowsePath.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.cmd_BrowsePath.UseVisualStyleBackColor = True
        '
        'cmd_ELSAbholen
        '
        Me.cmd_ELSAbholen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_ELSAbholen.Location = New System.Drawing.Point(260, 35)
        Me.cmd_ELSAbholen.Name = "cmd_ELSAbholen"
        Me.cmd_ELSAbholen.Size = New System.Drawing.Size(101, 48)
        Me.cmd_ELSAbholen.TabIndex = 7
        Me.cmd_ELSAbholen.Text = "ELS abrufen"
        Me.cmd_ELSAbholen.UseVisualStyleBackColor = True
        '
        'cmb_ELSFilter
        '
        Me.cmb_ELSFilter.FormattingEnabled = True
        Me.cmb_ELSFilter.Items.AddRange(New Object() {"*.ELS|*.BWS|R_*|*.BWA", "*.ELS", "*.BWS", "R_*", "*.BWA", "*.*"})
        Me.cmb_ELSFilter.Location = New System.Drawing.Point(101, 62)
        Me.cmb_ELSFilter.Name = "cmb_ELSFilter"
        Me.cmb_ELSFilter.Size = New System.Drawing.Size(149, 21)
        Me.cmb_ELSFilter.TabIndex = 8
        '
        'lbl_Filter
        '
        Me.lbl_Filter.AutoSize = True
        Me.lbl_Filter.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Filter.Location = New System.Drawing.Point(12, 63)
        Me.lbl_Filter.Name = "lbl_Filter"
        Me.lbl_Filter.Size = New System.Drawing.Size(37, 16)
        Me.lbl_Filter.TabIndex = 9
        Me.lbl_Filter.Text = "Filter"
        '
        'cmb_Barsortiment
        '
        Me.cmb_Barsortiment.FormattingEnabled = True
        Me.cmb_Barsortiment.Items.AddRange(New Object() {"Könemann", "Bratavan", "Umbreit", "KNV"})
        Me.cmb_Barsortiment.Location = New System.Drawing.Point(101, 35)
        Me.cmb_Barsortiment.Name = "cmb_Barsortiment"
        Me.cmb_Barsortiment.Size = New System.Drawing.Size(149, 21)
        Me.cmb_Barsortiment.TabIndex = 10
        '
        'lbl_Barsortiment
        '
        Me.lbl_Barsortiment.AutoSize = True
        Me.lbl_Barsortiment.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Barsortiment.Location = New System.Drawing.Point(12, 36)
        Me.lbl_Barsortiment.Name = "lbl_Barsortiment"
        Me.lbl_Barsortiment.Size = New System.Drawing.Size(83, 16)
        Me.lbl_Barsortiment.TabIndex = 11
        Me.lbl_Barsortiment.Text = "Barsortiment"
        '
        'frmWareneingangELS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(774, 469)
        Me.Controls.Add(Me.lbl_Barsortiment)
        Me.Controls.Add(Me.cmb_Barsortiment)
        Me.Controls.Add(Me.lbl_Filter)
        Me.Controls.Add(Me.cmb_ELSFilter)
        Me.Controls.Add(Me.cmd_ELSAbholen)
        Me.Controls.Add(Me.cmd_BrowsePath)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_ELSPath)
        Me.Controls.Add(Me.grdELSPositionen)
        Me.Controls.Add(Me.grdELS)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWareneingangELS"
        Me.Text = "Elektronische Lieferscheine verarbeiten"
        CType(Me.grdELS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grdELSPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents grdELS As System.Windows.Forms.DataGridView
    Friend WithEvents grdELSPositionen As System.Windows.Forms.DataGridView
    Friend WithEvents txt_ELSPath As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_BrowsePath As System.Windows.Forms.Button
    Friend WithEvents cmd_ELSAbholen As System.Windows.Forms.Button
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents cmb_ELSFilter As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Filter As System.Windows.Forms.Label
    Friend WithEvents cmb_Barsortiment As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Barsortiment As System.Windows.Forms.Label
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ISBN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Menge As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents MWST As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VK As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Rabatt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Nummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Verzeichnis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Dateiname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Datum As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents verarbeiten As System.Windows.Forms.DataGridViewButtonColumn
End Class
