Imports quatero.druckengine
Imports quatero.druckengine.interfaces
Imports Quatero.Kundendienst.Allgemein


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelListen
    Inherits Basis.Forms.EvrovanForm

    'Form überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDStapelListen))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ctlVorlage = New quatero.Druckengine.evrovanDruckengineVorlageAuswahl()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.cmbListen = New Quatero.Controls.EvrovanComboBox()
        Me.btnVorschau = New Quatero.Controls.EvrovanButton()
        Me.btnDrucken = New Quatero.Controls.EvrovanButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkGrafikDrucken = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkGrafikDrucken)
        Me.GroupBox1.Controls.Add(Me.ctlVorlage)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.cmbListen)
        Me.GroupBox1.Controls.Add(Me.btnVorschau)
        Me.GroupBox1.Controls.Add(Me.btnDrucken)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(723, 100)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Listen"
        '
        'ctlVorlage
        '
        Me.ctlVorlage.BackColor = System.Drawing.Color.Transparent
        Me.ctlVorlage.Location = New System.Drawing.Point(285, 27)
        Me.ctlVorlage.Name = "ctlVorlage"
        Me.ctlVorlage.Size = New System.Drawing.Size(164, 22)
        Me.ctlVorlage.evrovanDatenpfad = Nothing
        Me.ctlVorlage.evrovanFormNummer = 6300
        Me.ctlVorlage.evrovanLokalerPfad = Nothing
        Me.ctlVorlage.evrovanNurVorlagenDerFormNummer = False
        Me.ctlVorlage.evrovanVorlageNr = 1
        Me.ctlVorlage.TabIndex = 23
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(236, 30)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(43, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 22
        Me.EvrovanLabel2.Text = "Vorlage"
        '
        'cmbListen
        '
        Me.cmbListen.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbListen.FormattingEnabled = True
        Me.cmbListen.Location = New System.Drawing.Point(54, 27)
        Me.cmbListen.Name = "cmbListen"
        Me.cmbListen.Size = New System.Drawing.Size(169, 21)
        Me.cmbListen.TabIndex = 21
        '
        'btnVorschau
        '
        Me.btnVorschau.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnVorschau.Image = CType(resources.GetObject("btnVorschau.Image"), System.Drawing.Image)
        Me.btnVorschau.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnVorschau.Location = New System.Drawing.Point(495, 19)
        Me.btnVorschau.Name = "btnVorschau"
        Me.btnVorschau.Size = New System.Drawing.Size(105, 32)
        Me.btnVorschau.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnVorschau.EvrovanClickOnEnter = False
        Me.btnVorschau.EvrovanImageKey = "Vorschau"
        Me.btnVorschau.TabIndex = 18
        Me.btnVorschau.Text = "&Vorschau"
        Me.btnVorschau.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnVorschau.UseVisualStyleBackColor = True
        '
        'btnDrucken
        '
        Me.btnDrucken.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDrucken.Image = CType(resources.GetObject("btnDrucken.Image"), System.Drawing.Image)
        Me.btnDrucken.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDrucken.Location = New System.Drawing.Point(602, 19)
        Me.btnDrucken.Name = "btnDrucken"
        Me.btnDrucken.Size = New System.Drawing.Size(105, 32)
        Me.btnDrucken.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.GroßerButton
        Me.btnDrucken.EvrovanClickOnEnter = False
        Me.btnDrucken.EvrovanImageKey = "Drucken"
        Me.btnDrucken.TabIndex = 17
        Me.btnDrucken.Text = "&Drucken"
        Me.btnDrucken.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnDrucken.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(19, 30)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "Liste"
        '
        'chkGrafikDrucken
        '
        Me.chkGrafikDrucken.AutoSize = True
        Me.chkGrafikDrucken.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkGrafikDrucken.Location = New System.Drawing.Point(22, 54)
        Me.chkGrafikDrucken.Name = "chkGrafikDrucken"
        Me.chkGrafikDrucken.Size = New System.Drawing.Size(96, 17)
        Me.chkGrafikDrucken.TabIndex = 24
        Me.chkGrafikDrucken.Text = "Grafik drucken"
        Me.chkGrafikDrucken.UseVisualStyleBackColor = True
        Me.chkGrafikDrucken.Visible = False
        '
        'KDStapelListen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(747, 111)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "KDStapelListen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnVorschau As Quatero.Controls.EvrovanButton
    Friend WithEvents btnDrucken As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbListen As quatero.Controls.EvrovanComboBox
    Friend WithEvents ctlVorlage As quatero.Druckengine.evrovanDruckengineVorlageAuswahl
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkGrafikDrucken As System.Windows.Forms.CheckBox
End Class
