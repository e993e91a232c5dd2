<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlideShowArtikel
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtAutor = New System.Windows.Forms.Label()
        Me.txtProdukttyp = New System.Windows.Forms.Label()
        Me.txtPreis = New System.Windows.Forms.Label()
        Me.txtTitel = New System.Windows.Forms.Label()
        Me.txtEAN = New System.Windows.Forms.Label()
        Me.txtDB = New System.Windows.Forms.Label()
        Me.cmd_info = New System.Windows.Forms.Button()
        Me.Cover = New System.Windows.Forms.PictureBox()
        Me.AddWarenkorb = New System.Windows.Forms.Button()
        Me.txtMwst = New System.Windows.Forms.Label()
        Me.lblWWS = New System.Windows.Forms.Label()
        Me.txtVerlag = New System.Windows.Forms.Label()
        Me.txtMeldenummer = New System.Windows.Forms.Label()
        Me.check_InWarenkorb = New System.Windows.Forms.CheckBox()
        Me.cmd_LieferInfo = New System.Windows.Forms.Button()
        Me.cmd_IsBundle = New System.Windows.Forms.Button()
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAutor
        '
        Me.txtAutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutor.BackColor = System.Drawing.Color.White
        Me.txtAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutor.Location = New System.Drawing.Point(4, 22)
        Me.txtAutor.Name = "txtAutor"
        Me.txtAutor.Size = New System.Drawing.Size(224, 20)
        Me.txtAutor.TabIndex = 5
        '
        'txtProdukttyp
        '
        Me.txtProdukttyp.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtProdukttyp.BackColor = System.Drawing.Color.White
        Me.txtProdukttyp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtProdukttyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtProdukttyp.Location = New System.Drawing.Point(106, 108)
        Me.txtProdukttyp.Name = "txtProdukttyp"
        Me.txtProdukttyp.Size = New System.Drawing.Size(81, 20)
        Me.txtProdukttyp.TabIndex = 8
        '
        'txtPreis
        '
        Me.txtPreis.BackColor = System.Drawing.Color.White
        Me.txtPreis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreis.Location = New System.Drawing.Point(106, 86)
        Me.txtPreis.Name = "txtPreis"
        Me.txtPreis.Size = New System.Drawing.Size(92, 20)
        Me.txtPreis.TabIndex = 9
        '
        'txtTitel
        '
        Me.txtTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitel.BackColor = System.Drawing.Color.White
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.Location = New System.Drawing.Point(4, 1)
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.Size = New System.Drawing.Size(224, 20)
        Me.txtTitel.TabIndex = 6
        '
        'txtEAN
        '
        Me.txtEAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtEAN.BackColor = System.Drawing.Color.White
        Me.txtEAN.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtEAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEAN.Location = New System.Drawing.Point(106, 64)
        Me.txtEAN.Name = "txtEAN"
        Me.txtEAN.Size = New System.Drawing.Size(138, 20)
        Me.txtEAN.TabIndex = 3
        '
        'txtDB
        '
        Me.txtDB.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtDB.BackColor = System.Drawing.Color.White
        Me.txtDB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtDB.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDB.Location = New System.Drawing.Point(106, 130)
        Me.txtDB.Name = "txtDB"
        Me.txtDB.Size = New System.Drawing.Size(112, 20)
        Me.txtDB.TabIndex = 4
        '
        'cmd_info
        '
        Me.cmd_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_info.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_info.ForeColor = System.Drawing.Color.White
        Me.cmd_info.Image = My.Resources.info
        Me.cmd_info.Location = New System.Drawing.Point(224, 153)
        Me.cmd_info.Name = "cmd_info"
        Me.cmd_info.Size = New System.Drawing.Size(20, 20)
        Me.cmd_info.TabIndex = 11
        Me.cmd_info.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_info.UseVisualStyleBackColor = True
        '
        'Cover
        '
        Me.Cover.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Cover.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Cover.Location = New System.Drawing.Point(4, 64)
        Me.Cover.Name = "Cover"
        Me.Cover.Size = New System.Drawing.Size(96, 107)
        Me.Cover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Cover.TabIndex = 2
        Me.Cover.TabStop = False
        '
        'AddWarenkorb
        '
        Me.AddWarenkorb.Location = New System.Drawing.Point(14, 71)
        Me.AddWarenkorb.Name = "AddWarenkorb"
        Me.AddWarenkorb.Size = New System.Drawing.Size(75, 23)
        Me.AddWarenkorb.TabIndex = 10
        Me.AddWarenkorb.Text = "Button1"
        Me.AddWarenkorb.UseVisualStyleBackColor = True
        '
        'txtMwst
        '
        Me.txtMwst.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMwst.BackColor = System.Drawing.Color.White
        Me.txtMwst.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMwst.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMwst.Location = New System.Drawing.Point(204, 86)
        Me.txtMwst.Name = "txtMwst"
        Me.txtMwst.Size = New System.Drawing.Size(40, 20)
        Me.txtMwst.TabIndex = 7
        '
        'lblWWS
        '
        Me.lblWWS.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblWWS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWWS.Location = New System.Drawing.Point(106, 151)
        Me.lblWWS.Name = "lblWWS"
        Me.lblWWS.Size = New System.Drawing.Size(112, 20)
        Me.lblWWS.TabIndex = 12
        '
        'txtVerlag
        '
        Me.txtVerlag.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVerlag.BackColor = System.Drawing.Color.White
        Me.txtVerlag.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtVerlag.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVerlag.Location = New System.Drawing.Point(4, 43)
        Me.txtVerlag.Name = "txtVerlag"
        Me.txtVerlag.Size = New System.Drawing.Size(240, 20)
        Me.txtVerlag.TabIndex = 5
        '
        'txtMeldenummer
        '
        Me.txtMeldenummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtMeldenummer.BackColor = System.Drawing.Color.White
        Me.txtMeldenummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMeldenummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMeldenummer.Location = New System.Drawing.Point(193, 108)
        Me.txtMeldenummer.Name = "txtMeldenummer"
        Me.txtMeldenummer.Size = New System.Drawing.Size(51, 20)
        Me.txtMeldenummer.TabIndex = 7
        '
        'check_InWarenkorb
        '
        Me.check_InWarenkorb.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.check_InWarenkorb.AutoSize = True
        Me.check_InWarenkorb.Location = New System.Drawing.Point(231, 0)
        Me.check_InWarenkorb.Name = "check_InWarenkorb"
        Me.check_InWarenkorb.Size = New System.Drawing.Size(15, 14)
        Me.check_InWarenkorb.TabIndex = 13
        Me.check_InWarenkorb.UseVisualStyleBackColor = True
        '
        'cmd_LieferInfo
        '
        Me.cmd_LieferInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_LieferInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_LieferInfo.ForeColor = System.Drawing.Color.White
        Me.cmd_LieferInfo.Image = My.Resources.dot_grey
        Me.cmd_LieferInfo.Location = New System.Drawing.Point(223, 130)
        Me.cmd_LieferInfo.Name = "cmd_LieferInfo"
        Me.cmd_LieferInfo.Size = New System.Drawing.Size(20, 20)
        Me.cmd_LieferInfo.TabIndex = 14
        Me.cmd_LieferInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_LieferInfo.UseVisualStyleBackColor = True
        '
        'cmd_IsBundle
        '
        Me.cmd_IsBundle.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_IsBundle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_IsBundle.ForeColor = System.Drawing.Color.White
        Me.cmd_IsBundle.Image = My.Resources.wareneingang
        Me.cmd_IsBundle.Location = New System.Drawing.Point(228, 21)
        Me.cmd_IsBundle.Name = "cmd_IsBundle"
        Me.cmd_IsBundle.Size = New System.Drawing.Size(20, 20)
        Me.cmd_IsBundle.TabIndex = 15
        Me.cmd_IsBundle.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmd_IsBundle.UseVisualStyleBackColor = True
        '
        'SlideShowArtikel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.cmd_IsBundle)
        Me.Controls.Add(Me.cmd_LieferInfo)
        Me.Controls.Add(Me.check_InWarenkorb)
        Me.Controls.Add(Me.lblWWS)
        Me.Controls.Add(Me.cmd_info)
        Me.Controls.Add(Me.txtVerlag)
        Me.Controls.Add(Me.txtAutor)
        Me.Controls.Add(Me.txtMeldenummer)
        Me.Controls.Add(Me.txtMwst)
        Me.Controls.Add(Me.txtProdukttyp)
        Me.Controls.Add(Me.txtPreis)
        Me.Controls.Add(Me.txtTitel)
        Me.Controls.Add(Me.txtEAN)
        Me.Controls.Add(Me.txtDB)
        Me.Controls.Add(Me.Cover)
        Me.Controls.Add(Me.AddWarenkorb)
        Me.Name = "SlideShowArtikel"
        Me.Size = New System.Drawing.Size(248, 175)
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtAutor As System.Windows.Forms.Label
    Friend WithEvents txtProdukttyp As System.Windows.Forms.Label
    Friend WithEvents txtPreis As System.Windows.Forms.Label
    Friend WithEvents txtTitel As System.Windows.Forms.Label
    Friend WithEvents txtEAN As System.Windows.Forms.Label
    Friend WithEvents txtDB As System.Windows.Forms.Label
    Friend WithEvents Cover As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_info As System.Windows.Forms.Button
    Friend WithEvents AddWarenkorb As System.Windows.Forms.Button
    Friend WithEvents txtMwst As System.Windows.Forms.Label
    Friend WithEvents lblWWS As System.Windows.Forms.Label
    Friend WithEvents txtVerlag As System.Windows.Forms.Label
    Friend WithEvents txtMeldenummer As System.Windows.Forms.Label
    Friend WithEvents check_InWarenkorb As System.Windows.Forms.CheckBox
    Friend WithEvents cmd_LieferInfo As System.Windows.Forms.Button
    Friend WithEvents cmd_IsBundle As System.Windows.Forms.Button
End Class
