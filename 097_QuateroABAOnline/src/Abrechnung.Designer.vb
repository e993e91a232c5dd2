<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Abrechnung
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.tbxAusgegführteArbeiten = New Quatero.Controls.EvrovanTextBox()
        Me.lblAbrechnung = New Quatero.Controls.evrovanLabel()
        Me.tbxMaterial = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.tbxLohn = New Quatero.Controls.EvrovanTextBox()
        Me.tbxNettoSumme = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.tbxMwst = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.tbxRgBetrag = New Quatero.Controls.EvrovanTextBox()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.btnABA_Drucken = New Quatero.Controls.EvrovanButton()
        Me.btnRechnungDruck = New Quatero.Controls.EvrovanButton()
        Me.btnZurVerrechnungFrei = New Quatero.Controls.EvrovanButton()
        Me.EvrovanButton4 = New Quatero.Controls.EvrovanButton()
        Me.picUnterschrift = New System.Windows.Forms.PictureBox()
        Me.grpSummen = New System.Windows.Forms.GroupBox()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.tbxStunden = New Quatero.Controls.EvrovanTextBox()
        Me.tbxZuAbschläge = New Quatero.Controls.EvrovanTextBox()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.ShapeContainer2 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.grpUnterschrift = New System.Windows.Forms.GroupBox()
        CType(Me.picUnterschrift, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpSummen.SuspendLayout()
        Me.grpUnterschrift.SuspendLayout()
        Me.SuspendLayout()
        '
        'tbxAusgegführteArbeiten
        '
        Me.tbxAusgegführteArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
        Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAusgegführteArbeiten.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAusgegführteArbeiten.Location = New System.Drawing.Point(26, 71)
        Me.tbxAusgegführteArbeiten.Multiline = True
        Me.tbxAusgegführteArbeiten.Name = "tbxAusgegführteArbeiten"
        Me.tbxAusgegführteArbeiten.Size = New System.Drawing.Size(751, 133)
        Me.tbxAusgegführteArbeiten.EvrovanDataBoundProzentBox = False
        Me.tbxAusgegführteArbeiten.EvrovanFormatEnabled = False
        Me.tbxAusgegführteArbeiten.EvrovanFormatString = "#,##0.00"
        Me.tbxAusgegführteArbeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxAusgegführteArbeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAusgegführteArbeiten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAusgegführteArbeiten.EvrovanProzentText = "0,00000"
        Me.tbxAusgegführteArbeiten.TabIndex = 11
        '
        'lblAbrechnung
        '
        Me.lblAbrechnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAbrechnung.Location = New System.Drawing.Point(311, 9)
        Me.lblAbrechnung.Name = "lblAbrechnung"
        Me.lblAbrechnung.Size = New System.Drawing.Size(98, 30)
        Me.lblAbrechnung.EvrovanWährungAnzeigen = False
        Me.lblAbrechnung.TabIndex = 12
        Me.lblAbrechnung.Text = "Abrechnung"
        Me.lblAbrechnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxMaterial
        '
        Me.tbxMaterial.Enabled = False
        Me.tbxMaterial.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxMaterial.Location = New System.Drawing.Point(191, 23)
        Me.tbxMaterial.Name = "tbxMaterial"
        Me.tbxMaterial.Size = New System.Drawing.Size(100, 23)
        Me.tbxMaterial.EvrovanDataBoundProzentBox = False
        Me.tbxMaterial.EvrovanFormatEnabled = True
        Me.tbxMaterial.EvrovanFormatString = "#,##0.00"
        Me.tbxMaterial.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMaterial.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMaterial.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMaterial.EvrovanProzentText = "0,00000"
        Me.tbxMaterial.TabIndex = 13
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(23, 42)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(152, 26)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 14
        Me.EvrovanLabel1.Text = "Ausgeführte Arbeiten"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel2.Location = New System.Drawing.Point(37, 20)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel2.Size = New System.Drawing.Size(148, 26)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 15
        Me.EvrovanLabel2.Text = "Material"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel3.Location = New System.Drawing.Point(22, 47)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel3.Size = New System.Drawing.Size(88, 26)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 17
        Me.EvrovanLabel3.Text = "Arbeitszeit"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxLohn
        '
        Me.tbxLohn.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxLohn.Location = New System.Drawing.Point(191, 51)
        Me.tbxLohn.Name = "tbxLohn"
        Me.tbxLohn.Size = New System.Drawing.Size(100, 23)
        Me.tbxLohn.EvrovanDataBoundProzentBox = False
        Me.tbxLohn.EvrovanFormatEnabled = True
        Me.tbxLohn.EvrovanFormatString = "#,##0.00"
        Me.tbxLohn.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxLohn.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxLohn.EvrovanProzentAusgabeAktivieren = False
        Me.tbxLohn.EvrovanProzentText = "0,00000"
        Me.tbxLohn.TabIndex = 16
        '
        'tbxNettoSumme
        '
        Me.tbxNettoSumme.Enabled = False
        Me.tbxNettoSumme.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxNettoSumme.Location = New System.Drawing.Point(191, 112)
        Me.tbxNettoSumme.Name = "tbxNettoSumme"
        Me.tbxNettoSumme.Size = New System.Drawing.Size(100, 23)
        Me.tbxNettoSumme.EvrovanDataBoundProzentBox = False
        Me.tbxNettoSumme.EvrovanFormatEnabled = True
        Me.tbxNettoSumme.EvrovanFormatString = "#,##0.00"
        Me.tbxNettoSumme.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxNettoSumme.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxNettoSumme.EvrovanProzentAusgabeAktivieren = False
        Me.tbxNettoSumme.EvrovanProzentText = "0,00000"
        Me.tbxNettoSumme.TabIndex = 18
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel4.Location = New System.Drawing.Point(37, 113)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel4.Size = New System.Drawing.Size(148, 26)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 19
        Me.EvrovanLabel4.Text = "Netto Summe"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel5.Location = New System.Drawing.Point(37, 142)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel5.Size = New System.Drawing.Size(148, 26)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 21
        Me.EvrovanLabel5.Text = "Mehrwertsteuer +"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxMwst
        '
        Me.tbxMwst.Enabled = False
        Me.tbxMwst.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxMwst.Location = New System.Drawing.Point(191, 141)
        Me.tbxMwst.Name = "tbxMwst"
        Me.tbxMwst.Size = New System.Drawing.Size(100, 23)
        Me.tbxMwst.EvrovanDataBoundProzentBox = False
        Me.tbxMwst.EvrovanFormatEnabled = True
        Me.tbxMwst.EvrovanFormatString = "#,##0.00"
        Me.tbxMwst.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxMwst.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxMwst.EvrovanProzentAusgabeAktivieren = False
        Me.tbxMwst.EvrovanProzentText = "0,00000"
        Me.tbxMwst.TabIndex = 20
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel6.Location = New System.Drawing.Point(37, 182)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel6.Size = New System.Drawing.Size(148, 26)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 23
        Me.EvrovanLabel6.Text = "Rechnungsbetrag"
        Me.EvrovanLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxRgBetrag
        '
        Me.tbxRgBetrag.Enabled = False
        Me.tbxRgBetrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxRgBetrag.Location = New System.Drawing.Point(191, 181)
        Me.tbxRgBetrag.Name = "tbxRgBetrag"
        Me.tbxRgBetrag.Size = New System.Drawing.Size(100, 22)
        Me.tbxRgBetrag.EvrovanDataBoundProzentBox = False
        Me.tbxRgBetrag.EvrovanFormatEnabled = True
        Me.tbxRgBetrag.EvrovanFormatString = "#,##0.00"
        Me.tbxRgBetrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxRgBetrag.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxRgBetrag.EvrovanProzentAusgabeAktivieren = False
        Me.tbxRgBetrag.EvrovanProzentText = "0,00000"
        Me.tbxRgBetrag.TabIndex = 22
        '
        'LineShape1
        '
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 7
        Me.LineShape1.X2 = 287
        Me.LineShape1.Y1 = 89
        Me.LineShape1.Y2 = 89
        '
        'LineShape2
        '
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 8
        Me.LineShape2.X2 = 288
        Me.LineShape2.Y1 = 153
        Me.LineShape2.Y2 = 153
        '
        'btnABA_Drucken
        '
        Me.btnABA_Drucken.Location = New System.Drawing.Point(527, 471)
        Me.btnABA_Drucken.Name = "btnABA_Drucken"
        Me.btnABA_Drucken.Size = New System.Drawing.Size(122, 46)
        Me.btnABA_Drucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnABA_Drucken.EvrovanClickOnEnter = False
        Me.btnABA_Drucken.EvrovanImageKey = ""
        Me.btnABA_Drucken.TabIndex = 26
        Me.btnABA_Drucken.Text = "Arbeitsauftrag drucken"
        Me.btnABA_Drucken.UseVisualStyleBackColor = True
        '
        'btnRechnungDruck
        '
        Me.btnRechnungDruck.Location = New System.Drawing.Point(655, 471)
        Me.btnRechnungDruck.Name = "btnRechnungDruck"
        Me.btnRechnungDruck.Size = New System.Drawing.Size(122, 46)
        Me.btnRechnungDruck.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnRechnungDruck.EvrovanClickOnEnter = False
        Me.btnRechnungDruck.EvrovanImageKey = ""
        Me.btnRechnungDruck.TabIndex = 27
        Me.btnRechnungDruck.Text = "Rechnung drucken"
        Me.btnRechnungDruck.UseVisualStyleBackColor = True
        '
        'btnZurVerrechnungFrei
        '
        Me.btnZurVerrechnungFrei.Location = New System.Drawing.Point(29, 471)
        Me.btnZurVerrechnungFrei.Name = "btnZurVerrechnungFrei"
        Me.btnZurVerrechnungFrei.Size = New System.Drawing.Size(122, 46)
        Me.btnZurVerrechnungFrei.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnZurVerrechnungFrei.EvrovanClickOnEnter = False
        Me.btnZurVerrechnungFrei.EvrovanImageKey = ""
        Me.btnZurVerrechnungFrei.TabIndex = 28
        Me.btnZurVerrechnungFrei.Text = "zur Verrechnung freigeben"
        Me.btnZurVerrechnungFrei.UseVisualStyleBackColor = True
        '
        'EvrovanButton4
        '
        Me.EvrovanButton4.Location = New System.Drawing.Point(181, 471)
        Me.EvrovanButton4.Name = "EvrovanButton4"
        Me.EvrovanButton4.Size = New System.Drawing.Size(122, 46)
        Me.EvrovanButton4.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.EvrovanButton4.EvrovanClickOnEnter = False
        Me.EvrovanButton4.EvrovanImageKey = ""
        Me.EvrovanButton4.TabIndex = 29
        Me.EvrovanButton4.Text = "Lastschrift erzeugen"
        Me.EvrovanButton4.UseVisualStyleBackColor = True
        '
        'picUnterschrift
        '
        Me.picUnterschrift.Location = New System.Drawing.Point(6, 19)
        Me.picUnterschrift.Name = "picUnterschrift"
        Me.picUnterschrift.Size = New System.Drawing.Size(436, 182)
        Me.picUnterschrift.TabIndex = 30
        Me.picUnterschrift.TabStop = False
        '
        'grpSummen
        '
        Me.grpSummen.Controls.Add(Me.EvrovanLabel8)
        Me.grpSummen.Controls.Add(Me.tbxStunden)
        Me.grpSummen.Controls.Add(Me.tbxZuAbschläge)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel7)
        Me.grpSummen.Controls.Add(Me.tbxMaterial)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel2)
        Me.grpSummen.Controls.Add(Me.tbxLohn)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel3)
        Me.grpSummen.Controls.Add(Me.tbxNettoSumme)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel4)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel6)
        Me.grpSummen.Controls.Add(Me.tbxMwst)
        Me.grpSummen.Controls.Add(Me.tbxRgBetrag)
        Me.grpSummen.Controls.Add(Me.EvrovanLabel5)
        Me.grpSummen.Controls.Add(Me.ShapeContainer2)
        Me.grpSummen.Location = New System.Drawing.Point(26, 210)
        Me.grpSummen.Name = "grpSummen"
        Me.grpSummen.Size = New System.Drawing.Size(297, 216)
        Me.grpSummen.TabIndex = 31
        Me.grpSummen.TabStop = False
        Me.grpSummen.Text = "Summen"
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel8.Location = New System.Drawing.Point(169, 47)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(16, 26)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 28
        Me.EvrovanLabel8.Text = "h"
        Me.EvrovanLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbxStunden
        '
        Me.tbxStunden.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxStunden.Location = New System.Drawing.Point(116, 51)
        Me.tbxStunden.Name = "tbxStunden"
        Me.tbxStunden.Size = New System.Drawing.Size(53, 23)
        Me.tbxStunden.EvrovanDataBoundProzentBox = False
        Me.tbxStunden.EvrovanFormatEnabled = True
        Me.tbxStunden.EvrovanFormatString = "#,##0.00"
        Me.tbxStunden.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxStunden.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxStunden.EvrovanProzentAusgabeAktivieren = False
        Me.tbxStunden.EvrovanProzentText = "0,00000"
        Me.tbxStunden.TabIndex = 27
        '
        'tbxZuAbschläge
        '
        Me.tbxZuAbschläge.Enabled = False
        Me.tbxZuAbschläge.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.tbxZuAbschläge.Location = New System.Drawing.Point(191, 78)
        Me.tbxZuAbschläge.Name = "tbxZuAbschläge"
        Me.tbxZuAbschläge.Size = New System.Drawing.Size(100, 23)
        Me.tbxZuAbschläge.EvrovanDataBoundProzentBox = False
        Me.tbxZuAbschläge.EvrovanFormatEnabled = True
        Me.tbxZuAbschläge.EvrovanFormatString = "#,##0.00"
        Me.tbxZuAbschläge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.tbxZuAbschläge.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxZuAbschläge.EvrovanProzentAusgabeAktivieren = False
        Me.tbxZuAbschläge.EvrovanProzentText = "0,00000"
        Me.tbxZuAbschläge.TabIndex = 25
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.EvrovanLabel7.Location = New System.Drawing.Point(6, 75)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel7.Size = New System.Drawing.Size(179, 26)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 26
        Me.EvrovanLabel7.Text = "Zu-/ Abschläge / sonstiges"
        Me.EvrovanLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer2.Size = New System.Drawing.Size(291, 197)
        Me.ShapeContainer2.TabIndex = 24
        Me.ShapeContainer2.TabStop = False
        '
        'grpUnterschrift
        '
        Me.grpUnterschrift.Controls.Add(Me.picUnterschrift)
        Me.grpUnterschrift.Location = New System.Drawing.Point(329, 213)
        Me.grpUnterschrift.Name = "grpUnterschrift"
        Me.grpUnterschrift.Size = New System.Drawing.Size(448, 213)
        Me.grpUnterschrift.TabIndex = 32
        Me.grpUnterschrift.TabStop = False
        Me.grpUnterschrift.Text = "Unterschrift"
        '
        'Abrechnung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(800, 529)
        Me.Controls.Add(Me.grpUnterschrift)
        Me.Controls.Add(Me.grpSummen)
        Me.Controls.Add(Me.EvrovanButton4)
        Me.Controls.Add(Me.btnZurVerrechnungFrei)
        Me.Controls.Add(Me.btnRechnungDruck)
        Me.Controls.Add(Me.btnABA_Drucken)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.lblAbrechnung)
        Me.Controls.Add(Me.tbxAusgegführteArbeiten)
        Me.Name = "Abrechnung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -58
        CType(Me.picUnterschrift, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpSummen.ResumeLayout(False)
        Me.grpSummen.PerformLayout()
        Me.grpUnterschrift.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tbxAusgegführteArbeiten As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblAbrechnung As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxMaterial As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxLohn As Quatero.Controls.EvrovanTextBox
    Friend WithEvents tbxNettoSumme As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxMwst As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel6 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxRgBetrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents btnABA_Drucken As Quatero.Controls.EvrovanButton
    Friend WithEvents btnRechnungDruck As Quatero.Controls.EvrovanButton
    Friend WithEvents btnZurVerrechnungFrei As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanButton4 As Quatero.Controls.EvrovanButton
    Friend WithEvents picUnterschrift As System.Windows.Forms.PictureBox
    Friend WithEvents grpSummen As System.Windows.Forms.GroupBox
    Friend WithEvents ShapeContainer2 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents grpUnterschrift As System.Windows.Forms.GroupBox
    Friend WithEvents tbxZuAbschläge As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel7 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel8 As Quatero.Controls.evrovanLabel
    Friend WithEvents tbxStunden As Quatero.Controls.EvrovanTextBox
End Class
