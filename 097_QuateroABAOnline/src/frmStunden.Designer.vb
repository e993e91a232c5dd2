<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmStunden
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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmStunden))
        Me.grdStunden = New Quatero.Controls.EvrovanDataGridView
        Me.LfdNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Von = New Quatero.Controls.evrovanDataGridDatumAnzeige
        Me.Bis = New Quatero.Controls.evrovanDataGridDatumAnzeige
        Me.ZeitTyp = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.Monteur = New Quatero.Controls.DataGridViewMultiColumnComboColumn
        Me.Dauer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.KopfNummer = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LfdNr_Termin = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bNavStunden = New Quatero.Controls.EvrovanBindingNavigator(Me.components)
        Me.ToolStripLabel1 = New System.Windows.Forms.ToolStripLabel
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.datTermin = New Quatero.Controls.ctlDatumEingabe
        Me.cbxMonteurZeit = New Quatero.Controls.EvrovanComboBox
        Me.lblMonteur = New Quatero.Controls.evrovanLabel
        Me.cbxEnde = New Quatero.Controls.EvrovanComboBox
        Me.cbxAnfang = New Quatero.Controls.EvrovanComboBox
        Me.btnAnfahrt = New System.Windows.Forms.Button
        Me.btnPause = New System.Windows.Forms.Button
        Me.btnArbeit = New System.Windows.Forms.Button
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.Anfang = New Quatero.Controls.evrovanLabel
        Me.StundenWeg = New Quatero.Controls.EvrovanButton
        CType(Me.grdStunden, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bNavStunden, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.bNavStunden.SuspendLayout()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdStunden
        '
        Me.grdStunden.AllowUserToAddRows = False
        Me.grdStunden.AllowUserToDeleteRows = False
        Me.grdStunden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdStunden.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.LfdNr, Me.Von, Me.Bis, Me.ZeitTyp, Me.Monteur, Me.Dauer, Me.KopfNummer, Me.LfdNr_Termin, Me.ID})
        Me.grdStunden.Location = New System.Drawing.Point(8, 149)
        Me.grdStunden.Name = "grdStunden"
        Me.grdStunden.RowHeadersVisible = False
        Me.grdStunden.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grdStunden.Size = New System.Drawing.Size(699, 225)
        Me.grdStunden.EvrovanDGVColsNotInvisible = Nothing
        Me.grdStunden.EvrovanDGVEditColumns = Nothing
        Me.grdStunden.EvrovanDGVRegistryKey = "ABA_Online_Stunden"
        Me.grdStunden.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveNone
        Me.grdStunden.TabIndex = 0
        '
        'LfdNr
        '
        Me.LfdNr.DataPropertyName = "LfdNr"
        Me.LfdNr.HeaderText = "LfdNr"
        Me.LfdNr.Name = "LfdNr"
        '
        'Von
        '
        Me.Von.DataPropertyName = "Von"
        DataGridViewCellStyle1.Format = "g"
        DataGridViewCellStyle1.NullValue = Nothing
        Me.Von.DefaultCellStyle = DataGridViewCellStyle1
        Me.Von.HeaderText = "Von"
        Me.Von.Name = "Von"
        Me.Von.Width = 130
        '
        'Bis
        '
        Me.Bis.DataPropertyName = "Bis"
        DataGridViewCellStyle2.Format = "g"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.Bis.DefaultCellStyle = DataGridViewCellStyle2
        Me.Bis.HeaderText = "Bis"
        Me.Bis.Name = "Bis"
        Me.Bis.Width = 130
        '
        'ZeitTyp
        '
        Me.ZeitTyp.DataPropertyName = "Typ"
        Me.ZeitTyp.HeaderText = "Typ"
        Me.ZeitTyp.Name = "ZeitTyp"
        '
        'Monteur
        '
        Me.Monteur.AutoComplete = False
        Me.Monteur.DataPropertyName = "Monteur"
        Me.Monteur.DropDownColumnsWidth = Nothing
        Me.Monteur.HeaderText = "Monteur"
        Me.Monteur.MaxDropDownItems = 30
        Me.Monteur.Name = "Monteur"
        Me.Monteur.EvrovanMouseWheelEnabled = True
        '
        'Dauer
        '
        Me.Dauer.DataPropertyName = "Dauer"
        Me.Dauer.HeaderText = "Dauer"
        Me.Dauer.Name = "Dauer"
        '
        'KopfNummer
        '
        Me.KopfNummer.DataPropertyName = "KopfNummer"
        Me.KopfNummer.HeaderText = "KopfNummer"
        Me.KopfNummer.Name = "KopfNummer"
        Me.KopfNummer.ReadOnly = True
        Me.KopfNummer.Visible = False
        '
        'LfdNr_Termin
        '
        Me.LfdNr_Termin.DataPropertyName = "LfdNr_Termin"
        Me.LfdNr_Termin.HeaderText = "LfdNr_Termin"
        Me.LfdNr_Termin.Name = "LfdNr_Termin"
        Me.LfdNr_Termin.ReadOnly = True
        Me.LfdNr_Termin.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        '
        'bNavStunden
        '
        Me.bNavStunden.AddNewItem = Nothing
        Me.bNavStunden.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.bNavStunden.AutoSize = False
        Me.bNavStunden.CountItem = Me.ToolStripLabel1
        Me.bNavStunden.CountItemFormat = "{0} Sätze"
        Me.bNavStunden.DeleteItem = Nothing
        Me.bNavStunden.Dock = System.Windows.Forms.DockStyle.None
        Me.bNavStunden.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.bNavStunden.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripLabel1, Me.ToolStripSeparator1})
        Me.bNavStunden.Location = New System.Drawing.Point(2, 404)
        Me.bNavStunden.MoveFirstItem = Nothing
        Me.bNavStunden.MoveLastItem = Nothing
        Me.bNavStunden.MoveNextItem = Nothing
        Me.bNavStunden.MovePreviousItem = Nothing
        Me.bNavStunden.Name = "bNavStunden"
        Me.bNavStunden.PositionItem = Nothing
        Me.bNavStunden.Size = New System.Drawing.Size(705, 24)
        Me.bNavStunden.TabIndex = 25
        Me.bNavStunden.Text = "Arbeits-Stunden "
        '
        'ToolStripLabel1
        '
        Me.ToolStripLabel1.Name = "ToolStripLabel1"
        Me.ToolStripLabel1.Size = New System.Drawing.Size(51, 21)
        Me.ToolStripLabel1.Text = "{0} Sätze"
        Me.ToolStripLabel1.ToolTipText = "Die Gesamtanzahl der Elemente."
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 24)
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.datTermin)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxMonteurZeit)
        Me.EvrovanGroupBox1.Controls.Add(Me.lblMonteur)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxEnde)
        Me.EvrovanGroupBox1.Controls.Add(Me.cbxAnfang)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnAnfahrt)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnPause)
        Me.EvrovanGroupBox1.Controls.Add(Me.btnArbeit)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Controls.Add(Me.Anfang)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(10, 11)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(683, 132)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 28
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Zeiteingabe"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.EvrovanLabel2.Location = New System.Drawing.Point(19, 19)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(67, 18)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 22
        Me.EvrovanLabel2.Text = "Datum"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datTermin
        '
        Me.datTermin.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.datTermin.Location = New System.Drawing.Point(92, 19)
        Me.datTermin.Name = "datTermin"
        Me.datTermin.Size = New System.Drawing.Size(212, 24)
        Me.datTermin.EvrovanDatumEingabe = True
        Me.datTermin.EvrovanUhrzeitEingabe = True
        Me.datTermin.TabIndex = 21
        Me.datTermin.Tag = "btnZeit;"
        '
        'cbxMonteurZeit
        '
        Me.cbxMonteurZeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxMonteurZeit.FormattingEnabled = True
        Me.cbxMonteurZeit.Location = New System.Drawing.Point(92, 93)
        Me.cbxMonteurZeit.Name = "cbxMonteurZeit"
        Me.cbxMonteurZeit.Size = New System.Drawing.Size(212, 26)
        Me.cbxMonteurZeit.TabIndex = 17
        Me.cbxMonteurZeit.Tag = "btnZeit;"
        '
        'lblMonteur
        '
        Me.lblMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMonteur.Location = New System.Drawing.Point(14, 94)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(72, 20)
        Me.lblMonteur.EvrovanWährungAnzeigen = False
        Me.lblMonteur.TabIndex = 16
        Me.lblMonteur.Text = "Monteur"
        Me.lblMonteur.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxEnde
        '
        Me.cbxEnde.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxEnde.FormattingEnabled = True
        Me.cbxEnde.Location = New System.Drawing.Point(232, 48)
        Me.cbxEnde.Name = "cbxEnde"
        Me.cbxEnde.Size = New System.Drawing.Size(72, 26)
        Me.cbxEnde.TabIndex = 14
        Me.cbxEnde.Tag = "btnZeit;"
        '
        'cbxAnfang
        '
        Me.cbxAnfang.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbxAnfang.FormattingEnabled = True
        Me.cbxAnfang.Location = New System.Drawing.Point(92, 48)
        Me.cbxAnfang.Name = "cbxAnfang"
        Me.cbxAnfang.Size = New System.Drawing.Size(72, 26)
        Me.cbxAnfang.TabIndex = 13
        Me.cbxAnfang.Tag = "btnZeit;"
        '
        'btnAnfahrt
        '
        Me.btnAnfahrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAnfahrt.Image = CType(resources.GetObject("btnAnfahrt.Image"), System.Drawing.Image)
        Me.btnAnfahrt.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnfahrt.Location = New System.Drawing.Point(368, 19)
        Me.btnAnfahrt.Name = "btnAnfahrt"
        Me.btnAnfahrt.Size = New System.Drawing.Size(81, 100)
        Me.btnAnfahrt.TabIndex = 12
        Me.btnAnfahrt.Tag = "btnZeit;"
        Me.btnAnfahrt.Text = "Anfahrt"
        Me.btnAnfahrt.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnAnfahrt.UseVisualStyleBackColor = True
        '
        'btnPause
        '
        Me.btnPause.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPause.Image = CType(resources.GetObject("btnPause.Image"), System.Drawing.Image)
        Me.btnPause.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnPause.Location = New System.Drawing.Point(586, 19)
        Me.btnPause.Name = "btnPause"
        Me.btnPause.Size = New System.Drawing.Size(81, 100)
        Me.btnPause.TabIndex = 11
        Me.btnPause.Tag = "btnZeit;"
        Me.btnPause.Text = "Pause"
        Me.btnPause.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnPause.UseVisualStyleBackColor = True
        '
        'btnArbeit
        '
        Me.btnArbeit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnArbeit.Image = CType(resources.GetObject("btnArbeit.Image"), System.Drawing.Image)
        Me.btnArbeit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnArbeit.Location = New System.Drawing.Point(477, 19)
        Me.btnArbeit.Name = "btnArbeit"
        Me.btnArbeit.Size = New System.Drawing.Size(81, 100)
        Me.btnArbeit.TabIndex = 10
        Me.btnArbeit.Tag = "btnZeit;"
        Me.btnArbeit.Text = "Arbeit"
        Me.btnArbeit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.btnArbeit.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(183, 50)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(43, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 9
        Me.EvrovanLabel1.Text = "Ende"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Anfang
        '
        Me.Anfang.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Anfang.Location = New System.Drawing.Point(14, 50)
        Me.Anfang.Name = "Anfang"
        Me.Anfang.Size = New System.Drawing.Size(72, 20)
        Me.Anfang.EvrovanWährungAnzeigen = False
        Me.Anfang.TabIndex = 7
        Me.Anfang.Text = "Anfang"
        Me.Anfang.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'StundenWeg
        '
        Me.StundenWeg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.StundenWeg.Image = CType(resources.GetObject("StundenWeg.Image"), System.Drawing.Image)
        Me.StundenWeg.Location = New System.Drawing.Point(10, 431)
        Me.StundenWeg.Name = "StundenWeg"
        Me.StundenWeg.Size = New System.Drawing.Size(26, 24)
        Me.StundenWeg.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.StundenWeg.EvrovanClickOnEnter = False
        Me.StundenWeg.EvrovanImageKey = "Minus"
        Me.StundenWeg.TabIndex = 27
        Me.StundenWeg.UseVisualStyleBackColor = True
        '
        'frmStunden
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(713, 461)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.StundenWeg)
        Me.Controls.Add(Me.bNavStunden)
        Me.Controls.Add(Me.grdStunden)
        Me.Name = "frmStunden"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -119
        Me.EvrovanFormControlsEnabledSetzen = True
        CType(Me.grdStunden, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bNavStunden, System.ComponentModel.ISupportInitialize).EndInit()
        Me.bNavStunden.ResumeLayout(False)
        Me.bNavStunden.PerformLayout()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdStunden As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents bNavStunden As Quatero.Controls.EvrovanBindingNavigator
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents StundenWeg As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnPause As System.Windows.Forms.Button
    Friend WithEvents btnArbeit As System.Windows.Forms.Button
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents Anfang As Quatero.Controls.evrovanLabel
    Friend WithEvents lblMonteur As Quatero.Controls.evrovanLabel
    Friend WithEvents cbxEnde As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxAnfang As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnAnfahrt As System.Windows.Forms.Button
    Friend WithEvents cbxMonteurZeit As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents datTermin As Quatero.Controls.ctlDatumEingabe
    Friend WithEvents LfdNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Von As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents Bis As Quatero.Controls.evrovanDataGridDatumAnzeige
    Friend WithEvents ZeitTyp As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents Monteur As Quatero.Controls.DataGridViewMultiColumnComboColumn
    Friend WithEvents Dauer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents KopfNummer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LfdNr_Termin As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
