<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ExportBox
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ExportBox))
        Me.txt_Eingabe = New System.Windows.Forms.TextBox()
        Me.cmd_OK = New System.Windows.Forms.Button()
        Me.cmd_Abbrechen = New System.Windows.Forms.Button()
        Me.cmd_Parken = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.lbl_Text = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.lbl_weitereArtikel = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txt_Eingabe
        '
        Me.txt_Eingabe.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_Eingabe.Location = New System.Drawing.Point(104, 29)
        Me.txt_Eingabe.Name = "txt_Eingabe"
        Me.txt_Eingabe.Size = New System.Drawing.Size(318, 23)
        Me.txt_Eingabe.TabIndex = 0
        Me.txt_Eingabe.Text = "1"
        Me.txt_Eingabe.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'cmd_OK
        '
        Me.cmd_OK.BackColor = System.Drawing.Color.White
        Me.cmd_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_OK.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_OK.Image = My.Resources.Resources.check
        Me.cmd_OK.Location = New System.Drawing.Point(104, 58)
        Me.cmd_OK.Name = "cmd_OK"
        Me.cmd_OK.Size = New System.Drawing.Size(102, 46)
        Me.cmd_OK.TabIndex = 1
        Me.cmd_OK.Text = "OK"
        Me.cmd_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.cmd_OK, "klicken Sie hier oder drücken Sie Enter um die Eingabe zu übernehmen")
        Me.cmd_OK.UseVisualStyleBackColor = False
        '
        'cmd_Abbrechen
        '
        Me.cmd_Abbrechen.BackColor = System.Drawing.Color.White
        Me.cmd_Abbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Abbrechen.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Abbrechen.Image = My.Resources.Resources.close
        Me.cmd_Abbrechen.Location = New System.Drawing.Point(212, 58)
        Me.cmd_Abbrechen.Name = "cmd_Abbrechen"
        Me.cmd_Abbrechen.Size = New System.Drawing.Size(102, 46)
        Me.cmd_Abbrechen.TabIndex = 2
        Me.cmd_Abbrechen.Text = "Abbrechen"
        Me.cmd_Abbrechen.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.cmd_Abbrechen, "Hier klicken oder Escape drücken um die Eingabe abzubrechen")
        Me.cmd_Abbrechen.UseVisualStyleBackColor = False
        '
        'cmd_Parken
        '
        Me.cmd_Parken.BackColor = System.Drawing.Color.White
        Me.cmd_Parken.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmd_Parken.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmd_Parken.Image = My.Resources.Resources.plus
        Me.cmd_Parken.Location = New System.Drawing.Point(320, 58)
        Me.cmd_Parken.Name = "cmd_Parken"
        Me.cmd_Parken.Size = New System.Drawing.Size(102, 46)
        Me.cmd_Parken.TabIndex = 3
        Me.cmd_Parken.Text = "Sammeln"
        Me.cmd_Parken.TextImageRelation = System.Windows.Forms.TextImageRelation.TextAboveImage
        Me.ToolTip1.SetToolTip(Me.cmd_Parken, "Hier klicken oder Alt drücken um die Position zu parken")
        Me.cmd_Parken.UseVisualStyleBackColor = False
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.White
        Me.PictureBox1.Image = My.Resources.Resources.keyboard
        Me.PictureBox1.Location = New System.Drawing.Point(12, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(81, 72)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'lbl_Text
        '
        Me.lbl_Text.AutoSize = True
        Me.lbl_Text.BackColor = System.Drawing.Color.White
        Me.lbl_Text.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Text.Location = New System.Drawing.Point(101, 10)
        Me.lbl_Text.Name = "lbl_Text"
        Me.lbl_Text.Size = New System.Drawing.Size(151, 16)
        Me.lbl_Text.TabIndex = 5
        Me.lbl_Text.Text = "Bitte Menge eingeben"
        '
        'lbl_weitereArtikel
        '
        Me.lbl_weitereArtikel.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.lbl_weitereArtikel.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_weitereArtikel.Location = New System.Drawing.Point(9, 110)
        Me.lbl_weitereArtikel.Name = "lbl_weitereArtikel"
        Me.lbl_weitereArtikel.Size = New System.Drawing.Size(413, 21)
        Me.lbl_weitereArtikel.TabIndex = 6
        Me.lbl_weitereArtikel.Text = "WEITERE_ARTIKEL_INFO"
        Me.lbl_weitereArtikel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lbl_weitereArtikel.Visible = False
        '
        'ExportBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(431, 140)
        Me.ControlBox = False
        Me.Controls.Add(Me.lbl_weitereArtikel)
        Me.Controls.Add(Me.lbl_Text)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.cmd_Parken)
        Me.Controls.Add(Me.cmd_Abbrechen)
        Me.Controls.Add(Me.cmd_OK)
        Me.Controls.Add(Me.txt_Eingabe)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "ExportBox"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Mengeneingabe"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txt_Eingabe As System.Windows.Forms.TextBox
    Friend WithEvents cmd_OK As System.Windows.Forms.Button
    Friend WithEvents cmd_Abbrechen As System.Windows.Forms.Button
    Friend WithEvents cmd_Parken As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents lbl_Text As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_weitereArtikel As System.Windows.Forms.Label
End Class
