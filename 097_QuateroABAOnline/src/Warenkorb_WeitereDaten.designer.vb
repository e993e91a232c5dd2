<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Warenkorb_WeitereDaten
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Warenkorb_WeitereDaten))
        Me.tbxLogo = New Quatero.Controls.EvrovanTextBox()
        Me.tbxAgbs = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.lblLogo = New Quatero.Controls.evrovanLabel()
        Me.lblHinweis = New Quatero.Controls.evrovanLabel()
        Me.btnLogoSuchen = New Quatero.Controls.EvrovanButton()
        Me.btnAgbsSuchen = New Quatero.Controls.EvrovanButton()
        Me.SuspendLayout()
        '
        'tbxLogo
        '
        Me.tbxLogo.Location = New System.Drawing.Point(223, 73)
        Me.tbxLogo.Name = "tbxLogo"
        Me.tbxLogo.Size = New System.Drawing.Size(290, 20)
        Me.tbxLogo.EvrovanDataBoundProzentBox = False
        Me.tbxLogo.EvrovanFormatEnabled = False
        Me.tbxLogo.EvrovanFormatString = "#,##0.00"
        Me.tbxLogo.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLogo.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLogo.EvrovanOnFocusTextSelected = False
        Me.tbxLogo.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLogo.EvrovanProzentText = "0,00000"
        Me.tbxLogo.EvrovanWinContextMenuEnabled = True
        Me.tbxLogo.TabIndex = 0
        '
        'tbxAgbs
        '
        Me.tbxAgbs.Location = New System.Drawing.Point(223, 47)
        Me.tbxAgbs.Name = "tbxAgbs"
        Me.tbxAgbs.Size = New System.Drawing.Size(290, 20)
        Me.tbxAgbs.EvrovanDataBoundProzentBox = False
        Me.tbxAgbs.EvrovanFormatEnabled = False
        Me.tbxAgbs.EvrovanFormatString = "#,##0.00"
        Me.tbxAgbs.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAgbs.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAgbs.EvrovanOnFocusTextSelected = False
        Me.tbxAgbs.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAgbs.EvrovanProzentText = "0,00000"
        Me.tbxAgbs.EvrovanWinContextMenuEnabled = True
        Me.tbxAgbs.TabIndex = 1
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(117, 47)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(100, 17)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "AGBs"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLogo
        '
        Me.lblLogo.Location = New System.Drawing.Point(154, 76)
        Me.lblLogo.Name = "lblLogo"
        Me.lblLogo.Size = New System.Drawing.Size(63, 13)
        Me.lblLogo.EvrovanWährungAnzeigen = False
        Me.lblLogo.TabIndex = 3
        Me.lblLogo.Text = "Logo"
        Me.lblLogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblHinweis
        '
        Me.lblHinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHinweis.Location = New System.Drawing.Point(55, 112)
        Me.lblHinweis.Name = "lblHinweis"
        Me.lblHinweis.Size = New System.Drawing.Size(612, 22)
        Me.lblHinweis.EvrovanWährungAnzeigen = False
        Me.lblHinweis.TabIndex = 4
        Me.lblHinweis.Text = "Zum Übertragen bitte oben in der Menüleiste auf ""Übertragen"" klicken"
        Me.lblHinweis.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLogoSuchen
        '
        Me.btnLogoSuchen.Image = CType(resources.GetObject("btnLogoSuchen.Image"), System.Drawing.Image)
        Me.btnLogoSuchen.Location = New System.Drawing.Point(519, 69)
        Me.btnLogoSuchen.Name = "btnLogoSuchen"
        Me.btnLogoSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnLogoSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLogoSuchen.EvrovanClickOnEnter = False
        Me.btnLogoSuchen.EvrovanImageKey = "Suchen"
        Me.btnLogoSuchen.TabIndex = 52
        Me.btnLogoSuchen.UseVisualStyleBackColor = True
        '
        'btnAgbsSuchen
        '
        Me.btnAgbsSuchen.Image = CType(resources.GetObject("btnAgbsSuchen.Image"), System.Drawing.Image)
        Me.btnAgbsSuchen.Location = New System.Drawing.Point(519, 43)
        Me.btnAgbsSuchen.Name = "btnAgbsSuchen"
        Me.btnAgbsSuchen.Size = New System.Drawing.Size(26, 24)
        Me.btnAgbsSuchen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnAgbsSuchen.EvrovanClickOnEnter = False
        Me.btnAgbsSuchen.EvrovanImageKey = "Suchen"
        Me.btnAgbsSuchen.TabIndex = 51
        Me.btnAgbsSuchen.UseVisualStyleBackColor = True
        '
        'Warenkorb_WeitereDaten
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(711, 309)
        Me.Controls.Add(Me.btnLogoSuchen)
        Me.Controls.Add(Me.btnAgbsSuchen)
        Me.Controls.Add(Me.lblHinweis)
        Me.Controls.Add(Me.lblLogo)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.tbxAgbs)
        Me.Controls.Add(Me.tbxLogo)
        Me.Name = "Warenkorb_WeitereDaten"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxLogo As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxAgbs As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents lblLogo As Quatero.Controls.evrovanLabel
    Friend WithEvents lblHinweis As Quatero.Controls.evrovanLabel
    Friend WithEvents btnLogoSuchen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAgbsSuchen As Quatero.Controls.EvrovanButton
End Class
