<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Regie_PreisWahl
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Regie_PreisWahl))
        Me.grpPreiswahl = New Quatero.Controls.EvrovanGroupBox()
        Me.radioZP = New Quatero.Controls.EvrovanRadioButton()
        Me.radioLP = New Quatero.Controls.EvrovanRadioButton()
        Me.grpRechnungZusammenfassen = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.cbxMonteur = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.cbxGewerk = New Quatero.Controls.EvrovanComboBox()
        Me.btnOk = New Quatero.Controls.EvrovanButton()
        Me.cbxKostenstelle = New Quatero.Controls.EvrovanMCComboBox()
        Me.grpPreiswahl.SuspendLayout()
        Me.grpRechnungZusammenfassen.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpPreiswahl
        '
        Me.grpPreiswahl.Controls.Add(Me.radioZP)
        Me.grpPreiswahl.Controls.Add(Me.radioLP)
        Me.grpPreiswahl.Location = New System.Drawing.Point(12, 12)
        Me.grpPreiswahl.Name = "grpPreiswahl"
        Me.grpPreiswahl.Size = New System.Drawing.Size(465, 64)
        Me.grpPreiswahl.EvrovanScalingEnabled = True
        Me.grpPreiswahl.TabIndex = 0
        Me.grpPreiswahl.TabStop = False
        Me.grpPreiswahl.Text = "Verkaufspreis"
        '
        'radioZP
        '
        Me.radioZP.AutoSize = True
        Me.radioZP.Location = New System.Drawing.Point(163, 31)
        Me.radioZP.Name = "radioZP"
        Me.radioZP.Size = New System.Drawing.Size(96, 17)
        Me.radioZP.EvrovanRadionButtonValue = 2
        Me.radioZP.TabIndex = 2
        Me.radioZP.TabStop = True
        Me.radioZP.Text = "Zuschlagspreis"
        Me.radioZP.UseVisualStyleBackColor = True
        '
        'radioLP
        '
        Me.radioLP.AutoSize = True
        Me.radioLP.Location = New System.Drawing.Point(6, 31)
        Me.radioLP.Name = "radioLP"
        Me.radioLP.Size = New System.Drawing.Size(75, 17)
        Me.radioLP.EvrovanRadionButtonValue = 1
        Me.radioLP.TabIndex = 0
        Me.radioLP.TabStop = True
        Me.radioLP.Text = "Listenpreis"
        Me.radioLP.UseVisualStyleBackColor = True
        '
        'grpRechnungZusammenfassen
        '
        Me.grpRechnungZusammenfassen.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpRechnungZusammenfassen.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpRechnungZusammenfassen.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpRechnungZusammenfassen.Location = New System.Drawing.Point(12, 82)
        Me.grpRechnungZusammenfassen.Name = "grpRechnungZusammenfassen"
        Me.grpRechnungZusammenfassen.Size = New System.Drawing.Size(465, 68)
        Me.grpRechnungZusammenfassen.EvrovanScalingEnabled = True
        Me.grpRechnungZusammenfassen.TabIndex = 3
        Me.grpRechnungZusammenfassen.TabStop = False
        Me.grpRechnungZusammenfassen.Text = "Rechnung zusammenfassen nach"
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(321, 31)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(120, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton3.TabIndex = 3
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Rechnungsanschrift"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(163, 31)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(104, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton1.TabIndex = 2
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "Anlagenanschrift"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(6, 31)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(134, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton2.TabIndex = 0
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "Nicht zusammenfassen"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'cbxMonteur
        '
        Me.cbxMonteur.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxMonteur.FormattingEnabled = True
        Me.cbxMonteur.Location = New System.Drawing.Point(6, 32)
        Me.cbxMonteur.Name = "cbxMonteur"
        Me.cbxMonteur.Size = New System.Drawing.Size(134, 21)
        Me.cbxMonteur.TabIndex = 19
        Me.cbxMonteur.Tag = "btnZeit;"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxKostenstelle)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxMonteur)
        Me.EvrovanGroupBox2.Controls.Add(Me.cbxGewerk)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(12, 156)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(465, 68)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 20
        Me.EvrovanGroupBox2.TabStop = False
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(391, 14)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(64, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 25
        Me.EvrovanLabel3.Text = "Kostenstelle"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(251, 14)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(44, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 24
        Me.EvrovanLabel2.Text = "Gewerk"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(94, 14)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 23
        Me.EvrovanLabel1.Text = "Monteur"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cbxGewerk
        '
        Me.cbxGewerk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.cbxGewerk.FormattingEnabled = True
        Me.cbxGewerk.Location = New System.Drawing.Point(163, 32)
        Me.cbxGewerk.Name = "cbxGewerk"
        Me.cbxGewerk.Size = New System.Drawing.Size(134, 21)
        Me.cbxGewerk.TabIndex = 20
        Me.cbxGewerk.Tag = "btnZeit;"
        '
        'btnOk
        '
        Me.btnOk.Image = CType(resources.GetObject("btnOk.Image"), System.Drawing.Image)
        Me.btnOk.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOk.Location = New System.Drawing.Point(372, 243)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(105, 32)
        Me.btnOk.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOk.EvrovanClickOnEnter = False
        Me.btnOk.EvrovanImageKey = "OK"
        Me.btnOk.TabIndex = 21
        Me.btnOk.Text = "OK"
        Me.btnOk.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'cbxKostenstelle
        '
        Me.cbxKostenstelle.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxKostenstelle.ArrowColor = System.Drawing.Color.Black
        Me.cbxKostenstelle.BindedControl = Nothing
        Me.cbxKostenstelle.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Normal
        Me.cbxKostenstelle.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cbxKostenstelle.ColumnNum = 1
        Me.cbxKostenstelle.ColumnWidth = "121"
        Me.cbxKostenstelle.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cbxKostenstelle.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cbxKostenstelle.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cbxKostenstelle.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cbxKostenstelle.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cbxKostenstelle.DisplayMember = "Text"
        Me.cbxKostenstelle.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cbxKostenstelle.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cbxKostenstelle.DropDownForeColor = System.Drawing.Color.Black
        Me.cbxKostenstelle.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.Simple
        Me.cbxKostenstelle.GridLineColor = System.Drawing.Color.LightGray
        Me.cbxKostenstelle.GridLineHorizontal = False
        Me.cbxKostenstelle.GridLineVertical = False
        Me.cbxKostenstelle.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.A_Caricamento_Dati
        Me.cbxKostenstelle.Location = New System.Drawing.Point(321, 32)
        Me.cbxKostenstelle.ManagingFastMouseMoving = True
        Me.cbxKostenstelle.ManagingFastMouseMovingInterval = 30
        Me.cbxKostenstelle.Name = "cbxKostenstelle"
        Me.cbxKostenstelle.SelectedItem = Nothing
        Me.cbxKostenstelle.SelectedValue = Nothing
        Me.cbxKostenstelle.Size = New System.Drawing.Size(134, 21)
        Me.cbxKostenstelle.TabIndex = 26
        '
        'Regie_PreisWahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(489, 293)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.grpRechnungZusammenfassen)
        Me.Controls.Add(Me.grpPreiswahl)
        Me.Name = "Regie_PreisWahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Regie Übergabe"
        Me.grpPreiswahl.ResumeLayout(False)
        Me.grpPreiswahl.PerformLayout()
        Me.grpRechnungZusammenfassen.ResumeLayout(False)
        Me.grpRechnungZusammenfassen.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpPreiswahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents radioZP As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radioLP As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpRechnungZusammenfassen As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents cbxMonteur As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents btnOk As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cbxGewerk As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cbxKostenstelle As Quatero.Controls.EvrovanMCComboBox
End Class
