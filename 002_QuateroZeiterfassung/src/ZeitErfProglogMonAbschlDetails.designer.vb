<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfProglogMonAbschlDetails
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
        Me.gbDetails = New System.Windows.Forms.GroupBox()
        Me.txtMonatJahr = New System.Windows.Forms.TextBox()
        Me.txtUser = New System.Windows.Forms.TextBox()
        Me.lblUser = New System.Windows.Forms.Label()
        Me.lblMonatJahr = New System.Windows.Forms.Label()
        Me.txtMonteur = New System.Windows.Forms.TextBox()
        Me.lblMonteur = New System.Windows.Forms.Label()
        Me.gbBeschreibung = New System.Windows.Forms.GroupBox()
        Me.txtBeschreibung = New System.Windows.Forms.TextBox()
        Me.lblAnlage = New System.Windows.Forms.Label()
        Me.txtDatum = New Quatero.Controls.ctlDatumEingabe()
        Me.gbDetails.SuspendLayout()
        Me.gbBeschreibung.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbDetails
        '
        Me.gbDetails.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbDetails.Controls.Add(Me.txtDatum)
        Me.gbDetails.Controls.Add(Me.lblAnlage)
        Me.gbDetails.Controls.Add(Me.txtMonatJahr)
        Me.gbDetails.Controls.Add(Me.txtUser)
        Me.gbDetails.Controls.Add(Me.lblUser)
        Me.gbDetails.Controls.Add(Me.lblMonatJahr)
        Me.gbDetails.Controls.Add(Me.txtMonteur)
        Me.gbDetails.Controls.Add(Me.lblMonteur)
        Me.gbDetails.Location = New System.Drawing.Point(12, 12)
        Me.gbDetails.Name = "gbDetails"
        Me.gbDetails.Size = New System.Drawing.Size(642, 100)
        Me.gbDetails.TabIndex = 0
        Me.gbDetails.TabStop = False
        Me.gbDetails.Text = "Details"
        '
        'txtMonatJahr
        '
        Me.txtMonatJahr.Location = New System.Drawing.Point(388, 26)
        Me.txtMonatJahr.Name = "txtMonatJahr"
        Me.txtMonatJahr.ReadOnly = True
        Me.txtMonatJahr.Size = New System.Drawing.Size(185, 20)
        Me.txtMonatJahr.TabIndex = 5
        '
        'txtUser
        '
        Me.txtUser.Location = New System.Drawing.Point(73, 58)
        Me.txtUser.Name = "txtUser"
        Me.txtUser.ReadOnly = True
        Me.txtUser.Size = New System.Drawing.Size(185, 20)
        Me.txtUser.TabIndex = 4
        '
        'lblUser
        '
        Me.lblUser.AutoSize = True
        Me.lblUser.Location = New System.Drawing.Point(15, 61)
        Me.lblUser.Name = "lblUser"
        Me.lblUser.Size = New System.Drawing.Size(52, 13)
        Me.lblUser.TabIndex = 3
        Me.lblUser.Text = "Benutzer:"
        '
        'lblMonatJahr
        '
        Me.lblMonatJahr.AutoSize = True
        Me.lblMonatJahr.Location = New System.Drawing.Point(311, 29)
        Me.lblMonatJahr.Name = "lblMonatJahr"
        Me.lblMonatJahr.Size = New System.Drawing.Size(71, 13)
        Me.lblMonatJahr.TabIndex = 2
        Me.lblMonatJahr.Text = "Monat / Jahr:"
        '
        'txtMonteur
        '
        Me.txtMonteur.Location = New System.Drawing.Point(73, 26)
        Me.txtMonteur.Name = "txtMonteur"
        Me.txtMonteur.ReadOnly = True
        Me.txtMonteur.Size = New System.Drawing.Size(185, 20)
        Me.txtMonteur.TabIndex = 1
        '
        'lblMonteur
        '
        Me.lblMonteur.AutoSize = True
        Me.lblMonteur.Location = New System.Drawing.Point(6, 29)
        Me.lblMonteur.Name = "lblMonteur"
        Me.lblMonteur.Size = New System.Drawing.Size(49, 13)
        Me.lblMonteur.TabIndex = 0
        Me.lblMonteur.Text = "Monteur:"
        '
        'gbBeschreibung
        '
        Me.gbBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.gbBeschreibung.Controls.Add(Me.txtBeschreibung)
        Me.gbBeschreibung.Location = New System.Drawing.Point(12, 118)
        Me.gbBeschreibung.Name = "gbBeschreibung"
        Me.gbBeschreibung.Size = New System.Drawing.Size(642, 291)
        Me.gbBeschreibung.TabIndex = 1
        Me.gbBeschreibung.TabStop = False
        Me.gbBeschreibung.Text = "Beschreibung"
        '
        'txtBeschreibung
        '
        Me.txtBeschreibung.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBeschreibung.Location = New System.Drawing.Point(6, 19)
        Me.txtBeschreibung.Multiline = True
        Me.txtBeschreibung.Name = "txtBeschreibung"
        Me.txtBeschreibung.Size = New System.Drawing.Size(630, 266)
        Me.txtBeschreibung.TabIndex = 0
        '
        'lblAnlage
        '
        Me.lblAnlage.AutoSize = True
        Me.lblAnlage.Location = New System.Drawing.Point(311, 61)
        Me.lblAnlage.Name = "lblAnlage"
        Me.lblAnlage.Size = New System.Drawing.Size(72, 13)
        Me.lblAnlage.TabIndex = 6
        Me.lblAnlage.Text = "Anlagedatum:"
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(388, 58)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(185, 20)
        Me.txtDatum.EvrovanDatumEingabe = True
        Me.txtDatum.EvrovanUhrzeitEingabe = True
        Me.txtDatum.TabIndex = 7
        Me.txtDatum.Tag = ""
        '
        'ZeitErfProglogMonAbschlDetails
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 421)
        Me.Controls.Add(Me.gbBeschreibung)
        Me.Controls.Add(Me.gbDetails)
        Me.Name = "ZeitErfProglogMonAbschlDetails"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Monatsabschluss"
        Me.gbDetails.ResumeLayout(False)
        Me.gbDetails.PerformLayout()
        Me.gbBeschreibung.ResumeLayout(False)
        Me.gbBeschreibung.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbDetails As System.Windows.Forms.GroupBox
    Friend WithEvents txtMonatJahr As System.Windows.Forms.TextBox
    Friend WithEvents txtUser As System.Windows.Forms.TextBox
    Friend WithEvents lblUser As System.Windows.Forms.Label
    Friend WithEvents lblMonatJahr As System.Windows.Forms.Label
    Friend WithEvents txtMonteur As System.Windows.Forms.TextBox
    Friend WithEvents lblMonteur As System.Windows.Forms.Label
    Friend WithEvents gbBeschreibung As System.Windows.Forms.GroupBox
    Friend WithEvents txtBeschreibung As System.Windows.Forms.TextBox
    Friend WithEvents lblAnlage As System.Windows.Forms.Label
    Friend WithEvents txtDatum As Quatero.Controls.ctlDatumEingabe
End Class
