<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKreditorSuchen
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    Friend WithEvents txtPNr As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtBez As System.Windows.Forms.TextBox
    Friend WithEvents txtKzBez As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtNummer As System.Windows.Forms.TextBox
    Friend WithEvents txtKdRefNr As System.Windows.Forms.TextBox
    Friend WithEvents txtKdNr As System.Windows.Forms.TextBox
    Friend WithEvents cboSuchenNach As System.Windows.Forms.ComboBox
    Friend WithEvents btnAbbruch As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents txtBelegNr As System.Windows.Forms.TextBox
    Friend WithEvents lblBelegNr As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtNummer = New System.Windows.Forms.TextBox
        Me.txtKdRefNr = New System.Windows.Forms.TextBox
        Me.txtKdNr = New System.Windows.Forms.TextBox
        Me.txtPNr = New System.Windows.Forms.TextBox
        Me.btnAbbruch = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBez = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txtKzBez = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.cboSuchenNach = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtBelegNr = New System.Windows.Forms.TextBox
        Me.lblBelegNr = New System.Windows.Forms.Label
        Me.SuspendLayout()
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
        Me.btnAbbruch.TabIndex = 8
        Me.btnAbbruch.Text = "&Abbruch"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(200, 264)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 32)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "&OK"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(72, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Nummer"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(16, 136)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(109, 16)
        Me.Label3.TabIndex = 15
        Me.Label3.Text = "Kundenreferenz-Nr"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(16, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(109, 16)
        Me.Label2.TabIndex = 14
        Me.Label2.Text = "Kunden-Nr"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(16, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(109, 16)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "Projekt-Nr"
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
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 88)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(109, 16)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Bezeichnung"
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
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(109, 16)
        Me.Label9.TabIndex = 12
        Me.Label9.Text = "Kurzbezeichnung"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(16, 8)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(224, 14)
        Me.Label10.TabIndex = 10
        Me.Label10.Text = "Suche im Ordner:  KREDITOR"
        '
        'cboSuchenNach
        '
        Me.cboSuchenNach.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cboSuchenNach.Items.AddRange(New Object() {"BESTELLUNG", "GUTSCHRIFT", "LIEFERSCHEIN", "RECHNUNG"})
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
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 16
        Me.Label4.Text = "Suchen nach"
        '
        'txtBelegNr
        '
        Me.txtBelegNr.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtBelegNr.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBelegNr.Location = New System.Drawing.Point(112, 232)
        Me.txtBelegNr.Name = "txtBelegNr"
        Me.txtBelegNr.Size = New System.Drawing.Size(176, 21)
        Me.txtBelegNr.TabIndex = 7
        Me.txtBelegNr.Text = ""
        Me.txtBelegNr.Visible = False
        '
        'lblBelegNr
        '
        Me.lblBelegNr.BackColor = System.Drawing.Color.Transparent
        Me.lblBelegNr.Font = New System.Drawing.Font("Arial Unicode MS", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBelegNr.Location = New System.Drawing.Point(16, 232)
        Me.lblBelegNr.Name = "lblBelegNr"
        Me.lblBelegNr.Size = New System.Drawing.Size(72, 16)
        Me.lblBelegNr.TabIndex = 18
        Me.lblBelegNr.Text = "BelegNr"
        Me.lblBelegNr.Visible = False
        '
        'frmKreditorSuchen
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnAbbruch
        Me.ClientSize = New System.Drawing.Size(304, 310)
        Me.Controls.Add(Me.txtBelegNr)
        Me.Controls.Add(Me.txtKzBez)
        Me.Controls.Add(Me.txtBez)
        Me.Controls.Add(Me.txtNummer)
        Me.Controls.Add(Me.txtKdRefNr)
        Me.Controls.Add(Me.txtKdNr)
        Me.Controls.Add(Me.txtPNr)
        Me.Controls.Add(Me.lblBelegNr)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cboSuchenNach)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnAbbruch)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Name = "frmKreditorSuchen"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Suchmaske"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

End Class
