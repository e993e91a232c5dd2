<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OnlineRegistrierung
    Inherits LightForm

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
        Me.txt_email = New System.Windows.Forms.TextBox()
        Me.lbl_Email = New System.Windows.Forms.Label()
        Me.lbl_Info = New System.Windows.Forms.Label()
        Me.lbl_Firmenname = New System.Windows.Forms.Label()
        Me.lbl_Telefonnummer = New System.Windows.Forms.Label()
        Me.txt_firmenname = New System.Windows.Forms.TextBox()
        Me.txt_telefonnummer = New System.Windows.Forms.TextBox()
        Me.cmd_registrieren = New System.Windows.Forms.Button()
        Me.cmd_galrivik_beenden = New System.Windows.Forms.Button()
        Me.lbl_meldung = New System.Windows.Forms.Label()
        Me.txt_Hinweis = New System.Windows.Forms.TextBox()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.check_OK = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'txt_email
        '
        Me.txt_email.Location = New System.Drawing.Point(179, 33)
        Me.txt_email.Name = "txt_email"
        Me.txt_email.Size = New System.Drawing.Size(164, 20)
        Me.txt_email.TabIndex = 10
        Me.txt_email.Visible = False
        '
        'lbl_Email
        '
        Me.lbl_Email.AutoSize = True
        Me.lbl_Email.Location = New System.Drawing.Point(93, 36)
        Me.lbl_Email.Name = "lbl_Email"
        Me.lbl_Email.Size = New System.Drawing.Size(80, 13)
        Me.lbl_Email.TabIndex = 11
        Me.lbl_Email.Text = "E-Mail-Adresse:"
        Me.lbl_Email.Visible = False
        '
        'lbl_Info
        '
        Me.lbl_Info.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lbl_Info.AutoSize = True
        Me.lbl_Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.lbl_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(61, 5)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(335, 16)
        Me.lbl_Info.TabIndex = 12
        Me.lbl_Info.Text = "WICHTIGE INFORMATIONEN ZUR REGISTRIERUNG"
        '
        'lbl_Firmenname
        '
        Me.lbl_Firmenname.AutoSize = True
        Me.lbl_Firmenname.Location = New System.Drawing.Point(93, 68)
        Me.lbl_Firmenname.Name = "lbl_Firmenname"
        Me.lbl_Firmenname.Size = New System.Drawing.Size(64, 13)
        Me.lbl_Firmenname.TabIndex = 13
        Me.lbl_Firmenname.Text = "Firmenname"
        Me.lbl_Firmenname.Visible = False
        '
        'lbl_Telefonnummer
        '
        Me.lbl_Telefonnummer.AutoSize = True
        Me.lbl_Telefonnummer.Location = New System.Drawing.Point(93, 99)
        Me.lbl_Telefonnummer.Name = "lbl_Telefonnummer"
        Me.lbl_Telefonnummer.Size = New System.Drawing.Size(80, 13)
        Me.lbl_Telefonnummer.TabIndex = 14
        Me.lbl_Telefonnummer.Text = "Telefonnummer"
        Me.lbl_Telefonnummer.Visible = False
        '
        'txt_firmenname
        '
        Me.txt_firmenname.Location = New System.Drawing.Point(179, 65)
        Me.txt_firmenname.Name = "txt_firmenname"
        Me.txt_firmenname.Size = New System.Drawing.Size(164, 20)
        Me.txt_firmenname.TabIndex = 15
        Me.txt_firmenname.Visible = False
        '
        'txt_telefonnummer
        '
        Me.txt_telefonnummer.Location = New System.Drawing.Point(179, 96)
        Me.txt_telefonnummer.Name = "txt_telefonnummer"
        Me.txt_telefonnummer.Size = New System.Drawing.Size(164, 20)
        Me.txt_telefonnummer.TabIndex = 16
        Me.txt_telefonnummer.Visible = False
        '
        'cmd_registrieren
        '
        Me.cmd_registrieren.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_registrieren.Location = New System.Drawing.Point(97, 146)
        Me.cmd_registrieren.Name = "cmd_registrieren"
        Me.cmd_registrieren.Size = New System.Drawing.Size(126, 23)
        Me.cmd_registrieren.TabIndex = 17
        Me.cmd_registrieren.Text = "Registrieren"
        Me.cmd_registrieren.UseVisualStyleBackColor = True
        Me.cmd_registrieren.Visible = False
        '
        'cmd_galrivik_beenden
        '
        Me.cmd_galrivik_beenden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_galrivik_beenden.Location = New System.Drawing.Point(229, 146)
        Me.cmd_galrivik_beenden.Name = "cmd_galrivik_beenden"
        Me.cmd_galrivik_beenden.Size = New System.Drawing.Size(114, 23)
        Me.cmd_galrivik_beenden.TabIndex = 18
        Me.cmd_galrivik_beenden.Text = "Galrivik beenden"
        Me.cmd_galrivik_beenden.UseVisualStyleBackColor = True
        Me.cmd_galrivik_beenden.Visible = False
        '
        'lbl_meldung
        '
        Me.lbl_meldung.AutoSize = True
        Me.lbl_meldung.ForeColor = System.Drawing.Color.Red
        Me.lbl_meldung.Location = New System.Drawing.Point(94, 121)
        Me.lbl_meldung.Name = "lbl_meldung"
        Me.lbl_meldung.Size = New System.Drawing.Size(13, 13)
        Me.lbl_meldung.TabIndex = 19
        Me.lbl_meldung.Text = "d"
        Me.lbl_meldung.Visible = False
        '
        'txt_Hinweis
        '
        Me.txt_Hinweis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Hinweis.BackColor = System.Drawing.Color.White
        Me.txt_Hinweis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Hinweis.Location = New System.Drawing.Point(23, 32)
        Me.txt_Hinweis.Multiline = True
        Me.txt_Hinweis.Name = "txt_Hinweis"
        Me.txt_Hinweis.ReadOnly = True
        Me.txt_Hinweis.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_Hinweis.Size = New System.Drawing.Size(435, 202)
        Me.txt_Hinweis.TabIndex = 20
        Me.txt_Hinweis.Text = "Test"
        '
        'cmd_OK
        '
        Me.cmd_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_OK.Enabled = False
        Me.cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_OK.Location = New System.Drawing.Point(159, 263)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(121, 32)
        Me.cmd_OK.TabIndex = 21
        Me.cmd_OK.Text = "Registrierung starten"
        Me.cmd_OK.UseVisualStyleBackColor = True
        '
        'check_OK
        '
        Me.check_OK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_OK.AutoSize = True
        Me.check_OK.Location = New System.Drawing.Point(64, 240)
        Me.check_OK.Name = "check_OK"
        Me.check_OK.Size = New System.Drawing.Size(359, 17)
        Me.check_OK.TabIndex = 22
        Me.check_OK.Text = "Ich habe die Informationen bezüglich der Online-Registrierung gelesen."
        Me.check_OK.UseVisualStyleBackColor = True
        '
        'OnlineRegistrierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(479, 318)
        Me.Controls.Add(Me.check_OK)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.txt_Hinweis)
        Me.Controls.Add(Me.lbl_meldung)
        Me.Controls.Add(Me.cmd_galrivik_beenden)
        Me.Controls.Add(Me.cmd_registrieren)
        Me.Controls.Add(Me.txt_telefonnummer)
        Me.Controls.Add(Me.txt_firmenname)
        Me.Controls.Add(Me.lbl_Telefonnummer)
        Me.Controls.Add(Me.lbl_Firmenname)
        Me.Controls.Add(Me.lbl_Info)
        Me.Controls.Add(Me.lbl_Email)
        Me.Controls.Add(Me.txt_email)
        Me.Name = "OnlineRegistrierung"
        Me.Text = "RegisterOnline"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.txt_email, 0)
        Me.Controls.SetChildIndex(Me.lbl_Email, 0)
        Me.Controls.SetChildIndex(Me.lbl_Info, 0)
        Me.Controls.SetChildIndex(Me.lbl_Firmenname, 0)
        Me.Controls.SetChildIndex(Me.lbl_Telefonnummer, 0)
        Me.Controls.SetChildIndex(Me.txt_firmenname, 0)
        Me.Controls.SetChildIndex(Me.txt_telefonnummer, 0)
        Me.Controls.SetChildIndex(Me.cmd_registrieren, 0)
        Me.Controls.SetChildIndex(Me.cmd_galrivik_beenden, 0)
        Me.Controls.SetChildIndex(Me.lbl_meldung, 0)
        Me.Controls.SetChildIndex(Me.txt_Hinweis, 0)
        Me.Controls.SetChildIndex(Me.cmd_OK, 0)
        Me.Controls.SetChildIndex(Me.check_OK, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txt_email As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Email As System.Windows.Forms.Label
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents lbl_Firmenname As System.Windows.Forms.Label
    Friend WithEvents lbl_Telefonnummer As System.Windows.Forms.Label
    Friend WithEvents txt_firmenname As System.Windows.Forms.TextBox
    Friend WithEvents txt_telefonnummer As System.Windows.Forms.TextBox
    Friend WithEvents cmd_registrieren As System.Windows.Forms.Button
    Friend WithEvents cmd_galrivik_beenden As System.Windows.Forms.Button
    Friend WithEvents lbl_meldung As System.Windows.Forms.Label
    Friend WithEvents txt_Hinweis As System.Windows.Forms.TextBox
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents check_OK As System.Windows.Forms.CheckBox
End Class
