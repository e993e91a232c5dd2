<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgBoxTabelleHinzufuegen
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.grbTabellengroesse = New System.Windows.Forms.GroupBox()
        Me.grbSpalten = New System.Windows.Forms.GroupBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.txtPixel = New Quatero.Controls.EvrovanTextBox()
        Me.cmbSpalte = New System.Windows.Forms.ComboBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.btnOk = New Quatero.Controls.EvrovanButton()
        Me.btAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.nudZeilenanz = New System.Windows.Forms.NumericUpDown()
        Me.nudSpaltenanz = New System.Windows.Forms.NumericUpDown()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.grbTabellengroesse.SuspendLayout()
        Me.grbSpalten.SuspendLayout()
        CType(Me.nudZeilenanz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudSpaltenanz, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grbTabellengroesse
        '
        Me.grbTabellengroesse.Controls.Add(Me.grbSpalten)
        Me.grbTabellengroesse.Controls.Add(Me.btnOk)
        Me.grbTabellengroesse.Controls.Add(Me.btAbbrechen)
        Me.grbTabellengroesse.Controls.Add(Me.nudZeilenanz)
        Me.grbTabellengroesse.Controls.Add(Me.nudSpaltenanz)
        Me.grbTabellengroesse.Controls.Add(Me.EvrovanLabel2)
        Me.grbTabellengroesse.Controls.Add(Me.EvrovanLabel1)
        Me.grbTabellengroesse.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grbTabellengroesse.Location = New System.Drawing.Point(0, 0)
        Me.grbTabellengroesse.Name = "grbTabellengroesse"
        Me.grbTabellengroesse.Size = New System.Drawing.Size(320, 200)
        Me.grbTabellengroesse.TabIndex = 0
        Me.grbTabellengroesse.TabStop = False
        Me.grbTabellengroesse.Text = "Tabellengröße"
        '
        'grbSpalten
        '
        Me.grbSpalten.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grbSpalten.Controls.Add(Me.EvrovanLabel4)
        Me.grbSpalten.Controls.Add(Me.txtPixel)
        Me.grbSpalten.Controls.Add(Me.cmbSpalte)
        Me.grbSpalten.Controls.Add(Me.EvrovanLabel3)
        Me.grbSpalten.Location = New System.Drawing.Point(6, 82)
        Me.grbSpalten.Name = "grbSpalten"
        Me.grbSpalten.Size = New System.Drawing.Size(302, 77)
        Me.grbSpalten.TabIndex = 6
        Me.grbSpalten.TabStop = False
        Me.grbSpalten.Text = "Spaltengröße anpassen"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(243, 30)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(29, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 3
        Me.EvrovanLabel4.Text = "Pixel"
        '
        'txtPixel
        '
        Me.txtPixel.Location = New System.Drawing.Point(160, 27)
        Me.txtPixel.Name = "txtPixel"
        Me.txtPixel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.txtPixel.Size = New System.Drawing.Size(77, 20)
        Me.txtPixel.EvrovanDataBoundProzentBox = False
        Me.txtPixel.EvrovanFormatEnabled = False
        Me.txtPixel.EvrovanFormatString = "#0"
        Me.txtPixel.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPixel.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPixel.EvrovanOnFocusTextSelected = False
        Me.txtPixel.EvrovanProzentAusgabeAktivieren = False
        Me.txtPixel.EvrovanProzentText = "0,00000"
        Me.txtPixel.EvrovanSetDefaultValue = True
        Me.txtPixel.EvrovanWinContextMenuEnabled = True
        Me.txtPixel.TabIndex = 2
        Me.txtPixel.Text = "1000"
        '
        'cmbSpalte
        '
        Me.cmbSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSpalte.FormattingEnabled = True
        Me.cmbSpalte.Location = New System.Drawing.Point(106, 27)
        Me.cmbSpalte.Name = "cmbSpalte"
        Me.cmbSpalte.Size = New System.Drawing.Size(48, 21)
        Me.cmbSpalte.TabIndex = 1
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(60, 30)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(40, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 0
        Me.EvrovanLabel3.Text = "Spalte:"
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.Location = New System.Drawing.Point(158, 165)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOk.EvrovanClickOnEnter = False
        Me.btnOk.EvrovanImageKey = Nothing
        Me.btnOk.TabIndex = 5
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btAbbrechen
        '
        Me.btAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btAbbrechen.Location = New System.Drawing.Point(239, 165)
        Me.btAbbrechen.Name = "btAbbrechen"
        Me.btAbbrechen.Size = New System.Drawing.Size(75, 23)
        Me.btAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btAbbrechen.EvrovanClickOnEnter = False
        Me.btAbbrechen.EvrovanImageKey = Nothing
        Me.btAbbrechen.TabIndex = 4
        Me.btAbbrechen.Text = "Abbrechen"
        Me.btAbbrechen.UseVisualStyleBackColor = True
        '
        'nudZeilenanz
        '
        Me.nudZeilenanz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudZeilenanz.Location = New System.Drawing.Point(112, 56)
        Me.nudZeilenanz.Maximum = New Decimal(New Integer() {32767, 0, 0, 0})
        Me.nudZeilenanz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudZeilenanz.Name = "nudZeilenanz"
        Me.nudZeilenanz.Size = New System.Drawing.Size(196, 20)
        Me.nudZeilenanz.TabIndex = 3
        Me.nudZeilenanz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'nudSpaltenanz
        '
        Me.nudSpaltenanz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.nudSpaltenanz.Location = New System.Drawing.Point(112, 30)
        Me.nudSpaltenanz.Maximum = New Decimal(New Integer() {63, 0, 0, 0})
        Me.nudSpaltenanz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudSpaltenanz.Name = "nudSpaltenanz"
        Me.nudSpaltenanz.Size = New System.Drawing.Size(196, 20)
        Me.nudSpaltenanz.TabIndex = 2
        Me.nudSpaltenanz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(36, 58)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(70, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Zeilenanzahl:"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(29, 32)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(77, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Spaltenanzahl:"
        '
        'MsgBoxTabelleHinzufuegen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(320, 200)
        Me.Controls.Add(Me.grbTabellengroesse)
        Me.Name = "MsgBoxTabelleHinzufuegen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Tabelle einfügen"
        Me.grbTabellengroesse.ResumeLayout(False)
        Me.grbTabellengroesse.PerformLayout()
        Me.grbSpalten.ResumeLayout(False)
        Me.grbSpalten.PerformLayout()
        CType(Me.nudZeilenanz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudSpaltenanz, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grbTabellengroesse As System.Windows.Forms.GroupBox
    Friend WithEvents nudZeilenanz As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudSpaltenanz As System.Windows.Forms.NumericUpDown
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnOk As Quatero.Controls.EvrovanButton
    Friend WithEvents btAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents grbSpalten As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtPixel As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbSpalte As System.Windows.Forms.ComboBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
End Class
