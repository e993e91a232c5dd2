<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ImportCSV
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
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ImportCSV))
      Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
      Me.Label1 = New System.Windows.Forms.Label
      Me.Label2 = New System.Windows.Forms.Label
      Me.Label3 = New System.Windows.Forms.Label
      Me.cmb_ISBN = New System.Windows.Forms.ComboBox
      Me.cmb_menge = New System.Windows.Forms.ComboBox
      Me.cmb_Kunde = New System.Windows.Forms.ComboBox
      Me.cmd_Start = New System.Windows.Forms.Button
      Me.Label4 = New System.Windows.Forms.Label
      Me.txt_Delimiter = New System.Windows.Forms.TextBox
      Me.cmd_Einlesen = New System.Windows.Forms.Button
      Me.SuspendLayout()
      '
      'OpenFileDialog1
      '
      Me.OpenFileDialog1.FileName = "OpenFileDialog1"
      '
      'Label1
      '
      Me.Label1.AutoSize = True
      Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label1.Location = New System.Drawing.Point(13, 90)
      Me.Label1.Name = "Label1"
      Me.Label1.Size = New System.Drawing.Size(73, 16)
      Me.Label1.TabIndex = 0
      Me.Label1.Text = "ISBN-Feld"
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label2.Location = New System.Drawing.Point(13, 120)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(83, 16)
      Me.Label2.TabIndex = 1
      Me.Label2.Text = "Mengenfeld"
      '
      'Label3
      '
      Me.Label3.AutoSize = True
      Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label3.Location = New System.Drawing.Point(13, 150)
      Me.Label3.Name = "Label3"
      Me.Label3.Size = New System.Drawing.Size(90, 16)
      Me.Label3.TabIndex = 2
      Me.Label3.Text = "Kunden-Feld"
      '
      'cmb_ISBN
      '
      Me.cmb_ISBN.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmb_ISBN.FormattingEnabled = True
      Me.cmb_ISBN.Location = New System.Drawing.Point(126, 87)
      Me.cmb_ISBN.Name = "cmb_ISBN"
      Me.cmb_ISBN.Size = New System.Drawing.Size(221, 24)
      Me.cmb_ISBN.TabIndex = 3
      '
      'cmb_menge
      '
      Me.cmb_menge.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmb_menge.FormattingEnabled = True
      Me.cmb_menge.Location = New System.Drawing.Point(126, 117)
      Me.cmb_menge.Name = "cmb_menge"
      Me.cmb_menge.Size = New System.Drawing.Size(221, 24)
      Me.cmb_menge.TabIndex = 3
      '
      'cmb_Kunde
      '
      Me.cmb_Kunde.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmb_Kunde.FormattingEnabled = True
      Me.cmb_Kunde.Location = New System.Drawing.Point(126, 147)
      Me.cmb_Kunde.Name = "cmb_Kunde"
      Me.cmb_Kunde.Size = New System.Drawing.Size(221, 24)
      Me.cmb_Kunde.TabIndex = 3
      '
      'cmd_Start
      '
      Me.cmd_Start.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmd_Start.Location = New System.Drawing.Point(126, 177)
      Me.cmd_Start.Name = "cmd_Start"
      Me.cmd_Start.Size = New System.Drawing.Size(221, 23)
      Me.cmd_Start.TabIndex = 4
      Me.cmd_Start.Text = "Import starten"
      Me.cmd_Start.UseVisualStyleBackColor = True
      '
      'Label4
      '
      Me.Label4.AutoSize = True
      Me.Label4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.Label4.Location = New System.Drawing.Point(13, 15)
      Me.Label4.Name = "Label4"
      Me.Label4.Size = New System.Drawing.Size(130, 16)
      Me.Label4.TabIndex = 5
      Me.Label4.Text = "CSV-Trennzeichen"
      '
      'txt_Delimiter
      '
      Me.txt_Delimiter.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.txt_Delimiter.Location = New System.Drawing.Point(149, 12)
      Me.txt_Delimiter.MaxLength = 1
      Me.txt_Delimiter.Name = "txt_Delimiter"
      Me.txt_Delimiter.Size = New System.Drawing.Size(34, 23)
      Me.txt_Delimiter.TabIndex = 6
      Me.txt_Delimiter.Text = ";"
      '
      'cmd_Einlesen
      '
      Me.cmd_Einlesen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.cmd_Einlesen.Location = New System.Drawing.Point(16, 41)
      Me.cmd_Einlesen.Name = "cmd_Einlesen"
      Me.cmd_Einlesen.Size = New System.Drawing.Size(331, 23)
      Me.cmd_Einlesen.TabIndex = 7
      Me.cmd_Einlesen.Text = "CSV Datei einlesen"
      Me.cmd_Einlesen.UseVisualStyleBackColor = True
      '
      'ImportCSV
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.ClientSize = New System.Drawing.Size(359, 214)
      Me.Controls.Add(Me.cmd_Einlesen)
      Me.Controls.Add(Me.txt_Delimiter)
      Me.Controls.Add(Me.Label4)
      Me.Controls.Add(Me.cmd_Start)
      Me.Controls.Add(Me.cmb_Kunde)
      Me.Controls.Add(Me.cmb_menge)
      Me.Controls.Add(Me.cmb_ISBN)
      Me.Controls.Add(Me.Label3)
      Me.Controls.Add(Me.Label2)
      Me.Controls.Add(Me.Label1)
      Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
      Me.Name = "ImportCSV"
      Me.Text = "ImportCSV"
      Me.ResumeLayout(False)
      Me.PerformLayout()

   End Sub
   Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents Label3 As System.Windows.Forms.Label
   Friend WithEvents cmb_ISBN As System.Windows.Forms.ComboBox
   Friend WithEvents cmb_menge As System.Windows.Forms.ComboBox
   Friend WithEvents cmb_Kunde As System.Windows.Forms.ComboBox
   Friend WithEvents cmd_Start As System.Windows.Forms.Button
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents txt_Delimiter As System.Windows.Forms.TextBox
   Friend WithEvents cmd_Einlesen As System.Windows.Forms.Button
End Class
