<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelVKKalkulierenNonBook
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
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SpanneNeu = New Quatero.Controls.EvrovanTextBox()
        Me.VKNeu = New Quatero.Controls.EvrovanTextBox()
        Me.EKNeu = New Quatero.Controls.EvrovanTextBox()
        Me.SpanneAlt = New System.Windows.Forms.TextBox()
        Me.VKAlt = New System.Windows.Forms.TextBox()
        Me.EKAlt = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ListenEKNeu = New Quatero.Controls.EvrovanTextBox()
        Me.ListenEKAlt = New System.Windows.Forms.TextBox()
        Me.ListenRabattNeu = New Quatero.Controls.EvrovanTextBox()
        Me.ListenRabattAlt = New System.Windows.Forms.TextBox()
        Me.AufschlagNeu = New Quatero.Controls.EvrovanTextBox()
        Me.AufschlagAlt = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.cmdZurück = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(221, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Neu"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(145, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 21
        Me.Label4.Text = "Alt"
        '
        'SpanneNeu
        '
        Me.SpanneNeu.Location = New System.Drawing.Point(210, 158)
        Me.SpanneNeu.Name = "SpanneNeu"
        Me.SpanneNeu.Size = New System.Drawing.Size(58, 20)
        Me.SpanneNeu.TabIndex = 5
        Me.SpanneNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.SpanneNeu.EvrovanDataBoundProzentBox = False
        Me.SpanneNeu.EvrovanFormatEnabled = False
        Me.SpanneNeu.EvrovanFormatString = "#,##0.00"
        Me.SpanneNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SpanneNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.SpanneNeu.EvrovanOnFocusTextSelected = False
        Me.SpanneNeu.EvrovanProzentAusgabeAktivieren = False
        Me.SpanneNeu.EvrovanProzentText = "0,00000"
        Me.SpanneNeu.EvrovanSetDefaultValue = True
        Me.SpanneNeu.EvrovanWinContextMenuEnabled = True
        '
        'VKNeu
        '
        Me.VKNeu.Location = New System.Drawing.Point(210, 132)
        Me.VKNeu.Name = "VKNeu"
        Me.VKNeu.Size = New System.Drawing.Size(58, 20)
        Me.VKNeu.TabIndex = 4
        Me.VKNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.VKNeu.EvrovanDataBoundProzentBox = False
        Me.VKNeu.EvrovanFormatEnabled = False
        Me.VKNeu.EvrovanFormatString = "#,##0.00"
        Me.VKNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VKNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.VKNeu.EvrovanOnFocusTextSelected = False
        Me.VKNeu.EvrovanProzentAusgabeAktivieren = False
        Me.VKNeu.EvrovanProzentText = "0,00000"
        Me.VKNeu.EvrovanSetDefaultValue = True
        Me.VKNeu.EvrovanWinContextMenuEnabled = True
        '
        'EKNeu
        '
        Me.EKNeu.Location = New System.Drawing.Point(210, 80)
        Me.EKNeu.Name = "EKNeu"
        Me.EKNeu.Size = New System.Drawing.Size(58, 20)
        Me.EKNeu.TabIndex = 2
        Me.EKNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.EKNeu.EvrovanDataBoundProzentBox = False
        Me.EKNeu.EvrovanFormatEnabled = False
        Me.EKNeu.EvrovanFormatString = "#,##0.00"
        Me.EKNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EKNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.EKNeu.EvrovanOnFocusTextSelected = True
        Me.EKNeu.EvrovanProzentAusgabeAktivieren = False
        Me.EKNeu.EvrovanProzentText = "0,00000"
        Me.EKNeu.EvrovanSetDefaultValue = True
        Me.EKNeu.EvrovanWinContextMenuEnabled = True
        '
        'SpanneAlt
        '
        Me.SpanneAlt.Location = New System.Drawing.Point(134, 158)
        Me.SpanneAlt.Name = "SpanneAlt"
        Me.SpanneAlt.ReadOnly = True
        Me.SpanneAlt.Size = New System.Drawing.Size(58, 20)
        Me.SpanneAlt.TabIndex = 17
        Me.SpanneAlt.TabStop = False
        Me.SpanneAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VKAlt
        '
        Me.VKAlt.Enabled = False
        Me.VKAlt.Location = New System.Drawing.Point(134, 132)
        Me.VKAlt.Name = "VKAlt"
        Me.VKAlt.ReadOnly = True
        Me.VKAlt.Size = New System.Drawing.Size(58, 20)
        Me.VKAlt.TabIndex = 16
        Me.VKAlt.TabStop = False
        Me.VKAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'EKAlt
        '
        Me.EKAlt.Location = New System.Drawing.Point(134, 80)
        Me.EKAlt.Name = "EKAlt"
        Me.EKAlt.ReadOnly = True
        Me.EKAlt.Size = New System.Drawing.Size(58, 20)
        Me.EKAlt.TabIndex = 15
        Me.EKAlt.TabStop = False
        Me.EKAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(17, 161)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "Handelsspanne"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(17, 135)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Verkaufspreis Brutto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 83)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "Einkaufpreis Netto"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(52, 13)
        Me.Label6.TabIndex = 23
        Me.Label6.Text = "Listen EK"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 57)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(105, 13)
        Me.Label7.TabIndex = 24
        Me.Label7.Text = "Rabatt auf Listen EK"
        '
        'ListenEKNeu
        '
        Me.ListenEKNeu.Location = New System.Drawing.Point(210, 29)
        Me.ListenEKNeu.Name = "ListenEKNeu"
        Me.ListenEKNeu.Size = New System.Drawing.Size(58, 20)
        Me.ListenEKNeu.TabIndex = 0
        Me.ListenEKNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ListenEKNeu.EvrovanDataBoundProzentBox = False
        Me.ListenEKNeu.EvrovanFormatEnabled = False
        Me.ListenEKNeu.EvrovanFormatString = "#,##0.00"
        Me.ListenEKNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenEKNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenEKNeu.EvrovanOnFocusTextSelected = True
        Me.ListenEKNeu.EvrovanProzentAusgabeAktivieren = False
        Me.ListenEKNeu.EvrovanProzentText = "0,00000"
        Me.ListenEKNeu.EvrovanSetDefaultValue = True
        Me.ListenEKNeu.EvrovanWinContextMenuEnabled = True
        '
        'ListenEKAlt
        '
        Me.ListenEKAlt.Location = New System.Drawing.Point(134, 29)
        Me.ListenEKAlt.Name = "ListenEKAlt"
        Me.ListenEKAlt.ReadOnly = True
        Me.ListenEKAlt.Size = New System.Drawing.Size(58, 20)
        Me.ListenEKAlt.TabIndex = 25
        Me.ListenEKAlt.TabStop = False
        Me.ListenEKAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ListenRabattNeu
        '
        Me.ListenRabattNeu.Location = New System.Drawing.Point(210, 54)
        Me.ListenRabattNeu.Name = "ListenRabattNeu"
        Me.ListenRabattNeu.Size = New System.Drawing.Size(58, 20)
        Me.ListenRabattNeu.TabIndex = 1
        Me.ListenRabattNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ListenRabattNeu.EvrovanDataBoundProzentBox = False
        Me.ListenRabattNeu.EvrovanFormatEnabled = False
        Me.ListenRabattNeu.EvrovanFormatString = "#,##0.00"
        Me.ListenRabattNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenRabattNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.ListenRabattNeu.EvrovanOnFocusTextSelected = True
        Me.ListenRabattNeu.EvrovanProzentAusgabeAktivieren = False
        Me.ListenRabattNeu.EvrovanProzentText = "0,00000"
        Me.ListenRabattNeu.EvrovanSetDefaultValue = True
        Me.ListenRabattNeu.EvrovanWinContextMenuEnabled = True
        '
        'ListenRabattAlt
        '
        Me.ListenRabattAlt.Location = New System.Drawing.Point(134, 54)
        Me.ListenRabattAlt.Name = "ListenRabattAlt"
        Me.ListenRabattAlt.ReadOnly = True
        Me.ListenRabattAlt.Size = New System.Drawing.Size(58, 20)
        Me.ListenRabattAlt.TabIndex = 27
        Me.ListenRabattAlt.TabStop = False
        Me.ListenRabattAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AufschlagNeu
        '
        Me.AufschlagNeu.Location = New System.Drawing.Point(210, 106)
        Me.AufschlagNeu.Name = "AufschlagNeu"
        Me.AufschlagNeu.Size = New System.Drawing.Size(58, 20)
        Me.AufschlagNeu.TabIndex = 3
        Me.AufschlagNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.AufschlagNeu.EvrovanDataBoundProzentBox = False
        Me.AufschlagNeu.EvrovanFormatEnabled = False
        Me.AufschlagNeu.EvrovanFormatString = "#,##0.00"
        Me.AufschlagNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AufschlagNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.AufschlagNeu.EvrovanOnFocusTextSelected = True
        Me.AufschlagNeu.EvrovanProzentAusgabeAktivieren = False
        Me.AufschlagNeu.EvrovanProzentText = "0,00000"
        Me.AufschlagNeu.EvrovanSetDefaultValue = True
        Me.AufschlagNeu.EvrovanWinContextMenuEnabled = True
        '
        'AufschlagAlt
        '
        Me.AufschlagAlt.Location = New System.Drawing.Point(134, 106)
        Me.AufschlagAlt.Name = "AufschlagAlt"
        Me.AufschlagAlt.ReadOnly = True
        Me.AufschlagAlt.Size = New System.Drawing.Size(58, 20)
        Me.AufschlagAlt.TabIndex = 30
        Me.AufschlagAlt.TabStop = False
        Me.AufschlagAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 109)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(62, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "%Aufschlag"
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Location = New System.Drawing.Point(108, 211)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(77, 39)
        Me.cmdOK.TabIndex = 7
        Me.cmdOK.Text = "Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'cmdZurück
        '
        Me.cmdZurück.BackColor = System.Drawing.Color.White
        Me.cmdZurück.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdZurück.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdZurück.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZurück.Location = New System.Drawing.Point(191, 211)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(77, 39)
        Me.cmdZurück.TabIndex = 6
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.UseVisualStyleBackColor = False
        '
        'ArtikelVKKalkulierenNonBook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(284, 262)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdZurück)
        Me.Controls.Add(Me.AufschlagNeu)
        Me.Controls.Add(Me.AufschlagAlt)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.ListenRabattNeu)
        Me.Controls.Add(Me.ListenRabattAlt)
        Me.Controls.Add(Me.ListenEKNeu)
        Me.Controls.Add(Me.ListenEKAlt)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.SpanneNeu)
        Me.Controls.Add(Me.VKNeu)
        Me.Controls.Add(Me.EKNeu)
        Me.Controls.Add(Me.SpanneAlt)
        Me.Controls.Add(Me.VKAlt)
        Me.Controls.Add(Me.EKAlt)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "ArtikelVKKalkulierenNonBook"
        Me.Text = "Artikel VK Kalkulieren"
        Me.TopMost = True
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents SpanneNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents VKNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EKNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents SpanneAlt As System.Windows.Forms.TextBox
    Friend WithEvents VKAlt As System.Windows.Forms.TextBox
    Friend WithEvents EKAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ListenEKNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ListenEKAlt As System.Windows.Forms.TextBox
    Friend WithEvents ListenRabattNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ListenRabattAlt As System.Windows.Forms.TextBox
    Friend WithEvents AufschlagNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents AufschlagAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents cmdZurück As System.Windows.Forms.Button
End Class
