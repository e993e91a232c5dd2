<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFilterErweitert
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFilterErweitert))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txt_Bestellkennzeichen = New System.Windows.Forms.TextBox
        Me.txt_Abholername = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txt_ISBN = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.txt_Titel = New System.Windows.Forms.TextBox
        Me.cmd_OK = New System.Windows.Forms.Button
        Me.cmd_Zurueck = New System.Windows.Forms.Button
        Me.txt_Datum = New System.Windows.Forms.TextBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.cmd_KundeSuchen = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 113)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bestellknz............"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(4, 87)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Kunde..............."
        '
        'txt_Bestellkennzeichen
        '
        Me.txt_Bestellkennzeichen.Location = New System.Drawing.Point(60, 110)
        Me.txt_Bestellkennzeichen.Name = "txt_Bestellkennzeichen"
        Me.txt_Bestellkennzeichen.Size = New System.Drawing.Size(119, 20)
        Me.txt_Bestellkennzeichen.TabIndex = 4
        '
        'txt_Abholername
        '
        Me.txt_Abholername.Location = New System.Drawing.Point(60, 84)
        Me.txt_Abholername.Name = "txt_Abholername"
        Me.txt_Abholername.Size = New System.Drawing.Size(95, 20)
        Me.txt_Abholername.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(4, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Datum......................."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 35)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "ISBN.........................."
        '
        'txt_ISBN
        '
        Me.txt_ISBN.Location = New System.Drawing.Point(60, 32)
        Me.txt_ISBN.Name = "txt_ISBN"
        Me.txt_ISBN.Size = New System.Drawing.Size(119, 20)
        Me.txt_ISBN.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(108, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Titel..........................."
        '
        'txt_Titel
        '
        Me.txt_Titel.Location = New System.Drawing.Point(60, 6)
        Me.txt_Titel.Name = "txt_Titel"
        Me.txt_Titel.Size = New System.Drawing.Size(119, 20)
        Me.txt_Titel.TabIndex = 0
        '
        'cmd_OK
        '
        Me.cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_OK.Location = New System.Drawing.Point(60, 136)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(119, 23)
        Me.cmd_OK.TabIndex = 5
        Me.cmd_OK.Text = "Filter übernehmen"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'cmd_Zurueck
        '
        Me.cmd_Zurueck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Zurueck.Location = New System.Drawing.Point(5, 136)
        Me.cmd_Zurueck.Name = "cmd_Zurueck"
        Me.cmd_Zurueck.Size = New System.Drawing.Size(51, 23)
        Me.cmd_Zurueck.TabIndex = 6
        Me.cmd_Zurueck.Text = "zurück"
        Me.cmd_Zurueck.UseVisualStyleBackColor = True
        '
        'txt_Datum
        '
        Me.txt_Datum.Location = New System.Drawing.Point(60, 58)
        Me.txt_Datum.Name = "txt_Datum"
        Me.txt_Datum.Size = New System.Drawing.Size(119, 20)
        Me.txt_Datum.TabIndex = 2
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(186, 166)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'cmd_KundeSuchen
        '
        Me.cmd_KundeSuchen.Location = New System.Drawing.Point(155, 83)
        Me.cmd_KundeSuchen.Name = "cmd_KundeSuchen"
        Me.cmd_KundeSuchen.Size = New System.Drawing.Size(24, 21)
        Me.cmd_KundeSuchen.TabIndex = 24
        Me.cmd_KundeSuchen.Text = "..."
        Me.cmd_KundeSuchen.UseVisualStyleBackColor = True
        '
        'frmFilterErweitert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(186, 166)
        Me.Controls.Add(Me.cmd_KundeSuchen)
        Me.Controls.Add(Me.cmd_Zurueck)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.txt_Titel)
        Me.Controls.Add(Me.txt_Datum)
        Me.Controls.Add(Me.txt_ISBN)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txt_Abholername)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txt_Bestellkennzeichen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmFilterErweitert"
        Me.Text = "Bestellungen Filtern"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Bestellkennzeichen As System.Windows.Forms.TextBox
    Friend WithEvents txt_Abholername As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_ISBN As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_Titel As System.Windows.Forms.TextBox
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents cmd_Zurueck As System.Windows.Forms.Button
    Friend WithEvents txt_Datum As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_KundeSuchen As System.Windows.Forms.Button
End Class
