<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWebserviceImporter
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWebserviceImporter))
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmb_Titel = New System.Windows.Forms.ComboBox()
        Me.cmb_Autor = New System.Windows.Forms.ComboBox()
        Me.cmd_Start = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txt_Delimiter = New System.Windows.Forms.TextBox()
        Me.cmd_Einlesen = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmb_Erscheinungsjahr = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmb_AbmessungLength = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cmb_BildURL = New System.Windows.Forms.ComboBox()
        Me.lbl_Zusatztext = New System.Windows.Forms.Label()
        Me.cmb_Zusatztext = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.cmb_Seiten = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmb_Zusatz1 = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmb_Zusatz2 = New System.Windows.Forms.ComboBox()
        Me.cmb_AbmessungWidth = New System.Windows.Forms.ComboBox()
        Me.cmb_AbmessungHeight = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmb_Zusatz3 = New System.Windows.Forms.ComboBox()
        Me.cmb_zusatz4 = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.cmb_Zusatz5 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmb_ISBN = New System.Windows.Forms.ComboBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cmb_ArtNr = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cmb_Verlag = New System.Windows.Forms.ComboBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmb_Preis = New System.Windows.Forms.ComboBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.cmb_Mwst = New System.Windows.Forms.ComboBox()
        Me.prg_Status = New System.Windows.Forms.ProgressBar()
        Me.lbl_Status = New System.Windows.Forms.Label()
        Me.cmb_Encoding = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cmb_Ausgabe = New System.Windows.Forms.ComboBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cmb_Einband = New System.Windows.Forms.ComboBox()
        Me.cmd_StartUpload = New System.Windows.Forms.Button()
        Me.txt_KundenNr = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.txt_KundenGruppe = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.cmd_TestSuche = New System.Windows.Forms.Button()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cmd_AddGesuch = New System.Windows.Forms.Button()
        Me.cmb_StdMwst = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(13, 99)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Autor"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(13, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Titel"
        '
        'cmb_Titel
        '
        Me.cmb_Titel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Titel.FormattingEnabled = True
        Me.cmb_Titel.Location = New System.Drawing.Point(126, 70)
        Me.cmb_Titel.Name = "cmb_Titel"
        Me.cmb_Titel.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Titel.TabIndex = 2
        '
        'cmb_Autor
        '
        Me.cmb_Autor.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Autor.FormattingEnabled = True
        Me.cmb_Autor.Location = New System.Drawing.Point(126, 96)
        Me.cmb_Autor.Name = "cmb_Autor"
        Me.cmb_Autor.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Autor.TabIndex = 3
        '
        'cmd_Start
        '
        Me.cmd_Start.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Start.Location = New System.Drawing.Point(15, 568)
        Me.cmd_Start.Name = "cmd_Start"
        Me.cmd_Start.Size = New System.Drawing.Size(485, 23)
        Me.cmd_Start.TabIndex = 24
        Me.cmd_Start.Text = "Artikel Konvertierung starten"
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
        Me.txt_Delimiter.TabIndex = 0
        Me.txt_Delimiter.Text = "|"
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
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(13, 307)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Ersch. Jahr"
        '
        'cmb_Erscheinungsjahr
        '
        Me.cmb_Erscheinungsjahr.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Erscheinungsjahr.FormattingEnabled = True
        Me.cmb_Erscheinungsjahr.Location = New System.Drawing.Point(126, 304)
        Me.cmb_Erscheinungsjahr.Name = "cmb_Erscheinungsjahr"
        Me.cmb_Erscheinungsjahr.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Erscheinungsjahr.TabIndex = 12
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(12, 541)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 16)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Maße (LxBxH)"
        '
        'cmb_AbmessungLength
        '
        Me.cmb_AbmessungLength.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AbmessungLength.FormattingEnabled = True
        Me.cmb_AbmessungLength.Location = New System.Drawing.Point(126, 538)
        Me.cmb_AbmessungLength.Name = "cmb_AbmessungLength"
        Me.cmb_AbmessungLength.Size = New System.Drawing.Size(118, 24)
        Me.cmb_AbmessungLength.TabIndex = 21
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(13, 333)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 16)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Bild-URL"
        '
        'cmb_BildURL
        '
        Me.cmb_BildURL.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_BildURL.FormattingEnabled = True
        Me.cmb_BildURL.Location = New System.Drawing.Point(126, 330)
        Me.cmb_BildURL.Name = "cmb_BildURL"
        Me.cmb_BildURL.Size = New System.Drawing.Size(221, 24)
        Me.cmb_BildURL.TabIndex = 13
        '
        'lbl_Zusatztext
        '
        Me.lbl_Zusatztext.AutoSize = True
        Me.lbl_Zusatztext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Zusatztext.Location = New System.Drawing.Point(13, 359)
        Me.lbl_Zusatztext.Name = "lbl_Zusatztext"
        Me.lbl_Zusatztext.Size = New System.Drawing.Size(80, 16)
        Me.lbl_Zusatztext.TabIndex = 2
        Me.lbl_Zusatztext.Text = "Zusatztext"
        '
        'cmb_Zusatztext
        '
        Me.cmb_Zusatztext.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Zusatztext.FormattingEnabled = True
        Me.cmb_Zusatztext.Location = New System.Drawing.Point(126, 356)
        Me.cmb_Zusatztext.Name = "cmb_Zusatztext"
        Me.cmb_Zusatztext.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Zusatztext.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(13, 385)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 16)
        Me.Label9.TabIndex = 2
        Me.Label9.Text = "Seiten"
        '
        'cmb_Seiten
        '
        Me.cmb_Seiten.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Seiten.FormattingEnabled = True
        Me.cmb_Seiten.Location = New System.Drawing.Point(126, 382)
        Me.cmb_Seiten.Name = "cmb_Seiten"
        Me.cmb_Seiten.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Seiten.TabIndex = 15
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(13, 411)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(66, 16)
        Me.Label10.TabIndex = 2
        Me.Label10.Text = "Zusatz 1"
        '
        'cmb_Zusatz1
        '
        Me.cmb_Zusatz1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Zusatz1.FormattingEnabled = True
        Me.cmb_Zusatz1.Location = New System.Drawing.Point(126, 408)
        Me.cmb_Zusatz1.Name = "cmb_Zusatz1"
        Me.cmb_Zusatz1.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Zusatz1.TabIndex = 16
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(13, 437)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(66, 16)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "Zusatz 2"
        '
        'cmb_Zusatz2
        '
        Me.cmb_Zusatz2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Zusatz2.FormattingEnabled = True
        Me.cmb_Zusatz2.Location = New System.Drawing.Point(126, 434)
        Me.cmb_Zusatz2.Name = "cmb_Zusatz2"
        Me.cmb_Zusatz2.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Zusatz2.TabIndex = 17
        '
        'cmb_AbmessungWidth
        '
        Me.cmb_AbmessungWidth.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AbmessungWidth.FormattingEnabled = True
        Me.cmb_AbmessungWidth.Location = New System.Drawing.Point(250, 538)
        Me.cmb_AbmessungWidth.Name = "cmb_AbmessungWidth"
        Me.cmb_AbmessungWidth.Size = New System.Drawing.Size(122, 24)
        Me.cmb_AbmessungWidth.TabIndex = 22
        '
        'cmb_AbmessungHeight
        '
        Me.cmb_AbmessungHeight.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_AbmessungHeight.FormattingEnabled = True
        Me.cmb_AbmessungHeight.Location = New System.Drawing.Point(378, 538)
        Me.cmb_AbmessungHeight.Name = "cmb_AbmessungHeight"
        Me.cmb_AbmessungHeight.Size = New System.Drawing.Size(122, 24)
        Me.cmb_AbmessungHeight.TabIndex = 23
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(13, 463)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Zusatz 3"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(13, 489)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(66, 16)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "Zusatz 4"
        '
        'cmb_Zusatz3
        '
        Me.cmb_Zusatz3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Zusatz3.FormattingEnabled = True
        Me.cmb_Zusatz3.Location = New System.Drawing.Point(126, 460)
        Me.cmb_Zusatz3.Name = "cmb_Zusatz3"
        Me.cmb_Zusatz3.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Zusatz3.TabIndex = 18
        '
        'cmb_zusatz4
        '
        Me.cmb_zusatz4.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_zusatz4.FormattingEnabled = True
        Me.cmb_zusatz4.Location = New System.Drawing.Point(126, 486)
        Me.cmb_zusatz4.Name = "cmb_zusatz4"
        Me.cmb_zusatz4.Size = New System.Drawing.Size(221, 24)
        Me.cmb_zusatz4.TabIndex = 19
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(13, 515)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 16)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "Zusatz 5"
        '
        'cmb_Zusatz5
        '
        Me.cmb_Zusatz5.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Zusatz5.FormattingEnabled = True
        Me.cmb_Zusatz5.Location = New System.Drawing.Point(126, 512)
        Me.cmb_Zusatz5.Name = "cmb_Zusatz5"
        Me.cmb_Zusatz5.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Zusatz5.TabIndex = 20
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(13, 151)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ISBN"
        '
        'cmb_ISBN
        '
        Me.cmb_ISBN.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_ISBN.FormattingEnabled = True
        Me.cmb_ISBN.Location = New System.Drawing.Point(126, 148)
        Me.cmb_ISBN.Name = "cmb_ISBN"
        Me.cmb_ISBN.Size = New System.Drawing.Size(147, 24)
        Me.cmb_ISBN.TabIndex = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(13, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(73, 16)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Artikel Nr."
        '
        'cmb_ArtNr
        '
        Me.cmb_ArtNr.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_ArtNr.FormattingEnabled = True
        Me.cmb_ArtNr.Location = New System.Drawing.Point(126, 174)
        Me.cmb_ArtNr.Name = "cmb_ArtNr"
        Me.cmb_ArtNr.Size = New System.Drawing.Size(147, 24)
        Me.cmb_ArtNr.TabIndex = 6
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(13, 125)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(49, 16)
        Me.Label16.TabIndex = 1
        Me.Label16.Text = "Verlag"
        '
        'cmb_Verlag
        '
        Me.cmb_Verlag.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Verlag.FormattingEnabled = True
        Me.cmb_Verlag.Location = New System.Drawing.Point(126, 122)
        Me.cmb_Verlag.Name = "cmb_Verlag"
        Me.cmb_Verlag.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Verlag.TabIndex = 4
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(13, 203)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(39, 16)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Preis"
        '
        'cmb_Preis
        '
        Me.cmb_Preis.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Preis.FormattingEnabled = True
        Me.cmb_Preis.Location = New System.Drawing.Point(126, 200)
        Me.cmb_Preis.Name = "cmb_Preis"
        Me.cmb_Preis.Size = New System.Drawing.Size(147, 24)
        Me.cmb_Preis.TabIndex = 7
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(13, 229)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(48, 16)
        Me.Label18.TabIndex = 1
        Me.Label18.Text = "Mwst."
        '
        'cmb_Mwst
        '
        Me.cmb_Mwst.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Mwst.FormattingEnabled = True
        Me.cmb_Mwst.Location = New System.Drawing.Point(126, 226)
        Me.cmb_Mwst.Name = "cmb_Mwst"
        Me.cmb_Mwst.Size = New System.Drawing.Size(147, 24)
        Me.cmb_Mwst.TabIndex = 8
        '
        'prg_Status
        '
        Me.prg_Status.Location = New System.Drawing.Point(16, 597)
        Me.prg_Status.Name = "prg_Status"
        Me.prg_Status.Size = New System.Drawing.Size(484, 23)
        Me.prg_Status.TabIndex = 8
        '
        'lbl_Status
        '
        Me.lbl_Status.Location = New System.Drawing.Point(12, 631)
        Me.lbl_Status.Name = "lbl_Status"
        Me.lbl_Status.Size = New System.Drawing.Size(488, 13)
        Me.lbl_Status.TabIndex = 9
        Me.lbl_Status.Text = "lbl_Status"
        Me.lbl_Status.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmb_Encoding
        '
        Me.cmb_Encoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_Encoding.FormattingEnabled = True
        Me.cmb_Encoding.Items.AddRange(New Object() {"ASCII", "UTF7", "UTF8", "UTF32", "UNICODE", "BIGENDIAN"})
        Me.cmb_Encoding.Location = New System.Drawing.Point(279, 14)
        Me.cmb_Encoding.Name = "cmb_Encoding"
        Me.cmb_Encoding.Size = New System.Drawing.Size(121, 21)
        Me.cmb_Encoding.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(206, 15)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(67, 16)
        Me.Label8.TabIndex = 5
        Me.Label8.Text = "Encoding"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(13, 281)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(64, 16)
        Me.Label19.TabIndex = 2
        Me.Label19.Text = "Ausgabe"
        '
        'cmb_Ausgabe
        '
        Me.cmb_Ausgabe.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Ausgabe.FormattingEnabled = True
        Me.cmb_Ausgabe.Location = New System.Drawing.Point(126, 278)
        Me.cmb_Ausgabe.Name = "cmb_Ausgabe"
        Me.cmb_Ausgabe.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Ausgabe.TabIndex = 11
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(13, 255)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(59, 16)
        Me.Label20.TabIndex = 2
        Me.Label20.Text = "Einband"
        '
        'cmb_Einband
        '
        Me.cmb_Einband.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_Einband.FormattingEnabled = True
        Me.cmb_Einband.Location = New System.Drawing.Point(126, 252)
        Me.cmb_Einband.Name = "cmb_Einband"
        Me.cmb_Einband.Size = New System.Drawing.Size(221, 24)
        Me.cmb_Einband.TabIndex = 10
        '
        'cmd_StartUpload
        '
        Me.cmd_StartUpload.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_StartUpload.Location = New System.Drawing.Point(16, 714)
        Me.cmd_StartUpload.Name = "cmd_StartUpload"
        Me.cmd_StartUpload.Size = New System.Drawing.Size(484, 23)
        Me.cmd_StartUpload.TabIndex = 27
        Me.cmd_StartUpload.Text = "Upload starten"
        Me.cmd_StartUpload.UseVisualStyleBackColor = True
        '
        'txt_KundenNr
        '
        Me.txt_KundenNr.Location = New System.Drawing.Point(74, 686)
        Me.txt_KundenNr.Name = "txt_KundenNr"
        Me.txt_KundenNr.Size = New System.Drawing.Size(100, 20)
        Me.txt_KundenNr.TabIndex = 25
        Me.txt_KundenNr.Text = "1"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(13, 689)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(55, 13)
        Me.Label21.TabIndex = 12
        Me.Label21.Text = "KundenNr"
        '
        'txt_KundenGruppe
        '
        Me.txt_KundenGruppe.Location = New System.Drawing.Point(271, 686)
        Me.txt_KundenGruppe.Name = "txt_KundenGruppe"
        Me.txt_KundenGruppe.Size = New System.Drawing.Size(100, 20)
        Me.txt_KundenGruppe.TabIndex = 26
        Me.txt_KundenGruppe.Text = "1"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(186, 689)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(79, 13)
        Me.Label22.TabIndex = 12
        Me.Label22.Text = "KundenGruppe"
        '
        'cmd_TestSuche
        '
        Me.cmd_TestSuche.Location = New System.Drawing.Point(987, 14)
        Me.cmd_TestSuche.Name = "cmd_TestSuche"
        Me.cmd_TestSuche.Size = New System.Drawing.Size(184, 23)
        Me.cmd_TestSuche.TabIndex = 13
        Me.cmd_TestSuche.Text = "Suche Testen"
        Me.cmd_TestSuche.UseVisualStyleBackColor = True
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(279, 233)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(70, 13)
        Me.Label23.TabIndex = 15
        Me.Label23.Text = "Standardwert"
        '
        'cmd_AddGesuch
        '
        Me.cmd_AddGesuch.Location = New System.Drawing.Point(813, 15)
        Me.cmd_AddGesuch.Name = "cmd_AddGesuch"
        Me.cmd_AddGesuch.Size = New System.Drawing.Size(168, 22)
        Me.cmd_AddGesuch.TabIndex = 16
        Me.cmd_AddGesuch.Text = "Gesuch einstellen"
        Me.cmd_AddGesuch.UseVisualStyleBackColor = True
        '
        'cmb_StdMwst
        '
        Me.cmb_StdMwst.FormattingEnabled = True
        Me.cmb_StdMwst.Location = New System.Drawing.Point(448, 228)
        Me.cmb_StdMwst.Name = "cmb_StdMwst"
        Me.cmb_StdMwst.Size = New System.Drawing.Size(99, 21)
        Me.cmb_StdMwst.TabIndex = 28
        '
        'frmWebserviceImporter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1183, 749)
        Me.Controls.Add(Me.cmb_StdMwst)
        Me.Controls.Add(Me.cmd_AddGesuch)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.cmd_TestSuche)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.txt_KundenGruppe)
        Me.Controls.Add(Me.txt_KundenNr)
        Me.Controls.Add(Me.cmb_Encoding)
        Me.Controls.Add(Me.lbl_Status)
        Me.Controls.Add(Me.prg_Status)
        Me.Controls.Add(Me.cmd_Einlesen)
        Me.Controls.Add(Me.txt_Delimiter)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmd_StartUpload)
        Me.Controls.Add(Me.cmd_Start)
        Me.Controls.Add(Me.cmb_Zusatz5)
        Me.Controls.Add(Me.cmb_zusatz4)
        Me.Controls.Add(Me.cmb_Zusatz3)
        Me.Controls.Add(Me.cmb_Zusatz2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmb_Zusatz1)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmb_Seiten)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmb_Zusatztext)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmb_BildURL)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cmb_AbmessungHeight)
        Me.Controls.Add(Me.cmb_AbmessungWidth)
        Me.Controls.Add(Me.cmb_AbmessungLength)
        Me.Controls.Add(Me.lbl_Zusatztext)
        Me.Controls.Add(Me.cmb_Einband)
        Me.Controls.Add(Me.cmb_Ausgabe)
        Me.Controls.Add(Me.cmb_Erscheinungsjahr)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.cmb_Mwst)
        Me.Controls.Add(Me.cmb_Preis)
        Me.Controls.Add(Me.cmb_ArtNr)
        Me.Controls.Add(Me.cmb_ISBN)
        Me.Controls.Add(Me.cmb_Verlag)
        Me.Controls.Add(Me.cmb_Autor)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.cmb_Titel)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmWebserviceImporter"
        Me.Text = "ImportCSV"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cmb_Titel As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_Autor As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_Start As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_Delimiter As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Einlesen As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmb_Erscheinungsjahr As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmb_AbmessungLength As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_BildURL As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_Zusatztext As System.Windows.Forms.Label
    Friend WithEvents cmb_Zusatztext As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cmb_Seiten As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmb_Zusatz1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmb_Zusatz2 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_AbmessungWidth As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_AbmessungHeight As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmb_Zusatz3 As System.Windows.Forms.ComboBox
    Friend WithEvents cmb_zusatz4 As System.Windows.Forms.ComboBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmb_Zusatz5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_ISBN As System.Windows.Forms.ComboBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cmb_ArtNr As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cmb_Verlag As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmb_Preis As System.Windows.Forms.ComboBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cmb_Mwst As System.Windows.Forms.ComboBox
    Friend WithEvents prg_Status As System.Windows.Forms.ProgressBar
    Friend WithEvents lbl_Status As System.Windows.Forms.Label
    Friend WithEvents cmb_Encoding As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cmb_Ausgabe As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cmb_Einband As System.Windows.Forms.ComboBox
    Friend WithEvents cmd_StartUpload As System.Windows.Forms.Button
    Friend WithEvents txt_KundenNr As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txt_KundenGruppe As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents cmd_TestSuche As System.Windows.Forms.Button
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents cmd_AddGesuch As System.Windows.Forms.Button
    Friend WithEvents cmb_StdMwst As System.Windows.Forms.ComboBox
End Class
