<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KOEWizzard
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KOEWizzard))
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmd_Save = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Verkehrsnummer = New System.Windows.Forms.TextBox()
        Me.txt_Biblos_Passwort = New System.Windows.Forms.TextBox()
        Me.txt_Biblos_Benutzername = New System.Windows.Forms.TextBox()
        Me.txt_FTP_Passwort = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_FTP_Server = New System.Windows.Forms.TextBox()
        Me.txt_FTP_IN = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_FTP_OUT = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txt_Lagerverkehrsnummer = New System.Windows.Forms.TextBox()
        Me.cmd_checkWebLogin = New System.Windows.Forms.Button()
        Me.cmd_CheckFTPLogin = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_FTP_Benutzer = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_Firmenname = New System.Windows.Forms.TextBox()
        Me.txt_Telefonnummer = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(567, 60)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.TabStop = False
        Me.TextBox1.Text = "Der Könemann Konfigurationswizzard führt Sie schnell und problemlos durch die Kon" & _
            "figuration Ihrer GALRIVIK Version. Bitte tragen Sie die Zugangsdaten von BiblosWe" & _
            "b und dem Könemann FTP Server ein."
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmd_Save
        '
        Me.cmd_Save.Location = New System.Drawing.Point(10, 305)
        Me.cmd_Save.Name = "cmd_Save"
        Me.cmd_Save.Size = New System.Drawing.Size(567, 23)
        Me.cmd_Save.TabIndex = 13
        Me.cmd_Save.Text = "Einstellungen übernehmen"
        Me.cmd_Save.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 128)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Verkehrsnummer............................."
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(309, 182)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(122, 16)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "FTP Passwort.........."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(7, 185)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(188, 16)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "BiblosWeb Benutzername........"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(7, 212)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(184, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "BiblosWeb Passwort................."
        '
        'txt_Verkehrsnummer
        '
        Me.txt_Verkehrsnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Verkehrsnummer.Location = New System.Drawing.Point(179, 125)
        Me.txt_Verkehrsnummer.MaxLength = 5
        Me.txt_Verkehrsnummer.Name = "txt_Verkehrsnummer"
        Me.txt_Verkehrsnummer.Size = New System.Drawing.Size(124, 22)
        Me.txt_Verkehrsnummer.TabIndex = 2
        '
        'txt_Biblos_Passwort
        '
        Me.txt_Biblos_Passwort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Biblos_Passwort.Location = New System.Drawing.Point(179, 209)
        Me.txt_Biblos_Passwort.Name = "txt_Biblos_Passwort"
        Me.txt_Biblos_Passwort.Size = New System.Drawing.Size(124, 22)
        Me.txt_Biblos_Passwort.TabIndex = 5
        '
        'txt_Biblos_Benutzername
        '
        Me.txt_Biblos_Benutzername.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Biblos_Benutzername.Location = New System.Drawing.Point(179, 181)
        Me.txt_Biblos_Benutzername.MaxLength = 5
        Me.txt_Biblos_Benutzername.Name = "txt_Biblos_Benutzername"
        Me.txt_Biblos_Benutzername.Size = New System.Drawing.Size(124, 22)
        Me.txt_Biblos_Benutzername.TabIndex = 4
        '
        'txt_FTP_Passwort
        '
        Me.txt_FTP_Passwort.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FTP_Passwort.Location = New System.Drawing.Point(406, 179)
        Me.txt_FTP_Passwort.Name = "txt_FTP_Passwort"
        Me.txt_FTP_Passwort.Size = New System.Drawing.Size(171, 22)
        Me.txt_FTP_Passwort.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(309, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 16)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "FTP Server............"
        '
        'txt_FTP_Server
        '
        Me.txt_FTP_Server.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FTP_Server.Location = New System.Drawing.Point(406, 123)
        Me.txt_FTP_Server.Name = "txt_FTP_Server"
        Me.txt_FTP_Server.Size = New System.Drawing.Size(171, 22)
        Me.txt_FTP_Server.TabIndex = 6
        Me.txt_FTP_Server.Text = "ftp.koenemann-bs.de"
        '
        'txt_FTP_IN
        '
        Me.txt_FTP_IN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FTP_IN.Location = New System.Drawing.Point(406, 207)
        Me.txt_FTP_IN.Name = "txt_FTP_IN"
        Me.txt_FTP_IN.Size = New System.Drawing.Size(171, 22)
        Me.txt_FTP_IN.TabIndex = 9
        Me.txt_FTP_IN.Text = "orders/?????/in"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(309, 210)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 16)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "FTP IN......................"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(309, 238)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(111, 16)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "FTP OUT..............."
        '
        'txt_FTP_OUT
        '
        Me.txt_FTP_OUT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_FTP_OUT.Location = New System.Drawing.Point(406, 235)
        Me.txt_FTP_OUT.Name = "txt_FTP_OUT"
        Me.txt_FTP_OUT.Size = New System.Drawing.Size(171, 22)
        Me.txt_FTP_OUT.TabIndex = 10
        Me.txt_FTP_OUT.Text = "orders/?????/out"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(7, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(185, 16)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Lagerverkehrsnummer.............."
        '
        'txt_Lagerverkehrsnummer
        '
        Me.txt_Lagerverkehrsnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Lagerverkehrsnummer.Location = New System.Drawing.Point(179, 153)
        Me.txt_Lagerverkehrsnummer.Name = "txt_Lagerverkehrsnummer"
        Me.txt_Lagerverkehrsnummer.Size = New System.Drawing.Size(124, 22)
        Me.txt_Lagerverkehrsnummer.TabIndex = 3
        '
        'cmd_checkWebLogin
        '
        Me.cmd_checkWebLogin.Location = New System.Drawing.Point(10, 276)
        Me.cmd_checkWebLogin.Name = "cmd_checkWebLogin"
        Me.cmd_checkWebLogin.Size = New System.Drawing.Size(293, 23)
        Me.cmd_checkWebLogin.TabIndex = 11
        Me.cmd_checkWebLogin.Text = "BiblosWeb Zugang testen"
        Me.cmd_checkWebLogin.UseVisualStyleBackColor = True
        '
        'cmd_CheckFTPLogin
        '
        Me.cmd_CheckFTPLogin.Location = New System.Drawing.Point(309, 276)
        Me.cmd_CheckFTPLogin.Name = "cmd_CheckFTPLogin"
        Me.cmd_CheckFTPLogin.Size = New System.Drawing.Size(268, 23)
        Me.cmd_CheckFTPLogin.TabIndex = 12
        Me.cmd_CheckFTPLogin.Text = "KOE FTP Zugang testen"
        Me.cmd_CheckFTPLogin.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(308, 156)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 16)
        Me.Label9.TabIndex = 5
        Me.Label9.Text = "FTP Benutzer..........."
        '
        'txt_FTP_Benutzer
        '
        Me.txt_FTP_Benutzer.Location = New System.Drawing.Point(406, 153)
        Me.txt_FTP_Benutzer.MaxLength = 20
        Me.txt_FTP_Benutzer.Name = "txt_FTP_Benutzer"
        Me.txt_FTP_Benutzer.Size = New System.Drawing.Size(171, 20)
        Me.txt_FTP_Benutzer.TabIndex = 7
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(7, 100)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Telefonnummer"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(7, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 16)
        Me.Label10.TabIndex = 4
        Me.Label10.Text = "Firmenname"
        '
        'txt_Firmenname
        '
        Me.txt_Firmenname.Location = New System.Drawing.Point(179, 74)
        Me.txt_Firmenname.Name = "txt_Firmenname"
        Me.txt_Firmenname.Size = New System.Drawing.Size(398, 20)
        Me.txt_Firmenname.TabIndex = 0
        '
        'txt_Telefonnummer
        '
        Me.txt_Telefonnummer.Location = New System.Drawing.Point(179, 99)
        Me.txt_Telefonnummer.Name = "txt_Telefonnummer"
        Me.txt_Telefonnummer.Size = New System.Drawing.Size(398, 20)
        Me.txt_Telefonnummer.TabIndex = 1
        '
        'KOEWizzard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(591, 338)
        Me.Controls.Add(Me.txt_Telefonnummer)
        Me.Controls.Add(Me.txt_Firmenname)
        Me.Controls.Add(Me.txt_FTP_Benutzer)
        Me.Controls.Add(Me.cmd_CheckFTPLogin)
        Me.Controls.Add(Me.cmd_checkWebLogin)
        Me.Controls.Add(Me.txt_Lagerverkehrsnummer)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_FTP_OUT)
        Me.Controls.Add(Me.txt_FTP_IN)
        Me.Controls.Add(Me.txt_FTP_Server)
        Me.Controls.Add(Me.txt_FTP_Passwort)
        Me.Controls.Add(Me.txt_Biblos_Benutzername)
        Me.Controls.Add(Me.txt_Biblos_Passwort)
        Me.Controls.Add(Me.txt_Verkehrsnummer)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_Save)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label7)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "KOEWizzard"
        Me.Text = "Könemann Wizzard"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Save As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Verkehrsnummer As System.Windows.Forms.TextBox
    Friend WithEvents txt_Biblos_Passwort As System.Windows.Forms.TextBox
    Friend WithEvents txt_Biblos_Benutzername As System.Windows.Forms.TextBox
    Friend WithEvents txt_FTP_Passwort As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_FTP_Server As System.Windows.Forms.TextBox
    Friend WithEvents txt_FTP_IN As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_FTP_OUT As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_Lagerverkehrsnummer As System.Windows.Forms.TextBox
    Friend WithEvents cmd_checkWebLogin As System.Windows.Forms.Button
    Friend WithEvents cmd_CheckFTPLogin As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_FTP_Benutzer As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_Firmenname As System.Windows.Forms.TextBox
    Friend WithEvents txt_Telefonnummer As System.Windows.Forms.TextBox
End Class
