<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ArtikelStapelEingrenzung
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtISBNVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtISBNBis = New Quatero.Controls.EvrovanTextBox()
        Me.cmbMatchcodeVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbVerlagVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbVerlagBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbMatchcodeBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbBezeichnungBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbBezeichnungVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 23)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 20)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Matchcode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(330, 23)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(14, 20)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(44, 66)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(55, 20)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Verlag"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(330, 66)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(14, 20)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(56, 107)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(47, 20)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "ISBN"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(330, 107)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 20)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "-"
        '
        'txtISBNVon
        '
        Me.txtISBNVon.Location = New System.Drawing.Point(124, 104)
        Me.txtISBNVon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtISBNVon.MaxLength = 40
        Me.txtISBNVon.Name = "txtISBNVon"
        Me.txtISBNVon.Size = New System.Drawing.Size(198, 26)
        Me.txtISBNVon.EvrovanDataBoundProzentBox = False
        Me.txtISBNVon.EvrovanFormatEnabled = False
        Me.txtISBNVon.EvrovanFormatString = "#,##0.00"
        Me.txtISBNVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtISBNVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtISBNVon.EvrovanOnFocusTextSelected = False
        Me.txtISBNVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtISBNVon.EvrovanProzentText = "0,00000"
        Me.txtISBNVon.EvrovanSetDefaultValue = True
        Me.txtISBNVon.EvrovanWinContextMenuEnabled = True
        Me.txtISBNVon.TabIndex = 7
        '
        'txtISBNBis
        '
        Me.txtISBNBis.Location = New System.Drawing.Point(354, 103)
        Me.txtISBNBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtISBNBis.MaxLength = 40
        Me.txtISBNBis.Name = "txtISBNBis"
        Me.txtISBNBis.Size = New System.Drawing.Size(198, 26)
        Me.txtISBNBis.EvrovanDataBoundProzentBox = False
        Me.txtISBNBis.EvrovanFormatEnabled = False
        Me.txtISBNBis.EvrovanFormatString = "#,##0.00"
        Me.txtISBNBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtISBNBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtISBNBis.EvrovanOnFocusTextSelected = False
        Me.txtISBNBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtISBNBis.EvrovanProzentText = "0,00000"
        Me.txtISBNBis.EvrovanSetDefaultValue = True
        Me.txtISBNBis.EvrovanWinContextMenuEnabled = True
        Me.txtISBNBis.TabIndex = 8
        '
        'cmbMatchcodeVon
        '
        Me.cmbMatchcodeVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMatchcodeVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMatchcodeVon.DropDownHeight = 200
        Me.cmbMatchcodeVon.DropDownWidth = 250
        Me.cmbMatchcodeVon.FormattingEnabled = True
        Me.cmbMatchcodeVon.IntegralHeight = False
        Me.cmbMatchcodeVon.Location = New System.Drawing.Point(124, 20)
        Me.cmbMatchcodeVon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbMatchcodeVon.Name = "cmbMatchcodeVon"
        Me.cmbMatchcodeVon.Size = New System.Drawing.Size(198, 28)
        Me.cmbMatchcodeVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbMatchcodeVon.EvrovanJITDataTable = Nothing
        Me.cmbMatchcodeVon.EvrovanJITOneClickClose = False
        Me.cmbMatchcodeVon.EvrovanJITSelectedText = ""
        Me.cmbMatchcodeVon.EvrovanJITSelectedValue = Nothing
        Me.cmbMatchcodeVon.TabIndex = 1
        '
        'cmbVerlagVon
        '
        Me.cmbVerlagVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVerlagVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVerlagVon.DropDownHeight = 200
        Me.cmbVerlagVon.DropDownWidth = 100
        Me.cmbVerlagVon.FormattingEnabled = True
        Me.cmbVerlagVon.IntegralHeight = False
        Me.cmbVerlagVon.Location = New System.Drawing.Point(124, 61)
        Me.cmbVerlagVon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbVerlagVon.Name = "cmbVerlagVon"
        Me.cmbVerlagVon.Size = New System.Drawing.Size(198, 28)
        Me.cmbVerlagVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbVerlagVon.EvrovanJITDataTable = Nothing
        Me.cmbVerlagVon.EvrovanJITOneClickClose = False
        Me.cmbVerlagVon.EvrovanJITSelectedText = ""
        Me.cmbVerlagVon.EvrovanJITSelectedValue = Nothing
        Me.cmbVerlagVon.TabIndex = 5
        '
        'cmbVerlagBis
        '
        Me.cmbVerlagBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVerlagBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVerlagBis.DropDownHeight = 200
        Me.cmbVerlagBis.DropDownWidth = 100
        Me.cmbVerlagBis.FormattingEnabled = True
        Me.cmbVerlagBis.IntegralHeight = False
        Me.cmbVerlagBis.Location = New System.Drawing.Point(354, 61)
        Me.cmbVerlagBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbVerlagBis.Name = "cmbVerlagBis"
        Me.cmbVerlagBis.Size = New System.Drawing.Size(198, 28)
        Me.cmbVerlagBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbVerlagBis.EvrovanJITDataTable = Nothing
        Me.cmbVerlagBis.EvrovanJITOneClickClose = False
        Me.cmbVerlagBis.EvrovanJITSelectedText = ""
        Me.cmbVerlagBis.EvrovanJITSelectedValue = Nothing
        Me.cmbVerlagBis.TabIndex = 6
        '
        'cmbMatchcodeBis
        '
        Me.cmbMatchcodeBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbMatchcodeBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbMatchcodeBis.DropDownHeight = 200
        Me.cmbMatchcodeBis.DropDownWidth = 250
        Me.cmbMatchcodeBis.FormattingEnabled = True
        Me.cmbMatchcodeBis.IntegralHeight = False
        Me.cmbMatchcodeBis.Location = New System.Drawing.Point(354, 18)
        Me.cmbMatchcodeBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbMatchcodeBis.Name = "cmbMatchcodeBis"
        Me.cmbMatchcodeBis.Size = New System.Drawing.Size(198, 28)
        Me.cmbMatchcodeBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbMatchcodeBis.EvrovanJITDataTable = Nothing
        Me.cmbMatchcodeBis.EvrovanJITOneClickClose = False
        Me.cmbMatchcodeBis.EvrovanJITSelectedText = ""
        Me.cmbMatchcodeBis.EvrovanJITSelectedValue = Nothing
        Me.cmbMatchcodeBis.TabIndex = 2
        '
        'cmbBezeichnungBis
        '
        Me.cmbBezeichnungBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBezeichnungBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBezeichnungBis.DropDownHeight = 200
        Me.cmbBezeichnungBis.DropDownWidth = 250
        Me.cmbBezeichnungBis.FormattingEnabled = True
        Me.cmbBezeichnungBis.IntegralHeight = False
        Me.cmbBezeichnungBis.Location = New System.Drawing.Point(354, 398)
        Me.cmbBezeichnungBis.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbBezeichnungBis.Name = "cmbBezeichnungBis"
        Me.cmbBezeichnungBis.Size = New System.Drawing.Size(198, 28)
        Me.cmbBezeichnungBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbBezeichnungBis.EvrovanJITDataTable = Nothing
        Me.cmbBezeichnungBis.EvrovanJITOneClickClose = False
        Me.cmbBezeichnungBis.EvrovanJITSelectedText = ""
        Me.cmbBezeichnungBis.EvrovanJITSelectedValue = Nothing
        Me.cmbBezeichnungBis.TabIndex = 40
        Me.cmbBezeichnungBis.Visible = False
        '
        'cmbBezeichnungVon
        '
        Me.cmbBezeichnungVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbBezeichnungVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbBezeichnungVon.DropDownHeight = 200
        Me.cmbBezeichnungVon.DropDownWidth = 250
        Me.cmbBezeichnungVon.FormattingEnabled = True
        Me.cmbBezeichnungVon.IntegralHeight = False
        Me.cmbBezeichnungVon.Location = New System.Drawing.Point(122, 398)
        Me.cmbBezeichnungVon.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.cmbBezeichnungVon.Name = "cmbBezeichnungVon"
        Me.cmbBezeichnungVon.Size = New System.Drawing.Size(198, 28)
        Me.cmbBezeichnungVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbBezeichnungVon.EvrovanJITDataTable = Nothing
        Me.cmbBezeichnungVon.EvrovanJITOneClickClose = False
        Me.cmbBezeichnungVon.EvrovanJITSelectedText = ""
        Me.cmbBezeichnungVon.EvrovanJITSelectedValue = Nothing
        Me.cmbBezeichnungVon.TabIndex = 39
        Me.cmbBezeichnungVon.Visible = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(26, 403)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 20)
        Me.Label3.TabIndex = 42
        Me.Label3.Text = "Bezeichnung"
        Me.Label3.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(330, 61)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(14, 20)
        Me.Label5.TabIndex = 41
        Me.Label5.Text = "-"
        '
        'ArtikelStapelEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(578, 440)
        Me.Controls.Add(Me.cmbBezeichnungBis)
        Me.Controls.Add(Me.cmbBezeichnungVon)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbVerlagBis)
        Me.Controls.Add(Me.cmbMatchcodeBis)
        Me.Controls.Add(Me.cmbVerlagVon)
        Me.Controls.Add(Me.cmbMatchcodeVon)
        Me.Controls.Add(Me.txtISBNBis)
        Me.Controls.Add(Me.txtISBNVon)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Margin = New System.Windows.Forms.Padding(9, 12, 9, 12)
        Me.Name = "ArtikelStapelEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtISBNVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtISBNBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmbMatchcodeVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbVerlagVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbVerlagBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbMatchcodeBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbBezeichnungBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbBezeichnungVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
End Class
