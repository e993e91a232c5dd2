<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SbVorgaben
  Inherits VorgabeForm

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
    Me.btnClientPfad = New Quatero.Controls.EvrovanButton()
    Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
    Me.txtClientPfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
    Me.chkPDFÖffnen = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
    Me.GroupBox2 = New System.Windows.Forms.GroupBox()
    Me.txtPDFZielpfad = New Quatero.Basis.Vorgaben.VorgabeTextBox()
    Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
    Me.GroupBox1.SuspendLayout()
    Me.GroupBox2.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox1.Controls.Add(Me.btnClientPfad)
    Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
    Me.GroupBox1.Controls.Add(Me.txtClientPfad)
    Me.GroupBox1.Controls.Add(Me.chkPDFÖffnen)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 140)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(584, 266)
    Me.GroupBox1.TabIndex = 5
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "Lokale Einstellungen"
    '
    'btnClientPfad
    '
    Me.btnClientPfad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnClientPfad.Location = New System.Drawing.Point(536, 67)
    Me.btnClientPfad.Name = "btnClientPfad"
    Me.btnClientPfad.Size = New System.Drawing.Size(26, 24)
    Me.btnClientPfad.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
    Me.btnClientPfad.EvrovanClickOnEnter = False
    Me.btnClientPfad.EvrovanImageKey = Nothing
    Me.btnClientPfad.TabIndex = 8
    Me.btnClientPfad.Tag = "ClientPfadFelder"
    Me.btnClientPfad.Text = "..."
    Me.btnClientPfad.UseVisualStyleBackColor = True
    '
    'EvrovanLabel2
    '
    Me.EvrovanLabel2.AutoSize = True
    Me.EvrovanLabel2.Location = New System.Drawing.Point(18, 51)
    Me.EvrovanLabel2.Name = "EvrovanLabel2"
    Me.EvrovanLabel2.Size = New System.Drawing.Size(195, 13)
    Me.EvrovanLabel2.TabIndex = 7
    Me.EvrovanLabel2.Tag = "ClientPfadFelder"
    Me.EvrovanLabel2.Text = "PDF Pfad aus Clientsicht (Freigabepfad)"
    '
    'txtClientPfad
    '
    Me.txtClientPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtClientPfad.Location = New System.Drawing.Point(21, 69)
    Me.txtClientPfad.Name = "txtClientPfad"
    Me.txtClientPfad.Size = New System.Drawing.Size(513, 20)
    Me.txtClientPfad.TabIndex = 6
    Me.txtClientPfad.Tag = "ClientPfadFelder"
    Me.txtClientPfad.VorgabeDefaultValue = ""
    Me.txtClientPfad.VorgabeInfoText = "Der Pfad am Server aus Sicht des Clients. (Freigabepfad) "
    Me.txtClientPfad.VorgabeKey = "Sb_PDFClientPfad"
    Me.txtClientPfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
    Me.txtClientPfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
    '
    'chkPDFÖffnen
    '
    Me.chkPDFÖffnen.AutoSize = True
    Me.chkPDFÖffnen.Location = New System.Drawing.Point(19, 31)
    Me.chkPDFÖffnen.Name = "chkPDFÖffnen"
    Me.chkPDFÖffnen.Size = New System.Drawing.Size(140, 17)
    Me.chkPDFÖffnen.TabIndex = 5
    Me.chkPDFÖffnen.Text = "PDF automatisch öffnen"
    Me.chkPDFÖffnen.UseVisualStyleBackColor = True
    Me.chkPDFÖffnen.VorgabeDefaultValue = "1"
    Me.chkPDFÖffnen.VorgabeInfoText = "Ob nach dem herunterladen die PDF automatisch geöffnet werden soll."
    Me.chkPDFÖffnen.VorgabeKey = "Sb_PDFÖffnen"
    Me.chkPDFÖffnen.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
    Me.chkPDFÖffnen.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
    '
    'GroupBox2
    '
    Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
    Me.GroupBox2.Controls.Add(Me.txtPDFZielpfad)
    Me.GroupBox2.Controls.Add(Me.EvrovanLabel1)
    Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox2.Name = "GroupBox2"
    Me.GroupBox2.Size = New System.Drawing.Size(584, 122)
    Me.GroupBox2.TabIndex = 6
    Me.GroupBox2.TabStop = False
    Me.GroupBox2.Text = "Globale Einstellungen"
    '
    'txtPDFZielpfad
    '
    Me.txtPDFZielpfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPDFZielpfad.Location = New System.Drawing.Point(17, 44)
    Me.txtPDFZielpfad.Name = "txtPDFZielpfad"
    Me.txtPDFZielpfad.Size = New System.Drawing.Size(545, 20)
    Me.txtPDFZielpfad.TabIndex = 3
    Me.txtPDFZielpfad.VorgabeDefaultValue = ""
    Me.txtPDFZielpfad.VorgabeInfoText = "Der Zielpfad am SQLServer wo die heruntergeladene PDF Datei gespeichert werden so" & _
        "ll."
    Me.txtPDFZielpfad.VorgabeKey = "Sb_PDFZielPfad"
    Me.txtPDFZielpfad.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.None
    Me.txtPDFZielpfad.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
    '
    'EvrovanLabel1
    '
    Me.EvrovanLabel1.AutoSize = True
    Me.EvrovanLabel1.Location = New System.Drawing.Point(16, 27)
    Me.EvrovanLabel1.Name = "EvrovanLabel1"
    Me.EvrovanLabel1.Size = New System.Drawing.Size(149, 13)
    Me.EvrovanLabel1.TabIndex = 2
    Me.EvrovanLabel1.Text = "PDF Zielpfad SQL Serversicht"
    '
    'SbVorgaben
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.ClientSize = New System.Drawing.Size(608, 418)
    Me.Controls.Add(Me.GroupBox2)
    Me.Controls.Add(Me.GroupBox1)
    Me.Name = "SbVorgaben"
    Me.EvrovanFormAutoBackColorEnabled = False
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 15
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.GroupBox2.ResumeLayout(False)
    Me.GroupBox2.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
  Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
  Friend WithEvents txtClientPfad As Quatero.Basis.Vorgaben.VorgabeTextBox
  Friend WithEvents chkPDFÖffnen As Quatero.Basis.Vorgaben.VorgabeCheckBox
  Friend WithEvents txtPDFZielpfad As Quatero.Basis.Vorgaben.VorgabeTextBox
  Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
  Friend WithEvents btnClientPfad As Quatero.Controls.EvrovanButton
End Class
