<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWareneingang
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
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWareneingang))
            Me.Label1 = New System.Windows.Forms.Label
            Me.lbl_VorgangNr = New System.Windows.Forms.Label
            Me.lbl_Lieferschein = New System.Windows.Forms.Label
            Me.Label3 = New System.Windows.Forms.Label
            Me.Label4 = New System.Windows.Forms.Label
            Me.txt_lieferscheinnummer = New System.Windows.Forms.TextBox
            Me.txt_Rabatt = New System.Windows.Forms.TextBox
            Me.cmd_OK = New System.Windows.Forms.Button
            Me.cmd_Abbrechen = New System.Windows.Forms.Button
            Me.dtp_Date = New System.Windows.Forms.DateTimePicker
            Me.Label5 = New System.Windows.Forms.Label
            Me.lbl_Rechnung = New System.Windows.Forms.Label
            Me.txt_Rechnungsnummer = New System.Windows.Forms.TextBox
            Me.SuspendLayout()
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label1.Location = New System.Drawing.Point(12, 9)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(153, 16)
            Me.Label1.TabIndex = 0
            Me.Label1.Text = "Vorgangnummer: . . . . . . ."
            '
            'lbl_VorgangNr
            '
            Me.lbl_VorgangNr.AutoSize = True
            Me.lbl_VorgangNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lbl_VorgangNr.Location = New System.Drawing.Point(150, 9)
            Me.lbl_VorgangNr.Name = "lbl_VorgangNr"
            Me.lbl_VorgangNr.Size = New System.Drawing.Size(49, 16)
            Me.lbl_VorgangNr.TabIndex = 1
            Me.lbl_VorgangNr.Text = "Label2"
            '
            'lbl_Lieferschein
            '
            Me.lbl_Lieferschein.AutoSize = True
            Me.lbl_Lieferschein.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lbl_Lieferschein.Location = New System.Drawing.Point(12, 35)
            Me.lbl_Lieferschein.Name = "lbl_Lieferschein"
            Me.lbl_Lieferschein.Size = New System.Drawing.Size(158, 16)
            Me.lbl_Lieferschein.TabIndex = 3
            Me.lbl_Lieferschein.Text = "Lieferscheinnummer . . . . ."
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label3.Location = New System.Drawing.Point(12, 64)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(150, 16)
            Me.Label3.TabIndex = 3
            Me.Label3.Text = "Lieferdatum . . . . . . . . . . . ."
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label4.Location = New System.Drawing.Point(12, 90)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(153, 16)
            Me.Label4.TabIndex = 3
            Me.Label4.Text = "Rabatt. . . . . . . . . . . . . . . . . ."
            '
            'txt_lieferscheinnummer
            '
            Me.txt_lieferscheinnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_lieferscheinnummer.Location = New System.Drawing.Point(153, 32)
            Me.txt_lieferscheinnummer.Name = "txt_lieferscheinnummer"
            Me.txt_lieferscheinnummer.Size = New System.Drawing.Size(200, 22)
            Me.txt_lieferscheinnummer.TabIndex = 0
            '
            'txt_Rabatt
            '
            Me.txt_Rabatt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_Rabatt.Location = New System.Drawing.Point(153, 86)
            Me.txt_Rabatt.Name = "txt_Rabatt"
            Me.txt_Rabatt.Size = New System.Drawing.Size(90, 22)
            Me.txt_Rabatt.TabIndex = 3
            Me.txt_Rabatt.Text = "0"
            Me.txt_Rabatt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'cmd_OK
            '
            Me.cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.cmd_OK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmd_OK.Location = New System.Drawing.Point(263, 127)
            Me.cmd_OK.Name = "cmd_OK"
            Me.cmd_OK.Size = New System.Drawing.Size(90, 32)
            Me.cmd_OK.TabIndex = 4
            Me.cmd_OK.Text = "OK"
            Me.cmd_OK.UseVisualStyleBackColor = True
            '
            'cmd_Abbrechen
            '
            Me.cmd_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
            Me.cmd_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.cmd_Abbrechen.Location = New System.Drawing.Point(15, 127)
            Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
            Me.cmd_Abbrechen.Size = New System.Drawing.Size(90, 32)
            Me.cmd_Abbrechen.TabIndex = 5
            Me.cmd_Abbrechen.Text = "Abbrechen"
            Me.cmd_Abbrechen.UseVisualStyleBackColor = True
            '
            'dtp_Date
            '
            Me.dtp_Date.Location = New System.Drawing.Point(153, 60)
            Me.dtp_Date.Name = "dtp_Date"
            Me.dtp_Date.Size = New System.Drawing.Size(200, 20)
            Me.dtp_Date.TabIndex = 2
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label5.Location = New System.Drawing.Point(245, 89)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(53, 16)
            Me.Label5.TabIndex = 7
            Me.Label5.Text = "Prozent"
            '
            'lbl_Rechnung
            '
            Me.lbl_Rechnung.AutoSize = True
            Me.lbl_Rechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.lbl_Rechnung.Location = New System.Drawing.Point(12, 35)
            Me.lbl_Rechnung.Name = "lbl_Rechnung"
            Me.lbl_Rechnung.Size = New System.Drawing.Size(166, 16)
            Me.lbl_Rechnung.TabIndex = 3
            Me.lbl_Rechnung.Text = "Rechnungsnummer. . . . . . . "
            '
            'txt_Rechnungsnummer
            '
            Me.txt_Rechnungsnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.txt_Rechnungsnummer.Location = New System.Drawing.Point(153, 32)
            Me.txt_Rechnungsnummer.Name = "txt_Rechnungsnummer"
            Me.txt_Rechnungsnummer.Size = New System.Drawing.Size(200, 22)
            Me.txt_Rechnungsnummer.TabIndex = 1
            '
            'frmWareneingang
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.AutoSize = True
            Me.BackColor = System.Drawing.Color.White
            Me.ClientSize = New System.Drawing.Size(359, 164)
            Me.Controls.Add(Me.Label5)
            Me.Controls.Add(Me.dtp_Date)
            Me.Controls.Add(Me.cmd_Abbrechen)
            Me.Controls.Add(Me.cmd_OK)
            Me.Controls.Add(Me.txt_Rabatt)
            Me.Controls.Add(Me.txt_Rechnungsnummer)
            Me.Controls.Add(Me.txt_lieferscheinnummer)
            Me.Controls.Add(Me.lbl_Rechnung)
            Me.Controls.Add(Me.Label4)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.lbl_Lieferschein)
            Me.Controls.Add(Me.lbl_VorgangNr)
            Me.Controls.Add(Me.Label1)
            Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.Name = "frmWareneingang"
            Me.Text = "Wareneingang"
            Me.ResumeLayout(False)
            Me.PerformLayout()

      End Sub
      Friend WithEvents Label1 As System.Windows.Forms.Label
      Friend WithEvents lbl_VorgangNr As System.Windows.Forms.Label
      Friend WithEvents lbl_Lieferschein As System.Windows.Forms.Label
      Friend WithEvents Label3 As System.Windows.Forms.Label
      Friend WithEvents Label4 As System.Windows.Forms.Label
      Friend WithEvents txt_lieferscheinnummer As System.Windows.Forms.TextBox
      Friend WithEvents txt_Rabatt As System.Windows.Forms.TextBox
      Friend WithEvents cmd_OK As System.Windows.Forms.Button
      Friend WithEvents cmd_Abbrechen As System.Windows.Forms.Button
      Friend WithEvents dtp_Date As System.Windows.Forms.DateTimePicker
      Friend WithEvents Label5 As System.Windows.Forms.Label
      Friend WithEvents lbl_Rechnung As System.Windows.Forms.Label
      Friend WithEvents txt_Rechnungsnummer As System.Windows.Forms.TextBox
End Class
