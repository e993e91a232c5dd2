<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVorgabeDesign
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
        Me.radGrpFormularSchriftgröße = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.radGroß = New Quatero.Controls.EvrovanRadioButton()
        Me.radMittel = New Quatero.Controls.EvrovanRadioButton()
        Me.radStandard = New Quatero.Controls.EvrovanRadioButton()
        Me.txtFormularFarbeBis = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtFormularFarbeVon = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnAuswahlFormularFarbeBis = New System.Windows.Forms.Button()
        Me.txtFormularfarbeAuswahlBis = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.lblFarbverlauf = New System.Windows.Forms.Label()
        Me.btnAuswahlFormularFarbeVon = New System.Windows.Forms.Button()
        Me.txtFormularfarbeAuswahlVon = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkFarbverlaufHG = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkModMenü = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.btnStandard = New System.Windows.Forms.Button()
        Me.lblHintergrundfarbe = New System.Windows.Forms.Label()
        Me.btnAuswahlFormularFarbe = New System.Windows.Forms.Button()
        Me.txtFormularfarbeAuswahl = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.txtFormularFarbe = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.grpSchriftStyle = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton()
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton()
        Me.GroupBox1.SuspendLayout()
        Me.radGrpFormularSchriftgröße.SuspendLayout()
        Me.grpSchriftStyle.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.grpSchriftStyle)
        Me.GroupBox1.Controls.Add(Me.radGrpFormularSchriftgröße)
        Me.GroupBox1.Controls.Add(Me.txtFormularFarbeBis)
        Me.GroupBox1.Controls.Add(Me.txtFormularFarbeVon)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlFormularFarbeBis)
        Me.GroupBox1.Controls.Add(Me.txtFormularfarbeAuswahlBis)
        Me.GroupBox1.Controls.Add(Me.lblFarbverlauf)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlFormularFarbeVon)
        Me.GroupBox1.Controls.Add(Me.txtFormularfarbeAuswahlVon)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkFarbverlaufHG)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.chkModMenü)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.lblHintergrundfarbe)
        Me.GroupBox1.Controls.Add(Me.btnAuswahlFormularFarbe)
        Me.GroupBox1.Controls.Add(Me.txtFormularfarbeAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtFormularFarbe)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(580, 282)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lokale Einstellungen"
        '
        'radGrpFormularSchriftgröße
        '
        Me.radGrpFormularSchriftgröße.Controls.Add(Me.radGroß)
        Me.radGrpFormularSchriftgröße.Controls.Add(Me.radMittel)
        Me.radGrpFormularSchriftgröße.Controls.Add(Me.radStandard)
        Me.radGrpFormularSchriftgröße.Location = New System.Drawing.Point(141, 122)
        Me.radGrpFormularSchriftgröße.Name = "radGrpFormularSchriftgröße"
        Me.radGrpFormularSchriftgröße.Size = New System.Drawing.Size(200, 100)
        Me.radGrpFormularSchriftgröße.TabIndex = 43
        Me.radGrpFormularSchriftgröße.TabStop = False
        Me.radGrpFormularSchriftgröße.Text = "Formular Schriftgröße"
        Me.radGrpFormularSchriftgröße.VorgabeDefaultValue = "0"
        Me.radGrpFormularSchriftgröße.VorgabeInfoText = "Bestimmt die Schriftgröße in allen Programmformularen."
        Me.radGrpFormularSchriftgröße.VorgabeKey = "Formular_Schriftgroeße"
        Me.radGrpFormularSchriftgröße.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.radGrpFormularSchriftgröße.VorgabeSelectedValue = 0
        Me.radGrpFormularSchriftgröße.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'radGroß
        '
        Me.radGroß.AutoSize = True
        Me.radGroß.Location = New System.Drawing.Point(28, 65)
        Me.radGroß.Name = "radGroß"
        Me.radGroß.Size = New System.Drawing.Size(48, 17)
        Me.radGroß.EvrovanRadionButtonValue = 2
        Me.radGroß.TabIndex = 5
        Me.radGroß.TabStop = True
        Me.radGroß.Text = "Groß"
        Me.radGroß.UseVisualStyleBackColor = True
        '
        'radMittel
        '
        Me.radMittel.AutoSize = True
        Me.radMittel.Location = New System.Drawing.Point(28, 42)
        Me.radMittel.Name = "radMittel"
        Me.radMittel.Size = New System.Drawing.Size(50, 17)
        Me.radMittel.EvrovanRadionButtonValue = 1
        Me.radMittel.TabIndex = 4
        Me.radMittel.TabStop = True
        Me.radMittel.Text = "Mittel"
        Me.radMittel.UseVisualStyleBackColor = True
        '
        'radStandard
        '
        Me.radStandard.AutoSize = True
        Me.radStandard.Checked = True
        Me.radStandard.Location = New System.Drawing.Point(28, 19)
        Me.radStandard.Name = "radStandard"
        Me.radStandard.Size = New System.Drawing.Size(68, 17)
        Me.radStandard.EvrovanRadionButtonValue = 0
        Me.radStandard.TabIndex = 3
        Me.radStandard.TabStop = True
        Me.radStandard.Text = "Standard"
        Me.radStandard.UseVisualStyleBackColor = True
        '
        'txtFormularFarbeBis
        '
        Me.txtFormularFarbeBis.BackColor = System.Drawing.Color.Red
        Me.txtFormularFarbeBis.Location = New System.Drawing.Point(465, 82)
        Me.txtFormularFarbeBis.Name = "txtFormularFarbeBis"
        Me.txtFormularFarbeBis.Size = New System.Drawing.Size(100, 20)
        Me.txtFormularFarbeBis.TabIndex = 41
        Me.txtFormularFarbeBis.Text = "FormularFarbeBis"
        Me.txtFormularFarbeBis.Visible = False
        Me.txtFormularFarbeBis.VorgabeDefaultValue = "12632256"
        Me.txtFormularFarbeBis.VorgabeInfoText = Nothing
        Me.txtFormularFarbeBis.VorgabeKey = "FormularFarbeBis"
        Me.txtFormularFarbeBis.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularFarbeBis.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'txtFormularFarbeVon
        '
        Me.txtFormularFarbeVon.BackColor = System.Drawing.Color.Red
        Me.txtFormularFarbeVon.Location = New System.Drawing.Point(359, 82)
        Me.txtFormularFarbeVon.Name = "txtFormularFarbeVon"
        Me.txtFormularFarbeVon.Size = New System.Drawing.Size(100, 20)
        Me.txtFormularFarbeVon.TabIndex = 40
        Me.txtFormularFarbeVon.Text = "FormularFarbeVon"
        Me.txtFormularFarbeVon.Visible = False
        Me.txtFormularFarbeVon.VorgabeDefaultValue = "15329769"
        Me.txtFormularFarbeVon.VorgabeInfoText = Nothing
        Me.txtFormularFarbeVon.VorgabeKey = "FormularFarbeVon"
        Me.txtFormularFarbeVon.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularFarbeVon.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(241, 82)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(21, 18)
        Me.Label4.TabIndex = 39
        Me.Label4.Text = "-"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnAuswahlFormularFarbeBis
        '
        Me.btnAuswahlFormularFarbeBis.Location = New System.Drawing.Point(324, 79)
        Me.btnAuswahlFormularFarbeBis.Name = "btnAuswahlFormularFarbeBis"
        Me.btnAuswahlFormularFarbeBis.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlFormularFarbeBis.TabIndex = 38
        Me.btnAuswahlFormularFarbeBis.Text = "..."
        Me.btnAuswahlFormularFarbeBis.UseVisualStyleBackColor = True
        '
        'txtFormularfarbeAuswahlBis
        '
        Me.txtFormularfarbeAuswahlBis.Location = New System.Drawing.Point(268, 81)
        Me.txtFormularfarbeAuswahlBis.Name = "txtFormularfarbeAuswahlBis"
        Me.txtFormularfarbeAuswahlBis.ReadOnly = True
        Me.txtFormularfarbeAuswahlBis.Size = New System.Drawing.Size(50, 20)
        Me.txtFormularfarbeAuswahlBis.TabIndex = 37
        Me.txtFormularfarbeAuswahlBis.VorgabeDefaultValue = Nothing
        Me.txtFormularfarbeAuswahlBis.VorgabeInfoText = "Die Hintergrundfarbe die für alle neuen Quatero Formulare verwendet werden soll."
        Me.txtFormularfarbeAuswahlBis.VorgabeKey = Nothing
        Me.txtFormularfarbeAuswahlBis.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularfarbeAuswahlBis.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'lblFarbverlauf
        '
        Me.lblFarbverlauf.Location = New System.Drawing.Point(12, 81)
        Me.lblFarbverlauf.Name = "lblFarbverlauf"
        Me.lblFarbverlauf.Size = New System.Drawing.Size(129, 18)
        Me.lblFarbverlauf.TabIndex = 36
        Me.lblFarbverlauf.Text = "Farbverlauffarben"
        Me.lblFarbverlauf.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAuswahlFormularFarbeVon
        '
        Me.btnAuswahlFormularFarbeVon.Location = New System.Drawing.Point(206, 79)
        Me.btnAuswahlFormularFarbeVon.Name = "btnAuswahlFormularFarbeVon"
        Me.btnAuswahlFormularFarbeVon.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlFormularFarbeVon.TabIndex = 35
        Me.btnAuswahlFormularFarbeVon.Text = "..."
        Me.btnAuswahlFormularFarbeVon.UseVisualStyleBackColor = True
        '
        'txtFormularfarbeAuswahlVon
        '
        Me.txtFormularfarbeAuswahlVon.Location = New System.Drawing.Point(150, 81)
        Me.txtFormularfarbeAuswahlVon.Name = "txtFormularfarbeAuswahlVon"
        Me.txtFormularfarbeAuswahlVon.ReadOnly = True
        Me.txtFormularfarbeAuswahlVon.Size = New System.Drawing.Size(50, 20)
        Me.txtFormularfarbeAuswahlVon.TabIndex = 34
        Me.txtFormularfarbeAuswahlVon.VorgabeDefaultValue = Nothing
        Me.txtFormularfarbeAuswahlVon.VorgabeInfoText = "Die Hintergrundfarbe die für alle neuen Quatero Formulare verwendet werden soll."
        Me.txtFormularfarbeAuswahlVon.VorgabeKey = Nothing
        Me.txtFormularfarbeAuswahlVon.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularfarbeAuswahlVon.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(133, 14)
        Me.Label2.TabIndex = 33
        Me.Label2.Text = "Farbverlauf Hintergrund"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFarbverlaufHG
        '
        Me.chkFarbverlaufHG.AutoSize = True
        Me.chkFarbverlaufHG.Location = New System.Drawing.Point(150, 60)
        Me.chkFarbverlaufHG.Name = "chkFarbverlaufHG"
        Me.chkFarbverlaufHG.Size = New System.Drawing.Size(15, 14)
        Me.chkFarbverlaufHG.TabIndex = 32
        Me.chkFarbverlaufHG.UseVisualStyleBackColor = True
        Me.chkFarbverlaufHG.VorgabeDefaultValue = "0"
        Me.chkFarbverlaufHG.VorgabeInfoText = "Soll mit der eingestellten Formularhintergrundfarbe ein Farbverlauf erzeugt werde" & _
    "n."
        Me.chkFarbverlaufHG.VorgabeKey = "FormularHinergrundFarbverlauf"
        Me.chkFarbverlaufHG.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.chkFarbverlaufHG.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(350, 108)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(122, 14)
        Me.Label12.TabIndex = 31
        Me.Label12.Text = "Moderne Menüs"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label12.Visible = False
        '
        'chkModMenü
        '
        Me.chkModMenü.AutoSize = True
        Me.chkModMenü.Location = New System.Drawing.Point(481, 108)
        Me.chkModMenü.Name = "chkModMenü"
        Me.chkModMenü.Size = New System.Drawing.Size(15, 14)
        Me.chkModMenü.TabIndex = 30
        Me.chkModMenü.UseVisualStyleBackColor = True
        Me.chkModMenü.Visible = False
        Me.chkModMenü.VorgabeDefaultValue = "1"
        Me.chkModMenü.VorgabeInfoText = "Die Menüleisten im Programm werden in einem modernen Style mit Farbverlauf angezei" & _
    "gt."
        Me.chkModMenü.VorgabeKey = "FormularMenueModern"
        Me.chkModMenü.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.chkModMenü.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'btnStandard
        '
        Me.btnStandard.Location = New System.Drawing.Point(141, 236)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(162, 23)
        Me.btnStandard.TabIndex = 8
        Me.btnStandard.Text = "Standard wiederherstellen"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'lblHintergrundfarbe
        '
        Me.lblHintergrundfarbe.Location = New System.Drawing.Point(5, 34)
        Me.lblHintergrundfarbe.Name = "lblHintergrundfarbe"
        Me.lblHintergrundfarbe.Size = New System.Drawing.Size(136, 17)
        Me.lblHintergrundfarbe.TabIndex = 7
        Me.lblHintergrundfarbe.Text = "Formularhintergrundfarbe"
        Me.lblHintergrundfarbe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAuswahlFormularFarbe
        '
        Me.btnAuswahlFormularFarbe.Location = New System.Drawing.Point(206, 29)
        Me.btnAuswahlFormularFarbe.Name = "btnAuswahlFormularFarbe"
        Me.btnAuswahlFormularFarbe.Size = New System.Drawing.Size(29, 23)
        Me.btnAuswahlFormularFarbe.TabIndex = 6
        Me.btnAuswahlFormularFarbe.Text = "..."
        Me.btnAuswahlFormularFarbe.UseVisualStyleBackColor = True
        '
        'txtFormularfarbeAuswahl
        '
        Me.txtFormularfarbeAuswahl.Location = New System.Drawing.Point(150, 31)
        Me.txtFormularfarbeAuswahl.Name = "txtFormularfarbeAuswahl"
        Me.txtFormularfarbeAuswahl.ReadOnly = True
        Me.txtFormularfarbeAuswahl.Size = New System.Drawing.Size(50, 20)
        Me.txtFormularfarbeAuswahl.TabIndex = 5
        Me.txtFormularfarbeAuswahl.VorgabeDefaultValue = Nothing
        Me.txtFormularfarbeAuswahl.VorgabeInfoText = "Die Hintergrundfarbe die für alle neuen Quatero Formulare verwendet werden soll."
        Me.txtFormularfarbeAuswahl.VorgabeKey = Nothing
        Me.txtFormularfarbeAuswahl.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularfarbeAuswahl.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtFormularFarbe
        '
        Me.txtFormularFarbe.BackColor = System.Drawing.Color.Red
        Me.txtFormularFarbe.Location = New System.Drawing.Point(241, 29)
        Me.txtFormularFarbe.Name = "txtFormularFarbe"
        Me.txtFormularFarbe.Size = New System.Drawing.Size(100, 20)
        Me.txtFormularFarbe.TabIndex = 4
        Me.txtFormularFarbe.Text = "Formularfarbe"
        Me.txtFormularFarbe.Visible = False
        Me.txtFormularFarbe.VorgabeDefaultValue = "15329769"
        Me.txtFormularFarbe.VorgabeInfoText = Nothing
        Me.txtFormularFarbe.VorgabeKey = "Formularfarbe"
        Me.txtFormularFarbe.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.txtFormularFarbe.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'grpSchriftStyle
        '
        Me.grpSchriftStyle.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpSchriftStyle.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpSchriftStyle.Location = New System.Drawing.Point(347, 122)
        Me.grpSchriftStyle.Name = "grpSchriftStyle"
        Me.grpSchriftStyle.Size = New System.Drawing.Size(200, 82)
        Me.grpSchriftStyle.TabIndex = 44
        Me.grpSchriftStyle.TabStop = False
        Me.grpSchriftStyle.Text = "Formular Schriftstyle"
        Me.grpSchriftStyle.VorgabeDefaultValue = "0"
        Me.grpSchriftStyle.VorgabeInfoText = "Bestimmt den Schriftstyle in allen Programmformularen."
        Me.grpSchriftStyle.VorgabeKey = "Formular_SchriftStyle"
        Me.grpSchriftStyle.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.NONE
        Me.grpSchriftStyle.VorgabeSelectedValue = 0
        Me.grpSchriftStyle.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(28, 42)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(43, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 4
        Me.EvrovanRadioButton2.TabStop = True
        Me.EvrovanRadioButton2.Text = "Fett"
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Checked = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(28, 19)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(68, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton3.TabIndex = 3
        Me.EvrovanRadioButton3.TabStop = True
        Me.EvrovanRadioButton3.Text = "Standard"
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'frmVorgabeDesign
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(604, 306)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmVorgabeDesign"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.radGrpFormularSchriftgröße.ResumeLayout(False)
        Me.radGrpFormularSchriftgröße.PerformLayout()
        Me.grpSchriftStyle.ResumeLayout(False)
        Me.grpSchriftStyle.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblHintergrundfarbe As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlFormularFarbe As System.Windows.Forms.Button
    Friend WithEvents txtFormularfarbeAuswahl As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtFormularFarbe As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents btnStandard As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkModMenü As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkFarbverlaufHG As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents btnAuswahlFormularFarbeBis As System.Windows.Forms.Button
    Friend WithEvents txtFormularfarbeAuswahlBis As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents lblFarbverlauf As System.Windows.Forms.Label
    Friend WithEvents btnAuswahlFormularFarbeVon As System.Windows.Forms.Button
    Friend WithEvents txtFormularfarbeAuswahlVon As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtFormularFarbeVon As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents txtFormularFarbeBis As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents radGrpFormularSchriftgröße As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents radGroß As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radMittel As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents radStandard As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents grpSchriftStyle As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
End Class
