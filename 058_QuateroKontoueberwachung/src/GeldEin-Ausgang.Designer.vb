Imports Quatero.Controls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KontoüberwKontoBewSplitt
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtRechNr4 = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechNr3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechNr2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtRechNr1 = New Quatero.Controls.EvrovanTextBox()
        Me.txtBetrag4 = New Quatero.Controls.EvrovanTextBox()
        Me.txtBetrag3 = New Quatero.Controls.EvrovanTextBox()
        Me.txtBetrag2 = New Quatero.Controls.EvrovanTextBox()
        Me.txtBetrag1 = New Quatero.Controls.EvrovanTextBox()
        Me.btnAufteilen = New Quatero.Controls.EvrovanButton()
        Me.txtRestBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnD1 = New System.Windows.Forms.Button()
        Me.btnK1 = New System.Windows.Forms.Button()
        Me.btnK2 = New System.Windows.Forms.Button()
        Me.btnD2 = New System.Windows.Forms.Button()
        Me.btnK3 = New System.Windows.Forms.Button()
        Me.btnD3 = New System.Windows.Forms.Button()
        Me.btnK4 = New System.Windows.Forms.Button()
        Me.btnD4 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(19, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(66, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Betrag"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(126, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "RechNr"
        '
        'txtRechNr4
        '
        Me.txtRechNr4.Location = New System.Drawing.Point(129, 104)
        Me.txtRechNr4.Name = "txtRechNr4"
        Me.txtRechNr4.ReadOnly = True
        Me.txtRechNr4.Size = New System.Drawing.Size(97, 20)
        Me.txtRechNr4.EvrovanDataBoundProzentBox = False
        Me.txtRechNr4.EvrovanFormatEnabled = False
        Me.txtRechNr4.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr4.EvrovanOnFocusTextSelected = False
        Me.txtRechNr4.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr4.EvrovanProzentText = "0,00000"
        Me.txtRechNr4.TabIndex = 15
        Me.txtRechNr4.TabStop = False
        '
        'txtRechNr3
        '
        Me.txtRechNr3.Location = New System.Drawing.Point(129, 78)
        Me.txtRechNr3.Name = "txtRechNr3"
        Me.txtRechNr3.ReadOnly = True
        Me.txtRechNr3.Size = New System.Drawing.Size(97, 20)
        Me.txtRechNr3.EvrovanDataBoundProzentBox = False
        Me.txtRechNr3.EvrovanFormatEnabled = False
        Me.txtRechNr3.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr3.EvrovanOnFocusTextSelected = False
        Me.txtRechNr3.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr3.EvrovanProzentText = "0,00000"
        Me.txtRechNr3.TabIndex = 11
        Me.txtRechNr3.TabStop = False
        '
        'txtRechNr2
        '
        Me.txtRechNr2.Location = New System.Drawing.Point(129, 52)
        Me.txtRechNr2.Name = "txtRechNr2"
        Me.txtRechNr2.ReadOnly = True
        Me.txtRechNr2.Size = New System.Drawing.Size(97, 20)
        Me.txtRechNr2.EvrovanDataBoundProzentBox = False
        Me.txtRechNr2.EvrovanFormatEnabled = False
        Me.txtRechNr2.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr2.EvrovanOnFocusTextSelected = False
        Me.txtRechNr2.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr2.EvrovanProzentText = "0,00000"
        Me.txtRechNr2.TabIndex = 7
        Me.txtRechNr2.TabStop = False
        '
        'txtRechNr1
        '
        Me.txtRechNr1.Location = New System.Drawing.Point(129, 26)
        Me.txtRechNr1.Name = "txtRechNr1"
        Me.txtRechNr1.ReadOnly = True
        Me.txtRechNr1.Size = New System.Drawing.Size(97, 20)
        Me.txtRechNr1.EvrovanDataBoundProzentBox = False
        Me.txtRechNr1.EvrovanFormatEnabled = False
        Me.txtRechNr1.EvrovanFormatString = "#,##0.00"
        Me.txtRechNr1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRechNr1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRechNr1.EvrovanOnFocusTextSelected = False
        Me.txtRechNr1.EvrovanProzentAusgabeAktivieren = False
        Me.txtRechNr1.EvrovanProzentText = "0,00000"
        Me.txtRechNr1.TabIndex = 3
        Me.txtRechNr1.TabStop = False
        '
        'txtBetrag4
        '
        Me.txtBetrag4.Location = New System.Drawing.Point(22, 104)
        Me.txtBetrag4.Name = "txtBetrag4"
        Me.txtBetrag4.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag4.EvrovanDataBoundProzentBox = False
        Me.txtBetrag4.EvrovanFormatEnabled = True
        Me.txtBetrag4.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag4.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag4.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag4.EvrovanOnFocusTextSelected = False
        Me.txtBetrag4.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag4.EvrovanProzentText = "0,00000"
        Me.txtBetrag4.TabIndex = 3
        Me.txtBetrag4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetrag3
        '
        Me.txtBetrag3.Location = New System.Drawing.Point(22, 78)
        Me.txtBetrag3.Name = "txtBetrag3"
        Me.txtBetrag3.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag3.EvrovanDataBoundProzentBox = False
        Me.txtBetrag3.EvrovanFormatEnabled = True
        Me.txtBetrag3.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag3.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag3.EvrovanOnFocusTextSelected = False
        Me.txtBetrag3.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag3.EvrovanProzentText = "0,00000"
        Me.txtBetrag3.TabIndex = 2
        Me.txtBetrag3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetrag2
        '
        Me.txtBetrag2.Location = New System.Drawing.Point(22, 52)
        Me.txtBetrag2.Name = "txtBetrag2"
        Me.txtBetrag2.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag2.EvrovanDataBoundProzentBox = False
        Me.txtBetrag2.EvrovanFormatEnabled = True
        Me.txtBetrag2.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag2.EvrovanOnFocusTextSelected = False
        Me.txtBetrag2.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag2.EvrovanProzentText = "0,00000"
        Me.txtBetrag2.TabIndex = 1
        Me.txtBetrag2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtBetrag1
        '
        Me.txtBetrag1.Location = New System.Drawing.Point(22, 26)
        Me.txtBetrag1.Name = "txtBetrag1"
        Me.txtBetrag1.Size = New System.Drawing.Size(100, 20)
        Me.txtBetrag1.EvrovanDataBoundProzentBox = False
        Me.txtBetrag1.EvrovanFormatEnabled = True
        Me.txtBetrag1.EvrovanFormatString = "#,##0.00"
        Me.txtBetrag1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBetrag1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetrag1.EvrovanOnFocusTextSelected = False
        Me.txtBetrag1.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetrag1.EvrovanProzentText = "0,00000"
        Me.txtBetrag1.TabIndex = 0
        Me.txtBetrag1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnAufteilen
        '
        Me.btnAufteilen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAufteilen.Location = New System.Drawing.Point(187, 142)
        Me.btnAufteilen.Name = "btnAufteilen"
        Me.btnAufteilen.Size = New System.Drawing.Size(105, 32)
        Me.btnAufteilen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAufteilen.EvrovanClickOnEnter = False
        Me.btnAufteilen.EvrovanImageKey = Nothing
        Me.btnAufteilen.TabIndex = 4
        Me.btnAufteilen.Text = "&Aufteilen"
        Me.btnAufteilen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAufteilen.UseVisualStyleBackColor = True
        '
        'txtRestBetrag
        '
        Me.txtRestBetrag.Location = New System.Drawing.Point(22, 154)
        Me.txtRestBetrag.Name = "txtRestBetrag"
        Me.txtRestBetrag.ReadOnly = True
        Me.txtRestBetrag.Size = New System.Drawing.Size(100, 20)
        Me.txtRestBetrag.EvrovanDataBoundProzentBox = False
        Me.txtRestBetrag.EvrovanFormatEnabled = True
        Me.txtRestBetrag.EvrovanFormatString = "#,##0.00"
        Me.txtRestBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRestBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRestBetrag.EvrovanOnFocusTextSelected = False
        Me.txtRestBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.txtRestBetrag.EvrovanProzentText = "0,00000"
        Me.txtRestBetrag.TabIndex = 15
        Me.txtRestBetrag.TabStop = False
        Me.txtRestBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(19, 135)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 13)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Restbetrag"
        '
        'btnD1
        '
        Me.btnD1.Location = New System.Drawing.Point(232, 26)
        Me.btnD1.Name = "btnD1"
        Me.btnD1.Size = New System.Drawing.Size(25, 23)
        Me.btnD1.TabIndex = 22
        Me.btnD1.TabStop = False
        Me.btnD1.Text = "D"
        Me.btnD1.UseVisualStyleBackColor = True
        '
        'btnK1
        '
        Me.btnK1.Location = New System.Drawing.Point(258, 26)
        Me.btnK1.Name = "btnK1"
        Me.btnK1.Size = New System.Drawing.Size(25, 23)
        Me.btnK1.TabIndex = 23
        Me.btnK1.TabStop = False
        Me.btnK1.Text = "K"
        Me.btnK1.UseVisualStyleBackColor = True
        '
        'btnK2
        '
        Me.btnK2.Location = New System.Drawing.Point(258, 52)
        Me.btnK2.Name = "btnK2"
        Me.btnK2.Size = New System.Drawing.Size(25, 23)
        Me.btnK2.TabIndex = 25
        Me.btnK2.TabStop = False
        Me.btnK2.Text = "K"
        Me.btnK2.UseVisualStyleBackColor = True
        '
        'btnD2
        '
        Me.btnD2.Location = New System.Drawing.Point(232, 52)
        Me.btnD2.Name = "btnD2"
        Me.btnD2.Size = New System.Drawing.Size(25, 23)
        Me.btnD2.TabIndex = 24
        Me.btnD2.TabStop = False
        Me.btnD2.Text = "D"
        Me.btnD2.UseVisualStyleBackColor = True
        '
        'btnK3
        '
        Me.btnK3.Location = New System.Drawing.Point(258, 79)
        Me.btnK3.Name = "btnK3"
        Me.btnK3.Size = New System.Drawing.Size(25, 23)
        Me.btnK3.TabIndex = 27
        Me.btnK3.TabStop = False
        Me.btnK3.Text = "K"
        Me.btnK3.UseVisualStyleBackColor = True
        '
        'btnD3
        '
        Me.btnD3.Location = New System.Drawing.Point(232, 79)
        Me.btnD3.Name = "btnD3"
        Me.btnD3.Size = New System.Drawing.Size(25, 23)
        Me.btnD3.TabIndex = 26
        Me.btnD3.TabStop = False
        Me.btnD3.Text = "D"
        Me.btnD3.UseVisualStyleBackColor = True
        '
        'btnK4
        '
        Me.btnK4.Location = New System.Drawing.Point(258, 104)
        Me.btnK4.Name = "btnK4"
        Me.btnK4.Size = New System.Drawing.Size(25, 23)
        Me.btnK4.TabIndex = 29
        Me.btnK4.TabStop = False
        Me.btnK4.Text = "K"
        Me.btnK4.UseVisualStyleBackColor = True
        '
        'btnD4
        '
        Me.btnD4.Location = New System.Drawing.Point(232, 104)
        Me.btnD4.Name = "btnD4"
        Me.btnD4.Size = New System.Drawing.Size(25, 23)
        Me.btnD4.TabIndex = 28
        Me.btnD4.TabStop = False
        Me.btnD4.Text = "D"
        Me.btnD4.UseVisualStyleBackColor = True
        '
        'KontoüberwKontoBewSplitt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(310, 192)
        Me.Controls.Add(Me.btnK4)
        Me.Controls.Add(Me.btnD4)
        Me.Controls.Add(Me.btnK3)
        Me.Controls.Add(Me.btnD3)
        Me.Controls.Add(Me.btnK2)
        Me.Controls.Add(Me.btnD2)
        Me.Controls.Add(Me.btnK1)
        Me.Controls.Add(Me.btnD1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtRestBetrag)
        Me.Controls.Add(Me.txtRechNr4)
        Me.Controls.Add(Me.txtRechNr3)
        Me.Controls.Add(Me.txtRechNr2)
        Me.Controls.Add(Me.txtRechNr1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtBetrag4)
        Me.Controls.Add(Me.txtBetrag3)
        Me.Controls.Add(Me.txtBetrag2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtBetrag1)
        Me.Controls.Add(Me.btnAufteilen)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KontoüberwKontoBewSplitt"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Rechnung splitten"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnAufteilen As EvrovanButton
    Friend WithEvents txtBetrag1 As EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBetrag2 As EvrovanTextBox
    Friend WithEvents txtBetrag3 As EvrovanTextBox
    Friend WithEvents txtBetrag4 As EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtRechNr1 As EvrovanTextBox
    Friend WithEvents txtRechNr2 As EvrovanTextBox
    Friend WithEvents txtRechNr3 As EvrovanTextBox
    Friend WithEvents txtRechNr4 As EvrovanTextBox
    Friend WithEvents txtRestBetrag As EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnD1 As Button
    Friend WithEvents btnK1 As Button
    Friend WithEvents btnK2 As Button
    Friend WithEvents btnD2 As Button
    Friend WithEvents btnK3 As Button
    Friend WithEvents btnD3 As Button
    Friend WithEvents btnK4 As Button
    Friend WithEvents btnD4 As Button
End Class
