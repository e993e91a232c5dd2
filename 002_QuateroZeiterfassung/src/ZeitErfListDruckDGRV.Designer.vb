<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfListDruckDGRV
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ZeitErfListDruckDGRV))
        Dim EvrovanDataGridViewDefaultColumn1 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn2 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn3 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn4 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn5 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Dim EvrovanDataGridViewDefaultColumn6 As Quatero.Controls.EvrovanDataGridViewDefaultColumn = New Quatero.Controls.EvrovanDataGridViewDefaultColumn()
        Me.btnAllesLoesch = New System.Windows.Forms.Button()
        Me.btnAllesAusw = New System.Windows.Forms.Button()
        Me.btnEinsLoesch = New System.Windows.Forms.Button()
        Me.btnEinsAusw = New System.Windows.Forms.Button()
        Me.dgrvAuswahl = New Quatero.Controls.EvrovanDataGridView()
        Me.auNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.auName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgrvZurVerf = New Quatero.Controls.EvrovanDataGridView()
        Me.zaNummer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.zaName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.lblAuswMitarbeiter = New Quatero.Controls.evrovanLabel()
        Me.lblAuswStehMitarb = New Quatero.Controls.evrovanLabel()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        CType(Me.dgrvAuswahl,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.dgrvZurVerf,System.ComponentModel.ISupportInitialize).BeginInit
        Me.TableLayoutPanel1.SuspendLayout
        Me.SuspendLayout
        '
        'btnAllesLoesch
        '
        Me.btnAllesLoesch.Image = CType(resources.GetObject("btnAllesLoesch.Image"),System.Drawing.Image)
        Me.btnAllesLoesch.Location = New System.Drawing.Point(470, 182)
        Me.btnAllesLoesch.Name = "btnAllesLoesch"
        Me.btnAllesLoesch.Size = New System.Drawing.Size(26, 26)
        Me.btnAllesLoesch.TabIndex = 29
        Me.btnAllesLoesch.UseVisualStyleBackColor = true
        '
        'btnAllesAusw
        '
        Me.btnAllesAusw.Image = CType(resources.GetObject("btnAllesAusw.Image"),System.Drawing.Image)
        Me.btnAllesAusw.Location = New System.Drawing.Point(470, 150)
        Me.btnAllesAusw.Name = "btnAllesAusw"
        Me.btnAllesAusw.Size = New System.Drawing.Size(26, 26)
        Me.btnAllesAusw.TabIndex = 28
        Me.btnAllesAusw.UseVisualStyleBackColor = true
        '
        'btnEinsLoesch
        '
        Me.btnEinsLoesch.Image = CType(resources.GetObject("btnEinsLoesch.Image"),System.Drawing.Image)
        Me.btnEinsLoesch.Location = New System.Drawing.Point(470, 88)
        Me.btnEinsLoesch.Name = "btnEinsLoesch"
        Me.btnEinsLoesch.Size = New System.Drawing.Size(26, 26)
        Me.btnEinsLoesch.TabIndex = 27
        Me.btnEinsLoesch.UseVisualStyleBackColor = true
        '
        'btnEinsAusw
        '
        Me.btnEinsAusw.Image = CType(resources.GetObject("btnEinsAusw.Image"),System.Drawing.Image)
        Me.btnEinsAusw.Location = New System.Drawing.Point(470, 56)
        Me.btnEinsAusw.Name = "btnEinsAusw"
        Me.btnEinsAusw.Size = New System.Drawing.Size(26, 26)
        Me.btnEinsAusw.TabIndex = 26
        Me.btnEinsAusw.UseVisualStyleBackColor = true
        '
        'dgrvAuswahl
        '
        Me.dgrvAuswahl.AllowDrop = true
        Me.dgrvAuswahl.AllowUserToAddRows = false
        Me.dgrvAuswahl.AllowUserToDeleteRows = false
        Me.dgrvAuswahl.AllowUserToResizeColumns = false
        Me.dgrvAuswahl.AllowUserToResizeRows = false
        Me.dgrvAuswahl.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.auNummer, Me.auName})
        Me.dgrvAuswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrvAuswahl.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgrvAuswahl.Location = New System.Drawing.Point(502, 16)
        Me.dgrvAuswahl.Name = "dgrvAuswahl"
        Me.dgrvAuswahl.RowHeadersWidth = 20
        Me.TableLayoutPanel1.SetRowSpan(Me.dgrvAuswahl, 6)
        Me.dgrvAuswahl.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgrvAuswahl.Size = New System.Drawing.Size(462, 608)
        Me.dgrvAuswahl.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn1.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn1.Name = "Id"
        EvrovanDataGridViewDefaultColumn1.Visible = false
        EvrovanDataGridViewDefaultColumn2.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn2.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn3.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn3.Name = "Name"
        Me.dgrvAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn1)
        Me.dgrvAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn2)
        Me.dgrvAuswahl.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn3)
        Me.dgrvAuswahl.EvrovanDGVEditColumns = Nothing
        Me.dgrvAuswahl.EvrovanDGVFlackerfreiZeichnen = true
        Me.dgrvAuswahl.EvrovanDGVRegistryKey = ""
        Me.dgrvAuswahl.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.dgrvAuswahl.TabIndex = 25
        '
        'auNummer
        '
        Me.auNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.auNummer.HeaderText = "Nummer"
        Me.auNummer.Name = "auNummer"
        Me.auNummer.Width = 71
        '
        'auName
        '
        Me.auName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.auName.HeaderText = "Name"
        Me.auName.Name = "auName"
        '
        'dgrvZurVerf
        '
        Me.dgrvZurVerf.AllowDrop = true
        Me.dgrvZurVerf.AllowUserToAddRows = false
        Me.dgrvZurVerf.AllowUserToDeleteRows = false
        Me.dgrvZurVerf.AllowUserToResizeColumns = false
        Me.dgrvZurVerf.AllowUserToResizeRows = false
        Me.dgrvZurVerf.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.zaNummer, Me.zaName})
        Me.dgrvZurVerf.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgrvZurVerf.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.dgrvZurVerf.Location = New System.Drawing.Point(3, 16)
        Me.dgrvZurVerf.Name = "dgrvZurVerf"
        Me.dgrvZurVerf.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.dgrvZurVerf.RowHeadersWidth = 20
        Me.TableLayoutPanel1.SetRowSpan(Me.dgrvZurVerf, 6)
        Me.dgrvZurVerf.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgrvZurVerf.Size = New System.Drawing.Size(461, 608)
        Me.dgrvZurVerf.EvrovanDGVColsNotInvisible = Nothing
        EvrovanDataGridViewDefaultColumn4.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn4.Name = "ID"
        EvrovanDataGridViewDefaultColumn4.Visible = false
        EvrovanDataGridViewDefaultColumn5.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn5.Name = "Nummer"
        EvrovanDataGridViewDefaultColumn6.DisplayIndex = 0
        EvrovanDataGridViewDefaultColumn6.Name = "Name"
        Me.dgrvZurVerf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn4)
        Me.dgrvZurVerf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn5)
        Me.dgrvZurVerf.EvrovanDGVDefaultColumns.Add(EvrovanDataGridViewDefaultColumn6)
        Me.dgrvZurVerf.EvrovanDGVEditColumns = Nothing
        Me.dgrvZurVerf.EvrovanDGVFlackerfreiZeichnen = true
        Me.dgrvZurVerf.EvrovanDGVRegistryKey = ""
        Me.dgrvZurVerf.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveColWidthAndOrder
        Me.dgrvZurVerf.TabIndex = 24
        '
        'zaNummer
        '
        Me.zaNummer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.ColumnHeader
        Me.zaNummer.HeaderText = "Nummer"
        Me.zaNummer.Name = "zaNummer"
        Me.zaNummer.Width = 71
        '
        'zaName
        '
        Me.zaName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.zaName.HeaderText = "Name"
        Me.zaName.Name = "zaName"
        '
        'lblAuswMitarbeiter
        '
        Me.lblAuswMitarbeiter.AutoSize = true
        Me.lblAuswMitarbeiter.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblAuswMitarbeiter.Location = New System.Drawing.Point(502, 0)
        Me.lblAuswMitarbeiter.Name = "lblAuswMitarbeiter"
        Me.lblAuswMitarbeiter.Size = New System.Drawing.Size(142, 13)
        Me.lblAuswMitarbeiter.EvrovanWährungAnzeigen = false
        Me.lblAuswMitarbeiter.TabIndex = 23
        Me.lblAuswMitarbeiter.Text = "ausgewählte Mitarbeiter"
        '
        'lblAuswStehMitarb
        '
        Me.lblAuswStehMitarb.AutoSize = true
        Me.lblAuswStehMitarb.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.lblAuswStehMitarb.Location = New System.Drawing.Point(3, 0)
        Me.lblAuswStehMitarb.Name = "lblAuswStehMitarb"
        Me.lblAuswStehMitarb.Size = New System.Drawing.Size(195, 13)
        Me.lblAuswStehMitarb.EvrovanWährungAnzeigen = false
        Me.lblAuswStehMitarb.TabIndex = 22
        Me.lblAuswStehMitarb.Text = "zur Auswahl stehende Mitarbeiter"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Size = New System.Drawing.Size(887, 493)
        Me.ShapeContainer1.TabIndex = 13
        Me.ShapeContainer1.TabStop = false
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 3
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblAuswStehMitarb, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAllesLoesch, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.lblAuswMitarbeiter, 2, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.btnAllesAusw, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.dgrvAuswahl, 2, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEinsLoesch, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.dgrvZurVerf, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnEinsAusw, 1, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 7
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(967, 627)
        Me.TableLayoutPanel1.TabIndex = 30
        '
        'ZeitErfListDruckDGRV
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(967, 627)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.DoubleBuffered = true
        Me.Name = "ZeitErfListDruckDGRV"
        Me.EvrovanFormAutoBackColorEnabled = false
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfListDruckDGRV"
        CType(Me.dgrvAuswahl,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.dgrvZurVerf,System.ComponentModel.ISupportInitialize).EndInit
        Me.TableLayoutPanel1.ResumeLayout(false)
        Me.TableLayoutPanel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents lblAuswStehMitarb As Quatero.Controls.evrovanLabel
    Friend WithEvents lblAuswMitarbeiter As Quatero.Controls.evrovanLabel
    Friend WithEvents dgrvZurVerf As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents dgrvAuswahl As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnEinsAusw As System.Windows.Forms.Button
    Friend WithEvents btnEinsLoesch As System.Windows.Forms.Button
    Friend WithEvents btnAllesAusw As System.Windows.Forms.Button
    Friend WithEvents btnAllesLoesch As System.Windows.Forms.Button
    Friend WithEvents zaName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents zaNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents auName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents auNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
End Class
