<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrExternerAufruf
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrExternerAufruf))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.btnPlatzhalter = New Quatero.Controls.EvrovanButton
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtAnwendungspfad = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBeschriftung = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox3.Controls.Add(Me.btnPlatzhalter)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.txtAnwendungspfad)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 62)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(511, 117)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Lokale Einstellung"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.EvrovanLabel2.Location = New System.Drawing.Point(132, 75)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(261, 30)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 20
        Me.EvrovanLabel2.Text = "z.B. ""C:\Program Files (x86)\Hersteller\Extern.exe"" /AdrNummer=[Nummer]"
        '
        'btnPlatzhalter
        '
        Me.btnPlatzhalter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalter.Location = New System.Drawing.Point(399, 26)
        Me.btnPlatzhalter.Name = "btnPlatzhalter"
        Me.btnPlatzhalter.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalter.EvrovanClickOnEnter = False
        Me.btnPlatzhalter.EvrovanImageKey = Nothing
        Me.btnPlatzhalter.TabIndex = 19
        Me.btnPlatzhalter.Tag = "TptextFelder"
        Me.btnPlatzhalter.Text = "Platzhalter..."
        Me.btnPlatzhalter.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(12, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(117, 24)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Anwendungspfad"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtAnwendungspfad
        '
        Me.txtAnwendungspfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAnwendungspfad.Location = New System.Drawing.Point(135, 29)
        Me.txtAnwendungspfad.MaxLength = 255
        Me.txtAnwendungspfad.Multiline = True
        Me.txtAnwendungspfad.Name = "txtAnwendungspfad"
        Me.txtAnwendungspfad.Size = New System.Drawing.Size(258, 43)
        Me.txtAnwendungspfad.EvrovanDataBoundProzentBox = False
        Me.txtAnwendungspfad.EvrovanFormatEnabled = False
        Me.txtAnwendungspfad.EvrovanFormatString = "#,##0.00"
        Me.txtAnwendungspfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtAnwendungspfad.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtAnwendungspfad.EvrovanOnFocusTextSelected = False
        Me.txtAnwendungspfad.EvrovanProzentAusgabeAktivieren = False
        Me.txtAnwendungspfad.EvrovanProzentText = "0,00000"
        Me.txtAnwendungspfad.EvrovanSetDefaultValue = True
        Me.txtAnwendungspfad.EvrovanWinContextMenuEnabled = True
        Me.txtAnwendungspfad.TabIndex = 17
        Me.txtAnwendungspfad.VorgabeDefaultValue = ""
        Me.txtAnwendungspfad.VorgabeInfoText = "Geben Sie hier den exakten Pfad zur Anwendung an,  welche über das rechte Mausta" & _
            "stemenü in Adresse aufgerufen werden soll."
        Me.txtAnwendungspfad.VorgabeKey = "AdrExternAufruf_AnwendungsPfad"
        Me.txtAnwendungspfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LocalUserData
        Me.txtAnwendungspfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.LocalValue
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 9)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(511, 50)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 3
        Me.EvrovanLabel1.Text = resources.GetString("EvrovanLabel1.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtBeschriftung)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 185)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(511, 59)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Einstellung"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(9, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(120, 24)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Beschriftung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBeschriftung
        '
        Me.txtBeschriftung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeschriftung.Location = New System.Drawing.Point(135, 19)
        Me.txtBeschriftung.MaxLength = 50
        Me.txtBeschriftung.Name = "txtBeschriftung"
        Me.txtBeschriftung.Size = New System.Drawing.Size(160, 20)
        Me.txtBeschriftung.EvrovanDataBoundProzentBox = False
        Me.txtBeschriftung.EvrovanFormatEnabled = False
        Me.txtBeschriftung.EvrovanFormatString = "#,##0.00"
        Me.txtBeschriftung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBeschriftung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBeschriftung.EvrovanOnFocusTextSelected = False
        Me.txtBeschriftung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBeschriftung.EvrovanProzentText = "0,00000"
        Me.txtBeschriftung.EvrovanSetDefaultValue = True
        Me.txtBeschriftung.EvrovanWinContextMenuEnabled = True
        Me.txtBeschriftung.TabIndex = 19
        Me.txtBeschriftung.VorgabeDefaultValue = ""
        Me.txtBeschriftung.VorgabeInfoText = "Geben Sie hier die Beschriftung für den Menüpunkt im rechte Maustaste Menü ein." & _
            ""
        Me.txtBeschriftung.VorgabeKey = "AdrExternAufruf_Beschriftung"
        Me.txtBeschriftung.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.LocalUserData
        Me.txtBeschriftung.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'AdrExternerAufruf
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(536, 339)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Name = "AdrExternerAufruf"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "AdrExternerAufruf"
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnPlatzhalter As Quatero.Controls.EvrovanButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtAnwendungspfad As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBeschriftung As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
End Class
