<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MsgBoxVorlageAnhaengen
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
        Me.lblMeldungsText = New Quatero.Controls.evrovanLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.btnAnhaengen = New Quatero.Controls.EvrovanButton()
        Me.btnNeu = New Quatero.Controls.EvrovanButton()
        Me.cbEinstellungenUebernehmen = New System.Windows.Forms.CheckBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMeldungsText
        '
        Me.lblMeldungsText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMeldungsText.Location = New System.Drawing.Point(78, 12)
        Me.lblMeldungsText.Name = "lblMeldungsText"
        Me.lblMeldungsText.Size = New System.Drawing.Size(405, 60)
        Me.lblMeldungsText.EvrovanWährungAnzeigen = False
        Me.lblMeldungsText.TabIndex = 3
        Me.lblMeldungsText.Text = "Soll die ausgewählte Vorlage an den vorhandenen Text angehängt werden?"
        Me.lblMeldungsText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(60, 60)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'btnAnhaengen
        '
        Me.btnAnhaengen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAnhaengen.Location = New System.Drawing.Point(93, 75)
        Me.btnAnhaengen.Name = "btnAnhaengen"
        Me.btnAnhaengen.Size = New System.Drawing.Size(105, 32)
        Me.btnAnhaengen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnhaengen.EvrovanClickOnEnter = False
        Me.btnAnhaengen.EvrovanImageKey = Nothing
        Me.btnAnhaengen.TabIndex = 4
        Me.btnAnhaengen.Text = "Anhängen"
        Me.btnAnhaengen.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnAnhaengen.UseVisualStyleBackColor = True
        '
        'btnNeu
        '
        Me.btnNeu.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNeu.Location = New System.Drawing.Point(276, 75)
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(105, 32)
        Me.btnNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnNeu.EvrovanClickOnEnter = False
        Me.btnNeu.EvrovanImageKey = Nothing
        Me.btnNeu.TabIndex = 5
        Me.btnNeu.Text = "Überschreiben"
        Me.btnNeu.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.btnNeu.UseVisualStyleBackColor = True
        '
        'cbEinstellungenUebernehmen
        '
        Me.cbEinstellungenUebernehmen.AutoSize = True
        Me.cbEinstellungenUebernehmen.Location = New System.Drawing.Point(81, 127)
        Me.cbEinstellungenUebernehmen.Name = "cbEinstellungenUebernehmen"
        Me.cbEinstellungenUebernehmen.Size = New System.Drawing.Size(316, 17)
        Me.cbEinstellungenUebernehmen.TabIndex = 6
        Me.cbEinstellungenUebernehmen.Text = "Schriftart und Schriftgröße für angehängten Text übernehmen"
        Me.cbEinstellungenUebernehmen.UseVisualStyleBackColor = True
        '
        'MsgBoxVorlageAnhaengen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(495, 192)
        Me.Controls.Add(Me.cbEinstellungenUebernehmen)
        Me.Controls.Add(Me.btnNeu)
        Me.Controls.Add(Me.btnAnhaengen)
        Me.Controls.Add(Me.lblMeldungsText)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "MsgBoxVorlageAnhaengen"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Vorlage anhängen?"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lblMeldungsText As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAnhaengen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNeu As Quatero.Controls.EvrovanButton
    Friend WithEvents cbEinstellungenUebernehmen As System.Windows.Forms.CheckBox
End Class
