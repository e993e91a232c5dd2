Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class NutzerModusAuthentification
    Inherits LightForm

    'Form overrides dispose to clean up the component list.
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
        Me.lbl_ueberschrift = New System.Windows.Forms.Label()
        Me.lbl_warnung = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txt_password = New System.Windows.Forms.TextBox()
        Me.btn_anmelden = New System.Windows.Forms.Button()
        Me.cmb_benutzergruppe = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lbl_ueberschrift
        '
        Me.lbl_ueberschrift.AutoSize = True
        Me.lbl_ueberschrift.BackColor = System.Drawing.Color.White
        Me.lbl_ueberschrift.Location = New System.Drawing.Point(99, 19)
        Me.lbl_ueberschrift.Name = "lbl_ueberschrift"
        Me.lbl_ueberschrift.Size = New System.Drawing.Size(238, 13)
        Me.lbl_ueberschrift.TabIndex = 1
        Me.lbl_ueberschrift.Text = "BENUTZERGRUPPENMODUS IST AKTIVIERT"
        '
        'lbl_warnung
        '
        Me.lbl_warnung.AutoSize = True
        Me.lbl_warnung.BackColor = System.Drawing.Color.White
        Me.lbl_warnung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_warnung.ForeColor = System.Drawing.Color.Black
        Me.lbl_warnung.Location = New System.Drawing.Point(32, 147)
        Me.lbl_warnung.Name = "lbl_warnung"
        Me.lbl_warnung.Size = New System.Drawing.Size(302, 26)
        Me.lbl_warnung.TabIndex = 2
        Me.lbl_warnung.Text = "Falls das Fenster geschlossen wird, wird GALRIVIK " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "im Kundenmodus ak" & _
            "tiviert!"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(32, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Passwort eingeben:"
        '
        'txt_password
        '
        Me.txt_password.Location = New System.Drawing.Point(152, 85)
        Me.txt_password.Name = "txt_password"
        Me.txt_password.Size = New System.Drawing.Size(195, 20)
        Me.txt_password.TabIndex = 4
        Me.txt_password.UseSystemPasswordChar = True
        '
        'btn_anmelden
        '
        Me.btn_anmelden.BackColor = System.Drawing.Color.White
        Me.btn_anmelden.Enabled = False
        Me.btn_anmelden.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btn_anmelden.ForeColor = System.Drawing.Color.LightGray
        Me.btn_anmelden.Location = New System.Drawing.Point(152, 111)
        Me.btn_anmelden.Name = "btn_anmelden"
        Me.btn_anmelden.Size = New System.Drawing.Size(195, 23)
        Me.btn_anmelden.TabIndex = 5
        Me.btn_anmelden.Text = "Anmelden"
        Me.btn_anmelden.UseVisualStyleBackColor = False
        '
        'cmb_benutzergruppe
        '
        Me.cmb_benutzergruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmb_benutzergruppe.FormattingEnabled = True
        Me.cmb_benutzergruppe.Items.AddRange(New Object() {"Administrator", "Eingeschränkter Modus", "Kunde"})
        Me.cmb_benutzergruppe.Location = New System.Drawing.Point(152, 58)
        Me.cmb_benutzergruppe.Name = "cmb_benutzergruppe"
        Me.cmb_benutzergruppe.Size = New System.Drawing.Size(195, 21)
        Me.cmb_benutzergruppe.TabIndex = 11
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(32, 61)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 12
        Me.Label4.Text = "Benutzergruppe:"
        '
        'NutzerModusAuthentification
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ChangeSizeEnabled = False
        Me.ClientSize = New System.Drawing.Size(430, 182)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmb_benutzergruppe)
        Me.Controls.Add(Me.btn_anmelden)
        Me.Controls.Add(Me.txt_password)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lbl_warnung)
        Me.Controls.Add(Me.lbl_ueberschrift)
        Me.Name = "NutzerModusAuthentification"
        Me.Text = "NutzerModusAuthentification"
        Me.BELLETRA_MiniMaxiVisible = False
        Me.Controls.SetChildIndex(Me.lbl_ueberschrift, 0)
        Me.Controls.SetChildIndex(Me.lbl_warnung, 0)
        Me.Controls.SetChildIndex(Me.Label3, 0)
        Me.Controls.SetChildIndex(Me.txt_password, 0)
        Me.Controls.SetChildIndex(Me.btn_anmelden, 0)
        Me.Controls.SetChildIndex(Me.cmb_benutzergruppe, 0)
        Me.Controls.SetChildIndex(Me.Label4, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl_ueberschrift As System.Windows.Forms.Label
    Friend WithEvents lbl_warnung As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txt_password As System.Windows.Forms.TextBox
    Friend WithEvents btn_anmelden As System.Windows.Forms.Button
    Friend WithEvents cmb_benutzergruppe As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
