<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrVorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkAdrBaumSuchergebnisse = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbAdressbaumeigenschaften = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkAdressenZählen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cmbVorgSuchFelder = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.cmbAdrBaumSortierung = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cmbAdressbaumansicht = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.Label14)
        Me.GroupBox1.Controls.Add(Me.chkAdrBaumSuchergebnisse)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbAdressbaumeigenschaften)
        Me.GroupBox1.Controls.Add(Me.Label16)
        Me.GroupBox1.Controls.Add(Me.chkAdressenZählen)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cmbVorgSuchFelder)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 235)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lokale Einstellungen"
        Me.GroupBox1.VorgabeDefaultValue = Nothing
        Me.GroupBox1.VorgabeInfoText = Nothing
        Me.GroupBox1.VorgabeKey = Nothing
        Me.GroupBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgaben
        Me.GroupBox1.VorgabeSelectedValue = -1
        Me.GroupBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(12, 140)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(193, 20)
        Me.Label11.TabIndex = 43
        Me.Label11.Text = "Adressbaum alle Suchergebnisse"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(9, 160)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(199, 31)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Adressgruppe Auswahldialog ausgeblendet"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdrBaumSuchergebnisse
        '
        Me.chkAdrBaumSuchergebnisse.AutoSize = True
        Me.chkAdrBaumSuchergebnisse.Location = New System.Drawing.Point(211, 140)
        Me.chkAdrBaumSuchergebnisse.Name = "chkAdrBaumSuchergebnisse"
        Me.chkAdrBaumSuchergebnisse.Size = New System.Drawing.Size(15, 14)
        Me.chkAdrBaumSuchergebnisse.TabIndex = 42
        Me.chkAdrBaumSuchergebnisse.UseVisualStyleBackColor = True
        Me.chkAdrBaumSuchergebnisse.VorgabeDefaultValue = "0"
        Me.chkAdrBaumSuchergebnisse.VorgabeInfoText = "Bei Auswahl werden direkt alle Suchergebnisse im Adressbaum angezeigt, auch wenn " & _
            "mehr als eine Adresse gefunden wird. "
        Me.chkAdrBaumSuchergebnisse.VorgabeKey = "AdrBaumSuchergebnisse"
        Me.chkAdrBaumSuchergebnisse.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.chkAdrBaumSuchergebnisse.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(211, 160)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 36
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Ob beim Anlegen einer Adresse der Adressgruppen Auswahldialog angezeigt werden so" & _
            "ll. Gilt nur wenn Eigener Nummernkreis für Adressgruppen aktiv. "
        Me.VorgabeCheckBox6.VorgabeKey = "AdrUnterGruppeAuswahl_NichtMehrAnzeigen"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(9, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(199, 14)
        Me.Label12.TabIndex = 33
        Me.Label12.Text = "Adressen ungenaue Suche"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(211, 74)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 32
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "1"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Bei Auswahl wird bei der Adresssuche auch nach Wortteilen gesucht."
        Me.VorgabeCheckBox4.VorgabeKey = "BaumUngenaueSuche"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(9, 117)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(199, 14)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Interessenbaum aufgeklappt "
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(211, 117)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 28
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Interessenbaum ist komplett aufgeklappt beim öffnen des Formulars."
        Me.VorgabeCheckBox1.VorgabeKey = "InteressenBaumAufgeklappt"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(14, 49)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(191, 21)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Adressbaumeigenschaften"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAdressbaumeigenschaften
        '
        Me.cmbAdressbaumeigenschaften.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdressbaumeigenschaften.FormattingEnabled = True
        Me.cmbAdressbaumeigenschaften.Location = New System.Drawing.Point(211, 46)
        Me.cmbAdressbaumeigenschaften.Name = "cmbAdressbaumeigenschaften"
        Me.cmbAdressbaumeigenschaften.Size = New System.Drawing.Size(176, 21)
        Me.cmbAdressbaumeigenschaften.TabIndex = 26
        Me.cmbAdressbaumeigenschaften.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAdressbaumeigenschaften.VorgabeDefaultValue = "0"
        Me.cmbAdressbaumeigenschaften.VorgabeInfoText = "Auswahl ob alle Baumäste zu einer Adresse angezeigt werden sollen oder nur verwend" & _
            "ete Äste."
        Me.cmbAdressbaumeigenschaften.VorgabeKey = "Suche_DetailsBaumAnsicht"
        Me.cmbAdressbaumeigenschaften.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.cmbAdressbaumeigenschaften.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(9, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(199, 14)
        Me.Label16.TabIndex = 25
        Me.Label16.Text = "Adressen hochzählen bei Baumaufbau "
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkAdressenZählen
        '
        Me.chkAdressenZählen.AutoSize = True
        Me.chkAdressenZählen.Location = New System.Drawing.Point(211, 97)
        Me.chkAdressenZählen.Name = "chkAdressenZählen"
        Me.chkAdressenZählen.Size = New System.Drawing.Size(15, 14)
        Me.chkAdressenZählen.TabIndex = 24
        Me.chkAdressenZählen.UseVisualStyleBackColor = True
        Me.chkAdressenZählen.VorgabeDefaultValue = "1"
        Me.chkAdressenZählen.VorgabeInfoText = "Beim Aufbau des Adressbaumes die bereits verarbeiteten Adressen hochzählen."
        Me.chkAdressenZählen.VorgabeKey = "SucheBaum_AdressenHochzaehlen"
        Me.chkAdressenZählen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.chkAdressenZählen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(91, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(114, 15)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Suchen in"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbVorgSuchFelder
        '
        Me.cmbVorgSuchFelder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVorgSuchFelder.FormattingEnabled = True
        Me.cmbVorgSuchFelder.Location = New System.Drawing.Point(211, 19)
        Me.cmbVorgSuchFelder.Name = "cmbVorgSuchFelder"
        Me.cmbVorgSuchFelder.Size = New System.Drawing.Size(176, 21)
        Me.cmbVorgSuchFelder.TabIndex = 8
        Me.cmbVorgSuchFelder.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbVorgSuchFelder.VorgabeDefaultValue = "0"
        Me.cmbVorgSuchFelder.VorgabeInfoText = "Auswahl welche Felder bei der Baum und Erweitertensuche durchsucht werden sollen."
        Me.cmbVorgSuchFelder.VorgabeKey = "Suche_FelderOption"
        Me.cmbVorgSuchFelder.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.cmbVorgSuchFelder.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.cmbAdrBaumSortierung)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.cmbAdressbaumansicht)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 253)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 202)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(47, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(158, 15)
        Me.Label10.TabIndex = 41
        Me.Label10.Text = "Adressbaumsortierung"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbAdrBaumSortierung
        '
        Me.cmbAdrBaumSortierung.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdrBaumSortierung.FormattingEnabled = True
        Me.cmbAdrBaumSortierung.Location = New System.Drawing.Point(211, 28)
        Me.cmbAdrBaumSortierung.Name = "cmbAdrBaumSortierung"
        Me.cmbAdrBaumSortierung.Size = New System.Drawing.Size(176, 21)
        Me.cmbAdrBaumSortierung.TabIndex = 40
        Me.cmbAdrBaumSortierung.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAdrBaumSortierung.VorgabeDefaultValue = "0"
        Me.cmbAdrBaumSortierung.VorgabeInfoText = "Auswahl nach was das Suchergebnis im Baum sortiert werden soll."
        Me.cmbAdrBaumSortierung.VorgabeKey = "AdrSucheBaumSort"
        Me.cmbAdrBaumSortierung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.cmbAdrBaumSortierung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 84)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(199, 33)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "Eigener Nummerkreis für jede Adressgruppe"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(211, 84)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 38
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.Visible = False
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox3.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox3.VorgabeKey = "Adr_NeueNummerUntergruppenSpez"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgaben
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(319, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(199, 14)
        Me.Label8.TabIndex = 36
        Me.Label8.Text = "Adressanlage - Frage nach Kopieren"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label8.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(524, 126)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.CheckBox1.TabIndex = 34
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        Me.CheckBox1.VorgabeDefaultValue = "0"
        Me.CheckBox1.VorgabeInfoText = Nothing
        Me.CheckBox1.VorgabeKey = "blnFrageAdresseKopieren"
        Me.CheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Vorgaben
        Me.CheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(217, 82)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(158, 15)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "Adressbaumansicht"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label5.Visible = False
        '
        'cmbAdressbaumansicht
        '
        Me.cmbAdressbaumansicht.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAdressbaumansicht.FormattingEnabled = True
        Me.cmbAdressbaumansicht.Location = New System.Drawing.Point(381, 79)
        Me.cmbAdressbaumansicht.Name = "cmbAdressbaumansicht"
        Me.cmbAdressbaumansicht.Size = New System.Drawing.Size(176, 21)
        Me.cmbAdressbaumansicht.TabIndex = 32
        Me.cmbAdressbaumansicht.Visible = False
        Me.cmbAdressbaumansicht.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAdressbaumansicht.VorgabeDefaultValue = "0"
        Me.cmbAdressbaumansicht.VorgabeInfoText = "Auswahl welche Informationen im Baum angezeigt werden sollen."
        Me.cmbAdressbaumansicht.VorgabeKey = "Adr_Adressbaumansicht"
        Me.cmbAdressbaumansicht.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programmeinstellungen
        Me.cmbAdressbaumansicht.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'AdrVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(591, 467)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbVorgSuchFelder As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents chkAdressenZählen As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbAdressbaumeigenschaften As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbAdressbaumansicht As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAdrBaumSortierung As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents chkAdrBaumSuchergebnisse As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
