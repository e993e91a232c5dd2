<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_Umsätze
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
        Me.components = New System.ComponentModel.Container
        Me.label1 = New System.Windows.Forms.Label
        Me.grdUmsätze = New Quatero.Controls.EvrovanDataGridView
        Me.bNavPositionen = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.lbl_GesamtBetragValue = New System.Windows.Forms.ToolStripLabel
        Me.lblGesamtBetrag = New System.Windows.Forms.ToolStripLabel
        Me.lbl_ISBN = New System.Windows.Forms.Label
        Me.lbl_Artikelident = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmb_Umsatz = New System.Windows.Forms.ComboBox
        Me.cmd_LoadData = New System.Windows.Forms.Button
        Me.bsUmsätze = New System.Windows.Forms.BindingSource(Me.components)
        CType(Me.grdUmsätze, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavPositionen.SuspendLayout()
        CType(Me.bsUmsätze, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'label1
        '
        Me.label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.label1.Location = New System.Drawing.Point(12, 18)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(142, 16)
        Me.label1.TabIndex = 1
        Me.label1.Text = "ISBN des Artikels.........."
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grdUmsätze
        '
        Me.grdUmsätze.AllowUserToAddRows = False
        Me.grdUmsätze.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdUmsätze.Location = New System.Drawing.Point(12, 76)
        Me.grdUmsätze.Name = "grdUmsätze"
        Me.grdUmsätze.ReadOnly = True
        Me.grdUmsätze.RowHeadersVisible = False
        Me.grdUmsätze.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdUmsätze.Size = New System.Drawing.Size(684, 270)
        Me.grdUmsätze.EvrovanDGVColsNotInvisible = Nothing
        Me.grdUmsätze.EvrovanDGVEditColumns = Nothing
        Me.grdUmsätze.EvrovanDGVRegistryKey = "ADR_Details_Rg_PosDaten"
        Me.grdUmsätze.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdUmsätze.TabIndex = 34
        '
        'bNavPositionen
        '
        Me.bNavPositionen.AddNewItem = Nothing
        Me.bNavPositionen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavPositionen.AutoSize = False
        Me.bNavPositionen.CountItem = Me.ToolStripLabel1
        Me.bNavPositionen.CountItemFormat = "{0} Sätze"
        Me.bNavPositionen.DeleteItem = Nothing
        Me.bNavPositionen.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavPositionen.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavPositionen.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1, Me.lbl_GesamtBetragValue, Me.lblGesamtBetrag})
        Me.bNavPositionen.Location = New System.Drawing.Point(12, 347)
        Me.bNavPositionen.MoveFirstItem = Nothing
        Me.bNavPositionen.MoveLastItem = Nothing
        Me.bNavPositionen.MoveNextItem = Nothing
        Me.bNavPositionen.MovePreviousItem = Nothing
        Me.bNavPositionen.Name = "bNavPositionen"
        Me.bNavPositionen.PositionItem = Nothing
        Me.bNavPositionen.Size = New System.Drawing.Size(684, 25)
        Me.bNavPositionen.TabIndex = 33
        Me.bNavPositionen.Text = "Terminarten"
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(58, 22)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'lbl_GesamtBetragValue
        '
        Me.lbl_GesamtBetragValue.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lbl_GesamtBetragValue.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_GesamtBetragValue.Name = "lbl_GesamtBetragValue"
        Me.lbl_GesamtBetragValue.Size = New System.Drawing.Size(32, 22)
        Me.lbl_GesamtBetragValue.Text = "0,00"
        '
        'lblGesamtBetrag
        '
        Me.lblGesamtBetrag.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.lblGesamtBetrag.Font = New System.Drawing.Font("Segoe UI", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGesamtBetrag.Name = "lblGesamtBetrag"
        Me.lblGesamtBetrag.Size = New System.Drawing.Size(55, 22)
        Me.lblGesamtBetrag.Text = "Gesamt:"
        '
        'lbl_ISBN
        '
        Me.lbl_ISBN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ISBN.Location = New System.Drawing.Point(142, 18)
        Me.lbl_ISBN.Name = "lbl_ISBN"
        Me.lbl_ISBN.Size = New System.Drawing.Size(361, 16)
        Me.lbl_ISBN.TabIndex = 35
        Me.lbl_ISBN.Text = "ISBN"
        Me.lbl_ISBN.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl_Artikelident
        '
        Me.lbl_Artikelident.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Artikelident.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Artikelident.Location = New System.Drawing.Point(613, 18)
        Me.lbl_Artikelident.Name = "lbl_Artikelident"
        Me.lbl_Artikelident.Size = New System.Drawing.Size(83, 16)
        Me.lbl_Artikelident.TabIndex = 37
        Me.lbl_Artikelident.Text = "IDENT"
        Me.lbl_Artikelident.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(529, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Artikelident.........."
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(194, 16)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Bitte Umsatzbereich auswählen"
        '
        'cmb_Umsatz
        '
        Me.cmb_Umsatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmb_Umsatz.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Umsatz.FormattingEnabled = True
        Me.cmb_Umsatz.Items.AddRange(New Object() {"Kassenumsätze", "Rechnungsumsätze", "Bestellvorgänge"})
        Me.cmb_Umsatz.Location = New System.Drawing.Point(213, 48)
        Me.cmb_Umsatz.Name = "cmb_Umsatz"
        Me.cmb_Umsatz.Size = New System.Drawing.Size(360, 21)
        Me.cmb_Umsatz.TabIndex = 39
        '
        'cmd_LoadData
        '
        Me.cmd_LoadData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_LoadData.Location = New System.Drawing.Point(577, 47)
        Me.cmd_LoadData.Name = "cmd_LoadData"
        Me.cmd_LoadData.Size = New System.Drawing.Size(119, 23)
        Me.cmd_LoadData.TabIndex = 40
        Me.cmd_LoadData.Text = "Umsätze berechnen"
        Me.cmd_LoadData.UseVisualStyleBackColor = True
        '
        'Artikel_Umsätze
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(708, 373)
        Me.Controls.Add(Me.cmd_LoadData)
        Me.Controls.Add(Me.cmb_Umsatz)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lbl_Artikelident)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_ISBN)
        Me.Controls.Add(Me.grdUmsätze)
        Me.Controls.Add(Me.bNavPositionen)
        Me.Controls.Add(Me.label1)
        Me.Name = "Artikel_Umsätze"
        Me.Text = "Artikel Umsätze in LiBraS"
        CType(Me.grdUmsätze, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavPositionen, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavPositionen.ResumeLayout(False)
        Me.bNavPositionen.PerformLayout()
        CType(Me.bsUmsätze, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents grdUmsätze As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavPositionen As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lbl_ISBN As System.Windows.Forms.Label
    Friend WithEvents lbl_Artikelident As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmb_Umsatz As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_LoadData As System.Windows.Forms.Button
    Friend WithEvents bsUmsätze As System.Windows.Forms.BindingSource
    Friend WithEvents lbl_GesamtBetragValue As System.Windows.Forms.ToolStripLabel
    Friend WithEvents lblGesamtBetrag As System.Windows.Forms.ToolStripLabel
End Class
