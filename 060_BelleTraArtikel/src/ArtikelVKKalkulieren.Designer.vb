<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelVKKalkulieren
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.EKAlt = New System.Windows.Forms.TextBox()
        Me.VKAlt = New System.Windows.Forms.TextBox()
        Me.SpanneAlt = New System.Windows.Forms.TextBox()
        Me.SpanneNeu = New Quatero.Controls.EvrovanTextBox()
        Me.VKNeu = New Quatero.Controls.EvrovanTextBox()
        Me.EKNeu = New Quatero.Controls.EvrovanTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmdZurück = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ProzAufschlagNeu = New Quatero.Controls.EvrovanTextBox()
        Me.ProzAufschlagAlt = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(36, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(94, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Einkaufpreis Netto"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(36, 95)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(102, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Verkaufspreis Brutto"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(36, 126)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Handelsspanne"
        '
        'EKAlt
        '
        Me.EKAlt.Location = New System.Drawing.Point(153, 36)
        Me.EKAlt.Name = "EKAlt"
        Me.EKAlt.ReadOnly = True
        Me.EKAlt.Size = New System.Drawing.Size(58, 20)
        Me.EKAlt.TabIndex = 4
        Me.EKAlt.TabStop = False
        Me.EKAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'VKAlt
        '
        Me.VKAlt.Enabled = False
        Me.VKAlt.Location = New System.Drawing.Point(153, 92)
        Me.VKAlt.Name = "VKAlt"
        Me.VKAlt.ReadOnly = True
        Me.VKAlt.Size = New System.Drawing.Size(58, 20)
        Me.VKAlt.TabIndex = 5
        Me.VKAlt.TabStop = False
        Me.VKAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SpanneAlt
        '
        Me.SpanneAlt.Location = New System.Drawing.Point(153, 123)
        Me.SpanneAlt.Name = "SpanneAlt"
        Me.SpanneAlt.ReadOnly = True
        Me.SpanneAlt.Size = New System.Drawing.Size(58, 20)
        Me.SpanneAlt.TabIndex = 6
        Me.SpanneAlt.TabStop = False
        Me.SpanneAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'SpanneNeu
        '
        Me.SpanneNeu.Location = New System.Drawing.Point(229, 123)
        Me.SpanneNeu.Name = "SpanneNeu"
        Me.SpanneNeu.Size = New System.Drawing.Size(58, 20)
        Me.SpanneNeu.TabIndex = 9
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
        Me.VKNeu.Location = New System.Drawing.Point(229, 92)
        Me.VKNeu.Name = "VKNeu"
        Me.VKNeu.Size = New System.Drawing.Size(58, 20)
        Me.VKNeu.TabIndex = 8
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
        Me.EKNeu.Location = New System.Drawing.Point(229, 36)
        Me.EKNeu.Name = "EKNeu"
        Me.EKNeu.Size = New System.Drawing.Size(58, 20)
        Me.EKNeu.TabIndex = 7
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
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(166, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "Alt"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(242, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(27, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Neu"
        '
        'cmdZurück
        '
        Me.cmdZurück.BackColor = System.Drawing.Color.White
        Me.cmdZurück.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdZurück.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdZurück.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdZurück.Location = New System.Drawing.Point(210, 187)
        Me.cmdZurück.Name = "cmdZurück"
        Me.cmdZurück.Size = New System.Drawing.Size(77, 39)
        Me.cmdZurück.TabIndex = 12
        Me.cmdZurück.Text = "Zurück"
        Me.cmdZurück.UseVisualStyleBackColor = False
        '
        'cmdOK
        '
        Me.cmdOK.BackColor = System.Drawing.Color.White
        Me.cmdOK.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdOK.Location = New System.Drawing.Point(127, 187)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(77, 39)
        Me.cmdOK.TabIndex = 13
        Me.cmdOK.Text = "Ok"
        Me.cmdOK.UseVisualStyleBackColor = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth8Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ProzAufschlagNeu
        '
        Me.ProzAufschlagNeu.Location = New System.Drawing.Point(229, 64)
        Me.ProzAufschlagNeu.Name = "ProzAufschlagNeu"
        Me.ProzAufschlagNeu.Size = New System.Drawing.Size(58, 20)
        Me.ProzAufschlagNeu.TabIndex = 16
        Me.ProzAufschlagNeu.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ProzAufschlagNeu.EvrovanDataBoundProzentBox = False
        Me.ProzAufschlagNeu.EvrovanFormatEnabled = False
        Me.ProzAufschlagNeu.EvrovanFormatString = "#,##0.00"
        Me.ProzAufschlagNeu.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ProzAufschlagNeu.EvrovanOnFocusCursorOnTextEnd = False
        Me.ProzAufschlagNeu.EvrovanOnFocusTextSelected = False
        Me.ProzAufschlagNeu.EvrovanProzentAusgabeAktivieren = False
        Me.ProzAufschlagNeu.EvrovanProzentText = "0,00000"
        Me.ProzAufschlagNeu.EvrovanSetDefaultValue = True
        Me.ProzAufschlagNeu.EvrovanWinContextMenuEnabled = True
        '
        'ProzAufschlagAlt
        '
        Me.ProzAufschlagAlt.Enabled = False
        Me.ProzAufschlagAlt.Location = New System.Drawing.Point(153, 64)
        Me.ProzAufschlagAlt.Name = "ProzAufschlagAlt"
        Me.ProzAufschlagAlt.ReadOnly = True
        Me.ProzAufschlagAlt.Size = New System.Drawing.Size(58, 20)
        Me.ProzAufschlagAlt.TabIndex = 15
        Me.ProzAufschlagAlt.TabStop = False
        Me.ProzAufschlagAlt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(37, 67)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(65, 13)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "% Aufschlag"
        '
        'ArtikelVKKalkulieren
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(315, 238)
        Me.Controls.Add(Me.ProzAufschlagNeu)
        Me.Controls.Add(Me.ProzAufschlagAlt)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdZurück)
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
        Me.Name = "ArtikelVKKalkulieren"
        Me.Text = "Artikel VK Kalkulieren"
        Me.TopMost = True
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents EKAlt As System.Windows.Forms.TextBox
    Friend WithEvents VKAlt As System.Windows.Forms.TextBox
    Friend WithEvents SpanneAlt As System.Windows.Forms.TextBox
    Friend WithEvents SpanneNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents VKNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EKNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmdZurück As System.Windows.Forms.Button
    Friend WithEvents cmdOK As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ProzAufschlagNeu As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ProzAufschlagAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
