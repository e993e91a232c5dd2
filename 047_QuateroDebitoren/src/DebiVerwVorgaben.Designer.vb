<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwVorgaben
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmbAnsichtOption = New Quatero.Basis.Vorgaben.VorgabeComboBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox5 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.chkLetzteSuchAuswahl = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox4 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox3 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.chkNetDrke = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.VorgabeCheckBox6 = New Quatero.Basis.Vorgaben.VorgabeCheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.cmbAnsichtOption)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox5)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.chkLetzteSuchAuswahl)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox4)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(596, 203)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lokale Einstellungen"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(501, 135)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 14)
        Me.Label11.TabIndex = 29
        Me.Label11.Text = "laden"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cmbAnsichtOption
        '
        Me.cmbAnsichtOption.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAnsichtOption.FormattingEnabled = True
        Me.cmbAnsichtOption.Location = New System.Drawing.Point(324, 133)
        Me.cmbAnsichtOption.Name = "cmbAnsichtOption"
        Me.cmbAnsichtOption.Size = New System.Drawing.Size(171, 21)
        Me.cmbAnsichtOption.TabIndex = 28
        Me.cmbAnsichtOption.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbAnsichtOption.VorgabeDefaultValue = "1"
        Me.cmbAnsichtOption.VorgabeInfoText = "Legt fest was beim Öffnen der Debitoren geladen werden soll."
        Me.cmbAnsichtOption.VorgabeKey = "DebiVerw_UebersichtAnsichtOption"
        Me.cmbAnsichtOption.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.cmbAnsichtOption.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(9, 135)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(309, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Debitorübersicht- Beim öffnen"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(5, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(314, 14)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Bei Zahlungseingang Restbetrag Fenster anzeigen"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox5
        '
        Me.VorgabeCheckBox5.AutoSize = True
        Me.VorgabeCheckBox5.Location = New System.Drawing.Point(326, 106)
        Me.VorgabeCheckBox5.Name = "VorgabeCheckBox5"
        Me.VorgabeCheckBox5.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox5.TabIndex = 8
        Me.VorgabeCheckBox5.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox5.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox5.VorgabeInfoText = "Wenn man im Zahlbetragfeld beim Zahlungseingang nicht den kompletten OPBetrag ein" & _
            "gibt erscheint bei Aktivierung ein Auswahlfenster für den Restbetrag."
        Me.VorgabeCheckBox5.VorgabeKey = "DebiVerwZahlungAuswahlSichtbar"
        Me.VorgabeCheckBox5.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox5.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(101, -1)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(314, 14)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Debitorübersicht- Beim öffnen letzte Suchauswahl laden "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label7.Visible = False
        '
        'chkLetzteSuchAuswahl
        '
        Me.chkLetzteSuchAuswahl.AutoSize = True
        Me.chkLetzteSuchAuswahl.Location = New System.Drawing.Point(419, 0)
        Me.chkLetzteSuchAuswahl.Name = "chkLetzteSuchAuswahl"
        Me.chkLetzteSuchAuswahl.Size = New System.Drawing.Size(15, 14)
        Me.chkLetzteSuchAuswahl.TabIndex = 6
        Me.chkLetzteSuchAuswahl.UseVisualStyleBackColor = True
        Me.chkLetzteSuchAuswahl.Visible = False
        Me.chkLetzteSuchAuswahl.VorgabeDefaultValue = "False"
        Me.chkLetzteSuchAuswahl.VorgabeInfoText = "Beim öffnen der Debitorenübersicht werden die Suchergebnisse der letzten Suche an" & _
            "gezeigt."
        Me.chkLetzteSuchAuswahl.VorgabeKey = "DebiVerw_LetzteSuchAuswahlAnzeigen"
        Me.chkLetzteSuchAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.chkLetzteSuchAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(6, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(314, 14)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Fällige Sicherheiten beim Start checken"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox4
        '
        Me.VorgabeCheckBox4.AutoSize = True
        Me.VorgabeCheckBox4.Location = New System.Drawing.Point(326, 80)
        Me.VorgabeCheckBox4.Name = "VorgabeCheckBox4"
        Me.VorgabeCheckBox4.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox4.TabIndex = 4
        Me.VorgabeCheckBox4.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox4.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox4.VorgabeInfoText = "Beim Start vom Debitorenmodul fällige Sicherheiten checken."
        Me.VorgabeCheckBox4.VorgabeKey = "DebiVerw_CheckFälligeSicherheiten"
        Me.VorgabeCheckBox4.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox4.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(-11, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(331, 14)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Debitor Zahlungseingang - Buchungen anzeigen nach buchen"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox3
        '
        Me.VorgabeCheckBox3.AutoSize = True
        Me.VorgabeCheckBox3.Location = New System.Drawing.Point(326, 53)
        Me.VorgabeCheckBox3.Name = "VorgabeCheckBox3"
        Me.VorgabeCheckBox3.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox3.TabIndex = 2
        Me.VorgabeCheckBox3.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox3.VorgabeDefaultValue = "True"
        Me.VorgabeCheckBox3.VorgabeInfoText = "Debitor anzeigen nach Zahlungseingang."
        Me.VorgabeCheckBox3.VorgabeKey = "DebiVerwUebersicht_AnzeigenNachBuchung"
        Me.VorgabeCheckBox3.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox3.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(311, 14)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Debitor anlegen - Neuen Datensatz nach speichern"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(326, 28)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 0
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "False"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Eingabemaske leeren zur Eingabe eines neuen Debitors beim drücken von ""Speicher" & _
            "n""."
        Me.VorgabeCheckBox2.VorgabeKey = "DebiVerwUebersicht_NeuNachSpeichern"
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.chkNetDrke)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.VorgabeCheckBox6)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 221)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(596, 128)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Globale Einstellungen"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Red
        Me.Label18.Location = New System.Drawing.Point(55, 71)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(263, 36)
        Me.Label18.TabIndex = 33
        Me.Label18.Text = "Listen drucken .Net Druckengine"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label18.Visible = False
        '
        'chkNetDrke
        '
        Me.chkNetDrke.BackColor = System.Drawing.Color.Red
        Me.chkNetDrke.Location = New System.Drawing.Point(326, 68)
        Me.chkNetDrke.Name = "chkNetDrke"
        Me.chkNetDrke.Size = New System.Drawing.Size(16, 21)
        Me.chkNetDrke.TabIndex = 32
        Me.chkNetDrke.UseVisualStyleBackColor = False
        Me.chkNetDrke.Visible = False
        Me.chkNetDrke.VorgabeDefaultValue = "0"
        Me.chkNetDrke.VorgabeInfoText = "Über neue schnellere .Net Druckengine Listen drucken."
        Me.chkNetDrke.VorgabeKey = "DebiListen_NetDrke"
        Me.chkNetDrke.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.chkNetDrke.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(5, 46)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(314, 14)
        Me.Label9.TabIndex = 11
        Me.Label9.Text = "Kostenüberwachung bei Zahlungseingang abgleichen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox6
        '
        Me.VorgabeCheckBox6.AutoSize = True
        Me.VorgabeCheckBox6.Location = New System.Drawing.Point(326, 47)
        Me.VorgabeCheckBox6.Name = "VorgabeCheckBox6"
        Me.VorgabeCheckBox6.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox6.TabIndex = 10
        Me.VorgabeCheckBox6.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox6.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox6.VorgabeInfoText = "Beim Zahlungseingang buchen werden die Beträge welche zur Rechnung in die Kosten" & _
            "überwachung gebucht wurden abhängig vom Zahlbetrag angeglichen."
        Me.VorgabeCheckBox6.VorgabeKey = "DebitorZahlungAutomatischInOÜ"
        Me.VorgabeCheckBox6.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Benutzer
        Me.VorgabeCheckBox6.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(358, 18)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(22, 21)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "%"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(326, 19)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(26, 20)
        Me.VorgabeTextBox1.EvrovanDataBoundAutoReplaceBlanks = False
        Me.VorgabeTextBox1.TabIndex = 7
        Me.VorgabeTextBox1.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox1.VorgabeInfoText = "Toleranz beim Suchen nach einem OPBetrag im Suchmakros Fenster."
        Me.VorgabeTextBox1.VorgabeKey = "DebiBetragSucheToleranz"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.Programm
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 20)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(307, 19)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "OPBetrag Suchen Toleranz"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DebiVerwVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(620, 361)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "DebiVerwVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox3 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox4 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkLetzteSuchAuswahl As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox5 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox6 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents chkNetDrke As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbAnsichtOption As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
