<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEinstellungen_dordeRel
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkEntwicklungsPC = New System.Windows.Forms.CheckBox()
        Me.lblFirma = New System.Windows.Forms.Label()
        Me.txtFirma = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtAccess = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtUtilPfad = New System.Windows.Forms.TextBox()
        Me.btnSqlScripts = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtConnectionString = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkEntwicklungsPC)
        Me.GroupBox1.Controls.Add(Me.lblFirma)
        Me.GroupBox1.Controls.Add(Me.txtFirma)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.txtAccess)
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtUtilPfad)
        Me.GroupBox1.Controls.Add(Me.btnSqlScripts)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtConnectionString)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(818, 349)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Feste Testwerte"
        '
        'chkEntwicklungsPC
        '
        Me.chkEntwicklungsPC.AutoSize = True
        Me.chkEntwicklungsPC.Location = New System.Drawing.Point(389, 44)
        Me.chkEntwicklungsPC.Name = "chkEntwicklungsPC"
        Me.chkEntwicklungsPC.Size = New System.Drawing.Size(152, 17)
        Me.chkEntwicklungsPC.TabIndex = 16
        Me.chkEntwicklungsPC.Text = "EntwicklungsPC (IsDebug)"
        Me.chkEntwicklungsPC.UseVisualStyleBackColor = True
        '
        'lblFirma
        '
        Me.lblFirma.AutoSize = True
        Me.lblFirma.Location = New System.Drawing.Point(26, 26)
        Me.lblFirma.Name = "lblFirma"
        Me.lblFirma.Size = New System.Drawing.Size(32, 13)
        Me.lblFirma.TabIndex = 15
        Me.lblFirma.Text = "Firma"
        '
        'txtFirma
        '
        Me.txtFirma.Location = New System.Drawing.Point(29, 42)
        Me.txtFirma.Name = "txtFirma"
        Me.txtFirma.Size = New System.Drawing.Size(343, 20)
        Me.txtFirma.TabIndex = 14
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(26, 283)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 13)
        Me.Label2.TabIndex = 12
        Me.Label2.Text = "AccessPfad"
        '
        'txtAccess
        '
        Me.txtAccess.Location = New System.Drawing.Point(29, 299)
        Me.txtAccess.Name = "txtAccess"
        Me.txtAccess.Size = New System.Drawing.Size(614, 20)
        Me.txtAccess.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 248)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(109, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "UtilPfad für SqlScripts"
        '
        'txtUtilPfad
        '
        Me.txtUtilPfad.Location = New System.Drawing.Point(29, 264)
        Me.txtUtilPfad.Name = "txtUtilPfad"
        Me.txtUtilPfad.Size = New System.Drawing.Size(614, 20)
        Me.txtUtilPfad.TabIndex = 9
        '
        'btnSqlScripts
        '
        Me.btnSqlScripts.Location = New System.Drawing.Point(649, 248)
        Me.btnSqlScripts.Name = "btnSqlScripts"
        Me.btnSqlScripts.Size = New System.Drawing.Size(142, 35)
        Me.btnSqlScripts.TabIndex = 7
        Me.btnSqlScripts.Text = "SqlScripts ausführen (Firma: Evrovan)"
        Me.btnSqlScripts.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(122, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "ConnectionString (Firma)"
        '
        'txtConnectionString
        '
        Me.txtConnectionString.Location = New System.Drawing.Point(29, 90)
        Me.txtConnectionString.Multiline = True
        Me.txtConnectionString.Name = "txtConnectionString"
        Me.txtConnectionString.Size = New System.Drawing.Size(762, 74)
        Me.txtConnectionString.TabIndex = 5
        Me.txtConnectionString.TabStop = False
        '
        'frmEinstellungen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(842, 389)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "frmEinstellungen"
        Me.Text = "frmEinstellungen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnSqlScripts As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtConnectionString As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtUtilPfad As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtAccess As System.Windows.Forms.TextBox
    Friend WithEvents lblFirma As System.Windows.Forms.Label
    Friend WithEvents txtFirma As System.Windows.Forms.TextBox
    Friend WithEvents chkEntwicklungsPC As System.Windows.Forms.CheckBox
End Class
