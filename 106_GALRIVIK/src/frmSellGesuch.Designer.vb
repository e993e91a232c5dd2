<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSellGesuch
    Inherits GALRIVIK.LightForm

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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_Bestellen = New System.Windows.Forms.Button()
        Me.cmd_Abbrechen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.lbl_ISBN = New System.Windows.Forms.Label()
        Me.lbl_Preis = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txt_HinweisText = New System.Windows.Forms.TextBox()
        Me.cmd_BestellenAbschließen = New System.Windows.Forms.Button()
        Me.chk_Accept = New System.Windows.Forms.CheckBox()
        Me.txt_Menge = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 10)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Titel"
        '
        'cmd_Bestellen
        '
        Me.cmd_Bestellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Bestellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Bestellen.Image = My.Resources.Resources.bestellen
        Me.cmd_Bestellen.Location = New System.Drawing.Point(15, 135)
        Me.cmd_Bestellen.Name = "cmd_Bestellen"
        Me.cmd_Bestellen.Size = New System.Drawing.Size(195, 33)
        Me.cmd_Bestellen.TabIndex = 1
        Me.cmd_Bestellen.Text = "Verkaufen"
        Me.cmd_Bestellen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Bestellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Bestellen.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen.Image = My.Resources.Resources.Loeschen
        Me.cmd_Abbrechen.Location = New System.Drawing.Point(219, 135)
        Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
        Me.cmd_Abbrechen.Size = New System.Drawing.Size(195, 33)
        Me.cmd_Abbrechen.TabIndex = 2
        Me.cmd_Abbrechen.Text = "Abbrechen"
        Me.cmd_Abbrechen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Abbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Abbrechen.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ISBN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Preis"
        '
        'lbl_Titel
        '
        Me.lbl_Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Titel.Location = New System.Drawing.Point(69, 10)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(205, 46)
        Me.lbl_Titel.TabIndex = 0
        Me.lbl_Titel.Text = "<<TITEL>>"
        '
        'lbl_ISBN
        '
        Me.lbl_ISBN.AutoSize = True
        Me.lbl_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ISBN.Location = New System.Drawing.Point(69, 56)
        Me.lbl_ISBN.Name = "lbl_ISBN"
        Me.lbl_ISBN.Size = New System.Drawing.Size(67, 16)
        Me.lbl_ISBN.TabIndex = 0
        Me.lbl_ISBN.Text = "<<ISBN>>"
        '
        'lbl_Preis
        '
        Me.lbl_Preis.AutoSize = True
        Me.lbl_Preis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Preis.Location = New System.Drawing.Point(69, 81)
        Me.lbl_Preis.Name = "lbl_Preis"
        Me.lbl_Preis.Size = New System.Drawing.Size(76, 16)
        Me.lbl_Preis.TabIndex = 0
        Me.lbl_Preis.Text = "<<PREIS>>"
        '
        'txt_HinweisText
        '
        Me.txt_HinweisText.BackColor = System.Drawing.Color.White
        Me.txt_HinweisText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HinweisText.Location = New System.Drawing.Point(15, 135)
        Me.txt_HinweisText.Multiline = True
        Me.txt_HinweisText.Name = "txt_HinweisText"
        Me.txt_HinweisText.ReadOnly = True
        Me.txt_HinweisText.Size = New System.Drawing.Size(399, 123)
        Me.txt_HinweisText.TabIndex = 9
        Me.txt_HinweisText.Visible = False
        '
        'cmd_BestellenAbschließen
        '
        Me.cmd_BestellenAbschließen.Enabled = False
        Me.cmd_BestellenAbschließen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_BestellenAbschließen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_BestellenAbschließen.Image = My.Resources.Resources.bestellen
        Me.cmd_BestellenAbschließen.Location = New System.Drawing.Point(15, 309)
        Me.cmd_BestellenAbschließen.Name = "cmd_BestellenAbschließen"
        Me.cmd_BestellenAbschließen.Size = New System.Drawing.Size(399, 33)
        Me.cmd_BestellenAbschließen.TabIndex = 4
        Me.cmd_BestellenAbschließen.Text = "Verkauf abschließen"
        Me.cmd_BestellenAbschließen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_BestellenAbschließen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_BestellenAbschließen.UseVisualStyleBackColor = True
        Me.cmd_BestellenAbschließen.Visible = False
        '
        'chk_Accept
        '
        Me.chk_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Accept.Location = New System.Drawing.Point(15, 264)
        Me.chk_Accept.Name = "chk_Accept"
        Me.chk_Accept.Size = New System.Drawing.Size(399, 39)
        Me.chk_Accept.TabIndex = 3
        Me.chk_Accept.Text = "Ich habe die Bedingungen gelesen und bestätige, dass mich der Suchende kontaktier" & _
            "en darf."
        Me.chk_Accept.UseVisualStyleBackColor = True
        Me.chk_Accept.Visible = False
        '
        'txt_Menge
        '
        Me.txt_Menge.Location = New System.Drawing.Point(109, 105)
        Me.txt_Menge.Name = "txt_Menge"
        Me.txt_Menge.Size = New System.Drawing.Size(38, 20)
        Me.txt_Menge.TabIndex = 0
        Me.txt_Menge.Text = "1"
        Me.txt_Menge.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 106)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(96, 16)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "Verkaufmenge"
        '
        'frmSellGesuch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(426, 354)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txt_Menge)
        Me.Controls.Add(Me.chk_Accept)
        Me.Controls.Add(Me.cmd_Abbrechen)
        Me.Controls.Add(Me.cmd_BestellenAbschließen)
        Me.Controls.Add(Me.cmd_Bestellen)
        Me.Controls.Add(Me.lbl_Preis)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_ISBN)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_Titel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txt_HinweisText)
        Me.Name = "frmSellGesuch"
        Me.Text = "Ebook bestellen"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.txt_HinweisText, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.lbl_Titel, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.lbl_ISBN, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.Controls.SetChildIndex(Me.lbl_Preis, 0)
        Me.Controls.SetChildIndex(Me.cmd_Bestellen, 0)
        Me.Controls.SetChildIndex(Me.cmd_BestellenAbschließen, 0)
        Me.Controls.SetChildIndex(Me.cmd_Abbrechen, 0)
        Me.Controls.SetChildIndex(Me.chk_Accept, 0)
        Me.Controls.SetChildIndex(Me.txt_Menge, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_Bestellen As System.Windows.Forms.Button
    Friend WithEvents cmd_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_Titel As System.Windows.Forms.Label
    Friend WithEvents lbl_ISBN As System.Windows.Forms.Label
    Friend WithEvents lbl_Preis As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txt_HinweisText As System.Windows.Forms.TextBox
    Friend WithEvents cmd_BestellenAbschließen As System.Windows.Forms.Button
    Friend WithEvents chk_Accept As System.Windows.Forms.CheckBox
    Friend WithEvents txt_Menge As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
