<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStandardwerte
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblOrt = New System.Windows.Forms.Label()
        Me.lblPLZ = New System.Windows.Forms.Label()
        Me.txtVorgabeOrt = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.txtVorgabePLZ = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.txtVorgabeLand = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.GroupBoxRegie = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.txtReSkontosatz = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtReSkontoziel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtReZahlungsziel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBoxProjekt = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.txtPrSkontosatz = New Quatero.Controls.EvrovanTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtPrSkontoziel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtPrZahlungsziel = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxRegie.SuspendLayout()
        Me.GroupBoxProjekt.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.lblOrt)
        Me.GroupBox1.Controls.Add(Me.lblPLZ)
        Me.GroupBox1.Controls.Add(Me.txtVorgabeOrt)
        Me.GroupBox1.Controls.Add(Me.txtVorgabePLZ)
        Me.GroupBox1.Controls.Add(Me.txtVorgabeLand)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(500, 57)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Grunddaten"
        Me.GroupBox1.VorgabeDefaultValue = Nothing
        Me.GroupBox1.VorgabeInfoText = Nothing
        Me.GroupBox1.VorgabeKey = Nothing
        Me.GroupBox1.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.GroupBox1.VorgabeSelectedValue = -1
        Me.GroupBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(69, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(33, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Land"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblOrt
        '
        Me.lblOrt.Location = New System.Drawing.Point(270, 23)
        Me.lblOrt.Name = "lblOrt"
        Me.lblOrt.Size = New System.Drawing.Size(27, 13)
        Me.lblOrt.TabIndex = 4
        Me.lblOrt.Text = "Ort"
        Me.lblOrt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblPLZ
        '
        Me.lblPLZ.Location = New System.Drawing.Point(147, 23)
        Me.lblPLZ.Name = "lblPLZ"
        Me.lblPLZ.Size = New System.Drawing.Size(33, 13)
        Me.lblPLZ.TabIndex = 3
        Me.lblPLZ.Text = "PLZ"
        Me.lblPLZ.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtVorgabeOrt
        '
        Me.txtVorgabeOrt.Location = New System.Drawing.Point(303, 20)
        Me.txtVorgabeOrt.MaxLength = 40
        Me.txtVorgabeOrt.Name = "txtVorgabeOrt"
        Me.txtVorgabeOrt.Size = New System.Drawing.Size(100, 20)
        Me.txtVorgabeOrt.EvrovanDataBoundProzentBox = False
        Me.txtVorgabeOrt.EvrovanFormatEnabled = False
        Me.txtVorgabeOrt.EvrovanFormatString = "#,##0.00"
        Me.txtVorgabeOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVorgabeOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgabeOrt.EvrovanOnFocusTextSelected = False
        Me.txtVorgabeOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgabeOrt.EvrovanProzentText = "0,00000"
        Me.txtVorgabeOrt.EvrovanWinContextMenuEnabled = True
        Me.txtVorgabeOrt.TabIndex = 2
        Me.txtVorgabeOrt.VorgabeDefaultValue = Nothing
        Me.txtVorgabeOrt.VorgabeInfoText = Nothing
        Me.txtVorgabeOrt.VorgabeKey = "KundeDefaultOrt"
        Me.txtVorgabeOrt.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtVorgabeOrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtVorgabePLZ
        '
        Me.txtVorgabePLZ.Location = New System.Drawing.Point(186, 20)
        Me.txtVorgabePLZ.MaxLength = 6
        Me.txtVorgabePLZ.Name = "txtVorgabePLZ"
        Me.txtVorgabePLZ.Size = New System.Drawing.Size(74, 20)
        Me.txtVorgabePLZ.EvrovanDataBoundProzentBox = False
        Me.txtVorgabePLZ.EvrovanFormatEnabled = False
        Me.txtVorgabePLZ.EvrovanFormatString = "#,##0.00"
        Me.txtVorgabePLZ.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVorgabePLZ.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgabePLZ.EvrovanOnFocusTextSelected = False
        Me.txtVorgabePLZ.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgabePLZ.EvrovanProzentText = "0,00000"
        Me.txtVorgabePLZ.EvrovanWinContextMenuEnabled = True
        Me.txtVorgabePLZ.TabIndex = 1
        Me.txtVorgabePLZ.VorgabeDefaultValue = Nothing
        Me.txtVorgabePLZ.VorgabeInfoText = Nothing
        Me.txtVorgabePLZ.VorgabeKey = "KundeDefaultPLZ"
        Me.txtVorgabePLZ.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtVorgabePLZ.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtVorgabeLand
        '
        Me.txtVorgabeLand.Location = New System.Drawing.Point(108, 20)
        Me.txtVorgabeLand.MaxLength = 3
        Me.txtVorgabeLand.Name = "txtVorgabeLand"
        Me.txtVorgabeLand.Size = New System.Drawing.Size(33, 20)
        Me.txtVorgabeLand.EvrovanDataBoundProzentBox = False
        Me.txtVorgabeLand.EvrovanFormatEnabled = False
        Me.txtVorgabeLand.EvrovanFormatString = "#,##0.00"
        Me.txtVorgabeLand.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtVorgabeLand.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtVorgabeLand.EvrovanOnFocusTextSelected = False
        Me.txtVorgabeLand.EvrovanProzentAusgabeAktivieren = False
        Me.txtVorgabeLand.EvrovanProzentText = "0,00000"
        Me.txtVorgabeLand.EvrovanWinContextMenuEnabled = True
        Me.txtVorgabeLand.TabIndex = 0
        Me.txtVorgabeLand.VorgabeDefaultValue = Nothing
        Me.txtVorgabeLand.VorgabeInfoText = Nothing
        Me.txtVorgabeLand.VorgabeKey = "KundeDefaultLand"
        Me.txtVorgabeLand.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtVorgabeLand.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBoxRegie
        '
        Me.GroupBoxRegie.Controls.Add(Me.txtReSkontosatz)
        Me.GroupBoxRegie.Controls.Add(Me.Label6)
        Me.GroupBoxRegie.Controls.Add(Me.Label7)
        Me.GroupBoxRegie.Controls.Add(Me.Label4)
        Me.GroupBoxRegie.Controls.Add(Me.Label5)
        Me.GroupBoxRegie.Controls.Add(Me.txtReSkontoziel)
        Me.GroupBoxRegie.Controls.Add(Me.Label3)
        Me.GroupBoxRegie.Controls.Add(Me.Label2)
        Me.GroupBoxRegie.Controls.Add(Me.txtReZahlungsziel)
        Me.GroupBoxRegie.Location = New System.Drawing.Point(12, 75)
        Me.GroupBoxRegie.Name = "GroupBoxRegie"
        Me.GroupBoxRegie.Size = New System.Drawing.Size(500, 108)
        Me.GroupBoxRegie.TabIndex = 1
        Me.GroupBoxRegie.TabStop = False
        Me.GroupBoxRegie.Text = "Regie"
        Me.GroupBoxRegie.VorgabeDefaultValue = Nothing
        Me.GroupBoxRegie.VorgabeInfoText = Nothing
        Me.GroupBoxRegie.VorgabeKey = Nothing
        Me.GroupBoxRegie.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.GroupBoxRegie.VorgabeSelectedValue = -1
        Me.GroupBoxRegie.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtReSkontosatz
        '
        Me.txtReSkontosatz.Location = New System.Drawing.Point(228, 74)
        Me.txtReSkontosatz.Name = "txtReSkontosatz"
        Me.txtReSkontosatz.Size = New System.Drawing.Size(59, 20)
        Me.txtReSkontosatz.EvrovanDataBoundProzentBox = False
        Me.txtReSkontosatz.EvrovanFormatEnabled = True
        Me.txtReSkontosatz.EvrovanFormatString = "#,##0.00"
        Me.txtReSkontosatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtReSkontosatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtReSkontosatz.EvrovanOnFocusTextSelected = False
        Me.txtReSkontosatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtReSkontosatz.EvrovanProzentText = "0,00000"
        Me.txtReSkontosatz.EvrovanWinContextMenuEnabled = True
        Me.txtReSkontosatz.TabIndex = 9
        Me.txtReSkontosatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(290, 74)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "Prozent"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(153, 74)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(66, 13)
        Me.Label7.TabIndex = 7
        Me.Label7.Text = "Skontosatz"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(290, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(49, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Tage"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(157, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Skontoziel"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtReSkontoziel
        '
        Me.txtReSkontoziel.Location = New System.Drawing.Point(228, 45)
        Me.txtReSkontoziel.Name = "txtReSkontoziel"
        Me.txtReSkontoziel.Size = New System.Drawing.Size(59, 20)
        Me.txtReSkontoziel.TabIndex = 3
        Me.txtReSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtReSkontoziel.VorgabeDefaultValue = ""
        Me.txtReSkontoziel.VorgabeInfoText = Nothing
        Me.txtReSkontoziel.VorgabeKey = "REGIE_SkontoZiel"
        Me.txtReSkontoziel.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtReSkontoziel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(290, 22)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(49, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Tage"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(147, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Zahlungsziel"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtReZahlungsziel
        '
        Me.txtReZahlungsziel.Location = New System.Drawing.Point(228, 19)
        Me.txtReZahlungsziel.Name = "txtReZahlungsziel"
        Me.txtReZahlungsziel.Size = New System.Drawing.Size(59, 20)
        Me.txtReZahlungsziel.TabIndex = 0
        Me.txtReZahlungsziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtReZahlungsziel.VorgabeDefaultValue = ""
        Me.txtReZahlungsziel.VorgabeInfoText = Nothing
        Me.txtReZahlungsziel.VorgabeKey = "Regie_ZahlungZiel"
        Me.txtReZahlungsziel.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtReZahlungsziel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'GroupBoxProjekt
        '
        Me.GroupBoxProjekt.Controls.Add(Me.txtPrSkontosatz)
        Me.GroupBoxProjekt.Controls.Add(Me.Label8)
        Me.GroupBoxProjekt.Controls.Add(Me.Label9)
        Me.GroupBoxProjekt.Controls.Add(Me.Label10)
        Me.GroupBoxProjekt.Controls.Add(Me.Label11)
        Me.GroupBoxProjekt.Controls.Add(Me.txtPrSkontoziel)
        Me.GroupBoxProjekt.Controls.Add(Me.Label12)
        Me.GroupBoxProjekt.Controls.Add(Me.Label13)
        Me.GroupBoxProjekt.Controls.Add(Me.txtPrZahlungsziel)
        Me.GroupBoxProjekt.Location = New System.Drawing.Point(12, 189)
        Me.GroupBoxProjekt.Name = "GroupBoxProjekt"
        Me.GroupBoxProjekt.Size = New System.Drawing.Size(500, 100)
        Me.GroupBoxProjekt.TabIndex = 2
        Me.GroupBoxProjekt.TabStop = False
        Me.GroupBoxProjekt.Text = "Projekt"
        Me.GroupBoxProjekt.VorgabeDefaultValue = Nothing
        Me.GroupBoxProjekt.VorgabeInfoText = Nothing
        Me.GroupBoxProjekt.VorgabeKey = Nothing
        Me.GroupBoxProjekt.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.GroupBoxProjekt.VorgabeSelectedValue = -1
        Me.GroupBoxProjekt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtPrSkontosatz
        '
        Me.txtPrSkontosatz.Location = New System.Drawing.Point(228, 71)
        Me.txtPrSkontosatz.Name = "txtPrSkontosatz"
        Me.txtPrSkontosatz.Size = New System.Drawing.Size(59, 20)
        Me.txtPrSkontosatz.EvrovanDataBoundProzentBox = False
        Me.txtPrSkontosatz.EvrovanFormatEnabled = True
        Me.txtPrSkontosatz.EvrovanFormatString = "#,##0.00"
        Me.txtPrSkontosatz.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtPrSkontosatz.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPrSkontosatz.EvrovanOnFocusTextSelected = False
        Me.txtPrSkontosatz.EvrovanProzentAusgabeAktivieren = False
        Me.txtPrSkontosatz.EvrovanProzentText = "0,00000"
        Me.txtPrSkontosatz.EvrovanWinContextMenuEnabled = True
        Me.txtPrSkontosatz.TabIndex = 10
        Me.txtPrSkontosatz.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(290, 74)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(60, 13)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Prozent"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(153, 74)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Skontosatz"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(290, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(49, 13)
        Me.Label10.TabIndex = 14
        Me.Label10.Text = "Tage"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(157, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(62, 13)
        Me.Label11.TabIndex = 13
        Me.Label11.Text = "Skontoziel"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPrSkontoziel
        '
        Me.txtPrSkontoziel.Location = New System.Drawing.Point(228, 45)
        Me.txtPrSkontoziel.Name = "txtPrSkontoziel"
        Me.txtPrSkontoziel.Size = New System.Drawing.Size(59, 20)
        Me.txtPrSkontoziel.TabIndex = 12
        Me.txtPrSkontoziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrSkontoziel.VorgabeDefaultValue = ""
        Me.txtPrSkontoziel.VorgabeInfoText = Nothing
        Me.txtPrSkontoziel.VorgabeKey = "AUFTR_SkontoZiel"
        Me.txtPrSkontoziel.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtPrSkontoziel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(290, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 11
        Me.Label12.Text = "Tage"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(147, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(72, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "Zahlungsziel"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtPrZahlungsziel
        '
        Me.txtPrZahlungsziel.Location = New System.Drawing.Point(228, 19)
        Me.txtPrZahlungsziel.Name = "txtPrZahlungsziel"
        Me.txtPrZahlungsziel.Size = New System.Drawing.Size(59, 20)
        Me.txtPrZahlungsziel.TabIndex = 9
        Me.txtPrZahlungsziel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPrZahlungsziel.VorgabeDefaultValue = ""
        Me.txtPrZahlungsziel.VorgabeInfoText = Nothing
        Me.txtPrZahlungsziel.VorgabeKey = "Auftr_ZahlungZiel"
        Me.txtPrZahlungsziel.VorgabeRegistrySection = CType(0, Quatero.Basis.Registry.RegistrySection)
        Me.txtPrZahlungsziel.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'AdrStandardwerte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(520, 296)
        Me.Controls.Add(Me.GroupBoxProjekt)
        Me.Controls.Add(Me.GroupBoxRegie)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "AdrStandardwerte"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxRegie.ResumeLayout(False)
        Me.GroupBoxRegie.PerformLayout()
        Me.GroupBoxProjekt.ResumeLayout(False)
        Me.GroupBoxProjekt.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents txtVorgabeOrt As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents txtVorgabePLZ As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents txtVorgabeLand As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents lblOrt As System.Windows.Forms.Label
    Friend WithEvents lblPLZ As System.Windows.Forms.Label
    Friend WithEvents GroupBoxRegie As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtReSkontoziel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtReZahlungsziel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents GroupBoxProjekt As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPrSkontoziel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtPrZahlungsziel As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtReSkontosatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPrSkontosatz As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
