<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrStapelEingrenzung
    Inherits Belletra.Basis.Forms.BelletraForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdrStapelEingrenzung))
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbGruppe = New Belletra.Basis.Controls.BelletraComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtStraßeVon = New Belletra.Basis.Controls.BelletraTextBox
        Me.txtStraßeBis = New Belletra.Basis.Controls.BelletraTextBox
        Me.txtPLZBis = New Belletra.Basis.Controls.BelletraTextBox
        Me.txtPLZVon = New Belletra.Basis.Controls.BelletraTextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.txtOrt = New Belletra.Basis.Controls.BelletraTextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.cmbSelektion = New Belletra.Basis.Controls.BelletraComboBox
        Me.txtSelektion = New Belletra.Basis.Controls.BelletraTextBox
        Me.txtBemerkung = New Belletra.Basis.Controls.BelletraTextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.chkMarkiert = New System.Windows.Forms.CheckBox
        Me.cmbSuchnameVon = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.cmbName1Von = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.cmbNummerVon = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.cmbNummerBis = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.cmbName1Bis = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.cmbSuchnameBis = New Belletra.Basis.Controls.BelletraComboBoxJustInTime
        Me.Label15 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(32, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(42, 13)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Gruppe"
        '
        'cmbGruppe
        '
        Me.cmbGruppe.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbGruppe.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppe.FormattingEnabled = True
        Me.cmbGruppe.Location = New System.Drawing.Point(80, 12)
        Me.cmbGruppe.Name = "cmbGruppe"
        Me.cmbGruppe.Size = New System.Drawing.Size(133, 21)
        Me.cmbGruppe.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 27
        Me.Label1.Text = "Suchname"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(219, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(10, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(33, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(41, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Name1"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(219, 69)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 96)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 35
        Me.Label4.Text = "Nummer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(219, 96)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(10, 13)
        Me.Label7.TabIndex = 34
        Me.Label7.Text = "-"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(36, 123)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(38, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "Straße"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(219, 123)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "-"
        '
        'txtStraßeVon
        '
        Me.txtStraßeVon.Location = New System.Drawing.Point(80, 120)
        Me.txtStraßeVon.MaxLength = 40
        Me.txtStraßeVon.Name = "txtStraßeVon"
        Me.txtStraßeVon.Size = New System.Drawing.Size(133, 20)
        Me.txtStraßeVon.BelletraDataBoundProzentBox = False
        Me.txtStraßeVon.BelletraFormatEnabled = False
        Me.txtStraßeVon.BelletraFormatString = "#,##0.00"
        Me.txtStraßeVon.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtStraßeVon.BelletraOnFocusCursorOnTextEnd = False
        Me.txtStraßeVon.BelletraOnFocusTextSelected = False
        Me.txtStraßeVon.BelletraProzentAusgabeAktivieren = False
        Me.txtStraßeVon.BelletraProzentText = "0,00000"
        Me.txtStraßeVon.BelletraSetDefaultValue = True
        Me.txtStraßeVon.BelletraWinContextMenuEnabled = True
        Me.txtStraßeVon.TabIndex = 7
        '
        'txtStraßeBis
        '
        Me.txtStraßeBis.Location = New System.Drawing.Point(235, 120)
        Me.txtStraßeBis.MaxLength = 40
        Me.txtStraßeBis.Name = "txtStraßeBis"
        Me.txtStraßeBis.Size = New System.Drawing.Size(133, 20)
        Me.txtStraßeBis.BelletraDataBoundProzentBox = False
        Me.txtStraßeBis.BelletraFormatEnabled = False
        Me.txtStraßeBis.BelletraFormatString = "#,##0.00"
        Me.txtStraßeBis.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtStraßeBis.BelletraOnFocusCursorOnTextEnd = False
        Me.txtStraßeBis.BelletraOnFocusTextSelected = False
        Me.txtStraßeBis.BelletraProzentAusgabeAktivieren = False
        Me.txtStraßeBis.BelletraProzentText = "0,00000"
        Me.txtStraßeBis.BelletraSetDefaultValue = True
        Me.txtStraßeBis.BelletraWinContextMenuEnabled = True
        Me.txtStraßeBis.TabIndex = 8
        '
        'txtPLZBis
        '
        Me.txtPLZBis.Location = New System.Drawing.Point(235, 146)
        Me.txtPLZBis.MaxLength = 6
        Me.txtPLZBis.Name = "txtPLZBis"
        Me.txtPLZBis.Size = New System.Drawing.Size(133, 20)
        Me.txtPLZBis.BelletraDataBoundProzentBox = False
        Me.txtPLZBis.BelletraFormatEnabled = False
        Me.txtPLZBis.BelletraFormatString = "#,##0.00"
        Me.txtPLZBis.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtPLZBis.BelletraOnFocusCursorOnTextEnd = False
        Me.txtPLZBis.BelletraOnFocusTextSelected = False
        Me.txtPLZBis.BelletraProzentAusgabeAktivieren = False
        Me.txtPLZBis.BelletraProzentText = "0,00000"
        Me.txtPLZBis.BelletraSetDefaultValue = True
        Me.txtPLZBis.BelletraWinContextMenuEnabled = True
        Me.txtPLZBis.TabIndex = 10
        '
        'txtPLZVon
        '
        Me.txtPLZVon.Location = New System.Drawing.Point(80, 146)
        Me.txtPLZVon.MaxLength = 6
        Me.txtPLZVon.Name = "txtPLZVon"
        Me.txtPLZVon.Size = New System.Drawing.Size(133, 20)
        Me.txtPLZVon.BelletraDataBoundProzentBox = False
        Me.txtPLZVon.BelletraFormatEnabled = False
        Me.txtPLZVon.BelletraFormatString = "#,##0.00"
        Me.txtPLZVon.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtPLZVon.BelletraOnFocusCursorOnTextEnd = False
        Me.txtPLZVon.BelletraOnFocusTextSelected = False
        Me.txtPLZVon.BelletraProzentAusgabeAktivieren = False
        Me.txtPLZVon.BelletraProzentText = "0,00000"
        Me.txtPLZVon.BelletraSetDefaultValue = True
        Me.txtPLZVon.BelletraWinContextMenuEnabled = True
        Me.txtPLZVon.TabIndex = 9
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(47, 149)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "PLZ"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(219, 149)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(10, 13)
        Me.Label11.TabIndex = 41
        Me.Label11.Text = "-"
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(80, 172)
        Me.txtOrt.MaxLength = 40
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(133, 20)
        Me.txtOrt.BelletraDataBoundProzentBox = False
        Me.txtOrt.BelletraFormatEnabled = False
        Me.txtOrt.BelletraFormatString = "#,##0.00"
        Me.txtOrt.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtOrt.BelletraOnFocusCursorOnTextEnd = False
        Me.txtOrt.BelletraOnFocusTextSelected = False
        Me.txtOrt.BelletraProzentAusgabeAktivieren = False
        Me.txtOrt.BelletraProzentText = "0,00000"
        Me.txtOrt.BelletraSetDefaultValue = True
        Me.txtOrt.BelletraWinContextMenuEnabled = True
        Me.txtOrt.TabIndex = 11
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(53, 175)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 45
        Me.Label12.Text = "Ort"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(23, 256)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(51, 13)
        Me.Label13.TabIndex = 48
        Me.Label13.Text = "Selektion"
        '
        'cmbSelektion
        '
        Me.cmbSelektion.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbSelektion.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbSelektion.BackColor = System.Drawing.Color.White
        Me.cmbSelektion.FormattingEnabled = True
        Me.cmbSelektion.Location = New System.Drawing.Point(80, 253)
        Me.cmbSelektion.Name = "cmbSelektion"
        Me.cmbSelektion.Size = New System.Drawing.Size(133, 21)
        Me.cmbSelektion.TabIndex = 12
        '
        'txtSelektion
        '
        Me.txtSelektion.BackColor = System.Drawing.Color.White
        Me.txtSelektion.Location = New System.Drawing.Point(235, 253)
        Me.txtSelektion.Name = "txtSelektion"
        Me.txtSelektion.Size = New System.Drawing.Size(133, 20)
        Me.txtSelektion.BelletraDataBoundProzentBox = False
        Me.txtSelektion.BelletraFormatEnabled = False
        Me.txtSelektion.BelletraFormatString = "#,##0.00"
        Me.txtSelektion.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtSelektion.BelletraOnFocusCursorOnTextEnd = False
        Me.txtSelektion.BelletraOnFocusTextSelected = False
        Me.txtSelektion.BelletraProzentAusgabeAktivieren = False
        Me.txtSelektion.BelletraProzentText = "0,00000"
        Me.txtSelektion.BelletraSetDefaultValue = True
        Me.txtSelektion.BelletraWinContextMenuEnabled = True
        Me.txtSelektion.TabIndex = 13
        '
        'txtBemerkung
        '
        Me.txtBemerkung.Location = New System.Drawing.Point(80, 198)
        Me.txtBemerkung.Name = "txtBemerkung"
        Me.txtBemerkung.Size = New System.Drawing.Size(133, 20)
        Me.txtBemerkung.BelletraDataBoundProzentBox = False
        Me.txtBemerkung.BelletraFormatEnabled = False
        Me.txtBemerkung.BelletraFormatString = "#,##0.00"
        Me.txtBemerkung.BelletraFormatValueTyp = Belletra.Basis.Controls.BelletraTextBox.BelletraFormatValueType.FormatUndAusgabeAuchProzentFeld
        Me.txtBemerkung.BelletraOnFocusCursorOnTextEnd = False
        Me.txtBemerkung.BelletraOnFocusTextSelected = False
        Me.txtBemerkung.BelletraProzentAusgabeAktivieren = False
        Me.txtBemerkung.BelletraProzentText = "0,00000"
        Me.txtBemerkung.BelletraSetDefaultValue = True
        Me.txtBemerkung.BelletraWinContextMenuEnabled = True
        Me.txtBemerkung.TabIndex = 14
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 201)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(61, 13)
        Me.Label14.TabIndex = 50
        Me.Label14.Text = "Bemerkung"
        '
        'chkMarkiert
        '
        Me.chkMarkiert.AutoSize = True
        Me.chkMarkiert.Location = New System.Drawing.Point(30, 225)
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
        Me.cmbSuchnameVon.Location = New System.Drawing.Point(80, 39)
        Me.cmbSuchnameVon.Name = "cmbSuchnameVon"
        Me.cmbSuchnameVon.Size = New System.Drawing.Size(133, 21)
        Me.cmbSuchnameVon.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbSuchnameVon.BelletraJITDataTable = Nothing
        Me.cmbSuchnameVon.BelletraJITOneClickClose = False
        Me.cmbSuchnameVon.BelletraJITSelectedText = ""
        Me.cmbSuchnameVon.BelletraJITSelectedValue = Nothing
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
        Me.cmbName1Von.Location = New System.Drawing.Point(80, 66)
        Me.cmbName1Von.Name = "cmbName1Von"
        Me.cmbName1Von.Size = New System.Drawing.Size(133, 21)
        Me.cmbName1Von.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbName1Von.BelletraJITDataTable = Nothing
        Me.cmbName1Von.BelletraJITOneClickClose = False
        Me.cmbName1Von.BelletraJITSelectedText = ""
        Me.cmbName1Von.BelletraJITSelectedValue = Nothing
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
        Me.cmbNummerVon.Location = New System.Drawing.Point(80, 93)
        Me.cmbNummerVon.Name = "cmbNummerVon"
        Me.cmbNummerVon.Size = New System.Drawing.Size(133, 21)
        Me.cmbNummerVon.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbNummerVon.BelletraJITDataTable = Nothing
        Me.cmbNummerVon.BelletraJITOneClickClose = False
        Me.cmbNummerVon.BelletraJITSelectedText = ""
        Me.cmbNummerVon.BelletraJITSelectedValue = Nothing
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
        Me.cmbNummerBis.Location = New System.Drawing.Point(235, 93)
        Me.cmbNummerBis.Name = "cmbNummerBis"
        Me.cmbNummerBis.Size = New System.Drawing.Size(133, 21)
        Me.cmbNummerBis.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbNummerBis.BelletraJITDataTable = Nothing
        Me.cmbNummerBis.BelletraJITOneClickClose = False
        Me.cmbNummerBis.BelletraJITSelectedText = ""
        Me.cmbNummerBis.BelletraJITSelectedValue = Nothing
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
        Me.cmbName1Bis.Location = New System.Drawing.Point(235, 66)
        Me.cmbName1Bis.Name = "cmbName1Bis"
        Me.cmbName1Bis.Size = New System.Drawing.Size(133, 21)
        Me.cmbName1Bis.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbName1Bis.BelletraJITDataTable = Nothing
        Me.cmbName1Bis.BelletraJITOneClickClose = False
        Me.cmbName1Bis.BelletraJITSelectedText = ""
        Me.cmbName1Bis.BelletraJITSelectedValue = Nothing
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
        Me.cmbSuchnameBis.Location = New System.Drawing.Point(235, 39)
        Me.cmbSuchnameBis.Name = "cmbSuchnameBis"
        Me.cmbSuchnameBis.Size = New System.Drawing.Size(133, 21)
        Me.cmbSuchnameBis.BelletraJITAutoCompleteReloadOption = Nothing
        Me.cmbSuchnameBis.BelletraJITDataTable = Nothing
        Me.cmbSuchnameBis.BelletraJITOneClickClose = False
        Me.cmbSuchnameBis.BelletraJITSelectedText = ""
        Me.cmbSuchnameBis.BelletraJITSelectedValue = Nothing
        Me.cmbSuchnameBis.TabIndex = 2
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(219, 256)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 59
        Me.Label15.Text = "="
        '
        'AdrStapelEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(385, 286)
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
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cmbGruppe)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "AdrStapelEingrenzung"
        Me.BelletraFormBackupLeft = 15
        Me.BelletraFormBackupTop = 15
        Me.BelletraFormTabWithEnterEnabled = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbGruppe As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtStraßeVon As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents txtStraßeBis As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents txtPLZBis As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents txtPLZVon As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtOrt As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cmbSelektion As Belletra.Basis.Controls.BelletraComboBox
    Friend WithEvents txtSelektion As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents txtBemerkung As Belletra.Basis.Controls.BelletraTextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents chkMarkiert As System.Windows.Forms.CheckBox
    Friend WithEvents cmbSuchnameVon As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents cmbName1Von As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents cmbNummerVon As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents cmbNummerBis As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents cmbName1Bis As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents cmbSuchnameBis As Belletra.Basis.Controls.BelletraComboBoxJustInTime
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
