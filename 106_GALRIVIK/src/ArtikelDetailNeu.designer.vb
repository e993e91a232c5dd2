<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelDetailNeu
    Inherits LightForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lbl_frmTitel = New System.Windows.Forms.Label()
        Me.Cover = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lbl_titel = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lbl_untertitel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.richtxt_kurzbeschreibung = New System.Windows.Forms.RichTextBox()
        Me.lbl_autor = New System.Windows.Forms.Label()
        Me.lbl_verlag = New System.Windows.Forms.Label()
        Me.lbl_ean = New System.Windows.Forms.Label()
        Me.lbl_isbn = New System.Windows.Forms.Label()
        Me.lbl_Erscheinungsdatum = New System.Windows.Forms.Label()
        Me.lbl_gewicht = New System.Windows.Forms.Label()
        Me.lbl_format = New System.Windows.Forms.Label()
        Me.lbl_seiten = New System.Windows.Forms.Label()
        Me.lbl_Meldenummer = New System.Windows.Forms.Label()
        Me.lbl_bestellnr = New System.Windows.Forms.Label()
        Me.lbl_warengruppe = New System.Windows.Forms.Label()
        Me.lbl_preisbindung = New System.Windows.Forms.Label()
        Me.lbl_preis = New System.Windows.Forms.Label()
        Me.lbl_mwst = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Panel5 = New System.Windows.Forms.Panel()
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_frmTitel
        '
        Me.lbl_frmTitel.AutoSize = True
        Me.lbl_frmTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_frmTitel.Location = New System.Drawing.Point(12, 7)
        Me.lbl_frmTitel.Name = "lbl_frmTitel"
        Me.lbl_frmTitel.Size = New System.Drawing.Size(145, 16)
        Me.lbl_frmTitel.TabIndex = 2
        Me.lbl_frmTitel.Text = "Artikelinformationen"
        '
        'Cover
        '
        Me.Cover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cover.Location = New System.Drawing.Point(12, 34)
        Me.Cover.Name = "Cover"
        Me.Cover.Size = New System.Drawing.Size(180, 240)
        Me.Cover.TabIndex = 3
        Me.Cover.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Titel................"
        '
        'lbl_titel
        '
        Me.lbl_titel.AutoSize = True
        Me.lbl_titel.Location = New System.Drawing.Point(105, 11)
        Me.lbl_titel.Name = "lbl_titel"
        Me.lbl_titel.Size = New System.Drawing.Size(28, 13)
        Me.lbl_titel.TabIndex = 5
        Me.lbl_titel.Text = "n. a."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(12, 36)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(107, 13)
        Me.Label3.TabIndex = 6
        Me.Label3.Text = "Untertitel:..........."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 39)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(115, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Preis...................."
        '
        'lbl_untertitel
        '
        Me.lbl_untertitel.AutoSize = True
        Me.lbl_untertitel.Location = New System.Drawing.Point(105, 36)
        Me.lbl_untertitel.Name = "lbl_untertitel"
        Me.lbl_untertitel.Size = New System.Drawing.Size(28, 13)
        Me.lbl_untertitel.TabIndex = 8
        Me.lbl_untertitel.Text = "n. a."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(110, 13)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "MwSt.................."
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 14)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(116, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Preisbindung........."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(12, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(102, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "MNr.................."
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(12, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(101, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "Autor................"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(326, 82)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(60, 13)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "EAN......."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(326, 106)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(60, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "ISBN......"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(12, 39)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(73, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Format......."
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(12, 64)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(67, 13)
        Me.Label12.TabIndex = 16
        Me.Label12.Text = "Seiten......"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(12, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(73, 13)
        Me.Label13.TabIndex = 17
        Me.Label13.Text = "Gewicht....."
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(12, 39)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(112, 13)
        Me.Label14.TabIndex = 18
        Me.Label14.Text = "Bestellnr.............."
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(12, 83)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(103, 13)
        Me.Label15.TabIndex = 19
        Me.Label15.Text = "Verlag..............."
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(12, 64)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(107, 13)
        Me.Label16.TabIndex = 20
        Me.Label16.Text = "Warengruppe......"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(12, 106)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(103, 13)
        Me.Label17.TabIndex = 21
        Me.Label17.Text = "Ersch. Datum....."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(12, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(108, 13)
        Me.Label18.TabIndex = 22
        Me.Label18.Text = "Kurzbeschreibung"
        '
        'richtxt_kurzbeschreibung
        '
        Me.richtxt_kurzbeschreibung.BackColor = System.Drawing.Color.White
        Me.richtxt_kurzbeschreibung.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.richtxt_kurzbeschreibung.Location = New System.Drawing.Point(15, 16)
        Me.richtxt_kurzbeschreibung.Name = "richtxt_kurzbeschreibung"
        Me.richtxt_kurzbeschreibung.ReadOnly = True
        Me.richtxt_kurzbeschreibung.Size = New System.Drawing.Size(521, 95)
        Me.richtxt_kurzbeschreibung.TabIndex = 23
        Me.richtxt_kurzbeschreibung.Text = "n. a."
        '
        'lbl_autor
        '
        Me.lbl_autor.AutoSize = True
        Me.lbl_autor.Location = New System.Drawing.Point(105, 59)
        Me.lbl_autor.Name = "lbl_autor"
        Me.lbl_autor.Size = New System.Drawing.Size(28, 13)
        Me.lbl_autor.TabIndex = 24
        Me.lbl_autor.Text = "n. a."
        '
        'lbl_verlag
        '
        Me.lbl_verlag.AutoSize = True
        Me.lbl_verlag.Location = New System.Drawing.Point(105, 83)
        Me.lbl_verlag.Name = "lbl_verlag"
        Me.lbl_verlag.Size = New System.Drawing.Size(28, 13)
        Me.lbl_verlag.TabIndex = 25
        Me.lbl_verlag.Text = "n. a."
        '
        'lbl_ean
        '
        Me.lbl_ean.AutoSize = True
        Me.lbl_ean.Location = New System.Drawing.Point(374, 82)
        Me.lbl_ean.Name = "lbl_ean"
        Me.lbl_ean.Size = New System.Drawing.Size(28, 13)
        Me.lbl_ean.TabIndex = 26
        Me.lbl_ean.Text = "n. a."
        '
        'lbl_isbn
        '
        Me.lbl_isbn.AutoSize = True
        Me.lbl_isbn.Location = New System.Drawing.Point(374, 106)
        Me.lbl_isbn.Name = "lbl_isbn"
        Me.lbl_isbn.Size = New System.Drawing.Size(28, 13)
        Me.lbl_isbn.TabIndex = 27
        Me.lbl_isbn.Text = "n. a."
        '
        'lbl_Erscheinungsdatum
        '
        Me.lbl_Erscheinungsdatum.AutoSize = True
        Me.lbl_Erscheinungsdatum.Location = New System.Drawing.Point(105, 106)
        Me.lbl_Erscheinungsdatum.Name = "lbl_Erscheinungsdatum"
        Me.lbl_Erscheinungsdatum.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Erscheinungsdatum.TabIndex = 28
        Me.lbl_Erscheinungsdatum.Text = "n. a."
        '
        'lbl_gewicht
        '
        Me.lbl_gewicht.AutoSize = True
        Me.lbl_gewicht.Location = New System.Drawing.Point(75, 14)
        Me.lbl_gewicht.Name = "lbl_gewicht"
        Me.lbl_gewicht.Size = New System.Drawing.Size(28, 13)
        Me.lbl_gewicht.TabIndex = 29
        Me.lbl_gewicht.Text = "n. a."
        '
        'lbl_format
        '
        Me.lbl_format.AutoSize = True
        Me.lbl_format.Location = New System.Drawing.Point(75, 39)
        Me.lbl_format.Name = "lbl_format"
        Me.lbl_format.Size = New System.Drawing.Size(28, 13)
        Me.lbl_format.TabIndex = 30
        Me.lbl_format.Text = "n. a."
        '
        'lbl_seiten
        '
        Me.lbl_seiten.AutoSize = True
        Me.lbl_seiten.Location = New System.Drawing.Point(75, 64)
        Me.lbl_seiten.Name = "lbl_seiten"
        Me.lbl_seiten.Size = New System.Drawing.Size(28, 13)
        Me.lbl_seiten.TabIndex = 31
        Me.lbl_seiten.Text = "n. a."
        '
        'lbl_Meldenummer
        '
        Me.lbl_Meldenummer.AutoSize = True
        Me.lbl_Meldenummer.Location = New System.Drawing.Point(110, 14)
        Me.lbl_Meldenummer.Name = "lbl_Meldenummer"
        Me.lbl_Meldenummer.Size = New System.Drawing.Size(28, 13)
        Me.lbl_Meldenummer.TabIndex = 32
        Me.lbl_Meldenummer.Text = "n. a."
        '
        'lbl_bestellnr
        '
        Me.lbl_bestellnr.AutoSize = True
        Me.lbl_bestellnr.Location = New System.Drawing.Point(110, 39)
        Me.lbl_bestellnr.Name = "lbl_bestellnr"
        Me.lbl_bestellnr.Size = New System.Drawing.Size(28, 13)
        Me.lbl_bestellnr.TabIndex = 33
        Me.lbl_bestellnr.Text = "n. a."
        '
        'lbl_warengruppe
        '
        Me.lbl_warengruppe.AutoSize = True
        Me.lbl_warengruppe.Location = New System.Drawing.Point(110, 64)
        Me.lbl_warengruppe.Name = "lbl_warengruppe"
        Me.lbl_warengruppe.Size = New System.Drawing.Size(28, 13)
        Me.lbl_warengruppe.TabIndex = 34
        Me.lbl_warengruppe.Text = "n. a."
        '
        'lbl_preisbindung
        '
        Me.lbl_preisbindung.AutoSize = True
        Me.lbl_preisbindung.Location = New System.Drawing.Point(118, 14)
        Me.lbl_preisbindung.Name = "lbl_preisbindung"
        Me.lbl_preisbindung.Size = New System.Drawing.Size(28, 13)
        Me.lbl_preisbindung.TabIndex = 35
        Me.lbl_preisbindung.Text = "n. a."
        '
        'lbl_preis
        '
        Me.lbl_preis.AutoSize = True
        Me.lbl_preis.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_preis.Location = New System.Drawing.Point(118, 39)
        Me.lbl_preis.Name = "lbl_preis"
        Me.lbl_preis.Size = New System.Drawing.Size(28, 13)
        Me.lbl_preis.TabIndex = 36
        Me.lbl_preis.Text = "n. a."
        '
        'lbl_mwst
        '
        Me.lbl_mwst.AutoSize = True
        Me.lbl_mwst.Location = New System.Drawing.Point(118, 64)
        Me.lbl_mwst.Name = "lbl_mwst"
        Me.lbl_mwst.Size = New System.Drawing.Size(28, 13)
        Me.lbl_mwst.TabIndex = 37
        Me.lbl_mwst.Text = "n. a."
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lbl_gewicht)
        Me.Panel1.Controls.Add(Me.lbl_format)
        Me.Panel1.Controls.Add(Me.lbl_seiten)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.Label13)
        Me.Panel1.Location = New System.Drawing.Point(512, 280)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(233, 91)
        Me.Panel1.TabIndex = 38
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.lbl_warengruppe)
        Me.Panel2.Controls.Add(Me.lbl_bestellnr)
        Me.Panel2.Controls.Add(Me.lbl_Meldenummer)
        Me.Panel2.Controls.Add(Me.Label16)
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Location = New System.Drawing.Point(198, 280)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(308, 90)
        Me.Panel2.TabIndex = 39
        '
        'Panel3
        '
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.lbl_mwst)
        Me.Panel3.Controls.Add(Me.lbl_preis)
        Me.Panel3.Controls.Add(Me.lbl_preisbindung)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Location = New System.Drawing.Point(12, 280)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(180, 90)
        Me.Panel3.TabIndex = 40
        '
        'Panel4
        '
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.lbl_Erscheinungsdatum)
        Me.Panel4.Controls.Add(Me.lbl_isbn)
        Me.Panel4.Controls.Add(Me.lbl_ean)
        Me.Panel4.Controls.Add(Me.lbl_verlag)
        Me.Panel4.Controls.Add(Me.lbl_autor)
        Me.Panel4.Controls.Add(Me.lbl_untertitel)
        Me.Panel4.Controls.Add(Me.lbl_titel)
        Me.Panel4.Controls.Add(Me.Label17)
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label9)
        Me.Panel4.Controls.Add(Me.Label8)
        Me.Panel4.Controls.Add(Me.Label10)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.Label1)
        Me.Panel4.Location = New System.Drawing.Point(198, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(547, 125)
        Me.Panel4.TabIndex = 41
        '
        'Panel5
        '
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.richtxt_kurzbeschreibung)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Location = New System.Drawing.Point(198, 160)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(547, 114)
        Me.Panel5.TabIndex = 42
        '
        'ArtikelDetailNeu
        '
        Me.ClientSize = New System.Drawing.Size(771, 389)
        Me.Controls.Add(Me.Panel5)
        Me.Controls.Add(Me.Panel4)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.lbl_frmTitel)
        Me.Controls.Add(Me.Cover)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "ArtikelDetailNeu"
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.Cover, 0)
        Me.Controls.SetChildIndex(Me.lbl_frmTitel, 0)
        Me.Controls.SetChildIndex(Me.Panel3, 0)
        Me.Controls.SetChildIndex(Me.Panel2, 0)
        Me.Controls.SetChildIndex(Me.Panel4, 0)
        Me.Controls.SetChildIndex(Me.Panel5, 0)
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_frmTitel As System.Windows.Forms.Label
    Friend WithEvents Cover As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lbl_titel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_untertitel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents richtxt_kurzbeschreibung As System.Windows.Forms.RichTextBox
    Friend WithEvents lbl_autor As System.Windows.Forms.Label
    Friend WithEvents lbl_verlag As System.Windows.Forms.Label
    Friend WithEvents lbl_ean As System.Windows.Forms.Label
    Friend WithEvents lbl_isbn As System.Windows.Forms.Label
    Friend WithEvents lbl_Erscheinungsdatum As System.Windows.Forms.Label
    Friend WithEvents lbl_gewicht As System.Windows.Forms.Label
    Friend WithEvents lbl_format As System.Windows.Forms.Label
    Friend WithEvents lbl_seiten As System.Windows.Forms.Label
    Friend WithEvents lbl_Meldenummer As System.Windows.Forms.Label
    Friend WithEvents lbl_bestellnr As System.Windows.Forms.Label
    Friend WithEvents lbl_warengruppe As System.Windows.Forms.Label
    Friend WithEvents lbl_preisbindung As System.Windows.Forms.Label
    Friend WithEvents lbl_preis As System.Windows.Forms.Label
    Friend WithEvents lbl_mwst As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
End Class
