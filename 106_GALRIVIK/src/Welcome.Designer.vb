<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Welcome
    Inherits LightForm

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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Welcome))
        Me.cmd_Settings_Video = New System.Windows.Forms.Button()
        Me.cmd_Settings_HTML = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.cmd_Funktionen_Video = New System.Windows.Forms.Button()
        Me.cmd_Funktionen_HTML = New System.Windows.Forms.Button()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.check_HideWelcomeScreen = New System.Windows.Forms.CheckBox()
        Me.cmd_Exit = New System.Windows.Forms.Button()
        Me.cmd_StartGALRIVIK = New System.Windows.Forms.Button()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmd_Settings_Video
        '
        Me.cmd_Settings_Video.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmd_Settings_Video.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Settings_Video.Location = New System.Drawing.Point(10, 291)
        Me.cmd_Settings_Video.Name = "cmd_Settings_Video"
        Me.cmd_Settings_Video.Size = New System.Drawing.Size(270, 23)
        Me.cmd_Settings_Video.TabIndex = 0
        Me.cmd_Settings_Video.Text = "Als Video Ansehen"
        Me.cmd_Settings_Video.UseVisualStyleBackColor = True
        '
        'cmd_Settings_HTML
        '
        Me.cmd_Settings_HTML.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmd_Settings_HTML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Settings_HTML.Location = New System.Drawing.Point(287, 291)
        Me.cmd_Settings_HTML.Name = "cmd_Settings_HTML"
        Me.cmd_Settings_HTML.Size = New System.Drawing.Size(270, 23)
        Me.cmd_Settings_HTML.TabIndex = 0
        Me.cmd_Settings_HTML.Text = "Als HTML Präsentation ansehen"
        Me.cmd_Settings_HTML.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.ErrorImage = Nothing
        Me.PictureBox1.Image = Global.GALRIVIK.My.Resources.Resources.GALRIVIK_LOGO
        Me.PictureBox1.Location = New System.Drawing.Point(142, 41)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(274, 92)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Mistral", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(197, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(182, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Herzlich Willkommen"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(10, 139)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(540, 68)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = resources.GetString("TextBox1.Text")
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(10, 213)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(210, 26)
        Me.TextBox2.TabIndex = 4
        Me.TextBox2.Text = "Viel Spaß damit wünscht Ihnen"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(10, 233)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(210, 26)
        Me.TextBox3.TabIndex = 4
        Me.TextBox3.Text = "DORDEREL"
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(142, 265)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.ReadOnly = True
        Me.TextBox4.Size = New System.Drawing.Size(274, 20)
        Me.TextBox4.TabIndex = 4
        Me.TextBox4.Text = "GALRIVIK StartUp - Die Einstellungen"
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmd_Funktionen_Video
        '
        Me.cmd_Funktionen_Video.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmd_Funktionen_Video.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Funktionen_Video.Location = New System.Drawing.Point(11, 342)
        Me.cmd_Funktionen_Video.Name = "cmd_Funktionen_Video"
        Me.cmd_Funktionen_Video.Size = New System.Drawing.Size(269, 23)
        Me.cmd_Funktionen_Video.TabIndex = 0
        Me.cmd_Funktionen_Video.Text = "Als Video ansehen"
        Me.cmd_Funktionen_Video.UseVisualStyleBackColor = True
        '
        'cmd_Funktionen_HTML
        '
        Me.cmd_Funktionen_HTML.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.cmd_Funktionen_HTML.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Funktionen_HTML.Location = New System.Drawing.Point(287, 342)
        Me.cmd_Funktionen_HTML.Name = "cmd_Funktionen_HTML"
        Me.cmd_Funktionen_HTML.Size = New System.Drawing.Size(270, 23)
        Me.cmd_Funktionen_HTML.TabIndex = 0
        Me.cmd_Funktionen_HTML.Text = "Als HTML Präsentation ansehen"
        Me.cmd_Funktionen_HTML.UseVisualStyleBackColor = True
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(142, 320)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.ReadOnly = True
        Me.TextBox5.Size = New System.Drawing.Size(274, 16)
        Me.TextBox5.TabIndex = 4
        Me.TextBox5.Text = "GALRIVIK HowToUse - Wie benutze ich GALRIVIK?"
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'check_HideWelcomeScreen
        '
        Me.check_HideWelcomeScreen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_HideWelcomeScreen.AutoSize = True
        Me.check_HideWelcomeScreen.Location = New System.Drawing.Point(10, 419)
        Me.check_HideWelcomeScreen.Name = "check_HideWelcomeScreen"
        Me.check_HideWelcomeScreen.Size = New System.Drawing.Size(197, 17)
        Me.check_HideWelcomeScreen.TabIndex = 6
        Me.check_HideWelcomeScreen.Text = "Dieses Fenster nicht mehr anzeigen "
        Me.check_HideWelcomeScreen.UseVisualStyleBackColor = True
        '
        'cmd_Exit
        '
        Me.cmd_Exit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Exit.ForeColor = System.Drawing.Color.White
        Me.cmd_Exit.Image = Global.GALRIVIK.My.Resources.Resources.close
        Me.cmd_Exit.Location = New System.Drawing.Point(542, 1)
        Me.cmd_Exit.Name = "cmd_Exit"
        Me.cmd_Exit.Size = New System.Drawing.Size(25, 23)
        Me.cmd_Exit.TabIndex = 7
        Me.cmd_Exit.UseVisualStyleBackColor = True
        '
        'cmd_StartGALRIVIK
        '
        Me.cmd_StartGALRIVIK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_StartGALRIVIK.Location = New System.Drawing.Point(10, 372)
        Me.cmd_StartGALRIVIK.Name = "cmd_StartGALRIVIK"
        Me.cmd_StartGALRIVIK.Size = New System.Drawing.Size(547, 23)
        Me.cmd_StartGALRIVIK.TabIndex = 9
        Me.cmd_StartGALRIVIK.Text = "GALRIVIK starten"
        Me.cmd_StartGALRIVIK.UseVisualStyleBackColor = True
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(142, 372)
        Me.TextBox6.Multiline = True
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.ReadOnly = True
        Me.TextBox6.Size = New System.Drawing.Size(274, 16)
        Me.TextBox6.TabIndex = 4
        Me.TextBox6.Text = "Registrierung"
        Me.TextBox6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox6.Visible = False
        '
        'Welcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.White
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(568, 442)
        Me.Controls.Add(Me.cmd_StartGALRIVIK)
        Me.Controls.Add(Me.cmd_Exit)
        Me.Controls.Add(Me.check_HideWelcomeScreen)
        Me.Controls.Add(Me.TextBox6)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmd_Funktionen_HTML)
        Me.Controls.Add(Me.cmd_Settings_HTML)
        Me.Controls.Add(Me.cmd_Funktionen_Video)
        Me.Controls.Add(Me.cmd_Settings_Video)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Welcome"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GALRIVIK - Herzlich Willkommen"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.cmd_Settings_Video, 0)
        Me.Controls.SetChildIndex(Me.cmd_Funktionen_Video, 0)
        Me.Controls.SetChildIndex(Me.cmd_Settings_HTML, 0)
        Me.Controls.SetChildIndex(Me.cmd_Funktionen_HTML, 0)
        Me.Controls.SetChildIndex(Me.PictureBox1, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.Controls.SetChildIndex(Me.TextBox2, 0)
        Me.Controls.SetChildIndex(Me.TextBox3, 0)
        Me.Controls.SetChildIndex(Me.TextBox4, 0)
        Me.Controls.SetChildIndex(Me.TextBox5, 0)
        Me.Controls.SetChildIndex(Me.TextBox6, 0)
        Me.Controls.SetChildIndex(Me.check_HideWelcomeScreen, 0)
        Me.Controls.SetChildIndex(Me.cmd_Exit, 0)
        Me.Controls.SetChildIndex(Me.cmd_StartGALRIVIK, 0)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmd_Settings_Video As System.Windows.Forms.Button
    Friend WithEvents cmd_Settings_HTML As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents cmd_Funktionen_Video As System.Windows.Forms.Button
    Friend WithEvents cmd_Funktionen_HTML As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents check_HideWelcomeScreen As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_Exit As System.Windows.Forms.Button
    Friend WithEvents cmd_StartGALRIVIK As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
