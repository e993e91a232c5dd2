<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanMsgBox
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form Überschreibungen bereinigen den Komponentenliste.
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
        Me.btnJa = New System.Windows.Forms.Button()
        Me.btnNein = New System.Windows.Forms.Button()
        Me.LabelText = New System.Windows.Forms.Label()
        Me.chkBisProgrammende = New System.Windows.Forms.CheckBox()
        Me.chkImmerMerken = New System.Windows.Forms.CheckBox()
        Me.chkAlleArbeitsplätze = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnJa
        '
        Me.btnJa.AutoSize = True
        Me.btnJa.Location = New System.Drawing.Point(77, 67)
        Me.btnJa.Name = "btnJa"
        Me.btnJa.Size = New System.Drawing.Size(106, 32)
        Me.btnJa.TabIndex = 0
        Me.btnJa.Text = "Ja"
        Me.btnJa.UseVisualStyleBackColor = True
        Me.btnJa.Visible = False
        '
        'btnNein
        '
        Me.btnNein.AutoSize = True
        Me.btnNein.Location = New System.Drawing.Point(247, 67)
        Me.btnNein.Name = "btnNein"
        Me.btnNein.Size = New System.Drawing.Size(102, 32)
        Me.btnNein.TabIndex = 1
        Me.btnNein.Text = "Nein"
        Me.btnNein.UseVisualStyleBackColor = True
        Me.btnNein.Visible = False
        '
        'LabelText
        '
        Me.LabelText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelText.Location = New System.Drawing.Point(52, 9)
        Me.LabelText.Name = "LabelText"
        Me.LabelText.Size = New System.Drawing.Size(340, 47)
        Me.LabelText.TabIndex = 2
        Me.LabelText.Text = "LabelText"
        Me.LabelText.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkBisProgrammende
        '
        Me.chkBisProgrammende.Location = New System.Drawing.Point(111, 116)
        Me.chkBisProgrammende.Name = "chkBisProgrammende"
        Me.chkBisProgrammende.Size = New System.Drawing.Size(278, 17)
        Me.chkBisProgrammende.TabIndex = 3
        Me.chkBisProgrammende.Text = "Antwort bis zum Programmende merken"
        Me.chkBisProgrammende.UseVisualStyleBackColor = True
        '
        'chkImmerMerken
        '
        Me.chkImmerMerken.Location = New System.Drawing.Point(111, 139)
        Me.chkImmerMerken.Name = "chkImmerMerken"
        Me.chkImmerMerken.Size = New System.Drawing.Size(238, 18)
        Me.chkImmerMerken.TabIndex = 4
        Me.chkImmerMerken.Text = "Antwort für immer merken"
        Me.chkImmerMerken.UseVisualStyleBackColor = True
        '
        'chkAlleArbeitsplätze
        '
        Me.chkAlleArbeitsplätze.Location = New System.Drawing.Point(136, 163)
        Me.chkAlleArbeitsplätze.Name = "chkAlleArbeitsplätze"
        Me.chkAlleArbeitsplätze.Size = New System.Drawing.Size(213, 17)
        Me.chkAlleArbeitsplätze.TabIndex = 5
        Me.chkAlleArbeitsplätze.Text = "für alle Arbeitsplätze"
        Me.chkAlleArbeitsplätze.UseVisualStyleBackColor = True
        Me.chkAlleArbeitsplätze.Visible = False
        '
        'btnOK
        '
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(151, 67)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(106, 32)
        Me.btnOK.TabIndex = 6
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(4, 9)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 53)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'EvrovanMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(424, 197)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAlleArbeitsplätze)
        Me.Controls.Add(Me.chkImmerMerken)
        Me.Controls.Add(Me.chkBisProgrammende)
        Me.Controls.Add(Me.LabelText)
        Me.Controls.Add(Me.btnNein)
        Me.Controls.Add(Me.btnJa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EvrovanMsgBox"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnJa As Button
    Friend WithEvents btnNein As Button
    Friend WithEvents LabelText As Label
    Friend WithEvents chkBisProgrammende As CheckBox
    Friend WithEvents chkImmerMerken As CheckBox
    Friend WithEvents chkAlleArbeitsplätze As CheckBox
    Friend WithEvents btnOK As Button
    Friend WithEvents PictureBox1 As PictureBox
End Class
