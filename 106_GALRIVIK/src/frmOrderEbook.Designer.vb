<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOrderEbook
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
        Me.components = New System.ComponentModel.Container()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmd_Bestellen = New System.Windows.Forms.Button()
        Me.cmd_Abbrechen = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picCover = New System.Windows.Forms.PictureBox()
        Me.lbl_Titel = New System.Windows.Forms.Label()
        Me.lbl_ISBN = New System.Windows.Forms.Label()
        Me.lbl_Preis = New System.Windows.Forms.Label()
        Me.txt_DownloadURL = New System.Windows.Forms.TextBox()
        Me.lbl_CustomTokenURL = New System.Windows.Forms.Label()
        Me.cmd_CopyClipboard = New System.Windows.Forms.Button()
        Me.cmd_OpenURL = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.cmd_Email = New System.Windows.Forms.Button()
        Me.cmd_AdressIDentfernen = New System.Windows.Forms.Button()
        Me.txt_KundenName = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txt_Token = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txt_TitelID = New System.Windows.Forms.TextBox()
        Me.txt_HinweisText = New System.Windows.Forms.TextBox()
        Me.cmd_BestellenAbschließen = New System.Windows.Forms.Button()
        Me.chk_Accept = New System.Windows.Forms.CheckBox()
        Me.txt_KundenID = New System.Windows.Forms.TextBox()
        Me.cmd_KundeSuchen = New System.Windows.Forms.Button()
        Me.lbl_Kunde = New System.Windows.Forms.Label()
        Me.cmb_EbookFormat = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.grp_Pflichtangaben = New System.Windows.Forms.GroupBox()
        Me.cmb_LänderCode = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grp_Pflichtangaben.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(101, 12)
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
        Me.cmd_Bestellen.Location = New System.Drawing.Point(15, 205)
        Me.cmd_Bestellen.Name = "cmd_Bestellen"
        Me.cmd_Bestellen.Size = New System.Drawing.Size(195, 33)
        Me.cmd_Bestellen.TabIndex = 1
        Me.cmd_Bestellen.Text = "Bestellen"
        Me.cmd_Bestellen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_Bestellen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_Bestellen.UseVisualStyleBackColor = True
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Abbrechen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen.Image = My.Resources.Resources.Loeschen
        Me.cmd_Abbrechen.Location = New System.Drawing.Point(219, 205)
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
        Me.Label3.Location = New System.Drawing.Point(101, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "ISBN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(101, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Preis"
        '
        'picCover
        '
        Me.picCover.Location = New System.Drawing.Point(15, 12)
        Me.picCover.Name = "picCover"
        Me.picCover.Size = New System.Drawing.Size(80, 80)
        Me.picCover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picCover.TabIndex = 6
        Me.picCover.TabStop = False
        '
        'lbl_Titel
        '
        Me.lbl_Titel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Titel.Location = New System.Drawing.Point(158, 12)
        Me.lbl_Titel.Name = "lbl_Titel"
        Me.lbl_Titel.Size = New System.Drawing.Size(205, 46)
        Me.lbl_Titel.TabIndex = 0
        Me.lbl_Titel.Text = "<<TITEL>>"
        '
        'lbl_ISBN
        '
        Me.lbl_ISBN.AutoSize = True
        Me.lbl_ISBN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_ISBN.Location = New System.Drawing.Point(158, 58)
        Me.lbl_ISBN.Name = "lbl_ISBN"
        Me.lbl_ISBN.Size = New System.Drawing.Size(67, 16)
        Me.lbl_ISBN.TabIndex = 0
        Me.lbl_ISBN.Text = "<<ISBN>>"
        '
        'lbl_Preis
        '
        Me.lbl_Preis.AutoSize = True
        Me.lbl_Preis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Preis.Location = New System.Drawing.Point(158, 76)
        Me.lbl_Preis.Name = "lbl_Preis"
        Me.lbl_Preis.Size = New System.Drawing.Size(76, 16)
        Me.lbl_Preis.TabIndex = 0
        Me.lbl_Preis.Text = "<<PREIS>>"
        '
        'txt_DownloadURL
        '
        Me.txt_DownloadURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_DownloadURL.BackColor = System.Drawing.Color.White
        Me.txt_DownloadURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_DownloadURL.Location = New System.Drawing.Point(15, 503)
        Me.txt_DownloadURL.Name = "txt_DownloadURL"
        Me.txt_DownloadURL.ReadOnly = True
        Me.txt_DownloadURL.Size = New System.Drawing.Size(322, 22)
        Me.txt_DownloadURL.TabIndex = 7
        '
        'lbl_CustomTokenURL
        '
        Me.lbl_CustomTokenURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lbl_CustomTokenURL.AutoSize = True
        Me.lbl_CustomTokenURL.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_CustomTokenURL.Location = New System.Drawing.Point(12, 484)
        Me.lbl_CustomTokenURL.Name = "lbl_CustomTokenURL"
        Me.lbl_CustomTokenURL.Size = New System.Drawing.Size(183, 16)
        Me.lbl_CustomTokenURL.TabIndex = 4
        Me.lbl_CustomTokenURL.Text = "Ihr persönlicher Downloadlink"
        '
        'cmd_CopyClipboard
        '
        Me.cmd_CopyClipboard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_CopyClipboard.Image = My.Resources.Resources.import
        Me.cmd_CopyClipboard.Location = New System.Drawing.Point(336, 502)
        Me.cmd_CopyClipboard.Name = "cmd_CopyClipboard"
        Me.cmd_CopyClipboard.Size = New System.Drawing.Size(24, 23)
        Me.cmd_CopyClipboard.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmd_CopyClipboard, "Downloadlink in die Zwischenablage kopieren")
        Me.cmd_CopyClipboard.UseVisualStyleBackColor = True
        Me.cmd_CopyClipboard.Visible = False
        '
        'cmd_OpenURL
        '
        Me.cmd_OpenURL.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_OpenURL.Image = My.Resources.Resources.world
        Me.cmd_OpenURL.Location = New System.Drawing.Point(361, 502)
        Me.cmd_OpenURL.Name = "cmd_OpenURL"
        Me.cmd_OpenURL.Size = New System.Drawing.Size(24, 23)
        Me.cmd_OpenURL.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmd_OpenURL, "Downloadlink direkt im Browser öffnen")
        Me.cmd_OpenURL.UseVisualStyleBackColor = True
        Me.cmd_OpenURL.Visible = False
        '
        'cmd_Email
        '
        Me.cmd_Email.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.cmd_Email.Image = My.Resources.Resources.email1
        Me.cmd_Email.Location = New System.Drawing.Point(386, 502)
        Me.cmd_Email.Name = "cmd_Email"
        Me.cmd_Email.Size = New System.Drawing.Size(24, 23)
        Me.cmd_Email.TabIndex = 8
        Me.ToolTip1.SetToolTip(Me.cmd_Email, "Downloadlink per Email versenden")
        Me.cmd_Email.UseVisualStyleBackColor = True
        Me.cmd_Email.Visible = False
        '
        'cmd_AdressIDentfernen
        '
        Me.cmd_AdressIDentfernen.Image = My.Resources.Resources.Loeschen
        Me.cmd_AdressIDentfernen.Location = New System.Drawing.Point(386, 107)
        Me.cmd_AdressIDentfernen.Name = "cmd_AdressIDentfernen"
        Me.cmd_AdressIDentfernen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_AdressIDentfernen.TabIndex = 31
        Me.cmd_AdressIDentfernen.Text = "..."
        Me.ToolTip1.SetToolTip(Me.cmd_AdressIDentfernen, "Verknüpfung mit Kundenadresse entfernen")
        Me.cmd_AdressIDentfernen.UseVisualStyleBackColor = True
        '
        'txt_KundenName
        '
        Me.txt_KundenName.Location = New System.Drawing.Point(104, 108)
        Me.txt_KundenName.Name = "txt_KundenName"
        Me.txt_KundenName.Size = New System.Drawing.Size(197, 20)
        Me.txt_KundenName.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.txt_KundenName, "Bestellnummer für Buchfreund Bestellungen")
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 449)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(118, 16)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Transaktions-ID. . ."
        '
        'txt_Token
        '
        Me.txt_Token.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_Token.BackColor = System.Drawing.Color.White
        Me.txt_Token.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Token.Location = New System.Drawing.Point(120, 446)
        Me.txt_Token.Name = "txt_Token"
        Me.txt_Token.ReadOnly = True
        Me.txt_Token.Size = New System.Drawing.Size(290, 22)
        Me.txt_Token.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 421)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(114, 16)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Titel-ID. . . . . . . . . . ."
        '
        'txt_TitelID
        '
        Me.txt_TitelID.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txt_TitelID.BackColor = System.Drawing.Color.White
        Me.txt_TitelID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_TitelID.Location = New System.Drawing.Point(120, 418)
        Me.txt_TitelID.Name = "txt_TitelID"
        Me.txt_TitelID.ReadOnly = True
        Me.txt_TitelID.Size = New System.Drawing.Size(86, 22)
        Me.txt_TitelID.TabIndex = 7
        '
        'txt_HinweisText
        '
        Me.txt_HinweisText.BackColor = System.Drawing.Color.White
        Me.txt_HinweisText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_HinweisText.Location = New System.Drawing.Point(15, 205)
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
        Me.cmd_BestellenAbschließen.Location = New System.Drawing.Point(15, 379)
        Me.cmd_BestellenAbschließen.Name = "cmd_BestellenAbschließen"
        Me.cmd_BestellenAbschließen.Size = New System.Drawing.Size(399, 33)
        Me.cmd_BestellenAbschließen.TabIndex = 1
        Me.cmd_BestellenAbschließen.Text = "Bestellvorgang starten"
        Me.cmd_BestellenAbschließen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.cmd_BestellenAbschließen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_BestellenAbschließen.UseVisualStyleBackColor = True
        Me.cmd_BestellenAbschließen.Visible = False
        '
        'chk_Accept
        '
        Me.chk_Accept.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk_Accept.Location = New System.Drawing.Point(15, 334)
        Me.chk_Accept.Name = "chk_Accept"
        Me.chk_Accept.Size = New System.Drawing.Size(399, 39)
        Me.chk_Accept.TabIndex = 10
        Me.chk_Accept.Text = "Ich habe die Bedingungen gelesen und akzeptiere, dass ein Kauf nicht Rückgängig g" & _
    "emacht werden kann"
        Me.chk_Accept.UseVisualStyleBackColor = True
        Me.chk_Accept.Visible = False
        '
        'txt_KundenID
        '
        Me.txt_KundenID.Enabled = False
        Me.txt_KundenID.Location = New System.Drawing.Point(307, 108)
        Me.txt_KundenID.Name = "txt_KundenID"
        Me.txt_KundenID.Size = New System.Drawing.Size(53, 20)
        Me.txt_KundenID.TabIndex = 30
        '
        'cmd_KundeSuchen
        '
        Me.cmd_KundeSuchen.Location = New System.Drawing.Point(361, 107)
        Me.cmd_KundeSuchen.Name = "cmd_KundeSuchen"
        Me.cmd_KundeSuchen.Size = New System.Drawing.Size(24, 22)
        Me.cmd_KundeSuchen.TabIndex = 29
        Me.cmd_KundeSuchen.Text = "..."
        Me.cmd_KundeSuchen.UseVisualStyleBackColor = True
        '
        'lbl_Kunde
        '
        Me.lbl_Kunde.AutoSize = True
        Me.lbl_Kunde.Location = New System.Drawing.Point(16, 111)
        Me.lbl_Kunde.Name = "lbl_Kunde"
        Me.lbl_Kunde.Size = New System.Drawing.Size(95, 13)
        Me.lbl_Kunde.TabIndex = 27
        Me.lbl_Kunde.Text = "Kunde . . . . . . . . . "
        '
        'cmb_EbookFormat
        '
        Me.cmb_EbookFormat.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_EbookFormat.FormattingEnabled = True
        Me.cmb_EbookFormat.Items.AddRange(New Object() {"EPUB", "PDF"})
        Me.cmb_EbookFormat.Location = New System.Drawing.Point(94, 23)
        Me.cmb_EbookFormat.Name = "cmb_EbookFormat"
        Me.cmb_EbookFormat.Size = New System.Drawing.Size(91, 21)
        Me.cmb_EbookFormat.TabIndex = 32
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 26)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(130, 13)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Ebook-Format . . . . . . . . . "
        '
        'grp_Pflichtangaben
        '
        Me.grp_Pflichtangaben.Controls.Add(Me.cmb_LänderCode)
        Me.grp_Pflichtangaben.Controls.Add(Me.cmb_EbookFormat)
        Me.grp_Pflichtangaben.Controls.Add(Me.Label7)
        Me.grp_Pflichtangaben.Controls.Add(Me.Label6)
        Me.grp_Pflichtangaben.Location = New System.Drawing.Point(15, 134)
        Me.grp_Pflichtangaben.Name = "grp_Pflichtangaben"
        Me.grp_Pflichtangaben.Size = New System.Drawing.Size(395, 56)
        Me.grp_Pflichtangaben.TabIndex = 34
        Me.grp_Pflichtangaben.TabStop = False
        Me.grp_Pflichtangaben.Text = "Pflichtangaben"
        '
        'cmb_LänderCode
        '
        Me.cmb_LänderCode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_LänderCode.FormattingEnabled = True
        Me.cmb_LänderCode.Items.AddRange(New Object() {"DE", "AT"})
        Me.cmb_LänderCode.Location = New System.Drawing.Point(335, 23)
        Me.cmb_LänderCode.Name = "cmb_LänderCode"
        Me.cmb_LänderCode.Size = New System.Drawing.Size(54, 21)
        Me.cmb_LänderCode.TabIndex = 34
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(201, 26)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(180, 13)
        Me.Label7.TabIndex = 35
        Me.Label7.Text = "Ländercode des Käufers . . . . . . . . . "
        '
        'frmOrderEbook
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(420, 539)
        Me.Controls.Add(Me.grp_Pflichtangaben)
        Me.Controls.Add(Me.cmd_AdressIDentfernen)
        Me.Controls.Add(Me.txt_KundenID)
        Me.Controls.Add(Me.cmd_KundeSuchen)
        Me.Controls.Add(Me.txt_KundenName)
        Me.Controls.Add(Me.lbl_Kunde)
        Me.Controls.Add(Me.chk_Accept)
        Me.Controls.Add(Me.cmd_Email)
        Me.Controls.Add(Me.cmd_OpenURL)
        Me.Controls.Add(Me.cmd_CopyClipboard)
        Me.Controls.Add(Me.txt_TitelID)
        Me.Controls.Add(Me.txt_Token)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txt_DownloadURL)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.picCover)
        Me.Controls.Add(Me.lbl_CustomTokenURL)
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
        Me.Name = "frmOrderEbook"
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
        Me.Controls.SetChildIndex(Me.lbl_CustomTokenURL, 0)
        Me.Controls.SetChildIndex(Me.picCover, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.txt_DownloadURL, 0)
        Me.Controls.SetChildIndex(Me.Label5, 0)
        Me.Controls.SetChildIndex(Me.txt_Token, 0)
        Me.Controls.SetChildIndex(Me.txt_TitelID, 0)
        Me.Controls.SetChildIndex(Me.cmd_CopyClipboard, 0)
        Me.Controls.SetChildIndex(Me.cmd_OpenURL, 0)
        Me.Controls.SetChildIndex(Me.cmd_Email, 0)
        Me.Controls.SetChildIndex(Me.chk_Accept, 0)
        Me.Controls.SetChildIndex(Me.lbl_Kunde, 0)
        Me.Controls.SetChildIndex(Me.txt_KundenName, 0)
        Me.Controls.SetChildIndex(Me.cmd_KundeSuchen, 0)
        Me.Controls.SetChildIndex(Me.txt_KundenID, 0)
        Me.Controls.SetChildIndex(Me.cmd_AdressIDentfernen, 0)
        Me.Controls.SetChildIndex(Me.grp_Pflichtangaben, 0)
        CType(Me.picCover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grp_Pflichtangaben.ResumeLayout(False)
        Me.grp_Pflichtangaben.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmd_Bestellen As System.Windows.Forms.Button
    Friend WithEvents cmd_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents picCover As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Titel As System.Windows.Forms.Label
    Friend WithEvents lbl_ISBN As System.Windows.Forms.Label
    Friend WithEvents lbl_Preis As System.Windows.Forms.Label
    Friend WithEvents txt_DownloadURL As System.Windows.Forms.TextBox
    Friend WithEvents lbl_CustomTokenURL As System.Windows.Forms.Label
    Friend WithEvents cmd_CopyClipboard As System.Windows.Forms.Button
    Friend WithEvents cmd_OpenURL As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txt_Token As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txt_TitelID As System.Windows.Forms.TextBox
    Friend WithEvents txt_HinweisText As System.Windows.Forms.TextBox
    Friend WithEvents cmd_BestellenAbschließen As System.Windows.Forms.Button
    Friend WithEvents chk_Accept As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_Email As System.Windows.Forms.Button
    Friend WithEvents cmd_AdressIDentfernen As System.Windows.Forms.Button
    Friend WithEvents txt_KundenID As System.Windows.Forms.TextBox
    Friend WithEvents cmd_KundeSuchen As System.Windows.Forms.Button
    Friend WithEvents txt_KundenName As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Kunde As System.Windows.Forms.Label
    Friend WithEvents cmb_EbookFormat As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents grp_Pflichtangaben As System.Windows.Forms.GroupBox
    Friend WithEvents cmb_LänderCode As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
