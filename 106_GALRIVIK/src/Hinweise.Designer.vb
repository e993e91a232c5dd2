<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Hinweise
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Hinweise))
        Me.txt_Hinweis = New System.Windows.Forms.TextBox
        Me.btnNextTip = New System.Windows.Forms.Button
        Me.btnLastTip = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.check_DontShowTip = New System.Windows.Forms.CheckBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Hinweis
        '
        Me.txt_Hinweis.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txt_Hinweis.BackColor = System.Drawing.Color.White
        Me.txt_Hinweis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Hinweis.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txt_Hinweis.Location = New System.Drawing.Point(12, 44)
        Me.txt_Hinweis.Multiline = True
        Me.txt_Hinweis.Name = "txt_Hinweis"
        Me.txt_Hinweis.ReadOnly = True
        Me.txt_Hinweis.Size = New System.Drawing.Size(339, 143)
        Me.txt_Hinweis.TabIndex = 0
        '
        'btnNextTip
        '
        Me.btnNextTip.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextTip.Location = New System.Drawing.Point(12, 193)
        Me.btnNextTip.Name = "btnNextTip"
        Me.btnNextTip.Size = New System.Drawing.Size(342, 23)
        Me.btnNextTip.TabIndex = 1
        Me.btnNextTip.Text = "Nächster Tip"
        Me.btnNextTip.UseVisualStyleBackColor = True
        '
        'btnLastTip
        '
        Me.btnLastTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLastTip.Location = New System.Drawing.Point(12, 193)
        Me.btnLastTip.Name = "btnLastTip"
        Me.btnLastTip.Size = New System.Drawing.Size(118, 23)
        Me.btnLastTip.TabIndex = 1
        Me.btnLastTip.Text = "Vorheriger Tip"
        Me.btnLastTip.UseVisualStyleBackColor = True
        Me.btnLastTip.Visible = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(55, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(163, 23)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Wussten Sie schon ..."
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'check_DontShowTip
        '
        Me.check_DontShowTip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.check_DontShowTip.AutoSize = True
        Me.check_DontShowTip.Location = New System.Drawing.Point(12, 234)
        Me.check_DontShowTip.Name = "check_DontShowTip"
        Me.check_DontShowTip.Size = New System.Drawing.Size(174, 17)
        Me.check_DontShowTip.TabIndex = 3
        Me.check_DontShowTip.Text = "Tipps beim Start nicht anzeigen"
        Me.check_DontShowTip.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.hilfestellung
        Me.PictureBox1.Location = New System.Drawing.Point(12, 3)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(40, 38)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'Hinweise
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(361, 251)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.check_DontShowTip)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnLastTip)
        Me.Controls.Add(Me.btnNextTip)
        Me.Controls.Add(Me.txt_Hinweis)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Hinweise"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Hinweise"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Hinweis As System.Windows.Forms.TextBox
    Friend WithEvents btnNextTip As System.Windows.Forms.Button
    Friend WithEvents btnLastTip As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents check_DontShowTip As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
End Class
