<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfListDruckProjList
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.lblProjektVorgang = New Quatero.Controls.evrovanLabel()
        Me.lblSortierung = New Quatero.Controls.evrovanLabel()
        Me.cbSortierung = New Quatero.Controls.EvrovanComboBox()
        Me.cbProjektVorgang = New Quatero.Controls.EvrovanMCComboBox()
        Me.SuspendLayout()
        '
        'lblProjektVorgang
        '
        Me.lblProjektVorgang.AutoSize = True
        Me.lblProjektVorgang.Location = New System.Drawing.Point(22, 23)
        Me.lblProjektVorgang.Name = "lblProjektVorgang"
        Me.lblProjektVorgang.Size = New System.Drawing.Size(76, 13)
        Me.lblProjektVorgang.EvrovanWährungAnzeigen = False
        Me.lblProjektVorgang.TabIndex = 0
        Me.lblProjektVorgang.Text = "Projekt / Vorg."
        '
        'lblSortierung
        '
        Me.lblSortierung.AutoSize = True
        Me.lblSortierung.Location = New System.Drawing.Point(22, 51)
        Me.lblSortierung.Name = "lblSortierung"
        Me.lblSortierung.Size = New System.Drawing.Size(55, 13)
        Me.lblSortierung.EvrovanWährungAnzeigen = False
        Me.lblSortierung.TabIndex = 1
        Me.lblSortierung.Text = "Sortierung"
        '
        'cbSortierung
        '
        Me.cbSortierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbSortierung.FormattingEnabled = True
        Me.cbSortierung.Items.AddRange(New Object() {"Name / Datum", "Datum / Name"})
        Me.cbSortierung.Location = New System.Drawing.Point(104, 48)
        Me.cbSortierung.Name = "cbSortierung"
        Me.cbSortierung.Size = New System.Drawing.Size(174, 21)
        Me.cbSortierung.TabIndex = 2
        '
        'cbProjektVorgang
        '
        Me.cbProjektVorgang.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbProjektVorgang.ArrowColor = System.Drawing.Color.Black
        Me.cbProjektVorgang.BindedControl = Nothing
        Me.cbProjektVorgang.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.FixedSingle
        Me.cbProjektVorgang.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbProjektVorgang.ColumnNum = 1
        Me.cbProjektVorgang.ColumnWidth = "121"
        Me.cbProjektVorgang.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbProjektVorgang.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbProjektVorgang.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbProjektVorgang.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbProjektVorgang.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbProjektVorgang.DisplayMember = "Text"
        Me.cbProjektVorgang.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbProjektVorgang.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbProjektVorgang.DropDownForeColor = System.Drawing.Color.Black
        Me.cbProjektVorgang.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Impostata
        Me.cbProjektVorgang.DropDownWidth = 141
        Me.cbProjektVorgang.GridLineColor = System.Drawing.Color.LightGray
        Me.cbProjektVorgang.GridLineHorizontal = False
        Me.cbProjektVorgang.GridLineVertical = False
        Me.cbProjektVorgang.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Normale
        Me.cbProjektVorgang.Location = New System.Drawing.Point(104, 20)
        Me.cbProjektVorgang.ManagingFastMouseMoving = True
        Me.cbProjektVorgang.ManagingFastMouseMovingInterval = 30
        Me.cbProjektVorgang.Name = "cbProjektVorgang"
        Me.cbProjektVorgang.SelectedItem = Nothing
        Me.cbProjektVorgang.SelectedValue = Nothing
        Me.cbProjektVorgang.Size = New System.Drawing.Size(174, 21)
        Me.cbProjektVorgang.TabIndex = 3
        '
        'ZeitErfListDruckProjList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(471, 331)
        Me.Controls.Add(Me.cbProjektVorgang)
        Me.Controls.Add(Me.cbSortierung)
        Me.Controls.Add(Me.lblSortierung)
        Me.Controls.Add(Me.lblProjektVorgang)
        Me.Name = "ZeitErfListDruckProjList"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "ZeitErfListDruckProjList"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblProjektVorgang As Quatero.Controls.evrovanLabel
    Friend WithEvents lblSortierung As Quatero.Controls.evrovanLabel
    Friend WithEvents cbSortierung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbProjektVorgang As Quatero.Controls.EvrovanMCComboBox
End Class
