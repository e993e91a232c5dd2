<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NewFeatures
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(NewFeatures))
        Me.lbl_Info = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.Label
        Me.cmd_Activate_GratiaArtis = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.Label
        Me.check_DontShow = New System.Windows.Forms.CheckBox
        Me.TextBox3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.cmd_ActivateAngeboteGesuche = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lbl_Info
        '
        Me.lbl_Info.AutoSize = True
        Me.lbl_Info.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Info.Location = New System.Drawing.Point(12, 5)
        Me.lbl_Info.Name = "lbl_Info"
        Me.lbl_Info.Size = New System.Drawing.Size(136, 16)
        Me.lbl_Info.TabIndex = 3
        Me.lbl_Info.Text = "GALRIVIK Infoportal"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(15, 34)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(394, 16)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Text = "Neuerungen in GALRIVIK Version 1.1.0.0"
        '
        'cmd_Activate_GratiaArtis
        '
        Me.cmd_Activate_GratiaArtis.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Activate_GratiaArtis.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Activate_GratiaArtis.Location = New System.Drawing.Point(96, 365)
        Me.cmd_Activate_GratiaArtis.Name = "cmd_Activate_GratiaArtis"
        Me.cmd_Activate_GratiaArtis.Size = New System.Drawing.Size(366, 26)
        Me.cmd_Activate_GratiaArtis.TabIndex = 5
        Me.cmd_Activate_GratiaArtis.Text = "Gratia Artis Datenbank aktivieren"
        Me.cmd_Activate_GratiaArtis.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(12, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(211, 16)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "1. Der GALRIVIK Webservice"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(12, 83)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(510, 115)
        Me.TextBox2.TabIndex = 7
        Me.TextBox2.Text = resources.GetString("TextBox2.Text")
        '
        'check_DontShow
        '
        Me.check_DontShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_DontShow.AutoSize = True
        Me.check_DontShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.check_DontShow.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.check_DontShow.Location = New System.Drawing.Point(7, 411)
        Me.check_DontShow.Name = "check_DontShow"
        Me.check_DontShow.Size = New System.Drawing.Size(259, 20)
        Me.check_DontShow.TabIndex = 8
        Me.check_DontShow.Text = "Dieses Fenster nicht mehr anzeigen"
        Me.check_DontShow.UseVisualStyleBackColor = True
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(12, 288)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(513, 74)
        Me.TextBox3.TabIndex = 11
        Me.TextBox3.Text = "Die größte Kunstgemälde Datenbank in der Geschichte der Buchhandlesbranche. Jetzt " & _
            "können Sie an Ihre Kunden auch hochwertige Kunstnachdrucke zu günstigen Preisen v" & _
            "erkaufen. "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 269)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 16)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "2. Gratia Artis"
        '
        'cmd_ActivateAngeboteGesuche
        '
        Me.cmd_ActivateAngeboteGesuche.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_ActivateAngeboteGesuche.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_ActivateAngeboteGesuche.Location = New System.Drawing.Point(96, 201)
        Me.cmd_ActivateAngeboteGesuche.Name = "cmd_ActivateAngeboteGesuche"
        Me.cmd_ActivateAngeboteGesuche.Size = New System.Drawing.Size(366, 50)
        Me.cmd_ActivateAngeboteGesuche.TabIndex = 12
        Me.cmd_ActivateAngeboteGesuche.Text = "Ja, Ich möchte Angebote und Gesuche einstellen, kaufen und verkaufen"
        Me.cmd_ActivateAngeboteGesuche.UseVisualStyleBackColor = True
        '
        'NewFeatures
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(551, 439)
        Me.Controls.Add(Me.cmd_ActivateAngeboteGesuche)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.check_DontShow)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmd_Activate_GratiaArtis)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.lbl_Info)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "NewFeatures"
        Me.Text = "GALRIVIK Inforportal"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.lbl_Info, 0)
        Me.Controls.SetChildIndex(Me.TextBox1, 0)
        Me.Controls.SetChildIndex(Me.cmd_Activate_GratiaArtis, 0)
        Me.Controls.SetChildIndex(Me.Label1, 0)
        Me.Controls.SetChildIndex(Me.TextBox2, 0)
        Me.Controls.SetChildIndex(Me.check_DontShow, 0)
        Me.Controls.SetChildIndex(Me.Label2, 0)
        Me.Controls.SetChildIndex(Me.TextBox3, 0)
        Me.Controls.SetChildIndex(Me.cmd_ActivateAngeboteGesuche, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_Info As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.Label
    Friend WithEvents cmd_Activate_GratiaArtis As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.Label
    Friend WithEvents check_DontShow As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmd_ActivateAngeboteGesuche As System.Windows.Forms.Button
End Class
