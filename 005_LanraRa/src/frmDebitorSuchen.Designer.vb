Partial Public Class frmDebitorSuchen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang der Basisklasse und bereinigt die Komponentenliste.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird für den Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKdRefNr As System.Windows.Forms.TextBox
    Friend WithEvents txtKdNr As System.Windows.Forms.TextBox
    Friend WithEvents txtBez As System.Windows.Forms.TextBox
    Friend WithEvents txtKzBez As System.Windows.Forms.TextBox
    Friend WithEvents txtPNr As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboSuchenNach As System.Windows.Forms.ComboBox
    Friend WithEvents txtNummer As System.Windows.Forms.TextBox
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtKdRefNr = New System.Windows.Forms.TextBox
        Me.txtKdNr = New System.Windows.Forms.TextBox
        Me.txtBez = New System.Windows.Forms.TextBox
        Me.txtKzBez = New System.Windows.Forms.TextBox
        Me.txtPNr = New System.Windows.Forms.TextBox
        Me.btnAbbruch = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtNummer = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.cboSuchenNach = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 136)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(104, 15)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Kundenreferenz-Nr"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(16, 112)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 15)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Kunden-Nr"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Bezeichnung"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(104, 15)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "Kurzbezeichnung"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(104, 15)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Projekt-Nr"
        '
        'txtKdRefNr
        '
        Me.txtKdRefNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdRefNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdRefNr.Location = New System.Drawing.Point(136, 136)
        Me.txtKdRefNr.Name = "txtKdRefNr"
        Me.txtKdRefNr.Size = New System.Drawing.Size(152, 21)
        Me.txtKdRefNr.TabIndex = 4
        Me.txtKdRefNr.Text = ""
        '
        'txtKdNr
        '
        Me.txtKdNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKdNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKdNr.Location = New System.Drawing.Point(136, 112)
        Me.txtKdNr.Name = "txtKdNr"
        Me.txtKdNr.Size = New System.Drawing.Size(152, 21)
        Me.txtKdNr.TabIndex = 3
        Me.txtKdNr.Text = ""
        '
        'txtBez
        '
        Me.txtBez.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBez.Location = New System.Drawing.Point(136, 88)
        Me.txtBez.Name = "txtBez"
        Me.txtBez.Size = New System.Drawing.Size(152, 21)
        Me.txtBez.TabIndex = 2
        Me.txtBez.Text = ""
        '
        'txtKzBez
        '
        Me.txtKzBez.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtKzBez.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtKzBez.Location = New System.Drawing.Point(136, 64)
        Me.txtKzBez.Name = "txtKzBez"
        Me.txtKzBez.Size = New System.Drawing.Size(152, 21)
        Me.txtKzBez.TabIndex = 1
        Me.txtKzBez.Text = ""
        '
        'txtPNr
        '
        Me.txtPNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPNr.Location = New System.Drawing.Point(136, 40)
        Me.txtPNr.Name = "txtPNr"
        Me.txtPNr.Size = New System.Drawing.Size(152, 21)
        Me.txtPNr.TabIndex = 0
        Me.txtPNr.Text = ""
        '
        'btnAbbruch
        '
        Me.btnAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbruch.Location = New System.Drawing.Point(112, 264)
        Me.btnAbbruch.Name = "btnAbbruch"
        Me.btnAbbruch.Size = New System.Drawing.Size(88, 32)
        Me.btnAbbruch.TabIndex = 7
        Me.btnAbbruch.Text = "&Abbruch"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(200, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 32)
        Me.btnOK.TabIndex = 8
        Me.btnOK.Text = "&OK"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(16, 208)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Nummer"
        '
        'txtNummer
        '
        Me.txtNummer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtNummer.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtNummer.Location = New System.Drawing.Point(112, 208)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.Size = New System.Drawing.Size(176, 21)
        Me.txtNummer.TabIndex = 6
        Me.txtNummer.Text = ""
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(16, 8)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(272, 16)
        Me.Label12.TabIndex = 9
        Me.Label12.Text = "Suche im Ordner:  DEBITOR"
        '
        'cboSuchenNach
        '
        Me.cboSuchenNach.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSuchenNach.Items.AddRange(New Object() {"ANGEBOT", "AUFTRAGSBESTÄTIGUNG", "BLANKETT", "GUTSCHRIFT", "KUNDENDIENSTBERICHT", "LIEFERSCHEIN", "MAHNUNG", "MATERIALBEDARFSLISTE", "RECHNUNG"})
        Me.cboSuchenNach.Location = New System.Drawing.Point(112, 184)
        Me.cboSuchenNach.Name = "cboSuchenNach"
        Me.cboSuchenNach.Size = New System.Drawing.Size(176, 23)
        Me.cboSuchenNach.Sorted = True
        Me.cboSuchenNach.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(16, 184)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 15)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "Suchen nach"
        '
        'frmDebitorSuchen
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.CancelButton = Me.btnAbbruch
        Me.ClientSize = New System.Drawing.Size(304, 310)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboSuchenNach)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtKdRefNr)
        Me.Controls.Add(Me.txtKdNr)
        Me.Controls.Add(Me.txtBez)
        Me.Controls.Add(Me.txtKzBez)
        Me.Controls.Add(Me.txtPNr)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmDebitorSuchen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suchmaske"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
