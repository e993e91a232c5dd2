<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Artikel_RohstoffeAnlegen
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
        Me.tbxGewicht = New Quatero.Controls.EvrovanTextBox()
        Me.tbxPreisBasis = New Quatero.Controls.EvrovanTextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox()
        Me.cbxRohstoff = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.cbxVerarbeitungsKennzeichen = New Quatero.Controls.EvrovanComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Bearbeiten = New System.Windows.Forms.Button()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbxGewicht
        '
        Me.tbxGewicht.Location = New System.Drawing.Point(170, 68)
        Me.tbxGewicht.MaxLength = 12
        Me.tbxGewicht.Name = "tbxGewicht"
        Me.tbxGewicht.Size = New System.Drawing.Size(91, 20)
        Me.tbxGewicht.EvrovanDataBoundProzentBox = False
        Me.tbxGewicht.EvrovanFormatEnabled = False
        Me.tbxGewicht.EvrovanFormatString = "#,##0.000"
        Me.tbxGewicht.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxGewicht.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxGewicht.EvrovanOnFocusTextSelected = False
        Me.tbxGewicht.EvrovanProzentAusgabeAktivieren = False
        Me.tbxGewicht.EvrovanProzentText = "0,00000"
        Me.tbxGewicht.EvrovanWinContextMenuEnabled = True
        Me.tbxGewicht.TabIndex = 1812
        '
        'tbxPreisBasis
        '
        Me.tbxPreisBasis.Location = New System.Drawing.Point(170, 94)
        Me.tbxPreisBasis.MaxLength = 12
        Me.tbxPreisBasis.Name = "tbxPreisBasis"
        Me.tbxPreisBasis.Size = New System.Drawing.Size(91, 20)
        Me.tbxPreisBasis.EvrovanDataBoundProzentBox = False
        Me.tbxPreisBasis.EvrovanFormatEnabled = False
        Me.tbxPreisBasis.EvrovanFormatString = "#,##0.00"
        Me.tbxPreisBasis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxPreisBasis.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxPreisBasis.EvrovanOnFocusTextSelected = False
        Me.tbxPreisBasis.EvrovanProzentAusgabeAktivieren = False
        Me.tbxPreisBasis.EvrovanProzentText = "0,00000"
        Me.tbxPreisBasis.EvrovanWinContextMenuEnabled = True
        Me.tbxPreisBasis.TabIndex = 1813
        '
        'Label76
        '
        Me.Label76.Location = New System.Drawing.Point(45, 71)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(119, 17)
        Me.Label76.TabIndex = 85
        Me.Label76.Text = "Gewicht"
        Me.Label76.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label77
        '
        Me.Label77.Location = New System.Drawing.Point(45, 97)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(119, 17)
        Me.Label77.TabIndex = 87
        Me.Label77.Text = "Enthaltene Basis"
        Me.Label77.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.Label1)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxVerarbeitungsKennzeichen)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxRohstoff)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxGewicht)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel7)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxPreisBasis)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label76)
        Me.EvrovanGroupBox3.Controls.Add(Me.Label77)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(12, 12)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(351, 175)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 94
        Me.EvrovanGroupBox3.TabStop = False
        '
        'cbxRohstoff
        '
        Me.cbxRohstoff.FormattingEnabled = True
        Me.cbxRohstoff.Location = New System.Drawing.Point(170, 36)
        Me.cbxRohstoff.Name = "cbxRohstoff"
        Me.cbxRohstoff.Size = New System.Drawing.Size(91, 21)
        Me.cbxRohstoff.TabIndex = 1811
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Location = New System.Drawing.Point(64, 35)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(100, 20)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 82
        Me.EvrovanLabel7.Text = "Rohstoff"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cbxVerarbeitungsKennzeichen
        '
        Me.cbxVerarbeitungsKennzeichen.FormattingEnabled = True
        Me.cbxVerarbeitungsKennzeichen.Location = New System.Drawing.Point(170, 120)
        Me.cbxVerarbeitungsKennzeichen.Name = "cbxVerarbeitungsKennzeichen"
        Me.cbxVerarbeitungsKennzeichen.Size = New System.Drawing.Size(91, 21)
        Me.cbxVerarbeitungsKennzeichen.TabIndex = 1814
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(45, 124)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(119, 17)
        Me.Label1.TabIndex = 1813
        Me.Label1.Text = "Verarbeitung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Bearbeiten
        '
        Me.Bearbeiten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Bearbeiten.Location = New System.Drawing.Point(275, 198)
        Me.Bearbeiten.Name = "Bearbeiten"
        Me.Bearbeiten.Size = New System.Drawing.Size(88, 23)
        Me.Bearbeiten.TabIndex = 1814
        Me.Bearbeiten.Text = "&Speichern"
        Me.Bearbeiten.UseVisualStyleBackColor = True
        '
        'Artikel_RohstoffeAnlegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 233)
        Me.Controls.Add(Me.Bearbeiten)
        Me.Controls.Add(Me.EvrovanGroupBox3)
        Me.Name = "Artikel_RohstoffeAnlegen"
        Me.Text = "Artikel_RohstoffeAnlegen"
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tbxGewicht As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxPreisBasis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents EvrovanGroupBox3 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents cbxRohstoff As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxVerarbeitungsKennzeichen As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Bearbeiten As System.Windows.Forms.Button
End Class
