<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartPageArtikel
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
        Me.txtAutor = New System.Windows.Forms.Label
        Me.txtPreis = New System.Windows.Forms.Label
        Me.txtTitel = New System.Windows.Forms.Label
        Me.cmd_info = New System.Windows.Forms.Button
        Me.Cover = New System.Windows.Forms.PictureBox
        Me.AddWarenkorb = New System.Windows.Forms.Button
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtAutor
        '
        Me.txtAutor.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtAutor.BackColor = System.Drawing.Color.White
        Me.txtAutor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtAutor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAutor.Location = New System.Drawing.Point(4, 132)
        Me.txtAutor.Name = "txtAutor"
        Me.txtAutor.Size = New System.Drawing.Size(152, 20)
        Me.txtAutor.TabIndex = 5
        '
        'txtPreis
        '
        Me.txtPreis.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPreis.BackColor = System.Drawing.Color.White
        Me.txtPreis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPreis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPreis.Location = New System.Drawing.Point(4, 154)
        Me.txtPreis.Name = "txtPreis"
        Me.txtPreis.Size = New System.Drawing.Size(126, 20)
        Me.txtPreis.TabIndex = 9
        '
        'txtTitel
        '
        Me.txtTitel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTitel.BackColor = System.Drawing.Color.White
        Me.txtTitel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtTitel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTitel.Location = New System.Drawing.Point(3, 111)
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.Size = New System.Drawing.Size(153, 20)
        Me.txtTitel.TabIndex = 6
        '
        'cmd_info
        '
        Me.cmd_info.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmd_info.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_info.ForeColor = System.Drawing.Color.White
        Me.cmd_info.Image = Global.GALRIVIK.My.Resources.Resources.info
        Me.cmd_info.Location = New System.Drawing.Point(136, 154)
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
        Me.Cover.Location = New System.Drawing.Point(3, 4)
        Me.Cover.Name = "Cover"
        Me.Cover.Size = New System.Drawing.Size(153, 104)
        Me.Cover.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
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
        Me.AddWarenkorb.Visible = False
        '
        'StartPageArtikel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.White
        Me.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Controls.Add(Me.cmd_info)
        Me.Controls.Add(Me.txtAutor)
        Me.Controls.Add(Me.txtPreis)
        Me.Controls.Add(Me.txtTitel)
        Me.Controls.Add(Me.Cover)
        Me.Controls.Add(Me.AddWarenkorb)
        Me.Name = "StartPageArtikel"
        Me.Size = New System.Drawing.Size(160, 178)
        CType(Me.Cover, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtAutor As System.Windows.Forms.Label
    Friend WithEvents txtPreis As System.Windows.Forms.Label
    Friend WithEvents txtTitel As System.Windows.Forms.Label
    Friend WithEvents Cover As System.Windows.Forms.PictureBox
    Friend WithEvents cmd_info As System.Windows.Forms.Button
    Friend WithEvents AddWarenkorb As System.Windows.Forms.Button

End Class
