<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwVorgabeUebersicht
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.cmbAnsichtOption = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.chkLetzteSuchAuswahl = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.chkStandardZahlungGesperrt = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.chkSkontovorschOP = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkDTAUSSkonto = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label11)
        Me.GroupBox1.Controls.Add(Me.cmbAnsichtOption)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.chkLetzteSuchAuswahl)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.VorgabeCheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(581, 86)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lokale Einstellungen"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(478, 49)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 14)
        Me.Label11.TabIndex = 32
        Me.Label11.Text = "laden"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAnsichtOption
        '
        Me.cmbAnsichtOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnsichtOption.FormattingEnabled = True
        Me.cmbAnsichtOption.Location = New System.Drawing.Point(301, 47)
        Me.cmbAnsichtOption.Name = "cmbAnsichtOption"
        Me.cmbAnsichtOption.Size = New System.Drawing.Size(171, 21)
        Me.cmbAnsichtOption.TabIndex = 31
        Me.cmbAnsichtOption.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAnsichtOption.VorgabeDefaultValue = "1"
        Me.cmbAnsichtOption.VorgabeInfoText = "Legt fest was beim Öffnen der Kreditoren geladen werden soll."
        Me.cmbAnsichtOption.VorgabeKey = "KrediVerw_UebersichtAnsichtOption"
        Me.cmbAnsichtOption.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.cmbAnsichtOption.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 49)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(286, 14)
        Me.Label10.TabIndex = 30
        Me.Label10.Text = "Kreditorübersicht- Beim öffnen"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(184, -2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(293, 14)
        Me.Label7.TabIndex = 9
        Me.Label7.Text = "Kreditorübersicht- Beim öffnen letzte Suchauswahl laden "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'chkLetzteSuchAuswahl
        '
        Me.chkLetzteSuchAuswahl.AutoSize = True
        Me.chkLetzteSuchAuswahl.Location = New System.Drawing.Point(482, -1)
        Me.chkLetzteSuchAuswahl.Name = "chkLetzteSuchAuswahl"
        Me.chkLetzteSuchAuswahl.Size = New System.Drawing.Size(15, 14)
        Me.chkLetzteSuchAuswahl.TabIndex = 8
        Me.chkLetzteSuchAuswahl.UseVisualStyleBackColor = True
        Me.chkLetzteSuchAuswahl.Visible = False
        Me.chkLetzteSuchAuswahl.VorgabeDefaultValue = "False"
        Me.chkLetzteSuchAuswahl.VorgabeInfoText = "Beim öffnen der Kreditorenübersicht werden die Suchergebnisse der letzten Suche a" & _
    "ngezeigt."
        Me.chkLetzteSuchAuswahl.VorgabeKey = "KrediVerw_LetzteSuchAuswahlAnzeigen"
        Me.chkLetzteSuchAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.chkLetzteSuchAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(30, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(264, 14)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Kreditor anlegen - Neuen Datensatz nach speichern"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(301, 25)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox1.TabIndex = 0
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox1.VorgabeInfoText = "Eingabemaske leeren zur Eingabe eines neuen Kreditors beim drücken von ""Speicher" & _
    "n""."
        Me.VorgabeCheckBox1.VorgabeKey = "KrediVerwUebersicht_NeuNachSpeichern"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.chkStandardZahlungGesperrt)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.chkSkontovorschOP)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.chkDTAUSSkonto)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(13, 105)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(581, 248)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Globale Einstellungen"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(4, 117)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(290, 14)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "Standardwert 'Zahlung gesperrt'"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkStandardZahlungGesperrt
        '
        Me.chkStandardZahlungGesperrt.AutoSize = True
        Me.chkStandardZahlungGesperrt.Location = New System.Drawing.Point(301, 118)
        Me.chkStandardZahlungGesperrt.Name = "chkStandardZahlungGesperrt"
        Me.chkStandardZahlungGesperrt.Size = New System.Drawing.Size(15, 14)
        Me.chkStandardZahlungGesperrt.TabIndex = 15
        Me.chkStandardZahlungGesperrt.UseVisualStyleBackColor = True
        Me.chkStandardZahlungGesperrt.VorgabeDefaultValue = "0"
        Me.chkStandardZahlungGesperrt.VorgabeInfoText = "Wenn ein neuer Kreditor angelegt wird, wird dieser Wert als Standardwert gesetzt."
        Me.chkStandardZahlungGesperrt.VorgabeKey = "KrediDefault_ZahlungGesperrt"
        Me.chkStandardZahlungGesperrt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.chkStandardZahlungGesperrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(1, 93)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(293, 14)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Kostenüberwachung bei Zahlungsausgang abgleichen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(301, 94)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 13
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Beim Zahlungsausgang buchen werden die Beträge welche zur Rechnung in die Kostenü" & _
    "berwachung gebucht wurden abhängig vom Zahlbetrag angeglichen."
        Me.VorgabeCheckBox2.VorgabeKey = "OÜ_Kredi_Abgleichen"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(1, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(293, 14)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Skontovorschlag in OPBerechnung miteinbeziehen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkSkontovorschOP
        '
        Me.chkSkontovorschOP.AutoSize = True
        Me.chkSkontovorschOP.Location = New System.Drawing.Point(301, 70)
        Me.chkSkontovorschOP.Name = "chkSkontovorschOP"
        Me.chkSkontovorschOP.Size = New System.Drawing.Size(15, 14)
        Me.chkSkontovorschOP.TabIndex = 11
        Me.chkSkontovorschOP.UseVisualStyleBackColor = True
        Me.chkSkontovorschOP.VorgabeDefaultValue = "False"
        Me.chkSkontovorschOP.VorgabeInfoText = "Der verfügbare Skontoabzug wird während der Skontofrist vom OPBetrag abgezogen."
        Me.chkSkontovorschOP.VorgabeKey = "KrediSkontoVorschInOP"
        Me.chkSkontovorschOP.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.chkSkontovorschOP.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(288, 14)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Skontoabzug in Verwendungszweck bei Bankdatei"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkDTAUSSkonto
        '
        Me.chkDTAUSSkonto.AutoSize = True
        Me.chkDTAUSSkonto.Location = New System.Drawing.Point(301, 46)
        Me.chkDTAUSSkonto.Name = "chkDTAUSSkonto"
        Me.chkDTAUSSkonto.Size = New System.Drawing.Size(15, 14)
        Me.chkDTAUSSkonto.TabIndex = 9
        Me.chkDTAUSSkonto.UseVisualStyleBackColor = True
        Me.chkDTAUSSkonto.VorgabeDefaultValue = "True"
        Me.chkDTAUSSkonto.VorgabeInfoText = "Beim erzeugen einer Bankdatei den abgezogenen Skontobetrag in den Verwendungszwec" & _
    "k schreiben."
        Me.chkDTAUSSkonto.VorgabeKey = "KrediDTAUS_SkontoInVZ2"
        Me.chkDTAUSSkonto.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.chkDTAUSSkonto.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(333, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 21)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "%"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(301, 19)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(26, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 7
        Me.VorgabeTextBox1.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox1.VorgabeInfoText = "Toleranz beim Suchen nach einem OPBetrag im Suchmakros Fenster."
        Me.VorgabeTextBox1.VorgabeKey = "KrediBetragSucheToleranz"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.User
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(98, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(196, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "OPBetrag Suchen Toleranz"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KrediVerwVorgabeUebersicht
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(603, 365)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KrediVerwVorgabeUebersicht"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkDTAUSSkonto As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents chkSkontovorschOP As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmbAnsichtOption As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkLetzteSuchAuswahl As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents chkStandardZahlungGesperrt As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
