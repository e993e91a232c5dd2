<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KrediVerwZahlEingrenzung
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
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbZahlungGesperrt = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSkontoDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.txtFälligDatum = New Quatero.Controls.EvrovanMaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbBankeinzug = New System.Windows.Forms.ComboBox()
        Me.chkFällige = New System.Windows.Forms.CheckBox()
        Me.chkSkontoabzugfähig = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.FormHolderEingrenzung)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(468, 491)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Eingrenzung"
        '
        'FormHolderEingrenzung
        '
        Me.FormHolderEingrenzung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormHolderEingrenzung.Location = New System.Drawing.Point(15, 19)
        Me.FormHolderEingrenzung.Name = "FormHolderEingrenzung"
        Me.FormHolderEingrenzung.Size = New System.Drawing.Size(438, 466)
        Me.FormHolderEingrenzung.SubForm = Nothing
        Me.FormHolderEingrenzung.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.FormHolderEingrenzung.SubFormOhneClose = Nothing
        Me.FormHolderEingrenzung.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(392, 663)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(88, 23)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.cmbZahlungGesperrt)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.txtSkontoDatum)
        Me.GroupBox2.Controls.Add(Me.txtFälligDatum)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cmbBankeinzug)
        Me.GroupBox2.Controls.Add(Me.chkFällige)
        Me.GroupBox2.Controls.Add(Me.chkSkontoabzugfähig)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 509)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(468, 148)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Spezielle - Eingrenzung"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(35, 107)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(96, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Zahlung"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbZahlungGesperrt
        '
        Me.cmbZahlungGesperrt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbZahlungGesperrt.FormattingEnabled = True
        Me.cmbZahlungGesperrt.Location = New System.Drawing.Point(142, 104)
        Me.cmbZahlungGesperrt.Name = "cmbZahlungGesperrt"
        Me.cmbZahlungGesperrt.Size = New System.Drawing.Size(152, 21)
        Me.cmbZahlungGesperrt.TabIndex = 12
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(35, 80)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Rechnungen"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(163, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(36, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "von"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtSkontoDatum
        '
        Me.txtSkontoDatum.Location = New System.Drawing.Point(205, 25)
        Me.txtSkontoDatum.Mask = "00/00/0000"
        Me.txtSkontoDatum.Name = "txtSkontoDatum"
        Me.txtSkontoDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtSkontoDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtSkontoDatum.TabIndex = 9
        Me.txtSkontoDatum.ValidatingType = GetType(Date)
        '
        'txtFälligDatum
        '
        Me.txtFälligDatum.Location = New System.Drawing.Point(205, 51)
        Me.txtFälligDatum.Mask = "00/00/0000"
        Me.txtFälligDatum.Name = "txtFälligDatum"
        Me.txtFälligDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtFälligDatum.EvrovanDataBoundAutoReplaceBlanks = False
        Me.txtFälligDatum.TabIndex = 8
        Me.txtFälligDatum.ValidatingType = GetType(Date)
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(166, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "bis"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(61, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Fällige"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(15, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(116, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Skontoabzugfähige"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbBankeinzug
        '
        Me.cmbBankeinzug.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBankeinzug.FormattingEnabled = True
        Me.cmbBankeinzug.Location = New System.Drawing.Point(142, 77)
        Me.cmbBankeinzug.Name = "cmbBankeinzug"
        Me.cmbBankeinzug.Size = New System.Drawing.Size(152, 21)
        Me.cmbBankeinzug.TabIndex = 2
        '
        'chkFällige
        '
        Me.chkFällige.AutoSize = True
        Me.chkFällige.Location = New System.Drawing.Point(142, 54)
        Me.chkFällige.Name = "chkFällige"
        Me.chkFällige.Size = New System.Drawing.Size(15, 14)
        Me.chkFällige.TabIndex = 1
        Me.chkFällige.UseVisualStyleBackColor = True
        '
        'chkSkontoabzugfähig
        '
        Me.chkSkontoabzugfähig.AutoSize = True
        Me.chkSkontoabzugfähig.Location = New System.Drawing.Point(142, 28)
        Me.chkSkontoabzugfähig.Name = "chkSkontoabzugfähig"
        Me.chkSkontoabzugfähig.Size = New System.Drawing.Size(15, 14)
        Me.chkSkontoabzugfähig.TabIndex = 0
        Me.chkSkontoabzugfähig.UseVisualStyleBackColor = True
        '
        'KrediVerwZahlEingrenzung
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(497, 698)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KrediVerwZahlEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = -31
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
    Friend WithEvents chkSkontoabzugfähig As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbBankeinzug As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtSkontoDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents txtFälligDatum As Quatero.Controls.EvrovanMaskedTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbZahlungGesperrt As System.Windows.Forms.ComboBox

End Class
