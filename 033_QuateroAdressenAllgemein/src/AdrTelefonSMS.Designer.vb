<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrTelefonSMS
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrTelefonSMS))
        Me.txtSMSText = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.txtZeichen = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnSenden = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.btnSchließen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'txtSMSText
        '
        Me.txtSMSText.BackColor = System.Drawing.Color.Black
        Me.txtSMSText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSMSText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMSText.ForeColor = System.Drawing.Color.White
        Me.txtSMSText.Location = New System.Drawing.Point(13, 75)
        Me.txtSMSText.MaxLength = 4000
        Me.txtSMSText.Multiline = True
        Me.txtSMSText.Name = "txtSMSText"
        Me.txtSMSText.Size = New System.Drawing.Size(249, 207)
        Me.txtSMSText.EvrovanDataBoundProzentBox = False
        Me.txtSMSText.EvrovanFormatEnabled = False
        Me.txtSMSText.EvrovanFormatString = "#,##0.00"
        Me.txtSMSText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSMSText.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSMSText.EvrovanOnFocusTextSelected = False
        Me.txtSMSText.EvrovanProzentAusgabeAktivieren = False
        Me.txtSMSText.EvrovanProzentText = "0,00000"
        Me.txtSMSText.TabIndex = 0
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanLabel1.ForeColor = System.Drawing.Color.White
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 296)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Nummer"
        '
        'txtNummer
        '
        Me.txtNummer.BackColor = System.Drawing.Color.Black
        Me.txtNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNummer.ForeColor = System.Drawing.Color.White
        Me.txtNummer.Location = New System.Drawing.Point(64, 294)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.ReadOnly = True
        Me.txtNummer.Size = New System.Drawing.Size(198, 20)
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.EvrovanOnFocusTextSelected = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.TabIndex = 2
        Me.txtNummer.TabStop = False
        '
        'txtZeichen
        '
        Me.txtZeichen.BackColor = System.Drawing.Color.Black
        Me.txtZeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtZeichen.ForeColor = System.Drawing.Color.White
        Me.txtZeichen.Location = New System.Drawing.Point(64, 316)
        Me.txtZeichen.Name = "txtZeichen"
        Me.txtZeichen.ReadOnly = True
        Me.txtZeichen.Size = New System.Drawing.Size(198, 20)
        Me.txtZeichen.EvrovanDataBoundProzentBox = False
        Me.txtZeichen.EvrovanFormatEnabled = False
        Me.txtZeichen.EvrovanFormatString = "#,##0.00"
        Me.txtZeichen.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtZeichen.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtZeichen.EvrovanOnFocusTextSelected = False
        Me.txtZeichen.EvrovanProzentAusgabeAktivieren = False
        Me.txtZeichen.EvrovanProzentText = "0,00000"
        Me.txtZeichen.TabIndex = 4
        Me.txtZeichen.TabStop = False
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanLabel2.ForeColor = System.Drawing.Color.White
        Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 318)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(46, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "Zeichen"
        '
        'btnSenden
        '
        Me.btnSenden.BackgroundImage = CType(resources.GetObject("btnSenden.BackgroundImage"), System.Drawing.Image)
        Me.btnSenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSenden.Location = New System.Drawing.Point(181, 342)
        Me.btnSenden.Name = "btnSenden"
        Me.btnSenden.Size = New System.Drawing.Size(81, 23)
        Me.btnSenden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSenden.EvrovanClickOnEnter = False
        Me.btnSenden.EvrovanImageKey = Nothing
        Me.btnSenden.TabIndex = 5
        Me.btnSenden.TabStop = False
        Me.btnSenden.Text = "Senden"
        Me.btnSenden.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.BackgroundImage = CType(resources.GetObject("btnAbbrechen.BackgroundImage"), System.Drawing.Image)
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.Location = New System.Drawing.Point(12, 342)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(81, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 6
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnSchließen
        '
        Me.btnSchließen.BackColor = System.Drawing.Color.Transparent
        Me.btnSchließen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSchließen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSchließen.ForeColor = System.Drawing.Color.White
        Me.btnSchließen.Location = New System.Drawing.Point(236, 12)
        Me.btnSchließen.Name = "btnSchließen"
        Me.btnSchließen.Size = New System.Drawing.Size(26, 24)
        Me.btnSchließen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnSchließen.EvrovanClickOnEnter = False
        Me.btnSchließen.EvrovanImageKey = Nothing
        Me.btnSchließen.TabIndex = 7
        Me.btnSchließen.Text = "X"
        Me.btnSchließen.UseVisualStyleBackColor = False
        Me.btnSchließen.Visible = False
        '
        'AdrTelefonSMS
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(280, 429)
        Me.Controls.Add(Me.btnSchließen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSenden)
        Me.Controls.Add(Me.txtZeichen)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.txtSMSText)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrTelefonSMS"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "SMS Senden"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSMSText As Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Controls.evrovanLabel
    Friend WithEvents txtNummer As Controls.EvrovanTextBox
    Friend WithEvents txtZeichen As Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel2 As Controls.evrovanLabel
    Friend WithEvents btnSenden As Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Controls.EvrovanButton
    Friend WithEvents btnSchließen As Controls.EvrovanButton
End Class
