<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmEinheitenumrechner
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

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

    ' One tab page per quantity, one row (unit, input field) per field of it.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        Seite(Me.TabPage1, Me.Label81, "Länge")
        Zeile(Me.TabPage1, Me.Label1, Me.TextBox1, NameOf(TextBox1), "Millimeter (mm)")
        Zeile(Me.TabPage1, Me.Label2, Me.TextBox2, NameOf(TextBox2), "Zentimeter (cm)")
        Zeile(Me.TabPage1, Me.Label3, Me.TextBox3, NameOf(TextBox3), "Meter (m)")
        Zeile(Me.TabPage1, Me.Label4, Me.TextBox4, NameOf(TextBox4), "Kilometer (km)")
        Zeile(Me.TabPage1, Me.Label5, Me.TextBox5, NameOf(TextBox5), "Zoll (in)")
        Zeile(Me.TabPage1, Me.Label6, Me.TextBox6, NameOf(TextBox6), "Fuß (ft)")
        Zeile(Me.TabPage1, Me.Label7, Me.TextBox7, NameOf(TextBox7), "Yard (yd)")
        Zeile(Me.TabPage1, Me.Label8, Me.TextBox8, NameOf(TextBox8), "Landmeile (mi)")
        Seite(Me.TabPage2, Me.Label82, "Fläche")
        Zeile(Me.TabPage2, Me.Label9, Me.fläche1, NameOf(fläche1), "Quadratzentimeter (cm²)")
        Zeile(Me.TabPage2, Me.Label10, Me.fläche2, NameOf(fläche2), "Quadratmeter (m²)")
        Zeile(Me.TabPage2, Me.Label11, Me.fläche3, NameOf(fläche3), "Quadratkilometer (km²)")
        Zeile(Me.TabPage2, Me.Label12, Me.fläche4, NameOf(fläche4), "Hektar (ha)")
        Zeile(Me.TabPage2, Me.Label13, Me.fläche5, NameOf(fläche5), "Ar (a)")
        Seite(Me.TabPage3, Me.Label83, "Volumen")
        Zeile(Me.TabPage3, Me.Label14, Me.volumen1, NameOf(volumen1), "Kubikmeter")
        Zeile(Me.TabPage3, Me.Label15, Me.volumen2, NameOf(volumen2), "Kubikzentimeter")
        Zeile(Me.TabPage3, Me.Label16, Me.volumen3, NameOf(volumen3), "Kubikmillimeter")
        Zeile(Me.TabPage3, Me.Label17, Me.volumen4, NameOf(volumen4), "Liter")
        Zeile(Me.TabPage3, Me.Label18, Me.volumen5, NameOf(volumen5), "Kubikzoll")
        Zeile(Me.TabPage3, Me.Label19, Me.volumen6, NameOf(volumen6), "Kubikfuß")
        Zeile(Me.TabPage3, Me.Label20, Me.volumen7, NameOf(volumen7), "US Tonnen")
        Zeile(Me.TabPage3, Me.Label21, Me.volumen8, NameOf(volumen8), "US Warentonnen")
        Seite(Me.TabPage4, Me.Label84, "Masse")
        Zeile(Me.TabPage4, Me.Label22, Me.masse1, NameOf(masse1), "Gramm (g)")
        Zeile(Me.TabPage4, Me.Label23, Me.masse2, NameOf(masse2), "Kilogramm (kg)")
        Zeile(Me.TabPage4, Me.Label24, Me.masse3, NameOf(masse3), "Tonne (t)")
        Zeile(Me.TabPage4, Me.Label25, Me.masse4, NameOf(masse4), "Grain")
        Zeile(Me.TabPage4, Me.Label26, Me.masse5, NameOf(masse5), "Unze (oz)")
        Zeile(Me.TabPage4, Me.Label27, Me.masse6, NameOf(masse6), "Pfund (lb)")
        Zeile(Me.TabPage4, Me.Label28, Me.masse7, NameOf(masse7), "Short tons")
        Seite(Me.TabPage5, Me.Label85, "Zeit")
        Zeile(Me.TabPage5, Me.Label29, Me.zeit1, NameOf(zeit1), "Sekunden")
        Zeile(Me.TabPage5, Me.Label30, Me.zeit2, NameOf(zeit2), "Minuten")
        Zeile(Me.TabPage5, Me.Label31, Me.zeit3, NameOf(zeit3), "Stunden")
        Zeile(Me.TabPage5, Me.Label32, Me.zeit4, NameOf(zeit4), "Tage")
        Zeile(Me.TabPage5, Me.Label33, Me.zeit5, NameOf(zeit5), "Wochen")
        Seite(Me.TabPage6, Me.Label86, "Geschwindigkeit")
        Zeile(Me.TabPage6, Me.Label34, Me.geschwind1, NameOf(geschwind1), "Meter / Sekunde")
        Zeile(Me.TabPage6, Me.Label35, Me.geschwind2, NameOf(geschwind2), "Meter / Minute")
        Zeile(Me.TabPage6, Me.Label36, Me.geschwind3, NameOf(geschwind3), "Kilometer / Stunde")
        Zeile(Me.TabPage6, Me.Label37, Me.geschwind4, NameOf(geschwind4), "Fuß / Sekunde")
        Zeile(Me.TabPage6, Me.Label38, Me.geschwind5, NameOf(geschwind5), "Fuß / Minute")
        Zeile(Me.TabPage6, Me.Label39, Me.geschwind6, NameOf(geschwind6), "Meilen / Stunde (mph)")
        Zeile(Me.TabPage6, Me.Label40, Me.geschwind7, NameOf(geschwind7), "Knoten")
        Seite(Me.TabPage7, Me.Label87, "Kraft")
        Zeile(Me.TabPage7, Me.Label41, Me.kraft1, NameOf(kraft1), "Newton (N)")
        Zeile(Me.TabPage7, Me.Label42, Me.kraft2, NameOf(kraft2), "Kilonewton (kN)")
        Zeile(Me.TabPage7, Me.Label43, Me.kraft3, NameOf(kraft3), "Kilopond (kp)")
        Zeile(Me.TabPage7, Me.Label44, Me.kraft4, NameOf(kraft4), "Grain-Force")
        Zeile(Me.TabPage7, Me.Label45, Me.kraft5, NameOf(kraft5), "Pounds-Force (lbf)")
        Zeile(Me.TabPage7, Me.Label46, Me.kraft6, NameOf(kraft6), "Ounces-Force")
        Seite(Me.TabPage8, Me.Label88, "Druck")
        Zeile(Me.TabPage8, Me.Label47, Me.druck1, NameOf(druck1), "bar")
        Zeile(Me.TabPage8, Me.Label48, Me.druck2, NameOf(druck2), "Pascal (× 10²)")
        Zeile(Me.TabPage8, Me.Label49, Me.druck3, NameOf(druck3), "Megapascal (MPa)")
        Zeile(Me.TabPage8, Me.Label50, Me.druck4, NameOf(druck4), "Meter Wassersäule")
        Zeile(Me.TabPage8, Me.Label51, Me.druck5, NameOf(druck5), "Millimeter Wassersäule")
        Zeile(Me.TabPage8, Me.Label52, Me.druck6, NameOf(druck6), "Kilopascal (kPa)")
        Zeile(Me.TabPage8, Me.Label53, Me.druck7, NameOf(druck7), "psi")
        Zeile(Me.TabPage8, Me.Label54, Me.druck8, NameOf(druck8), "at")
        Zeile(Me.TabPage8, Me.Label55, Me.druck9, NameOf(druck9), "kp/cm²")
        Zeile(Me.TabPage8, Me.Label56, Me.druck10, NameOf(druck10), "Atmosphäre (physikalisch)")
        Zeile(Me.TabPage8, Me.Label57, Me.druck11, NameOf(druck11), "atm")
        Seite(Me.TabPage9, Me.Label89, "Energie")
        Zeile(Me.TabPage9, Me.Label58, Me.energie1, NameOf(energie1), "Joule (J)")
        Zeile(Me.TabPage9, Me.Label59, Me.energie2, NameOf(energie2), "Kilowattsekunde")
        Zeile(Me.TabPage9, Me.Label60, Me.energie3, NameOf(energie3), "Newtonmeter (Nm)")
        Zeile(Me.TabPage9, Me.Label61, Me.energie4, NameOf(energie4), "Kilopondmeter (kpm)")
        Zeile(Me.TabPage9, Me.Label62, Me.energie5, NameOf(energie5), "Wattsekunde (Ws)")
        Zeile(Me.TabPage9, Me.Label63, Me.energie6, NameOf(energie6), "Kilowattstunde (kWh)")
        Zeile(Me.TabPage9, Me.Label64, Me.energie7, NameOf(energie7), "Kalorie (cal)")
        Zeile(Me.TabPage9, Me.Label65, Me.energie8, NameOf(energie8), "Kilokalorie (kcal)")
        Zeile(Me.TabPage9, Me.Label66, Me.energie9, NameOf(energie9), "Tonne SKE")
        Zeile(Me.TabPage9, Me.Label67, Me.energie10, NameOf(energie10), "PS-Stunde")
        Seite(Me.TabPage10, Me.Label90, "Leistung")
        Zeile(Me.TabPage10, Me.Label68, Me.leistung1, NameOf(leistung1), "Watt (W)")
        Zeile(Me.TabPage10, Me.Label69, Me.leistung2, NameOf(leistung2), "Kilowatt (kW)")
        Zeile(Me.TabPage10, Me.Label70, Me.leistung3, NameOf(leistung3), "Joule / Sekunde")
        Zeile(Me.TabPage10, Me.Label71, Me.leistung4, NameOf(leistung4), "Kilopondmeter / Sekunde")
        Zeile(Me.TabPage10, Me.Label72, Me.leistung5, NameOf(leistung5), "PS (metrisch)")
        Zeile(Me.TabPage10, Me.Label73, Me.leistung6, NameOf(leistung6), "Kilokalorie / Stunde")
        Zeile(Me.TabPage10, Me.Label74, Me.leistung7, NameOf(leistung7), "Kilokalorie / Sekunde")
        Zeile(Me.TabPage10, Me.Label75, Me.leistung8, NameOf(leistung8), "BTU / Stunde")
        Zeile(Me.TabPage10, Me.Label76, Me.leistung9, NameOf(leistung9), "BTU / Minute")
        Zeile(Me.TabPage10, Me.Label77, Me.leistung11, NameOf(leistung11), "HP")
        Seite(Me.TabPage11, Me.Label91, "Temperatur")
        Zeile(Me.TabPage11, Me.Label78, Me.temp1, NameOf(temp1), "Celsius (°C)")
        Zeile(Me.TabPage11, Me.Label79, Me.temp2, NameOf(temp2), "Kelvin (K)")
        Zeile(Me.TabPage11, Me.Label80, Me.temp3, NameOf(temp3), "Fahrenheit (°F)")
        '
        'TabControl1
        '
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        '
        'frmEinheitenumrechner
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(400, 370)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "frmEinheitenumrechner"
        Me.Text = "Quatero - Einheitenumrechner"
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private Sub Seite(ByRef Reiter As System.Windows.Forms.TabPage, ByRef Hinweis As System.Windows.Forms.Label, ByVal Titel As String)
        Reiter = New System.Windows.Forms.TabPage(Titel)
        Hinweis = New System.Windows.Forms.Label
        Hinweis.AutoSize = True
        Hinweis.Location = New System.Drawing.Point(12, 12)
        Hinweis.Text = "Wert eingeben und das Feld verlassen:"
        Reiter.Controls.Add(Hinweis)
        Me.TabControl1.TabPages.Add(Reiter)
    End Sub

    Private Sub Zeile(ByVal Seite As System.Windows.Forms.TabPage, ByRef Einheit As System.Windows.Forms.Label, ByRef Feld As System.Windows.Forms.TextBox, ByVal Name As String, ByVal Text As String)
        Dim Nr As Integer = (Seite.Controls.Count - 1) \ 2
        Einheit = New System.Windows.Forms.Label
        Einheit.Location = New System.Drawing.Point(12, 41 + Nr * 26)
        Einheit.Size = New System.Drawing.Size(200, 20)
        Einheit.Text = Text
        Feld = New System.Windows.Forms.TextBox
        Feld.Name = Name
        Feld.Location = New System.Drawing.Point(220, 38 + Nr * 26)
        Feld.Size = New System.Drawing.Size(150, 20)
        Feld.TabIndex = Nr
        Feld.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Seite.Controls.Add(Einheit)
        Seite.Controls.Add(Feld)
    End Sub

    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents volumen7 As System.Windows.Forms.TextBox
    Friend WithEvents volumen8 As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents druck7 As System.Windows.Forms.TextBox
    Friend WithEvents volumen6 As System.Windows.Forms.TextBox
    Friend WithEvents druck8 As System.Windows.Forms.TextBox
    Friend WithEvents druck6 As System.Windows.Forms.TextBox
    Friend WithEvents volumen5 As System.Windows.Forms.TextBox
    Friend WithEvents druck9 As System.Windows.Forms.TextBox
    Friend WithEvents volumen2 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents volumen4 As System.Windows.Forms.TextBox
    Friend WithEvents druck5 As System.Windows.Forms.TextBox
    Friend WithEvents volumen3 As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents druck3 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents druck4 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents druck11 As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents zeit4 As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents volumen1 As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents druck10 As System.Windows.Forms.TextBox
    Friend WithEvents druck2 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage8 As System.Windows.Forms.TabPage
    Friend WithEvents druck1 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents energie9 As System.Windows.Forms.TextBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents Label86 As System.Windows.Forms.Label
    Friend WithEvents energie10 As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents Label81 As System.Windows.Forms.Label
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents temp3 As System.Windows.Forms.TextBox
    Friend WithEvents temp2 As System.Windows.Forms.TextBox
    Friend WithEvents energie7 As System.Windows.Forms.TextBox
    Friend WithEvents energie8 As System.Windows.Forms.TextBox
    Friend WithEvents energie6 As System.Windows.Forms.TextBox
    Friend WithEvents energie5 As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents Label91 As System.Windows.Forms.Label
    Friend WithEvents energie3 As System.Windows.Forms.TextBox
    Friend WithEvents energie4 As System.Windows.Forms.TextBox
    Friend WithEvents energie2 As System.Windows.Forms.TextBox
    Friend WithEvents energie1 As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents masse7 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage11 As System.Windows.Forms.TabPage
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents masse6 As System.Windows.Forms.TextBox
    Friend WithEvents masse5 As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    Friend WithEvents TabPage9 As System.Windows.Forms.TabPage
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents masse3 As System.Windows.Forms.TextBox
    Friend WithEvents masse4 As System.Windows.Forms.TextBox
    Friend WithEvents masse2 As System.Windows.Forms.TextBox
    Friend WithEvents masse1 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TabPage10 As System.Windows.Forms.TabPage
    Friend WithEvents temp1 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TabPage7 As System.Windows.Forms.TabPage
    Friend WithEvents zeit1 As System.Windows.Forms.TextBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents leistung11 As System.Windows.Forms.TextBox
    Friend WithEvents leistung9 As System.Windows.Forms.TextBox
    Friend WithEvents leistung8 As System.Windows.Forms.TextBox
    Friend WithEvents leistung7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents leistung4 As System.Windows.Forms.TextBox
    Friend WithEvents leistung5 As System.Windows.Forms.TextBox
    Friend WithEvents leistung6 As System.Windows.Forms.TextBox
    Friend WithEvents leistung3 As System.Windows.Forms.TextBox
    Friend WithEvents leistung2 As System.Windows.Forms.TextBox
    Friend WithEvents leistung1 As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents kraft4 As System.Windows.Forms.TextBox
    Friend WithEvents kraft5 As System.Windows.Forms.TextBox
    Friend WithEvents kraft6 As System.Windows.Forms.TextBox
    Friend WithEvents kraft3 As System.Windows.Forms.TextBox
    Friend WithEvents kraft2 As System.Windows.Forms.TextBox
    Friend WithEvents kraft1 As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents fläche4 As System.Windows.Forms.TextBox
    Friend WithEvents fläche5 As System.Windows.Forms.TextBox
    Friend WithEvents fläche3 As System.Windows.Forms.TextBox
    Friend WithEvents fläche2 As System.Windows.Forms.TextBox
    Friend WithEvents fläche1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents geschwind7 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents geschwind4 As System.Windows.Forms.TextBox
    Friend WithEvents geschwind5 As System.Windows.Forms.TextBox
    Friend WithEvents geschwind6 As System.Windows.Forms.TextBox
    Friend WithEvents geschwind3 As System.Windows.Forms.TextBox
    Friend WithEvents geschwind2 As System.Windows.Forms.TextBox
    Friend WithEvents geschwind1 As System.Windows.Forms.TextBox
    Friend WithEvents TabPage6 As System.Windows.Forms.TabPage
    Friend WithEvents zeit5 As System.Windows.Forms.TextBox
    Friend WithEvents zeit3 As System.Windows.Forms.TextBox
    Friend WithEvents zeit2 As System.Windows.Forms.TextBox
End Class
