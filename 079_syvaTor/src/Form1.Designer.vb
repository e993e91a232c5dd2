<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmd_PrintNotizblatt = New System.Windows.Forms.Button()
        Me.cmd_PrintNotizliste = New System.Windows.Forms.Button()
        Me.cmd_PreviewNotizblatt = New System.Windows.Forms.Button()
        Me.cmd_PreviewNotizliste = New System.Windows.Forms.Button()
        Me.cmd_DesignNotzliste = New System.Windows.Forms.Button()
        Me.cmd_DesignNotizblatt = New System.Windows.Forms.Button()
        Me.cmd_PrintTelefonliste = New System.Windows.Forms.Button()
        Me.cmd_PreviewTelefonliste = New System.Windows.Forms.Button()
        Me.cmd_DesignTelefonliste = New System.Windows.Forms.Button()
        Me.cmd_PrintDatenblatt = New System.Windows.Forms.Button()
        Me.cmd_PreviewDatenblatt = New System.Windows.Forms.Button()
        Me.cmd_DesignDatenblatt = New System.Windows.Forms.Button()
        Me.cmd_PrintKurzliste = New System.Windows.Forms.Button()
        Me.cmd_PreviewKurzliste = New System.Windows.Forms.Button()
        Me.cmd_DesignKurzliste = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.cmdDesignKassenBeleg = New System.Windows.Forms.Button()
        Me.cmdPreviewKassenBeleg = New System.Windows.Forms.Button()
        Me.cmdPrintKassenbeleg = New System.Windows.Forms.Button()
        Me.cmdDesignKassenAbschluss = New System.Windows.Forms.Button()
        Me.cmdPreviewKassenAbschluss = New System.Windows.Forms.Button()
        Me.cmdPrintKassenabschluss = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdPrintGutscheinliste = New System.Windows.Forms.Button()
        Me.cmdPreviewGutscheinliste = New System.Windows.Forms.Button()
        Me.cmdDesignGutscheinliste = New System.Windows.Forms.Button()
        Me.cmdDesignVorgangListe = New System.Windows.Forms.Button()
        Me.cmdDesignAusgabeKonten = New System.Windows.Forms.Button()
        Me.cmdDesignAnzahlung = New System.Windows.Forms.Button()
        Me.cmdPreviewVorgangListe = New System.Windows.Forms.Button()
        Me.cmdPreviewAusgabeKonten = New System.Windows.Forms.Button()
        Me.cmdPrintVorgangListe = New System.Windows.Forms.Button()
        Me.cmdPreviewAnzahlung = New System.Windows.Forms.Button()
        Me.cmdPrintAusgabeKonten = New System.Windows.Forms.Button()
        Me.cmdPrintJahresAbrechnung = New System.Windows.Forms.Button()
        Me.cmdPreviewJahresabrechnung = New System.Windows.Forms.Button()
        Me.cmdPrintAnzahlung = New System.Windows.Forms.Button()
        Me.cmdDesignJahresabrechnung = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.cmdDesignKassenAbschlussSonder = New System.Windows.Forms.Button()
        Me.cmdPrintFinanzbericht = New System.Windows.Forms.Button()
        Me.cmdPreviewFinanzbericht = New System.Windows.Forms.Button()
        Me.cmdDesignFinanzbericht = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.cmdDesignKassenBelegA4 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.cmdDesignKassenBelegA5 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(22, 479)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(121, 41)
        Me.Button1.TabIndex = 0
        Me.Button1.Text = "Bestellung drucken"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmd_PrintNotizblatt
        '
        Me.cmd_PrintNotizblatt.Location = New System.Drawing.Point(10, 19)
        Me.cmd_PrintNotizblatt.Name = "cmd_PrintNotizblatt"
        Me.cmd_PrintNotizblatt.Size = New System.Drawing.Size(121, 39)
        Me.cmd_PrintNotizblatt.TabIndex = 1
        Me.cmd_PrintNotizblatt.Text = "Notizblatt drucken"
        Me.cmd_PrintNotizblatt.UseVisualStyleBackColor = True
        '
        'cmd_PrintNotizliste
        '
        Me.cmd_PrintNotizliste.Location = New System.Drawing.Point(10, 64)
        Me.cmd_PrintNotizliste.Name = "cmd_PrintNotizliste"
        Me.cmd_PrintNotizliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PrintNotizliste.TabIndex = 2
        Me.cmd_PrintNotizliste.Text = "Notizliste drucken"
        Me.cmd_PrintNotizliste.UseVisualStyleBackColor = True
        '
        'cmd_PreviewNotizblatt
        '
        Me.cmd_PreviewNotizblatt.Location = New System.Drawing.Point(137, 19)
        Me.cmd_PreviewNotizblatt.Name = "cmd_PreviewNotizblatt"
        Me.cmd_PreviewNotizblatt.Size = New System.Drawing.Size(121, 39)
        Me.cmd_PreviewNotizblatt.TabIndex = 1
        Me.cmd_PreviewNotizblatt.Text = "Notizblatt preview"
        Me.cmd_PreviewNotizblatt.UseVisualStyleBackColor = True
        '
        'cmd_PreviewNotizliste
        '
        Me.cmd_PreviewNotizliste.Location = New System.Drawing.Point(137, 64)
        Me.cmd_PreviewNotizliste.Name = "cmd_PreviewNotizliste"
        Me.cmd_PreviewNotizliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PreviewNotizliste.TabIndex = 2
        Me.cmd_PreviewNotizliste.Text = "Notizliste preview"
        Me.cmd_PreviewNotizliste.UseVisualStyleBackColor = True
        '
        'cmd_DesignNotzliste
        '
        Me.cmd_DesignNotzliste.Location = New System.Drawing.Point(264, 64)
        Me.cmd_DesignNotzliste.Name = "cmd_DesignNotzliste"
        Me.cmd_DesignNotzliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_DesignNotzliste.TabIndex = 2
        Me.cmd_DesignNotzliste.Text = "Notizliste design"
        Me.cmd_DesignNotzliste.UseVisualStyleBackColor = True
        '
        'cmd_DesignNotizblatt
        '
        Me.cmd_DesignNotizblatt.Location = New System.Drawing.Point(264, 19)
        Me.cmd_DesignNotizblatt.Name = "cmd_DesignNotizblatt"
        Me.cmd_DesignNotizblatt.Size = New System.Drawing.Size(121, 39)
        Me.cmd_DesignNotizblatt.TabIndex = 1
        Me.cmd_DesignNotizblatt.Text = "Notizblatt Design"
        Me.cmd_DesignNotizblatt.UseVisualStyleBackColor = True
        '
        'cmd_PrintTelefonliste
        '
        Me.cmd_PrintTelefonliste.Location = New System.Drawing.Point(10, 126)
        Me.cmd_PrintTelefonliste.Name = "cmd_PrintTelefonliste"
        Me.cmd_PrintTelefonliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PrintTelefonliste.TabIndex = 2
        Me.cmd_PrintTelefonliste.Text = "Telefonliste drucken"
        Me.cmd_PrintTelefonliste.UseVisualStyleBackColor = True
        '
        'cmd_PreviewTelefonliste
        '
        Me.cmd_PreviewTelefonliste.Location = New System.Drawing.Point(137, 126)
        Me.cmd_PreviewTelefonliste.Name = "cmd_PreviewTelefonliste"
        Me.cmd_PreviewTelefonliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PreviewTelefonliste.TabIndex = 2
        Me.cmd_PreviewTelefonliste.Text = "Telefonliste Preview"
        Me.cmd_PreviewTelefonliste.UseVisualStyleBackColor = True
        '
        'cmd_DesignTelefonliste
        '
        Me.cmd_DesignTelefonliste.Location = New System.Drawing.Point(264, 126)
        Me.cmd_DesignTelefonliste.Name = "cmd_DesignTelefonliste"
        Me.cmd_DesignTelefonliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_DesignTelefonliste.TabIndex = 2
        Me.cmd_DesignTelefonliste.Text = "Telefonliste Design"
        Me.cmd_DesignTelefonliste.UseVisualStyleBackColor = True
        '
        'cmd_PrintDatenblatt
        '
        Me.cmd_PrintDatenblatt.Location = New System.Drawing.Point(10, 168)
        Me.cmd_PrintDatenblatt.Name = "cmd_PrintDatenblatt"
        Me.cmd_PrintDatenblatt.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PrintDatenblatt.TabIndex = 2
        Me.cmd_PrintDatenblatt.Text = "Datenblatt drucken"
        Me.cmd_PrintDatenblatt.UseVisualStyleBackColor = True
        '
        'cmd_PreviewDatenblatt
        '
        Me.cmd_PreviewDatenblatt.Location = New System.Drawing.Point(137, 168)
        Me.cmd_PreviewDatenblatt.Name = "cmd_PreviewDatenblatt"
        Me.cmd_PreviewDatenblatt.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PreviewDatenblatt.TabIndex = 2
        Me.cmd_PreviewDatenblatt.Text = "Datenblatt Preview"
        Me.cmd_PreviewDatenblatt.UseVisualStyleBackColor = True
        '
        'cmd_DesignDatenblatt
        '
        Me.cmd_DesignDatenblatt.Location = New System.Drawing.Point(264, 168)
        Me.cmd_DesignDatenblatt.Name = "cmd_DesignDatenblatt"
        Me.cmd_DesignDatenblatt.Size = New System.Drawing.Size(121, 36)
        Me.cmd_DesignDatenblatt.TabIndex = 2
        Me.cmd_DesignDatenblatt.Text = "Datenblatt Design"
        Me.cmd_DesignDatenblatt.UseVisualStyleBackColor = True
        '
        'cmd_PrintKurzliste
        '
        Me.cmd_PrintKurzliste.Enabled = False
        Me.cmd_PrintKurzliste.Location = New System.Drawing.Point(10, 210)
        Me.cmd_PrintKurzliste.Name = "cmd_PrintKurzliste"
        Me.cmd_PrintKurzliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PrintKurzliste.TabIndex = 2
        Me.cmd_PrintKurzliste.Text = "Kurzliste drucken"
        Me.cmd_PrintKurzliste.UseVisualStyleBackColor = True
        '
        'cmd_PreviewKurzliste
        '
        Me.cmd_PreviewKurzliste.Enabled = False
        Me.cmd_PreviewKurzliste.Location = New System.Drawing.Point(137, 210)
        Me.cmd_PreviewKurzliste.Name = "cmd_PreviewKurzliste"
        Me.cmd_PreviewKurzliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_PreviewKurzliste.TabIndex = 2
        Me.cmd_PreviewKurzliste.Text = "Kurzliste Preview"
        Me.cmd_PreviewKurzliste.UseVisualStyleBackColor = True
        '
        'cmd_DesignKurzliste
        '
        Me.cmd_DesignKurzliste.Location = New System.Drawing.Point(264, 210)
        Me.cmd_DesignKurzliste.Name = "cmd_DesignKurzliste"
        Me.cmd_DesignKurzliste.Size = New System.Drawing.Size(121, 36)
        Me.cmd_DesignKurzliste.TabIndex = 2
        Me.cmd_DesignKurzliste.Text = "Kurzliste Design"
        Me.cmd_DesignKurzliste.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(10, 293)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(121, 36)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Brief drucken"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(137, 293)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(121, 36)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "Brief Preview"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(264, 293)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(121, 36)
        Me.Button4.TabIndex = 2
        Me.Button4.Text = "Brief Design"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(264, 348)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(121, 36)
        Me.Button5.TabIndex = 5
        Me.Button5.Text = "Adressetikett Design"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(137, 348)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(121, 36)
        Me.Button6.TabIndex = 4
        Me.Button6.Text = "Adressetikett Preview"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(10, 348)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(121, 36)
        Me.Button7.TabIndex = 3
        Me.Button7.Text = "Adressetikett drucken"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(264, 390)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(121, 36)
        Me.Button10.TabIndex = 6
        Me.Button10.Text = "Adressetikett Stapel drucken"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(149, 479)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(121, 41)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "Bestellung preview"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(276, 479)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(121, 41)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "Bestellung Design"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'cmdDesignKassenBeleg
        '
        Me.cmdDesignKassenBeleg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignKassenBeleg.Location = New System.Drawing.Point(260, 17)
        Me.cmdDesignKassenBeleg.Name = "cmdDesignKassenBeleg"
        Me.cmdDesignKassenBeleg.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignKassenBeleg.TabIndex = 11
        Me.cmdDesignKassenBeleg.Text = "Kassenbeleg Design"
        Me.cmdDesignKassenBeleg.UseVisualStyleBackColor = True
        '
        'cmdPreviewKassenBeleg
        '
        Me.cmdPreviewKassenBeleg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewKassenBeleg.Location = New System.Drawing.Point(133, 19)
        Me.cmdPreviewKassenBeleg.Name = "cmdPreviewKassenBeleg"
        Me.cmdPreviewKassenBeleg.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewKassenBeleg.TabIndex = 10
        Me.cmdPreviewKassenBeleg.Text = "Kassenbeleg preview"
        Me.cmdPreviewKassenBeleg.UseVisualStyleBackColor = True
        '
        'cmdPrintKassenbeleg
        '
        Me.cmdPrintKassenbeleg.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintKassenbeleg.Location = New System.Drawing.Point(6, 19)
        Me.cmdPrintKassenbeleg.Name = "cmdPrintKassenbeleg"
        Me.cmdPrintKassenbeleg.Size = New System.Drawing.Size(121, 41)
        Me.cmdPrintKassenbeleg.TabIndex = 9
        Me.cmdPrintKassenbeleg.Text = "Kassenbeleg drucken"
        Me.cmdPrintKassenbeleg.UseVisualStyleBackColor = True
        '
        'cmdDesignKassenAbschluss
        '
        Me.cmdDesignKassenAbschluss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignKassenAbschluss.Location = New System.Drawing.Point(253, 20)
        Me.cmdDesignKassenAbschluss.Name = "cmdDesignKassenAbschluss"
        Me.cmdDesignKassenAbschluss.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignKassenAbschluss.TabIndex = 14
        Me.cmdDesignKassenAbschluss.Text = "KassenAbschluss Design"
        Me.cmdDesignKassenAbschluss.UseVisualStyleBackColor = True
        '
        'cmdPreviewKassenAbschluss
        '
        Me.cmdPreviewKassenAbschluss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewKassenAbschluss.Location = New System.Drawing.Point(126, 20)
        Me.cmdPreviewKassenAbschluss.Name = "cmdPreviewKassenAbschluss"
        Me.cmdPreviewKassenAbschluss.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewKassenAbschluss.TabIndex = 13
        Me.cmdPreviewKassenAbschluss.Text = "KassenAbschluss preview"
        Me.cmdPreviewKassenAbschluss.UseVisualStyleBackColor = True
        '
        'cmdPrintKassenabschluss
        '
        Me.cmdPrintKassenabschluss.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintKassenabschluss.Location = New System.Drawing.Point(6, 20)
        Me.cmdPrintKassenabschluss.Name = "cmdPrintKassenabschluss"
        Me.cmdPrintKassenabschluss.Size = New System.Drawing.Size(114, 41)
        Me.cmdPrintKassenabschluss.TabIndex = 12
        Me.cmdPrintKassenabschluss.Text = "KassenAbschluss drucken"
        Me.cmdPrintKassenabschluss.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdPrintGutscheinliste)
        Me.GroupBox3.Controls.Add(Me.cmdPreviewGutscheinliste)
        Me.GroupBox3.Controls.Add(Me.cmdDesignGutscheinliste)
        Me.GroupBox3.Controls.Add(Me.cmdDesignVorgangListe)
        Me.GroupBox3.Controls.Add(Me.cmdDesignAusgabeKonten)
        Me.GroupBox3.Controls.Add(Me.cmdDesignAnzahlung)
        Me.GroupBox3.Controls.Add(Me.cmdPreviewVorgangListe)
        Me.GroupBox3.Controls.Add(Me.cmdPreviewAusgabeKonten)
        Me.GroupBox3.Controls.Add(Me.cmdPrintVorgangListe)
        Me.GroupBox3.Controls.Add(Me.cmdPreviewAnzahlung)
        Me.GroupBox3.Controls.Add(Me.cmdPrintAusgabeKonten)
        Me.GroupBox3.Controls.Add(Me.cmdPrintJahresAbrechnung)
        Me.GroupBox3.Controls.Add(Me.cmdPreviewJahresabrechnung)
        Me.GroupBox3.Controls.Add(Me.cmdPrintAnzahlung)
        Me.GroupBox3.Controls.Add(Me.cmdDesignJahresabrechnung)
        Me.GroupBox3.Location = New System.Drawing.Point(809, 10)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(391, 263)
        Me.GroupBox3.TabIndex = 42
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Kasse - Listen"
        '
        'cmdPrintGutscheinliste
        '
        Me.cmdPrintGutscheinliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintGutscheinliste.Location = New System.Drawing.Point(6, 19)
        Me.cmdPrintGutscheinliste.Name = "cmdPrintGutscheinliste"
        Me.cmdPrintGutscheinliste.Size = New System.Drawing.Size(121, 41)
        Me.cmdPrintGutscheinliste.TabIndex = 18
        Me.cmdPrintGutscheinliste.Text = "Gutscheinliste drucken"
        Me.cmdPrintGutscheinliste.UseVisualStyleBackColor = True
        '
        'cmdPreviewGutscheinliste
        '
        Me.cmdPreviewGutscheinliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewGutscheinliste.Location = New System.Drawing.Point(133, 19)
        Me.cmdPreviewGutscheinliste.Name = "cmdPreviewGutscheinliste"
        Me.cmdPreviewGutscheinliste.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewGutscheinliste.TabIndex = 19
        Me.cmdPreviewGutscheinliste.Text = "Gutscheinliste Vorschau"
        Me.cmdPreviewGutscheinliste.UseVisualStyleBackColor = True
        '
        'cmdDesignGutscheinliste
        '
        Me.cmdDesignGutscheinliste.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignGutscheinliste.Location = New System.Drawing.Point(260, 19)
        Me.cmdDesignGutscheinliste.Name = "cmdDesignGutscheinliste"
        Me.cmdDesignGutscheinliste.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignGutscheinliste.TabIndex = 20
        Me.cmdDesignGutscheinliste.Text = "Gutscheinliste Design"
        Me.cmdDesignGutscheinliste.UseVisualStyleBackColor = True
        '
        'cmdDesignVorgangListe
        '
        Me.cmdDesignVorgangListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignVorgangListe.Location = New System.Drawing.Point(260, 209)
        Me.cmdDesignVorgangListe.Name = "cmdDesignVorgangListe"
        Me.cmdDesignVorgangListe.Size = New System.Drawing.Size(121, 43)
        Me.cmdDesignVorgangListe.TabIndex = 29
        Me.cmdDesignVorgangListe.Text = "Vorgangsliste Design"
        Me.cmdDesignVorgangListe.UseVisualStyleBackColor = True
        '
        'cmdDesignAusgabeKonten
        '
        Me.cmdDesignAusgabeKonten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignAusgabeKonten.Location = New System.Drawing.Point(260, 113)
        Me.cmdDesignAusgabeKonten.Name = "cmdDesignAusgabeKonten"
        Me.cmdDesignAusgabeKonten.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignAusgabeKonten.TabIndex = 33
        Me.cmdDesignAusgabeKonten.Text = "AusgabeKonten Design"
        Me.cmdDesignAusgabeKonten.UseVisualStyleBackColor = True
        '
        'cmdDesignAnzahlung
        '
        Me.cmdDesignAnzahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignAnzahlung.Location = New System.Drawing.Point(260, 160)
        Me.cmdDesignAnzahlung.Name = "cmdDesignAnzahlung"
        Me.cmdDesignAnzahlung.Size = New System.Drawing.Size(121, 43)
        Me.cmdDesignAnzahlung.TabIndex = 26
        Me.cmdDesignAnzahlung.Text = "Anzahlungsliste Design"
        Me.cmdDesignAnzahlung.UseVisualStyleBackColor = True
        '
        'cmdPreviewVorgangListe
        '
        Me.cmdPreviewVorgangListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewVorgangListe.Location = New System.Drawing.Point(133, 209)
        Me.cmdPreviewVorgangListe.Name = "cmdPreviewVorgangListe"
        Me.cmdPreviewVorgangListe.Size = New System.Drawing.Size(121, 43)
        Me.cmdPreviewVorgangListe.TabIndex = 28
        Me.cmdPreviewVorgangListe.Text = "Vorgangsliste Vorschau"
        Me.cmdPreviewVorgangListe.UseVisualStyleBackColor = True
        '
        'cmdPreviewAusgabeKonten
        '
        Me.cmdPreviewAusgabeKonten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewAusgabeKonten.Location = New System.Drawing.Point(133, 113)
        Me.cmdPreviewAusgabeKonten.Name = "cmdPreviewAusgabeKonten"
        Me.cmdPreviewAusgabeKonten.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewAusgabeKonten.TabIndex = 34
        Me.cmdPreviewAusgabeKonten.Text = "AusgabeKonten Preview"
        Me.cmdPreviewAusgabeKonten.UseVisualStyleBackColor = True
        '
        'cmdPrintVorgangListe
        '
        Me.cmdPrintVorgangListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintVorgangListe.Location = New System.Drawing.Point(6, 209)
        Me.cmdPrintVorgangListe.Name = "cmdPrintVorgangListe"
        Me.cmdPrintVorgangListe.Size = New System.Drawing.Size(121, 43)
        Me.cmdPrintVorgangListe.TabIndex = 27
        Me.cmdPrintVorgangListe.Text = "Vorgangsliste drucken"
        Me.cmdPrintVorgangListe.UseVisualStyleBackColor = True
        '
        'cmdPreviewAnzahlung
        '
        Me.cmdPreviewAnzahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewAnzahlung.Location = New System.Drawing.Point(133, 160)
        Me.cmdPreviewAnzahlung.Name = "cmdPreviewAnzahlung"
        Me.cmdPreviewAnzahlung.Size = New System.Drawing.Size(121, 43)
        Me.cmdPreviewAnzahlung.TabIndex = 25
        Me.cmdPreviewAnzahlung.Text = "Anzahlungsliste Vorschau"
        Me.cmdPreviewAnzahlung.UseVisualStyleBackColor = True
        '
        'cmdPrintAusgabeKonten
        '
        Me.cmdPrintAusgabeKonten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintAusgabeKonten.Location = New System.Drawing.Point(6, 113)
        Me.cmdPrintAusgabeKonten.Name = "cmdPrintAusgabeKonten"
        Me.cmdPrintAusgabeKonten.Size = New System.Drawing.Size(121, 41)
        Me.cmdPrintAusgabeKonten.TabIndex = 35
        Me.cmdPrintAusgabeKonten.Text = "AusgabeKonten Print"
        Me.cmdPrintAusgabeKonten.UseVisualStyleBackColor = True
        '
        'cmdPrintJahresAbrechnung
        '
        Me.cmdPrintJahresAbrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintJahresAbrechnung.Location = New System.Drawing.Point(6, 66)
        Me.cmdPrintJahresAbrechnung.Name = "cmdPrintJahresAbrechnung"
        Me.cmdPrintJahresAbrechnung.Size = New System.Drawing.Size(121, 41)
        Me.cmdPrintJahresAbrechnung.TabIndex = 30
        Me.cmdPrintJahresAbrechnung.Text = "Jahresabrechnung drucken"
        Me.cmdPrintJahresAbrechnung.UseVisualStyleBackColor = True
        '
        'cmdPreviewJahresabrechnung
        '
        Me.cmdPreviewJahresabrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewJahresabrechnung.Location = New System.Drawing.Point(133, 66)
        Me.cmdPreviewJahresabrechnung.Name = "cmdPreviewJahresabrechnung"
        Me.cmdPreviewJahresabrechnung.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewJahresabrechnung.TabIndex = 31
        Me.cmdPreviewJahresabrechnung.Text = "Jahresabrechnung Vorschau"
        Me.cmdPreviewJahresabrechnung.UseVisualStyleBackColor = True
        '
        'cmdPrintAnzahlung
        '
        Me.cmdPrintAnzahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintAnzahlung.Location = New System.Drawing.Point(6, 160)
        Me.cmdPrintAnzahlung.Name = "cmdPrintAnzahlung"
        Me.cmdPrintAnzahlung.Size = New System.Drawing.Size(121, 43)
        Me.cmdPrintAnzahlung.TabIndex = 24
        Me.cmdPrintAnzahlung.Text = "Anzahlungsliste drucken"
        Me.cmdPrintAnzahlung.UseVisualStyleBackColor = True
        '
        'cmdDesignJahresabrechnung
        '
        Me.cmdDesignJahresabrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignJahresabrechnung.Location = New System.Drawing.Point(260, 66)
        Me.cmdDesignJahresabrechnung.Name = "cmdDesignJahresabrechnung"
        Me.cmdDesignJahresabrechnung.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignJahresabrechnung.TabIndex = 32
        Me.cmdDesignJahresabrechnung.Text = "Jahresabrechnung Design"
        Me.cmdDesignJahresabrechnung.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button17)
        Me.GroupBox2.Controls.Add(Me.cmdPrintKassenabschluss)
        Me.GroupBox2.Controls.Add(Me.cmdPreviewKassenAbschluss)
        Me.GroupBox2.Controls.Add(Me.cmdDesignKassenAbschluss)
        Me.GroupBox2.Controls.Add(Me.cmdDesignKassenAbschlussSonder)
        Me.GroupBox2.Controls.Add(Me.cmdPrintFinanzbericht)
        Me.GroupBox2.Controls.Add(Me.cmdPreviewFinanzbericht)
        Me.GroupBox2.Controls.Add(Me.cmdDesignFinanzbericht)
        Me.GroupBox2.Location = New System.Drawing.Point(815, 279)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 241)
        Me.GroupBox2.TabIndex = 41
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Kassenabschluss"
        '
        'Button17
        '
        Me.Button17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button17.Location = New System.Drawing.Point(253, 67)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(121, 41)
        Me.Button17.TabIndex = 24
        Me.Button17.Text = "KassenAbschluss erweitert Design"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'cmdDesignKassenAbschlussSonder
        '
        Me.cmdDesignKassenAbschlussSonder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignKassenAbschlussSonder.Location = New System.Drawing.Point(6, 116)
        Me.cmdDesignKassenAbschlussSonder.Name = "cmdDesignKassenAbschlussSonder"
        Me.cmdDesignKassenAbschlussSonder.Size = New System.Drawing.Size(368, 41)
        Me.cmdDesignKassenAbschlussSonder.TabIndex = 15
        Me.cmdDesignKassenAbschlussSonder.Text = "KassenAbschlussSonder Design"
        Me.cmdDesignKassenAbschlussSonder.UseVisualStyleBackColor = True
        '
        'cmdPrintFinanzbericht
        '
        Me.cmdPrintFinanzbericht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPrintFinanzbericht.Location = New System.Drawing.Point(6, 160)
        Me.cmdPrintFinanzbericht.Name = "cmdPrintFinanzbericht"
        Me.cmdPrintFinanzbericht.Size = New System.Drawing.Size(114, 41)
        Me.cmdPrintFinanzbericht.TabIndex = 21
        Me.cmdPrintFinanzbericht.Text = "Finanzbericht drucken"
        Me.cmdPrintFinanzbericht.UseVisualStyleBackColor = True
        '
        'cmdPreviewFinanzbericht
        '
        Me.cmdPreviewFinanzbericht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdPreviewFinanzbericht.Location = New System.Drawing.Point(126, 160)
        Me.cmdPreviewFinanzbericht.Name = "cmdPreviewFinanzbericht"
        Me.cmdPreviewFinanzbericht.Size = New System.Drawing.Size(121, 41)
        Me.cmdPreviewFinanzbericht.TabIndex = 22
        Me.cmdPreviewFinanzbericht.Text = "Finanzbericht preview"
        Me.cmdPreviewFinanzbericht.UseVisualStyleBackColor = True
        '
        'cmdDesignFinanzbericht
        '
        Me.cmdDesignFinanzbericht.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignFinanzbericht.Location = New System.Drawing.Point(253, 160)
        Me.cmdDesignFinanzbericht.Name = "cmdDesignFinanzbericht"
        Me.cmdDesignFinanzbericht.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignFinanzbericht.TabIndex = 23
        Me.cmdDesignFinanzbericht.Text = "Finanzbericht Design"
        Me.cmdDesignFinanzbericht.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button15)
        Me.GroupBox1.Controls.Add(Me.Button11)
        Me.GroupBox1.Controls.Add(Me.cmdPrintKassenbeleg)
        Me.GroupBox1.Controls.Add(Me.Button16)
        Me.GroupBox1.Controls.Add(Me.cmdDesignKassenBeleg)
        Me.GroupBox1.Controls.Add(Me.Button14)
        Me.GroupBox1.Controls.Add(Me.cmdPreviewKassenBeleg)
        Me.GroupBox1.Controls.Add(Me.Button13)
        Me.GroupBox1.Controls.Add(Me.cmdDesignKassenBelegA4)
        Me.GroupBox1.Controls.Add(Me.Button12)
        Me.GroupBox1.Controls.Add(Me.cmdDesignKassenBelegA5)
        Me.GroupBox1.Location = New System.Drawing.Point(411, 10)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 330)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Kassenbelege"
        '
        'Button15
        '
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(260, 269)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(121, 41)
        Me.Button15.TabIndex = 41
        Me.Button15.Text = "Kasse Simple Design"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(133, 269)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(121, 41)
        Me.Button11.TabIndex = 40
        Me.Button11.Text = "Kasse Simple Preview"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(6, 269)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(121, 41)
        Me.Button16.TabIndex = 39
        Me.Button16.Text = "Kasse Simple Drucken"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button14.Location = New System.Drawing.Point(133, 66)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(121, 41)
        Me.Button14.TabIndex = 38
        Me.Button14.Text = "Kassenbeleg mit Bild preview"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(260, 64)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(121, 41)
        Me.Button13.TabIndex = 37
        Me.Button13.Text = "Kassenbeleg mit Bild Design"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'cmdDesignKassenBelegA4
        '
        Me.cmdDesignKassenBelegA4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignKassenBelegA4.Location = New System.Drawing.Point(260, 111)
        Me.cmdDesignKassenBelegA4.Name = "cmdDesignKassenBelegA4"
        Me.cmdDesignKassenBelegA4.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignKassenBelegA4.TabIndex = 16
        Me.cmdDesignKassenBelegA4.Text = "Kassenbeleg A4 Design"
        Me.cmdDesignKassenBelegA4.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.Location = New System.Drawing.Point(260, 205)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(121, 41)
        Me.Button12.TabIndex = 36
        Me.Button12.Text = "Kassenbeleg A6 Design"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'cmdDesignKassenBelegA5
        '
        Me.cmdDesignKassenBelegA5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdDesignKassenBelegA5.Location = New System.Drawing.Point(260, 158)
        Me.cmdDesignKassenBelegA5.Name = "cmdDesignKassenBelegA5"
        Me.cmdDesignKassenBelegA5.Size = New System.Drawing.Size(121, 41)
        Me.cmdDesignKassenBelegA5.TabIndex = 17
        Me.cmdDesignKassenBelegA5.Text = "Kassenbeleg A5 Design"
        Me.cmdDesignKassenBelegA5.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cmd_PrintNotizblatt)
        Me.GroupBox4.Controls.Add(Me.cmd_PreviewNotizblatt)
        Me.GroupBox4.Controls.Add(Me.cmd_DesignNotizblatt)
        Me.GroupBox4.Controls.Add(Me.cmd_PrintNotizliste)
        Me.GroupBox4.Controls.Add(Me.Button10)
        Me.GroupBox4.Controls.Add(Me.cmd_PrintTelefonliste)
        Me.GroupBox4.Controls.Add(Me.Button5)
        Me.GroupBox4.Controls.Add(Me.cmd_PrintDatenblatt)
        Me.GroupBox4.Controls.Add(Me.Button6)
        Me.GroupBox4.Controls.Add(Me.cmd_PreviewTelefonliste)
        Me.GroupBox4.Controls.Add(Me.Button7)
        Me.GroupBox4.Controls.Add(Me.cmd_PrintKurzliste)
        Me.GroupBox4.Controls.Add(Me.cmd_DesignNotzliste)
        Me.GroupBox4.Controls.Add(Me.Button2)
        Me.GroupBox4.Controls.Add(Me.cmd_PreviewNotizliste)
        Me.GroupBox4.Controls.Add(Me.cmd_PreviewDatenblatt)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.cmd_DesignTelefonliste)
        Me.GroupBox4.Controls.Add(Me.cmd_DesignKurzliste)
        Me.GroupBox4.Controls.Add(Me.cmd_PreviewKurzliste)
        Me.GroupBox4.Controls.Add(Me.cmd_DesignDatenblatt)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 10)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(393, 443)
        Me.GroupBox4.TabIndex = 16
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Adressen"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1211, 540)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Button1)
        Me.Name = "Form1"
        Me.Text = "Form1"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmd_PrintNotizblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_PrintNotizliste As System.Windows.Forms.Button
    Friend WithEvents cmd_PreviewNotizblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_PreviewNotizliste As System.Windows.Forms.Button
    Friend WithEvents cmd_DesignNotzliste As System.Windows.Forms.Button
    Friend WithEvents cmd_DesignNotizblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_PrintTelefonliste As System.Windows.Forms.Button
    Friend WithEvents cmd_PreviewTelefonliste As System.Windows.Forms.Button
    Friend WithEvents cmd_DesignTelefonliste As System.Windows.Forms.Button
    Friend WithEvents cmd_PrintDatenblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_PreviewDatenblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_DesignDatenblatt As System.Windows.Forms.Button
    Friend WithEvents cmd_PrintKurzliste As System.Windows.Forms.Button
    Friend WithEvents cmd_PreviewKurzliste As System.Windows.Forms.Button
    Friend WithEvents cmd_DesignKurzliste As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents cmdDesignKassenBeleg As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewKassenBeleg As System.Windows.Forms.Button
    Friend WithEvents cmdPrintKassenbeleg As System.Windows.Forms.Button
    Friend WithEvents cmdDesignKassenAbschluss As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewKassenAbschluss As System.Windows.Forms.Button
    Friend WithEvents cmdPrintKassenabschluss As System.Windows.Forms.Button
    Friend WithEvents cmdDesignKassenAbschlussSonder As System.Windows.Forms.Button
    Friend WithEvents cmdDesignKassenBelegA5 As System.Windows.Forms.Button
    Friend WithEvents cmdDesignKassenBelegA4 As System.Windows.Forms.Button
    Friend WithEvents cmdDesignGutscheinliste As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewGutscheinliste As System.Windows.Forms.Button
    Friend WithEvents cmdPrintGutscheinliste As System.Windows.Forms.Button
    Friend WithEvents cmdDesignFinanzbericht As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewFinanzbericht As System.Windows.Forms.Button
    Friend WithEvents cmdPrintFinanzbericht As System.Windows.Forms.Button
    Friend WithEvents cmdDesignAnzahlung As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewAnzahlung As System.Windows.Forms.Button
    Friend WithEvents cmdPrintAnzahlung As System.Windows.Forms.Button
    Friend WithEvents cmdDesignVorgangListe As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewVorgangListe As System.Windows.Forms.Button
    Friend WithEvents cmdPrintVorgangListe As System.Windows.Forms.Button
    Friend WithEvents cmdDesignJahresabrechnung As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewJahresabrechnung As System.Windows.Forms.Button
    Friend WithEvents cmdPrintJahresAbrechnung As System.Windows.Forms.Button
    Friend WithEvents cmdPrintAusgabeKonten As System.Windows.Forms.Button
    Friend WithEvents cmdPreviewAusgabeKonten As System.Windows.Forms.Button
    Friend WithEvents cmdDesignAusgabeKonten As System.Windows.Forms.Button
    Friend WithEvents Button12 As Button
    Friend WithEvents Button13 As Button
    Friend WithEvents Button14 As Button
    Friend WithEvents Button16 As Button
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Button15 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Button17 As Button
End Class
