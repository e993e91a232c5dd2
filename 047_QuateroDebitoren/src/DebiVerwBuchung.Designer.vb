Imports Quatero.Basis.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwBuchung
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkFiBuGebucht = New System.Windows.Forms.CheckBox()
        Me.txtDatum = New System.Windows.Forms.MaskedTextBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.txtBemerkung = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbGegenKonto = New Quatero.Controls.EvrovanMCComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmbKontoEvrovan = New System.Windows.Forms.ComboBox()
        Me.bsBuch = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.txtExtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.bsBuch, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.chkFiBuGebucht)
        Me.GroupBox1.Controls.Add(Me.txtDatum)
        Me.GroupBox1.Controls.Add(Me.txtBetrag)
        Me.GroupBox1.Controls.Add(Me.txtBemerkung)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbGegenKonto)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.cmbKontoEvrovan)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(471, 248)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Buchung (Brutto)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(14, 215)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 13)
        Me.Label6.TabIndex = 43
        Me.Label6.Text = "FiBuGebucht"
        Me.Label6.Visible = False
        '
        'chkFiBuGebucht
        '
        Me.chkFiBuGebucht.AutoSize = True
        Me.chkFiBuGebucht.Location = New System.Drawing.Point(89, 215)
        Me.chkFiBuGebucht.Name = "chkFiBuGebucht"
        Me.chkFiBuGebucht.Size = New System.Drawing.Size(15, 14)
        Me.chkFiBuGebucht.TabIndex = 42
        Me.chkFiBuGebucht.TabStop = False
        Me.chkFiBuGebucht.UseVisualStyleBackColor = True
        Me.chkFiBuGebucht.Visible = False
        '
        'txtDatum
        '
        Me.txtDatum.Location = New System.Drawing.Point(89, 187)
        Me.txtDatum.Mask = "00/00/0000"
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.Size = New System.Drawing.Size(89, 20)
        Me.txtDatum.TabIndex = 4
        Me.txtDatum.TabStop = False
        Me.txtDatum.ValidatingType = GetType(Date)
        Me.txtDatum.Visible = False
        '
        'txtBetrag
        '
        Me.txtBetrag.Location = New System.Drawing.Point(89, 86)
        Me.txtBetrag.Name = "txtBetrag"
        Me.txtBetrag.Size = New System.Drawing.Size(107, 20)
        Me.txtBetrag.TabIndex = 2
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(89, 112)
        Me.txtBemerkung.MaxLength = 1000
        Me.txtBemerkung.Multiline = True
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(350, 69)
        Me.txtBemerkung.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 115)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 13)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Bemerkung"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(45, 89)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(38, 13)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Betrag"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(45, 190)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(38, 13)
        Me.Label3.TabIndex = 36
        Me.Label3.Text = "Datum"
        Me.Label3.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "GegenKonto"
        '
        'cmbGegenKonto
        '
        Me.cmbGegenKonto.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGegenKonto.ArrowColor = System.Drawing.Color.Black
        Me.cmbGegenKonto.BindedControl = Nothing
        Me.cmbGegenKonto.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Fisso
        Me.cmbGegenKonto.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cmbGegenKonto.ColumnNum = 4
        Me.cmbGegenKonto.ColumnWidth = "120; 40;100;120"
        Me.cmbGegenKonto.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cmbGegenKonto.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cmbGegenKonto.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cmbGegenKonto.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cmbGegenKonto.DisabledForeColor = System.Drawing.SystemColors.ControlText
        Me.cmbGegenKonto.DisplayMember = "Text"
        Me.cmbGegenKonto.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbGegenKonto.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cmbGegenKonto.DropDownForeColor = System.Drawing.Color.Black
        Me.cmbGegenKonto.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cmbGegenKonto.DropDownWidth = 400
        Me.cmbGegenKonto.GridLineColor = System.Drawing.Color.LightGray
        Me.cmbGegenKonto.GridLineHorizontal = True
        Me.cmbGegenKonto.GridLineVertical = True
        Me.cmbGegenKonto.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.Manual
        Me.cmbGegenKonto.Location = New System.Drawing.Point(89, 46)
        Me.cmbGegenKonto.ManagingFastMouseMoving = True
        Me.cmbGegenKonto.ManagingFastMouseMovingInterval = 30
        Me.cmbGegenKonto.Name = "cmbGegenKonto"
        Me.cmbGegenKonto.SelectedItem = Nothing
        Me.cmbGegenKonto.SelectedValue = Nothing
        Me.cmbGegenKonto.Size = New System.Drawing.Size(150, 21)
        Me.cmbGegenKonto.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(65, 13)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "Konto Intern"
        '
        'cmbKontoEvrovan
        '
        Me.cmbKontoEvrovan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbKontoEvrovan.FormattingEnabled = True
        Me.cmbKontoEvrovan.Location = New System.Drawing.Point(89, 19)
        Me.cmbKontoEvrovan.Name = "cmbKontoEvrovan"
        Me.cmbKontoEvrovan.Size = New System.Drawing.Size(150, 21)
        Me.cmbKontoEvrovan.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.txtExtBemerkung)
        Me.GroupBox5.Location = New System.Drawing.Point(480, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(199, 248)
        Me.GroupBox5.TabIndex = 34
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Externe Bemerkung"
        '
        'txtExtBemerkung
        '
        Me.txtExtBemerkung.Location = New System.Drawing.Point(6, 20)
        Me.txtExtBemerkung.Multiline = True
        Me.txtExtBemerkung.Name = "txtExtBemerkung"
        Me.txtExtBemerkung.Size = New System.Drawing.Size(187, 209)
        Me.txtExtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtExtBemerkung.EvrovanFormatEnabled = False
        Me.txtExtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtExtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtExtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtExtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtExtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtExtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtExtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtExtBemerkung.TabIndex = 43
        Me.txtExtBemerkung.TabStop = False
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label31.Location = New System.Drawing.Point(17, 76)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(435, 1)
        Me.Label31.TabIndex = 44
        '
        'DebiVerwBuchung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(682, 253)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DebiVerwBuchung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Kreditorenbuchung"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.bsBuch, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents chkFiBuGebucht As System.Windows.Forms.CheckBox
    Friend WithEvents txtDatum As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtBetrag As System.Windows.Forms.TextBox
    Friend WithEvents txtBemerkung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbGegenKonto As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmbKontoEvrovan As System.Windows.Forms.ComboBox
    Friend WithEvents bsBuch As System.Windows.Forms.BindingSource
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents txtExtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label

End Class
