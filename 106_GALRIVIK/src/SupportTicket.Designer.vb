<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SupportTicket
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SupportTicket))
        Me.btnSenden = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBeschreibung = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.txtRufnummer = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.Wunschtermin = New System.Windows.Forms.DateTimePicker()
        Me.txtFirma = New Quatero.Controls.EvrovanTextBoxMitBeschreibung()
        Me.lblFirma = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.cmd_Fernwartung = New System.Windows.Forms.Button()
        Me.cmd_UpdateCheck = New System.Windows.Forms.Button()
        Me.cmd_Handbuch = New System.Windows.Forms.Button()
        Me.cmd_VersionHistory = New System.Windows.Forms.Button()
        Me.lbl_ProgramVersion_Desc = New System.Windows.Forms.Label()
        Me.lbl_ProgramVersion = New System.Windows.Forms.TextBox()
        Me.lbl_InternetVersion = New System.Windows.Forms.TextBox()
        Me.lbl_InternetVersion_Desc = New System.Windows.Forms.Label()
        Me.cmd_UpdateForce = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnSenden
        '
        Me.btnSenden.Location = New System.Drawing.Point(396, 163)
        Me.btnSenden.Name = "btnSenden"
        Me.btnSenden.Size = New System.Drawing.Size(87, 22)
        Me.btnSenden.TabIndex = 0
        Me.btnSenden.Text = "Senden"
        Me.btnSenden.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 107)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(99, 15)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Beschreibung (*)"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 166)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Wunschtermin"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 15)
        Me.Label4.TabIndex = 2
        Me.Label4.Text = "Rückrufnummer (*)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(11, 5)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(180, 20)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "Support Ticket auslösen"
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Location = New System.Drawing.Point(131, 106)
        Me.txtBeschreibung.MaxLength = 200
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(352, 52)
        Me.txtBeschreibung.EvrovanBeschreibung = "<<Tragen Sie hier bitte die Problembeschreibung ein>>"
        Me.txtBeschreibung.EvrovanBeschreibungAnzeigen = True
        Me.txtBeschreibung.EvrovanBeschreibungFarbe = System.Drawing.Color.Empty
        Me.txtBeschreibung.EvrovanDataBoundProzentBox = False
        Me.txtBeschreibung.EvrovanFormatEnabled = False
        Me.txtBeschreibung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschreibung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBeschreibung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschreibung.EvrovanOnFocusTextSelected = False
        Me.txtBeschreibung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschreibung.EvrovanProzentText = "0,00000"
        Me.txtBeschreibung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschreibung.TabIndex = 1
        Me.txtBeschreibung.Text = "<<Problembeschreibung>>"
        '
        'txtRufnummer
        '
        Me.txtRufnummer.Enabled = False
        Me.txtRufnummer.Location = New System.Drawing.Point(131, 83)
        Me.txtRufnummer.MaxLength = 20
        Me.txtRufnummer.Name = "txtRufnummer"
        Me.txtRufnummer.Size = New System.Drawing.Size(352, 20)
        Me.txtRufnummer.EvrovanBeschreibung = "<<Bittte tragen Sie hier Ihre Telefonnummer ein>>"
        Me.txtRufnummer.EvrovanBeschreibungAnzeigen = True
        Me.txtRufnummer.EvrovanBeschreibungFarbe = System.Drawing.Color.Empty
        Me.txtRufnummer.EvrovanDataBoundProzentBox = False
        Me.txtRufnummer.EvrovanFormatEnabled = False
        Me.txtRufnummer.EvrovanFormatString = "#,##0.00"
        Me.txtRufnummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtRufnummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtRufnummer.EvrovanOnFocusTextSelected = False
        Me.txtRufnummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtRufnummer.EvrovanProzentText = "0,00000"
        Me.txtRufnummer.EvrovanWinContextMenuEnabled = True
        Me.txtRufnummer.TabIndex = 1
        Me.txtRufnummer.Text = "<<Bittte tragen Sie hier Ihre Telefonnummer ein>>"
        '
        'Wunschtermin
        '
        Me.Wunschtermin.CustomFormat = "MMMM dd, yyyy - dddd hh:mm"
        Me.Wunschtermin.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.Wunschtermin.Location = New System.Drawing.Point(131, 165)
        Me.Wunschtermin.Name = "Wunschtermin"
        Me.Wunschtermin.Size = New System.Drawing.Size(259, 20)
        Me.Wunschtermin.TabIndex = 4
        '
        'txtFirma
        '
        Me.txtFirma.Enabled = False
        Me.txtFirma.Location = New System.Drawing.Point(132, 57)
        Me.txtFirma.MaxLength = 20
        Me.txtFirma.Name = "txtFirma"
        Me.txtFirma.Size = New System.Drawing.Size(351, 20)
        Me.txtFirma.EvrovanBeschreibung = "<<Bittte tragen Sie hier Ihre Telefonnummer ein>>"
        Me.txtFirma.EvrovanBeschreibungAnzeigen = True
        Me.txtFirma.EvrovanBeschreibungFarbe = System.Drawing.Color.Empty
        Me.txtFirma.EvrovanDataBoundProzentBox = False
        Me.txtFirma.EvrovanFormatEnabled = False
        Me.txtFirma.EvrovanFormatString = "#,##0.00"
        Me.txtFirma.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFirma.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFirma.EvrovanOnFocusTextSelected = False
        Me.txtFirma.EvrovanProzentAusgabeAktivieren = False
        Me.txtFirma.EvrovanProzentText = "0,00000"
        Me.txtFirma.EvrovanWinContextMenuEnabled = True
        Me.txtFirma.TabIndex = 1
        Me.txtFirma.Text = "<<Bittte tragen Sie hier Ihre Telefonnummer ein>>"
        '
        'lblFirma
        '
        Me.lblFirma.AutoSize = True
        Me.lblFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirma.Location = New System.Drawing.Point(12, 57)
        Me.lblFirma.Name = "lblFirma"
        Me.lblFirma.Size = New System.Drawing.Size(55, 15)
        Me.lblFirma.TabIndex = 2
        Me.lblFirma.Text = "Firma (*)"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Location = New System.Drawing.Point(-4, 185)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(506, 13)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "____________________________________________________________________________________" & _
    ""
        '
        'cmd_Fernwartung
        '
        Me.cmd_Fernwartung.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Fernwartung.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Fernwartung.Image = My.Resources.Resources.teamviewer
        Me.cmd_Fernwartung.Location = New System.Drawing.Point(2, 202)
        Me.cmd_Fernwartung.Name = "cmd_Fernwartung"
        Me.cmd_Fernwartung.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Fernwartung.TabIndex = 126
        Me.cmd_Fernwartung.TabStop = False
        Me.cmd_Fernwartung.Text = " Fernwartung starten"
        Me.cmd_Fernwartung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Fernwartung.UseVisualStyleBackColor = False
        '
        'cmd_UpdateCheck
        '
        Me.cmd_UpdateCheck.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_UpdateCheck.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_UpdateCheck.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_UpdateCheck.Location = New System.Drawing.Point(2, 231)
        Me.cmd_UpdateCheck.Name = "cmd_UpdateCheck"
        Me.cmd_UpdateCheck.Size = New System.Drawing.Size(242, 25)
        Me.cmd_UpdateCheck.TabIndex = 126
        Me.cmd_UpdateCheck.TabStop = False
        Me.cmd_UpdateCheck.Text = "Nach Updates suchen"
        Me.cmd_UpdateCheck.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_UpdateCheck.UseVisualStyleBackColor = False
        '
        'cmd_Handbuch
        '
        Me.cmd_Handbuch.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_Handbuch.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Handbuch.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_Handbuch.Location = New System.Drawing.Point(334, 202)
        Me.cmd_Handbuch.Name = "cmd_Handbuch"
        Me.cmd_Handbuch.Size = New System.Drawing.Size(160, 25)
        Me.cmd_Handbuch.TabIndex = 126
        Me.cmd_Handbuch.TabStop = False
        Me.cmd_Handbuch.Text = "Handbuch anschauen"
        Me.cmd_Handbuch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Handbuch.UseVisualStyleBackColor = False
        '
        'cmd_VersionHistory
        '
        Me.cmd_VersionHistory.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_VersionHistory.Location = New System.Drawing.Point(168, 202)
        Me.cmd_VersionHistory.Name = "cmd_VersionHistory"
        Me.cmd_VersionHistory.Size = New System.Drawing.Size(160, 25)
        Me.cmd_VersionHistory.TabIndex = 127
        Me.cmd_VersionHistory.Text = "Versiongeschichte anzeigen"
        Me.cmd_VersionHistory.UseVisualStyleBackColor = True
        '
        'lbl_ProgramVersion_Desc
        '
        Me.lbl_ProgramVersion_Desc.AutoSize = True
        Me.lbl_ProgramVersion_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbl_ProgramVersion_Desc.Location = New System.Drawing.Point(12, 32)
        Me.lbl_ProgramVersion_Desc.Name = "lbl_ProgramVersion_Desc"
        Me.lbl_ProgramVersion_Desc.Size = New System.Drawing.Size(114, 15)
        Me.lbl_ProgramVersion_Desc.TabIndex = 128
        Me.lbl_ProgramVersion_Desc.Text = "Programm-Version:"
        '
        'lbl_ProgramVersion
        '
        Me.lbl_ProgramVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_ProgramVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_ProgramVersion.Enabled = False
        Me.lbl_ProgramVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbl_ProgramVersion.Location = New System.Drawing.Point(132, 31)
        Me.lbl_ProgramVersion.Name = "lbl_ProgramVersion"
        Me.lbl_ProgramVersion.Size = New System.Drawing.Size(100, 21)
        Me.lbl_ProgramVersion.TabIndex = 129
        Me.lbl_ProgramVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_InternetVersion
        '
        Me.lbl_InternetVersion.BackColor = System.Drawing.SystemColors.Control
        Me.lbl_InternetVersion.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lbl_InternetVersion.Enabled = False
        Me.lbl_InternetVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbl_InternetVersion.Location = New System.Drawing.Point(383, 31)
        Me.lbl_InternetVersion.Name = "lbl_InternetVersion"
        Me.lbl_InternetVersion.Size = New System.Drawing.Size(100, 21)
        Me.lbl_InternetVersion.TabIndex = 131
        Me.lbl_InternetVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lbl_InternetVersion_Desc
        '
        Me.lbl_InternetVersion_Desc.AutoSize = True
        Me.lbl_InternetVersion_Desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.lbl_InternetVersion_Desc.Location = New System.Drawing.Point(280, 32)
        Me.lbl_InternetVersion_Desc.Name = "lbl_InternetVersion_Desc"
        Me.lbl_InternetVersion_Desc.Size = New System.Drawing.Size(100, 15)
        Me.lbl_InternetVersion_Desc.TabIndex = 130
        Me.lbl_InternetVersion_Desc.Text = "Neueste Version:"
        '
        'cmd_UpdateForce
        '
        Me.cmd_UpdateForce.BackColor = System.Drawing.SystemColors.Control
        Me.cmd_UpdateForce.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_UpdateForce.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.cmd_UpdateForce.Location = New System.Drawing.Point(250, 231)
        Me.cmd_UpdateForce.Name = "cmd_UpdateForce"
        Me.cmd_UpdateForce.Size = New System.Drawing.Size(244, 25)
        Me.cmd_UpdateForce.TabIndex = 132
        Me.cmd_UpdateForce.TabStop = False
        Me.cmd_UpdateForce.Text = "Aktuelle Programmversion herunterladen"
        Me.cmd_UpdateForce.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_UpdateForce.UseVisualStyleBackColor = False
        '
        'SupportTicket
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(497, 259)
        Me.Controls.Add(Me.cmd_UpdateForce)
        Me.Controls.Add(Me.lbl_InternetVersion)
        Me.Controls.Add(Me.lbl_InternetVersion_Desc)
        Me.Controls.Add(Me.lbl_ProgramVersion)
        Me.Controls.Add(Me.lbl_ProgramVersion_Desc)
        Me.Controls.Add(Me.cmd_VersionHistory)
        Me.Controls.Add(Me.cmd_Handbuch)
        Me.Controls.Add(Me.cmd_UpdateCheck)
        Me.Controls.Add(Me.cmd_Fernwartung)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Wunschtermin)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblFirma)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtFirma)
        Me.Controls.Add(Me.txtRufnummer)
        Me.Controls.Add(Me.txtBeschreibung)
        Me.Controls.Add(Me.btnSenden)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SupportTicket"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Support Ticket auslösen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSenden As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtBeschreibung As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents txtRufnummer As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents Wunschtermin As System.Windows.Forms.DateTimePicker
    Friend WithEvents txtFirma As Quatero.Controls.EvrovanTextBoxMitBeschreibung
    Friend WithEvents lblFirma As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Fernwartung As System.Windows.Forms.Button
    Friend WithEvents cmd_UpdateCheck As System.Windows.Forms.Button
    Friend WithEvents cmd_Handbuch As System.Windows.Forms.Button
    Friend WithEvents cmd_VersionHistory As System.Windows.Forms.Button
    Friend WithEvents lbl_ProgramVersion_Desc As System.Windows.Forms.Label
    Friend WithEvents lbl_ProgramVersion As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InternetVersion As System.Windows.Forms.TextBox
    Friend WithEvents lbl_InternetVersion_Desc As System.Windows.Forms.Label
    Friend WithEvents cmd_UpdateForce As System.Windows.Forms.Button
End Class
