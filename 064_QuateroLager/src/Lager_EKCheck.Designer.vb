<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Lager_EKCheck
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Lager_EKCheck))
        Me.grdArtikel = New Quatero.Controls.EvrovanDataGridView
        Me.Aktualisieren = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.HKZ = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.BestellNr = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Text1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Text2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EKAlt = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EkNeu = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOK = New Quatero.Controls.EvrovanButton
        Me.lblUGS_VonHKZ = New System.Windows.Forms.Label
        Me.cbxHKZ = New Quatero.Controls.EvrovanMCComboBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnBerechnen = New Quatero.Controls.EvrovanButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.bxAbweichung = New Quatero.Controls.EvrovanTextBox
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'grdArtikel
        '
        Me.grdArtikel.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdArtikel.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Aktualisieren, Me.HKZ, Me.BestellNr, Me.Text1, Me.Text2, Me.EKAlt, Me.EkNeu})
        Me.grdArtikel.Location = New System.Drawing.Point(10, 110)
        Me.grdArtikel.Name = "grdArtikel"
        Me.grdArtikel.Size = New System.Drawing.Size(767, 249)
        Me.grdArtikel.EvrovanDGVColsNotInvisible = Nothing
        Me.grdArtikel.EvrovanDGVEditColumns = Nothing
        Me.grdArtikel.EvrovanDGVRegistryKey = ""
        Me.grdArtikel.EvrovanDGVSaveOption = Quatero.Controls.EvrovanDataGridViewSaveOption.SaveAll
        Me.grdArtikel.TabIndex = 0
        '
        'Aktualisieren
        '
        Me.Aktualisieren.HeaderText = "Aktualisieren"
        Me.Aktualisieren.Name = "Aktualisieren"
        Me.Aktualisieren.Width = 50
        '
        'HKZ
        '
        Me.HKZ.DataPropertyName = "HKZ"
        Me.HKZ.HeaderText = "HKZ"
        Me.HKZ.Name = "HKZ"
        Me.HKZ.Width = 50
        '
        'BestellNr
        '
        Me.BestellNr.DataPropertyName = "Bestellnr"
        Me.BestellNr.HeaderText = "Bestellnummer"
        Me.BestellNr.Name = "BestellNr"
        Me.BestellNr.Width = 125
        '
        'Text1
        '
        Me.Text1.DataPropertyName = "Text1"
        Me.Text1.HeaderText = "Text1"
        Me.Text1.Name = "Text1"
        Me.Text1.Width = 150
        '
        'Text2
        '
        Me.Text2.DataPropertyName = "Text2"
        Me.Text2.HeaderText = "Text2"
        Me.Text2.Name = "Text2"
        Me.Text2.Width = 150
        '
        'EKAlt
        '
        Me.EKAlt.DataPropertyName = "EKAlt"
        Me.EKAlt.HeaderText = "EKAlt"
        Me.EKAlt.Name = "EKAlt"
        '
        'EkNeu
        '
        Me.EkNeu.HeaderText = "EkNeu"
        Me.EkNeu.Name = "EkNeu"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(671, 372)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(105, 32)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = "OK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblUGS_VonHKZ
        '
        Me.lblUGS_VonHKZ.BackColor = System.Drawing.Color.Transparent
        Me.lblUGS_VonHKZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblUGS_VonHKZ.Location = New System.Drawing.Point(109, 35)
        Me.lblUGS_VonHKZ.Name = "lblUGS_VonHKZ"
        Me.lblUGS_VonHKZ.Size = New System.Drawing.Size(80, 13)
        Me.lblUGS_VonHKZ.TabIndex = 117
        Me.lblUGS_VonHKZ.Text = "Händler"
        Me.lblUGS_VonHKZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxHKZ
        '
        Me.cbxHKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.ArrowColor = System.Drawing.Color.Black
        Me.cbxHKZ.BackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.BindedControl = Nothing
        Me.cbxHKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cbxHKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxHKZ.ColumnNum = 4
        Me.cbxHKZ.ColumnWidth = "120; 40;100;120"
        Me.cbxHKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxHKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxHKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxHKZ.DisplayMember = "Text"
        Me.cbxHKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxHKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxHKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxHKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDownList
        Me.cbxHKZ.DropDownWidth = 400
        Me.cbxHKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxHKZ.GridLineHorizontal = False
        Me.cbxHKZ.GridLineVertical = False
        Me.cbxHKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.CaricaByCodice
        Me.cbxHKZ.Location = New System.Drawing.Point(195, 31)
        Me.cbxHKZ.ManagingFastMouseMoving = True
        Me.cbxHKZ.ManagingFastMouseMovingInterval = 30
        Me.cbxHKZ.Name = "cbxHKZ"
        Me.cbxHKZ.SelectedItem = Nothing
        Me.cbxHKZ.SelectedValue = Nothing
        Me.cbxHKZ.Size = New System.Drawing.Size(107, 21)
        Me.cbxHKZ.TabIndex = 116
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnBerechnen)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.bxAbweichung)
        Me.GroupBox1.Controls.Add(Me.cbxHKZ)
        Me.GroupBox1.Controls.Add(Me.lblUGS_VonHKZ)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(764, 65)
        Me.GroupBox1.TabIndex = 118
        Me.GroupBox1.TabStop = False
        '
        'btnBerechnen
        '
        Me.btnBerechnen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnBerechnen.Location = New System.Drawing.Point(521, 20)
        Me.btnBerechnen.Name = "btnBerechnen"
        Me.btnBerechnen.Size = New System.Drawing.Size(105, 32)
        Me.btnBerechnen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBerechnen.EvrovanClickOnEnter = False
        Me.btnBerechnen.EvrovanImageKey = Nothing
        Me.btnBerechnen.TabIndex = 120
        Me.btnBerechnen.Text = "Berechnen"
        Me.btnBerechnen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnBerechnen.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(313, 35)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 13)
        Me.Label1.TabIndex = 119
        Me.Label1.Text = "Abweichung %"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'bxAbweichung
        '
        Me.bxAbweichung.Location = New System.Drawing.Point(399, 32)
        Me.bxAbweichung.Name = "bxAbweichung"
        Me.bxAbweichung.Size = New System.Drawing.Size(104, 20)
        Me.bxAbweichung.EvrovanDataBoundProzentBox = False
        Me.bxAbweichung.EvrovanFormatEnabled = True
        Me.bxAbweichung.EvrovanFormatString = "#,##0.00"
        Me.bxAbweichung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.bxAbweichung.EvrovanOnFocusCursorOnTextEnd = False
        Me.bxAbweichung.EvrovanOnFocusTextSelected = False
        Me.bxAbweichung.EvrovanProzentAusgabeAktivieren = False
        Me.bxAbweichung.EvrovanProzentText = "0,00000"
        Me.bxAbweichung.EvrovanWinContextMenuEnabled = True
        Me.bxAbweichung.TabIndex = 118
        '
        'Lager_EKCheck
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(788, 416)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grdArtikel)
        Me.Name = "Lager_EKCheck"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Artikel Netto - Duchschnittlichen Ek Preis checken"
        CType(Me.grdArtikel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdArtikel As Quatero.Controls.EvrovanDataGridView
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents lblUGS_VonHKZ As System.Windows.Forms.Label
    Friend WithEvents cbxHKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Aktualisieren As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents HKZ As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BestellNr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Text1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Text2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EKAlt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EkNeu As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnBerechnen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents bxAbweichung As Quatero.Controls.EvrovanTextBox

End Class
