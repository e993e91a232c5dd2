<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanPositionVerarbeitungKennungEingabe
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.EvrovanGroupBox4 = New Quatero.Controls.EvrovanGroupBox
        Me.OhneBerechnung = New System.Windows.Forms.CheckBox
        Me.Fixpreis = New System.Windows.Forms.CheckBox
        Me.Pauschalpreis = New System.Windows.Forms.CheckBox
        Me.Ignorieren = New System.Windows.Forms.CheckBox
        Me.EvrovanGroupBox3 = New Quatero.Controls.EvrovanGroupBox
        Me.Langtext = New System.Windows.Forms.CheckBox
        Me.EinzelpreiseDrucken = New System.Windows.Forms.CheckBox
        Me.OhneEinzelArtikel = New System.Windows.Forms.CheckBox
        Me.NormAltEvtl = New Quatero.Controls.EvrovanGroupBox
        Me.Eventual = New System.Windows.Forms.RadioButton
        Me.Alternativ = New System.Windows.Forms.RadioButton
        Me.Normal = New System.Windows.Forms.RadioButton
        Me.Auswahl = New Quatero.Controls.EvrovanGroupBox
        Me.Ende = New System.Windows.Forms.RadioButton
        Me.Anfang = New System.Windows.Forms.RadioButton
        Me.Pos = New System.Windows.Forms.RadioButton
        Me.EvrovanGroupBox4.SuspendLayout()
        Me.EvrovanGroupBox3.SuspendLayout()
        Me.NormAltEvtl.SuspendLayout()
        Me.Auswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox4
        '
        Me.EvrovanGroupBox4.Controls.Add(Me.OhneBerechnung)
        Me.EvrovanGroupBox4.Controls.Add(Me.Fixpreis)
        Me.EvrovanGroupBox4.Controls.Add(Me.Pauschalpreis)
        Me.EvrovanGroupBox4.Controls.Add(Me.Ignorieren)
        Me.EvrovanGroupBox4.Location = New System.Drawing.Point(4, 192)
        Me.EvrovanGroupBox4.Name = "EvrovanGroupBox4"
        Me.EvrovanGroupBox4.Size = New System.Drawing.Size(295, 92)
        Me.EvrovanGroupBox4.TabIndex = 9
        Me.EvrovanGroupBox4.TabStop = False
        Me.EvrovanGroupBox4.Text = "Ausdruck und Kalkulation"
        '
        'OhneBerechnung
        '
        Me.OhneBerechnung.AutoSize = True
        Me.OhneBerechnung.Location = New System.Drawing.Point(176, 69)
        Me.OhneBerechnung.Name = "OhneBerechnung"
        Me.OhneBerechnung.Size = New System.Drawing.Size(111, 17)
        Me.OhneBerechnung.TabIndex = 3
        Me.OhneBerechnung.Text = "ohne Berechnung"
        Me.OhneBerechnung.UseVisualStyleBackColor = True
        '
        'Fixpreis
        '
        Me.Fixpreis.AutoSize = True
        Me.Fixpreis.Location = New System.Drawing.Point(176, 45)
        Me.Fixpreis.Name = "Fixpreis"
        Me.Fixpreis.Size = New System.Drawing.Size(61, 17)
        Me.Fixpreis.TabIndex = 2
        Me.Fixpreis.Text = "Fixpreis"
        Me.Fixpreis.UseVisualStyleBackColor = True
        '
        'Pauschalpreis
        '
        Me.Pauschalpreis.AutoSize = True
        Me.Pauschalpreis.Location = New System.Drawing.Point(176, 22)
        Me.Pauschalpreis.Name = "Pauschalpreis"
        Me.Pauschalpreis.Size = New System.Drawing.Size(92, 17)
        Me.Pauschalpreis.TabIndex = 1
        Me.Pauschalpreis.Text = "Pauschalpreis"
        Me.Pauschalpreis.UseVisualStyleBackColor = True
        '
        'Ignorieren
        '
        Me.Ignorieren.AutoSize = True
        Me.Ignorieren.Location = New System.Drawing.Point(13, 22)
        Me.Ignorieren.Name = "Ignorieren"
        Me.Ignorieren.Size = New System.Drawing.Size(73, 17)
        Me.Ignorieren.TabIndex = 0
        Me.Ignorieren.Text = "Ignorieren"
        Me.Ignorieren.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.Langtext)
        Me.EvrovanGroupBox3.Controls.Add(Me.EinzelpreiseDrucken)
        Me.EvrovanGroupBox3.Controls.Add(Me.OhneEinzelArtikel)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(3, 110)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(296, 68)
        Me.EvrovanGroupBox3.TabIndex = 8
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Erscheinungsbild beim Ausdruck"
        '
        'Langtext
        '
        Me.Langtext.AutoSize = True
        Me.Langtext.Location = New System.Drawing.Point(177, 19)
        Me.Langtext.Name = "Langtext"
        Me.Langtext.Size = New System.Drawing.Size(67, 17)
        Me.Langtext.TabIndex = 2
        Me.Langtext.Text = "Langtext"
        Me.Langtext.UseVisualStyleBackColor = True
        '
        'EinzelpreiseDrucken
        '
        Me.EinzelpreiseDrucken.AutoSize = True
        Me.EinzelpreiseDrucken.Location = New System.Drawing.Point(14, 42)
        Me.EinzelpreiseDrucken.Name = "EinzelpreiseDrucken"
        Me.EinzelpreiseDrucken.Size = New System.Drawing.Size(132, 17)
        Me.EinzelpreiseDrucken.TabIndex = 1
        Me.EinzelpreiseDrucken.Text = "Einzelpreise ausgeben"
        Me.EinzelpreiseDrucken.UseVisualStyleBackColor = True
        '
        'OhneEinzelArtikel
        '
        Me.OhneEinzelArtikel.AutoSize = True
        Me.OhneEinzelArtikel.Location = New System.Drawing.Point(14, 19)
        Me.OhneEinzelArtikel.Name = "OhneEinzelArtikel"
        Me.OhneEinzelArtikel.Size = New System.Drawing.Size(109, 17)
        Me.OhneEinzelArtikel.TabIndex = 0
        Me.OhneEinzelArtikel.Text = "ohne Einzelartikel"
        Me.OhneEinzelArtikel.UseVisualStyleBackColor = True
        '
        'NormAltEvtl
        '
        Me.NormAltEvtl.Controls.Add(Me.Eventual)
        Me.NormAltEvtl.Controls.Add(Me.Alternativ)
        Me.NormAltEvtl.Controls.Add(Me.Normal)
        Me.NormAltEvtl.Location = New System.Drawing.Point(164, 3)
        Me.NormAltEvtl.Name = "NormAltEvtl"
        Me.NormAltEvtl.Size = New System.Drawing.Size(135, 89)
        Me.NormAltEvtl.TabIndex = 7
        Me.NormAltEvtl.TabStop = False
        Me.NormAltEvtl.Text = "Positionsart"
        '
        'Eventual
        '
        Me.Eventual.AutoSize = True
        Me.Eventual.Location = New System.Drawing.Point(16, 65)
        Me.Eventual.Name = "Eventual"
        Me.Eventual.Size = New System.Drawing.Size(67, 17)
        Me.Eventual.TabIndex = 2
        Me.Eventual.Text = "Eventual"
        Me.Eventual.UseVisualStyleBackColor = True
        '
        'Alternativ
        '
        Me.Alternativ.AutoSize = True
        Me.Alternativ.Location = New System.Drawing.Point(16, 42)
        Me.Alternativ.Name = "Alternativ"
        Me.Alternativ.Size = New System.Drawing.Size(69, 17)
        Me.Alternativ.TabIndex = 1
        Me.Alternativ.Text = "Alternativ"
        Me.Alternativ.UseVisualStyleBackColor = True
        '
        'Normal
        '
        Me.Normal.AutoSize = True
        Me.Normal.Checked = True
        Me.Normal.Location = New System.Drawing.Point(16, 19)
        Me.Normal.Name = "Normal"
        Me.Normal.Size = New System.Drawing.Size(58, 17)
        Me.Normal.TabIndex = 0
        Me.Normal.TabStop = True
        Me.Normal.Text = "Normal"
        Me.Normal.UseVisualStyleBackColor = True
        '
        'Auswahl
        '
        Me.Auswahl.Controls.Add(Me.Ende)
        Me.Auswahl.Controls.Add(Me.Anfang)
        Me.Auswahl.Controls.Add(Me.Pos)
        Me.Auswahl.Location = New System.Drawing.Point(3, 3)
        Me.Auswahl.Name = "Auswahl"
        Me.Auswahl.Size = New System.Drawing.Size(155, 89)
        Me.Auswahl.TabIndex = 6
        Me.Auswahl.TabStop = False
        Me.Auswahl.Text = "Positionstyp"
        '
        'Ende
        '
        Me.Ende.AutoSize = True
        Me.Ende.Location = New System.Drawing.Point(14, 65)
        Me.Ende.Name = "Ende"
        Me.Ende.Size = New System.Drawing.Size(87, 17)
        Me.Ende.TabIndex = 2
        Me.Ende.Text = "Paket - Ende"
        Me.Ende.UseVisualStyleBackColor = True
        '
        'Anfang
        '
        Me.Anfang.AutoSize = True
        Me.Anfang.Location = New System.Drawing.Point(14, 42)
        Me.Anfang.Name = "Anfang"
        Me.Anfang.Size = New System.Drawing.Size(90, 17)
        Me.Anfang.TabIndex = 1
        Me.Anfang.Text = "Paket Anfang"
        Me.Anfang.UseVisualStyleBackColor = True
        '
        'Pos
        '
        Me.Pos.AutoSize = True
        Me.Pos.Checked = True
        Me.Pos.Location = New System.Drawing.Point(14, 19)
        Me.Pos.Name = "Pos"
        Me.Pos.Size = New System.Drawing.Size(62, 17)
        Me.Pos.TabIndex = 0
        Me.Pos.TabStop = True
        Me.Pos.Text = "Position"
        Me.Pos.UseVisualStyleBackColor = True
        '
        'EvrovanPositionVerarbeitungKennungEingabe
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.EvrovanGroupBox4)
        Me.Controls.Add(Me.EvrovanGroupBox3)
        Me.Controls.Add(Me.NormAltEvtl)
        Me.Controls.Add(Me.Auswahl)
        Me.Name = "EvrovanPositionVerarbeitungKennungEingabe"
        Me.Size = New System.Drawing.Size(306, 290)
        Me.EvrovanGroupBox4.ResumeLayout(False)
        Me.EvrovanGroupBox4.PerformLayout()
        Me.EvrovanGroupBox3.ResumeLayout(False)
        Me.EvrovanGroupBox3.PerformLayout()
        Me.NormAltEvtl.ResumeLayout(False)
        Me.NormAltEvtl.PerformLayout()
        Me.Auswahl.ResumeLayout(False)
        Me.Auswahl.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanGroupBox4 As EvrovanGroupBox
    Friend WithEvents OhneBerechnung As System.Windows.Forms.CheckBox
    Friend WithEvents Fixpreis As System.Windows.Forms.CheckBox
    Friend WithEvents Pauschalpreis As System.Windows.Forms.CheckBox
    Friend WithEvents Ignorieren As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanGroupBox3 As EvrovanGroupBox
    Friend WithEvents Langtext As System.Windows.Forms.CheckBox
    Friend WithEvents EinzelpreiseDrucken As System.Windows.Forms.CheckBox
    Friend WithEvents OhneEinzelArtikel As System.Windows.Forms.CheckBox
    Friend WithEvents NormAltEvtl As EvrovanGroupBox
    Friend WithEvents Eventual As System.Windows.Forms.RadioButton
    Friend WithEvents Alternativ As System.Windows.Forms.RadioButton
    Friend WithEvents Normal As System.Windows.Forms.RadioButton
    Friend WithEvents Auswahl As EvrovanGroupBox
    Friend WithEvents Ende As System.Windows.Forms.RadioButton
    Friend WithEvents Anfang As System.Windows.Forms.RadioButton
    Friend WithEvents Pos As System.Windows.Forms.RadioButton

End Class
