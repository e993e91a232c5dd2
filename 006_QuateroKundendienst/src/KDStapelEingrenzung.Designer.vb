<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDStapelEingrenzung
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtStraßeVon = New Quatero.Controls.EvrovanTextBox()
        Me.txtStraßeBis = New Quatero.Controls.EvrovanTextBox()
        Me.txtPLZBis = New Quatero.Controls.EvrovanTextBox()
        Me.txtPLZVon = New Quatero.Controls.EvrovanTextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtOrt = New Quatero.Controls.EvrovanTextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmbSelektion = New Quatero.Controls.EvrovanComboBox()
        Me.txtSelektion = New Quatero.Controls.EvrovanTextBox()
        Me.txtBemerkung = New Quatero.Controls.EvrovanTextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.chkMarkiert = New System.Windows.Forms.CheckBox()
        Me.cmbSuchnameVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbName1Von = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbNummerVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbNummerBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbName1Bis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbSuchnameBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbFälligBezVon = New Quatero.Controls.EvrovanComboBox()
        Me.cmbFälligBezBis = New Quatero.Controls.EvrovanComboBox()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Suchname"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(220, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(34, 42)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Name1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(220, 42)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 69)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Nummer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(220, 69)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(37, 96)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Straße"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(220, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "-"
        '
        'txtStraßeVon
        '
        Me.txtStraßeVon.Location = New System.Drawing.Point(81, 93)
        Me.txtStraßeVon.MaxLength = 40
        Me.txtStraßeVon.Name = "txtStraßeVon"
        Me.txtStraßeVon.Size = New System.Drawing.Size(133, 20)
        Me.txtStraßeVon.EvrovanDataBoundProzentBox = False
        Me.txtStraßeVon.EvrovanFormatEnabled = False
        Me.txtStraßeVon.EvrovanFormatString = "#,##0.00"
        Me.txtStraßeVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStraßeVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraßeVon.EvrovanOnFocusTextSelected = False
        Me.txtStraßeVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraßeVon.EvrovanProzentText = "0,00000"
        Me.txtStraßeVon.EvrovanWinContextMenuEnabled = True
        Me.txtStraßeVon.TabIndex = 7
        '
        'txtStraßeBis
        '
        Me.txtStraßeBis.Location = New System.Drawing.Point(236, 93)
        Me.txtStraßeBis.MaxLength = 40
        Me.txtStraßeBis.Name = "txtStraßeBis"
        Me.txtStraßeBis.Size = New System.Drawing.Size(133, 20)
        Me.txtStraßeBis.EvrovanDataBoundProzentBox = False
        Me.txtStraßeBis.EvrovanFormatEnabled = False
        Me.txtStraßeBis.EvrovanFormatString = "#,##0.00"
        Me.txtStraßeBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtStraßeBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtStraßeBis.EvrovanOnFocusTextSelected = False
        Me.txtStraßeBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtStraßeBis.EvrovanProzentText = "0,00000"
        Me.txtStraßeBis.EvrovanWinContextMenuEnabled = True
        Me.txtStraßeBis.TabIndex = 8
        '
        'txtPLZBis
        '
        Me.txtPLZBis.Location = New System.Drawing.Point(236, 119)
        Me.txtPLZBis.MaxLength = 6
        Me.txtPLZBis.Name = "txtPLZBis"
        Me.txtPLZBis.Size = New System.Drawing.Size(133, 20)
        Me.txtPLZBis.EvrovanDataBoundProzentBox = False
        Me.txtPLZBis.EvrovanFormatEnabled = False
        Me.txtPLZBis.EvrovanFormatString = "#,##0.00"
        Me.txtPLZBis.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZBis.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZBis.EvrovanOnFocusTextSelected = False
        Me.txtPLZBis.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZBis.EvrovanProzentText = "0,00000"
        Me.txtPLZBis.EvrovanWinContextMenuEnabled = True
        Me.txtPLZBis.TabIndex = 10
        '
        'txtPLZVon
        '
        Me.txtPLZVon.Location = New System.Drawing.Point(81, 119)
        Me.txtPLZVon.MaxLength = 6
        Me.txtPLZVon.Name = "txtPLZVon"
        Me.txtPLZVon.Size = New System.Drawing.Size(133, 20)
        Me.txtPLZVon.EvrovanDataBoundProzentBox = False
        Me.txtPLZVon.EvrovanFormatEnabled = False
        Me.txtPLZVon.EvrovanFormatString = "#,##0.00"
        Me.txtPLZVon.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPLZVon.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPLZVon.EvrovanOnFocusTextSelected = False
        Me.txtPLZVon.EvrovanProzentAusgabeAktivieren = False
        Me.txtPLZVon.EvrovanProzentText = "0,00000"
        Me.txtPLZVon.EvrovanWinContextMenuEnabled = True
        Me.txtPLZVon.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(48, 122)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "PLZ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(220, 122)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 13)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "-"
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(81, 145)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(133, 20)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanOnFocusTextSelected = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.EvrovanWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(54, 148)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Ort"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 174)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Selektion"
        '
        'cmbSelektion
        '
        Me.cmbSelektion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSelektion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSelektion.FormattingEnabled = True
        Me.cmbSelektion.Location = New System.Drawing.Point(81, 171)
        Me.cmbSelektion.Name = "cmbSelektion"
        Me.cmbSelektion.Size = New System.Drawing.Size(133, 21)
        Me.cmbSelektion.TabIndex = 12
        '
        'txtSelektion
        '
        Me.txtSelektion.Location = New System.Drawing.Point(236, 171)
        Me.txtSelektion.Name = "txtSelektion"
        Me.txtSelektion.Size = New System.Drawing.Size(133, 20)
        Me.txtSelektion.EvrovanDataBoundProzentBox = False
        Me.txtSelektion.EvrovanFormatEnabled = False
        Me.txtSelektion.EvrovanFormatString = "#,##0.00"
        Me.txtSelektion.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSelektion.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSelektion.EvrovanOnFocusTextSelected = False
        Me.txtSelektion.EvrovanProzentAusgabeAktivieren = False
        Me.txtSelektion.EvrovanProzentText = "0,00000"
        Me.txtSelektion.EvrovanWinContextMenuEnabled = True
        Me.txtSelektion.TabIndex = 13
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(81, 198)
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(133, 20)
        Me.txtBemerkung.EvrovanDataBoundProzentBox = False
        Me.txtBemerkung.EvrovanFormatEnabled = False
        Me.txtBemerkung.EvrovanFormatString = "#,##0.00"
        Me.txtBemerkung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtBemerkung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBemerkung.EvrovanOnFocusTextSelected = False
        Me.txtBemerkung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBemerkung.EvrovanProzentText = "0,00000"
        Me.txtBemerkung.EvrovanWinContextMenuEnabled = True
        Me.txtBemerkung.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(14, 201)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Bemerkung"
        '
        'chkMarkiert
        '
        Me.chkMarkiert.AutoSize = True
        Me.chkMarkiert.Location = New System.Drawing.Point(31, 225)
        Me.chkMarkiert.Name = "chkMarkiert"
        Me.chkMarkiert.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkMarkiert.Size = New System.Drawing.Size(64, 17)
        Me.chkMarkiert.TabIndex = 15
        Me.chkMarkiert.TabStop = False
        Me.chkMarkiert.Text = "Markiert"
        Me.chkMarkiert.UseVisualStyleBackColor = True
        '
        'cmbSuchnameVon
        '
        Me.cmbSuchnameVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuchnameVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuchnameVon.DropDownHeight = 200
        Me.cmbSuchnameVon.DropDownWidth = 250
        Me.cmbSuchnameVon.FormattingEnabled = True
        Me.cmbSuchnameVon.IntegralHeight = False
        Me.cmbSuchnameVon.Location = New System.Drawing.Point(81, 12)
        Me.cmbSuchnameVon.Name = "cmbSuchnameVon"
        Me.cmbSuchnameVon.Size = New System.Drawing.Size(133, 21)
        Me.cmbSuchnameVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbSuchnameVon.EvrovanJITDataTable = Nothing
        Me.cmbSuchnameVon.EvrovanJITSelectedText = Nothing
        Me.cmbSuchnameVon.EvrovanJITSelectedValue = Nothing
        Me.cmbSuchnameVon.TabIndex = 1
        '
        'cmbName1Von
        '
        Me.cmbName1Von.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbName1Von.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbName1Von.DropDownHeight = 200
        Me.cmbName1Von.DropDownWidth = 250
        Me.cmbName1Von.FormattingEnabled = True
        Me.cmbName1Von.IntegralHeight = False
        Me.cmbName1Von.Location = New System.Drawing.Point(81, 39)
        Me.cmbName1Von.Name = "cmbName1Von"
        Me.cmbName1Von.Size = New System.Drawing.Size(133, 21)
        Me.cmbName1Von.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbName1Von.EvrovanJITDataTable = Nothing
        Me.cmbName1Von.EvrovanJITSelectedText = Nothing
        Me.cmbName1Von.EvrovanJITSelectedValue = Nothing
        Me.cmbName1Von.TabIndex = 3
        '
        'cmbNummerVon
        '
        Me.cmbNummerVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNummerVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNummerVon.DropDownHeight = 200
        Me.cmbNummerVon.DropDownWidth = 100
        Me.cmbNummerVon.FormattingEnabled = True
        Me.cmbNummerVon.IntegralHeight = False
        Me.cmbNummerVon.Location = New System.Drawing.Point(81, 66)
        Me.cmbNummerVon.Name = "cmbNummerVon"
        Me.cmbNummerVon.Size = New System.Drawing.Size(133, 21)
        Me.cmbNummerVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbNummerVon.EvrovanJITDataTable = Nothing
        Me.cmbNummerVon.EvrovanJITSelectedText = Nothing
        Me.cmbNummerVon.EvrovanJITSelectedValue = Nothing
        Me.cmbNummerVon.TabIndex = 5
        '
        'cmbNummerBis
        '
        Me.cmbNummerBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbNummerBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbNummerBis.DropDownHeight = 200
        Me.cmbNummerBis.DropDownWidth = 100
        Me.cmbNummerBis.FormattingEnabled = True
        Me.cmbNummerBis.IntegralHeight = False
        Me.cmbNummerBis.Location = New System.Drawing.Point(236, 66)
        Me.cmbNummerBis.Name = "cmbNummerBis"
        Me.cmbNummerBis.Size = New System.Drawing.Size(133, 21)
        Me.cmbNummerBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbNummerBis.EvrovanJITDataTable = Nothing
        Me.cmbNummerBis.EvrovanJITSelectedText = Nothing
        Me.cmbNummerBis.EvrovanJITSelectedValue = Nothing
        Me.cmbNummerBis.TabIndex = 6
        '
        'cmbName1Bis
        '
        Me.cmbName1Bis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbName1Bis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbName1Bis.DropDownHeight = 200
        Me.cmbName1Bis.DropDownWidth = 250
        Me.cmbName1Bis.FormattingEnabled = True
        Me.cmbName1Bis.IntegralHeight = False
        Me.cmbName1Bis.Location = New System.Drawing.Point(236, 39)
        Me.cmbName1Bis.Name = "cmbName1Bis"
        Me.cmbName1Bis.Size = New System.Drawing.Size(133, 21)
        Me.cmbName1Bis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbName1Bis.EvrovanJITDataTable = Nothing
        Me.cmbName1Bis.EvrovanJITSelectedText = Nothing
        Me.cmbName1Bis.EvrovanJITSelectedValue = Nothing
        Me.cmbName1Bis.TabIndex = 4
        '
        'cmbSuchnameBis
        '
        Me.cmbSuchnameBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSuchnameBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSuchnameBis.DropDownHeight = 200
        Me.cmbSuchnameBis.DropDownWidth = 250
        Me.cmbSuchnameBis.FormattingEnabled = True
        Me.cmbSuchnameBis.IntegralHeight = False
        Me.cmbSuchnameBis.Location = New System.Drawing.Point(236, 12)
        Me.cmbSuchnameBis.Name = "cmbSuchnameBis"
        Me.cmbSuchnameBis.Size = New System.Drawing.Size(133, 21)
        Me.cmbSuchnameBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbSuchnameBis.EvrovanJITDataTable = Nothing
        Me.cmbSuchnameBis.EvrovanJITSelectedText = Nothing
        Me.cmbSuchnameBis.EvrovanJITSelectedValue = Nothing
        Me.cmbSuchnameBis.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(220, 174)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "="
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(13, 256)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(58, 13)
        Me.Label16.TabIndex = 63
        Me.Label16.Text = "Fällig. Bez."
        Me.Label16.Visible = False
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(220, 256)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(10, 13)
        Me.Label17.TabIndex = 62
        Me.Label17.Text = "-"
        Me.Label17.Visible = False
        '
        'cmbFälligBezVon
        '
        Me.cmbFälligBezVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFälligBezVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFälligBezVon.FormattingEnabled = True
        Me.cmbFälligBezVon.Location = New System.Drawing.Point(81, 253)
        Me.cmbFälligBezVon.Name = "cmbFälligBezVon"
        Me.cmbFälligBezVon.Size = New System.Drawing.Size(133, 21)
        Me.cmbFälligBezVon.TabIndex = 64
        Me.cmbFälligBezVon.Visible = False
        '
        'cmbFälligBezBis
        '
        Me.cmbFälligBezBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFälligBezBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFälligBezBis.FormattingEnabled = True
        Me.cmbFälligBezBis.Location = New System.Drawing.Point(236, 253)
        Me.cmbFälligBezBis.Name = "cmbFälligBezBis"
        Me.cmbFälligBezBis.Size = New System.Drawing.Size(133, 21)
        Me.cmbFälligBezBis.TabIndex = 65
        Me.cmbFälligBezBis.Visible = False
        '
        'KDStapelEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(385, 286)
        Me.Controls.Add(Me.cmbFälligBezBis)
        Me.Controls.Add(Me.cmbFälligBezVon)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.cmbNummerBis)
        Me.Controls.Add(Me.cmbName1Bis)
        Me.Controls.Add(Me.cmbSuchnameBis)
        Me.Controls.Add(Me.cmbNummerVon)
        Me.Controls.Add(Me.cmbName1Von)
        Me.Controls.Add(Me.cmbSuchnameVon)
        Me.Controls.Add(Me.chkMarkiert)
        Me.Controls.Add(Me.txtBemerkung)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txtSelektion)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.cmbSelektion)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPLZBis)
        Me.Controls.Add(Me.txtPLZVon)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtStraßeBis)
        Me.Controls.Add(Me.txtStraßeVon)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Name = "KDStapelEingrenzung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtStraßeVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtStraßeBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPLZBis As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtPLZVon As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOrt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSelektion As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtSelektion As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtBemerkung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkMarkiert As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSuchnameVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbName1Von As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbNummerVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbNummerBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbName1Bis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbSuchnameBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbFälligBezVon As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbFälligBezBis As Quatero.Controls.EvrovanComboBox
End Class
