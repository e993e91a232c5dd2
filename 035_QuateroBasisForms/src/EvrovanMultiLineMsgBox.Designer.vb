<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EvrovanMultiLineMsgBox
    Inherits EvrovanForm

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
        Me.btnJa = New System.Windows.Forms.Button()
        Me.btnNein = New System.Windows.Forms.Button()
        Me.chkBisProgrammende = New System.Windows.Forms.CheckBox()
        Me.chkImmerMerken = New System.Windows.Forms.CheckBox()
        Me.chkAlleArbeitsplätze = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.rtbMsg = New System.Windows.Forms.RichTextBox()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnJa
        '
        Me.btnJa.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnJa.AutoSize = True
        Me.btnJa.Location = New System.Drawing.Point(125, 188)
        Me.btnJa.Name = "btnJa"
        Me.btnJa.Size = New System.Drawing.Size(106, 32)
        Me.btnJa.TabIndex = 0
        Me.btnJa.Text = "Ja"
        Me.btnJa.UseVisualStyleBackColor = True
        Me.btnJa.Visible = False
        '
        'btnNein
        '
        Me.btnNein.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnNein.AutoSize = True
        Me.btnNein.Location = New System.Drawing.Point(295, 188)
        Me.btnNein.Name = "btnNein"
        Me.btnNein.Size = New System.Drawing.Size(102, 32)
        Me.btnNein.TabIndex = 1
        Me.btnNein.Text = "Nein"
        Me.btnNein.UseVisualStyleBackColor = True
        Me.btnNein.Visible = False
        '
        'chkBisProgrammende
        '
        Me.chkBisProgrammende.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkBisProgrammende.Location = New System.Drawing.Point(159, 237)
        Me.chkBisProgrammende.Name = "chkBisProgrammende"
        Me.chkBisProgrammende.Size = New System.Drawing.Size(278, 17)
        Me.chkBisProgrammende.TabIndex = 3
        Me.chkBisProgrammende.Text = "Antwort bis zum Programmende merken"
        Me.chkBisProgrammende.UseVisualStyleBackColor = True
        '
        'chkImmerMerken
        '
        Me.chkImmerMerken.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkImmerMerken.Location = New System.Drawing.Point(159, 260)
        Me.chkImmerMerken.Name = "chkImmerMerken"
        Me.chkImmerMerken.Size = New System.Drawing.Size(238, 18)
        Me.chkImmerMerken.TabIndex = 4
        Me.chkImmerMerken.Text = "Antwort für immer merken"
        Me.chkImmerMerken.UseVisualStyleBackColor = True
        '
        'chkAlleArbeitsplätze
        '
        Me.chkAlleArbeitsplätze.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkAlleArbeitsplätze.Location = New System.Drawing.Point(184, 284)
        Me.chkAlleArbeitsplätze.Name = "chkAlleArbeitsplätze"
        Me.chkAlleArbeitsplätze.Size = New System.Drawing.Size(213, 17)
        Me.chkAlleArbeitsplätze.TabIndex = 5
        Me.chkAlleArbeitsplätze.Text = "für alle Arbeitsplätze"
        Me.chkAlleArbeitsplätze.UseVisualStyleBackColor = True
        Me.chkAlleArbeitsplätze.Visible = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.AutoSize = True
        Me.btnOK.Location = New System.Drawing.Point(199, 188)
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
        'rtbMsg
        '
        Me.rtbMsg.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtbMsg.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbMsg.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbMsg.Location = New System.Drawing.Point(77, 9)
        Me.rtbMsg.Name = "rtbMsg"
        Me.rtbMsg.ReadOnly = True
        Me.rtbMsg.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.rtbMsg.Size = New System.Drawing.Size(416, 173)
        Me.rtbMsg.TabIndex = 8
        Me.rtbMsg.Text = ""
        '
        'EvrovanMultiLineMsgBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(505, 311)
        Me.Controls.Add(Me.rtbMsg)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.chkAlleArbeitsplätze)
        Me.Controls.Add(Me.chkImmerMerken)
        Me.Controls.Add(Me.chkBisProgrammende)
        Me.Controls.Add(Me.btnNein)
        Me.Controls.Add(Me.btnJa)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "EvrovanMultiLineMsgBox"
        Me.ShowInTaskbar = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnJa As System.Windows.Forms.Button
    Friend WithEvents btnNein As System.Windows.Forms.Button
    Friend WithEvents chkBisProgrammende As System.Windows.Forms.CheckBox
    Friend WithEvents chkImmerMerken As System.Windows.Forms.CheckBox
    Friend WithEvents chkAlleArbeitsplätze As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbMsg As System.Windows.Forms.RichTextBox
End Class
