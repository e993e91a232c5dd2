<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwStapelEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.FormHolderEingrenzung = New Quatero.Controls.SubFormHolder()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cmbMahnstufe = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbMahnfähig = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtFälligDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbBankeinzug = New System.Windows.Forms.ComboBox()
        Me.chkFällige = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(468, 417)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(15, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(438, 392)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(392, 592)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cmbMahnstufe)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbMahnfähig)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.txtFälligDatum)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbBankeinzug)
        Me.GroupBox2.Controls.Add(Me.chkFällige)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 435)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(468, 151)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Spezielle - Eingrenzung"
        '
        'cmbMahnstufe
        '
        Me.cmbMahnstufe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMahnstufe.FormattingEnabled = True
        Me.cmbMahnstufe.Location = New System.Drawing.Point(141, 109)
        Me.cmbMahnstufe.Name = "cmbMahnstufe"
        Me.cmbMahnstufe.Size = New System.Drawing.Size(57, 21)
        Me.cmbMahnstufe.TabIndex = 15
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(18, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(112, 13)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Mahnstufe"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(115, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Rechnungen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbMahnfähig
        '
        Me.cmbMahnfähig.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMahnfähig.FormattingEnabled = True
        Me.cmbMahnfähig.Location = New System.Drawing.Point(141, 54)
        Me.cmbMahnfähig.Name = "cmbMahnfähig"
        Me.cmbMahnfähig.Size = New System.Drawing.Size(152, 21)
        Me.cmbMahnfähig.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(15, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Rechnungen"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtFälligDatum
        '
        Me.txtFälligDatum.Location = New System.Drawing.Point(204, 28)
        Me.txtFälligDatum.Mask = "00/00/0000"
        Me.txtFälligDatum.Name = "txtFälligDatum"
        Me.txtFälligDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtFälligDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtFälligDatum.TabIndex = 8
        Me.txtFälligDatum.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(162, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(36, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "bis"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(44, 31)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Fällige"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBankeinzug
        '
        Me.cmbBankeinzug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBankeinzug.FormattingEnabled = True
        Me.cmbBankeinzug.Location = New System.Drawing.Point(141, 81)
        Me.cmbBankeinzug.Name = "cmbBankeinzug"
        Me.cmbBankeinzug.Size = New System.Drawing.Size(152, 21)
        Me.cmbBankeinzug.TabIndex = 2
        '
        'chkFällige
        '
        Me.chkFällige.AutoSize = True
        Me.chkFällige.Location = New System.Drawing.Point(141, 31)
        Me.chkFällige.Name = "chkFällige"
        Me.chkFällige.Size = New System.Drawing.Size(15, 14)
        Me.chkFällige.TabIndex = 1
        Me.chkFällige.UseVisualStyleBackColor = True
        '
        'DebiVerwStapelEingrenzung
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(497, 623)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DebiVerwStapelEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents FormHolderEingrenzung As Quatero.Controls.SubFormHolder
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkFällige As System.Windows.Forms.CheckBox
    Friend WithEvents cmbBankeinzug As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtFälligDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbMahnfähig As System.Windows.Forms.ComboBox
    Friend WithEvents cmbMahnstufe As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
