<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfBuchenVorgangZeitenHinweis
    Inherits Basis.Forms.EvrovanForm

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
        Me.lblTitel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblBisGebZeit = New System.Windows.Forms.Label()
        Me.lblKalkStunden = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lblTitel
        '
        Me.lblTitel.Location = New System.Drawing.Point(12, 9)
        Me.lblTitel.Name = "lblTitel"
        Me.lblTitel.Size = New System.Drawing.Size(430, 20)
        Me.lblTitel.TabIndex = 0
        Me.lblTitel.Text = "Projekt / Vorgang:"
        Me.lblTitel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(12, 29)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(430, 20)
        Me.Label2.TabIndex = 1
        '
        'lblBisGebZeit
        '
        Me.lblBisGebZeit.Location = New System.Drawing.Point(228, 69)
        Me.lblBisGebZeit.Name = "lblBisGebZeit"
        Me.lblBisGebZeit.Size = New System.Drawing.Size(111, 20)
        Me.lblBisGebZeit.TabIndex = 2
        Me.lblBisGebZeit.Text = "90,00 Stunden"
        Me.lblBisGebZeit.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblKalkStunden
        '
        Me.lblKalkStunden.Location = New System.Drawing.Point(228, 49)
        Me.lblKalkStunden.Name = "lblKalkStunden"
        Me.lblKalkStunden.Size = New System.Drawing.Size(111, 20)
        Me.lblKalkStunden.TabIndex = 3
        Me.lblKalkStunden.Text = "0,00 Stunden"
        Me.lblKalkStunden.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(12, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(210, 20)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "kalkulierte Zeit:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(210, 20)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "bisher gebuchte Zeit:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(137, 105)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(172, 34)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'ZeitErfBuchenVorgangZeitenHinweis
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(464, 151)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblKalkStunden)
        Me.Controls.Add(Me.lblBisGebZeit)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblTitel)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(480, 190)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(480, 190)
        Me.Name = "ZeitErfBuchenVorgangZeitenHinweis"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Hinweis"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblTitel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblBisGebZeit As System.Windows.Forms.Label
    Friend WithEvents lblKalkStunden As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
End Class
