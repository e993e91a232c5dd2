<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FiBuEingrenzung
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
        Me.lblAdrNr = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblAdrName = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblNummer2 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ctlEingBuchDatum = New Quatero.Controls.ctlEingrenzDatumVonBis()
        Me.dtpBuchDatumBis = New Quatero.Controls.EvrovanDateTimePicker()
        Me.dtpBuchDatumVon = New Quatero.Controls.EvrovanDateTimePicker()
        Me.cmbAdrNummerBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbAdrNummerVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbGegenkontoBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbGegenkontoVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbKontoBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbKontoVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbVorgNrBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbVorgNrVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbRechNrBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbRechNrVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbAdrNameBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.cmbAdrNameVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.cmbFiBuStatus = New Quatero.Controls.EvrovanComboBox()
        Me.cmbUSTBis = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmbUSTVon = New Quatero.Controls.EvrovanComboBoxJustInTime()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(203, 108)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(10, 13)
        Me.Label1.TabIndex = 11
        Me.Label1.Text = "-"
        '
        'lblAdrNr
        '
        Me.lblAdrNr.Location = New System.Drawing.Point(12, 104)
        Me.lblAdrNr.Name = "lblAdrNr"
        Me.lblAdrNr.Size = New System.Drawing.Size(60, 17)
        Me.lblAdrNr.TabIndex = 12
        Me.lblAdrNr.Text = "KdNr"
        Me.lblAdrNr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(203, 132)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "-"
        '
        'lblAdrName
        '
        Me.lblAdrName.Location = New System.Drawing.Point(9, 132)
        Me.lblAdrName.Name = "lblAdrName"
        Me.lblAdrName.Size = New System.Drawing.Size(63, 16)
        Me.lblAdrName.TabIndex = 15
        Me.lblAdrName.Text = "KdName"
        Me.lblAdrName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(9, 49)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(63, 13)
        Me.Label5.TabIndex = 19
        Me.Label5.Text = "RechNr"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(203, 49)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(10, 13)
        Me.Label6.TabIndex = 18
        Me.Label6.Text = "-"
        '
        'lblNummer2
        '
        Me.lblNummer2.Location = New System.Drawing.Point(3, 76)
        Me.lblNummer2.Name = "lblNummer2"
        Me.lblNummer2.Size = New System.Drawing.Size(69, 13)
        Me.lblNummer2.TabIndex = 23
        Me.lblNummer2.Text = "VorgNr"
        Me.lblNummer2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(203, 76)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(10, 13)
        Me.Label8.TabIndex = 22
        Me.Label8.Text = "-"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(15, 159)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 13)
        Me.Label9.TabIndex = 27
        Me.Label9.Text = "Konto"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(203, 159)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(10, 13)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "-"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(3, 186)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(69, 13)
        Me.Label11.TabIndex = 31
        Me.Label11.Text = "Gegenkonto"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(203, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(10, 13)
        Me.Label12.TabIndex = 30
        Me.Label12.Text = "-"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(203, 282)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(10, 13)
        Me.Label13.TabIndex = 45
        Me.Label13.Text = "-"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(6, 254)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 18)
        Me.Label14.TabIndex = 44
        Me.Label14.Text = "Datum"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ctlEingBuchDatum
        '
        Me.ctlEingBuchDatum.CtlEingrenzDtpBis = Me.dtpBuchDatumBis
        Me.ctlEingBuchDatum.CtlEingrenzDtpVon = Me.dtpBuchDatumVon
        Me.ctlEingBuchDatum.FormattingEnabled = True
        Me.ctlEingBuchDatum.Items.AddRange(New Object() {"Eingrenzung", "Heute", "Aktueller Monat", "Letzter Monat", "Aktuelles Jahr", "Letztes Jahr", "1. Quartal", "2. Quartal", "3. Quartal", "4. Quartal"})
        Me.ctlEingBuchDatum.Location = New System.Drawing.Point(76, 251)
        Me.ctlEingBuchDatum.Name = "ctlEingBuchDatum"
        Me.ctlEingBuchDatum.Size = New System.Drawing.Size(121, 21)
        Me.ctlEingBuchDatum.TabIndex = 55
        '
        'dtpBuchDatumBis
        '
        Me.dtpBuchDatumBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpBuchDatumBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBuchDatumBis.Location = New System.Drawing.Point(219, 278)
        Me.dtpBuchDatumBis.Name = "dtpBuchDatumBis"
        Me.dtpBuchDatumBis.Size = New System.Drawing.Size(121, 20)
        Me.dtpBuchDatumBis.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpBuchDatumBis.TabIndex = 57
        Me.dtpBuchDatumBis.Value = New Date(2020, 6, 17, 0, 0, 0, 0)
        Me.dtpBuchDatumBis.ValueChangedCallback = Nothing
        '
        'dtpBuchDatumVon
        '
        Me.dtpBuchDatumVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpBuchDatumVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBuchDatumVon.Location = New System.Drawing.Point(76, 278)
        Me.dtpBuchDatumVon.Name = "dtpBuchDatumVon"
        Me.dtpBuchDatumVon.Size = New System.Drawing.Size(121, 20)
        Me.dtpBuchDatumVon.EvrovanDateTimePickerLevel = Quatero.Controls.EvrovanDateTimePicker.EvrovanDateTimeLevel.Tag
        Me.dtpBuchDatumVon.TabIndex = 56
        Me.dtpBuchDatumVon.Value = New Date(2020, 6, 17, 0, 0, 0, 0)
        Me.dtpBuchDatumVon.ValueChangedCallback = Nothing
        '
        'cmbAdrNummerBis
        '
        Me.cmbAdrNummerBis.DisplayMember = "Text"
        Me.cmbAdrNummerBis.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAdrNummerBis.DropDownHeight = 200
        Me.cmbAdrNummerBis.DropDownWidth = 400
        Me.cmbAdrNummerBis.IntegralHeight = False
        Me.cmbAdrNummerBis.Location = New System.Drawing.Point(219, 100)
        Me.cmbAdrNummerBis.Name = "cmbAdrNummerBis"
        Me.cmbAdrNummerBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbAdrNummerBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAdrNummerBis.EvrovanJITDataTable = Nothing
        Me.cmbAdrNummerBis.EvrovanJITOneClickClose = False
        Me.cmbAdrNummerBis.EvrovanJITSelectedText = ""
        Me.cmbAdrNummerBis.EvrovanJITSelectedValue = Nothing
        Me.cmbAdrNummerBis.TabIndex = 54
        '
        'cmbAdrNummerVon
        '
        Me.cmbAdrNummerVon.DisplayMember = "Text"
        Me.cmbAdrNummerVon.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cmbAdrNummerVon.DropDownHeight = 200
        Me.cmbAdrNummerVon.DropDownWidth = 400
        Me.cmbAdrNummerVon.IntegralHeight = False
        Me.cmbAdrNummerVon.Location = New System.Drawing.Point(76, 100)
        Me.cmbAdrNummerVon.Name = "cmbAdrNummerVon"
        Me.cmbAdrNummerVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbAdrNummerVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAdrNummerVon.EvrovanJITDataTable = Nothing
        Me.cmbAdrNummerVon.EvrovanJITOneClickClose = False
        Me.cmbAdrNummerVon.EvrovanJITSelectedText = ""
        Me.cmbAdrNummerVon.EvrovanJITSelectedValue = Nothing
        Me.cmbAdrNummerVon.TabIndex = 53
        '
        'cmbGegenkontoBis
        '
        Me.cmbGegenkontoBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbGegenkontoBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGegenkontoBis.DropDownHeight = 200
        Me.cmbGegenkontoBis.DropDownWidth = 242
        Me.cmbGegenkontoBis.FormattingEnabled = True
        Me.cmbGegenkontoBis.IntegralHeight = False
        Me.cmbGegenkontoBis.Location = New System.Drawing.Point(219, 183)
        Me.cmbGegenkontoBis.Name = "cmbGegenkontoBis"
        Me.cmbGegenkontoBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbGegenkontoBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbGegenkontoBis.EvrovanJITDataTable = Nothing
        Me.cmbGegenkontoBis.EvrovanJITOneClickClose = False
        Me.cmbGegenkontoBis.EvrovanJITSelectedText = ""
        Me.cmbGegenkontoBis.EvrovanJITSelectedValue = Nothing
        Me.cmbGegenkontoBis.TabIndex = 32
        '
        'cmbGegenkontoVon
        '
        Me.cmbGegenkontoVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbGegenkontoVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbGegenkontoVon.DropDownHeight = 200
        Me.cmbGegenkontoVon.DropDownWidth = 242
        Me.cmbGegenkontoVon.FormattingEnabled = True
        Me.cmbGegenkontoVon.IntegralHeight = False
        Me.cmbGegenkontoVon.Location = New System.Drawing.Point(76, 183)
        Me.cmbGegenkontoVon.Name = "cmbGegenkontoVon"
        Me.cmbGegenkontoVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbGegenkontoVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbGegenkontoVon.EvrovanJITDataTable = Nothing
        Me.cmbGegenkontoVon.EvrovanJITOneClickClose = False
        Me.cmbGegenkontoVon.EvrovanJITSelectedText = ""
        Me.cmbGegenkontoVon.EvrovanJITSelectedValue = Nothing
        Me.cmbGegenkontoVon.TabIndex = 29
        '
        'cmbKontoBis
        '
        Me.cmbKontoBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKontoBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKontoBis.DropDownHeight = 200
        Me.cmbKontoBis.DropDownWidth = 242
        Me.cmbKontoBis.FormattingEnabled = True
        Me.cmbKontoBis.IntegralHeight = False
        Me.cmbKontoBis.Location = New System.Drawing.Point(219, 156)
        Me.cmbKontoBis.Name = "cmbKontoBis"
        Me.cmbKontoBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbKontoBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKontoBis.EvrovanJITDataTable = Nothing
        Me.cmbKontoBis.EvrovanJITOneClickClose = False
        Me.cmbKontoBis.EvrovanJITSelectedText = ""
        Me.cmbKontoBis.EvrovanJITSelectedValue = Nothing
        Me.cmbKontoBis.TabIndex = 28
        '
        'cmbKontoVon
        '
        Me.cmbKontoVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbKontoVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbKontoVon.DropDownHeight = 200
        Me.cmbKontoVon.DropDownWidth = 242
        Me.cmbKontoVon.FormattingEnabled = True
        Me.cmbKontoVon.IntegralHeight = False
        Me.cmbKontoVon.Location = New System.Drawing.Point(76, 156)
        Me.cmbKontoVon.Name = "cmbKontoVon"
        Me.cmbKontoVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbKontoVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbKontoVon.EvrovanJITDataTable = Nothing
        Me.cmbKontoVon.EvrovanJITOneClickClose = False
        Me.cmbKontoVon.EvrovanJITSelectedText = ""
        Me.cmbKontoVon.EvrovanJITSelectedValue = Nothing
        Me.cmbKontoVon.TabIndex = 25
        '
        'cmbVorgNrBis
        '
        Me.cmbVorgNrBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVorgNrBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVorgNrBis.DropDownHeight = 200
        Me.cmbVorgNrBis.DropDownWidth = 242
        Me.cmbVorgNrBis.FormattingEnabled = True
        Me.cmbVorgNrBis.IntegralHeight = False
        Me.cmbVorgNrBis.Location = New System.Drawing.Point(219, 73)
        Me.cmbVorgNrBis.Name = "cmbVorgNrBis"
        Me.cmbVorgNrBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbVorgNrBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbVorgNrBis.EvrovanJITDataTable = Nothing
        Me.cmbVorgNrBis.EvrovanJITOneClickClose = False
        Me.cmbVorgNrBis.EvrovanJITSelectedText = ""
        Me.cmbVorgNrBis.EvrovanJITSelectedValue = Nothing
        Me.cmbVorgNrBis.TabIndex = 24
        '
        'cmbVorgNrVon
        '
        Me.cmbVorgNrVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbVorgNrVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbVorgNrVon.DropDownHeight = 200
        Me.cmbVorgNrVon.DropDownWidth = 242
        Me.cmbVorgNrVon.FormattingEnabled = True
        Me.cmbVorgNrVon.IntegralHeight = False
        Me.cmbVorgNrVon.Location = New System.Drawing.Point(76, 73)
        Me.cmbVorgNrVon.Name = "cmbVorgNrVon"
        Me.cmbVorgNrVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbVorgNrVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbVorgNrVon.EvrovanJITDataTable = Nothing
        Me.cmbVorgNrVon.EvrovanJITOneClickClose = False
        Me.cmbVorgNrVon.EvrovanJITSelectedText = ""
        Me.cmbVorgNrVon.EvrovanJITSelectedValue = Nothing
        Me.cmbVorgNrVon.TabIndex = 21
        '
        'cmbRechNrBis
        '
        Me.cmbRechNrBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbRechNrBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbRechNrBis.DropDownHeight = 200
        Me.cmbRechNrBis.DropDownWidth = 242
        Me.cmbRechNrBis.FormattingEnabled = True
        Me.cmbRechNrBis.IntegralHeight = False
        Me.cmbRechNrBis.Location = New System.Drawing.Point(219, 46)
        Me.cmbRechNrBis.Name = "cmbRechNrBis"
        Me.cmbRechNrBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbRechNrBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbRechNrBis.EvrovanJITDataTable = Nothing
        Me.cmbRechNrBis.EvrovanJITOneClickClose = False
        Me.cmbRechNrBis.EvrovanJITSelectedText = ""
        Me.cmbRechNrBis.EvrovanJITSelectedValue = Nothing
        Me.cmbRechNrBis.TabIndex = 20
        '
        'cmbRechNrVon
        '
        Me.cmbRechNrVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbRechNrVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbRechNrVon.DropDownHeight = 200
        Me.cmbRechNrVon.DropDownWidth = 242
        Me.cmbRechNrVon.FormattingEnabled = True
        Me.cmbRechNrVon.IntegralHeight = False
        Me.cmbRechNrVon.Location = New System.Drawing.Point(76, 46)
        Me.cmbRechNrVon.Name = "cmbRechNrVon"
        Me.cmbRechNrVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbRechNrVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbRechNrVon.EvrovanJITDataTable = Nothing
        Me.cmbRechNrVon.EvrovanJITOneClickClose = False
        Me.cmbRechNrVon.EvrovanJITSelectedText = ""
        Me.cmbRechNrVon.EvrovanJITSelectedValue = Nothing
        Me.cmbRechNrVon.TabIndex = 17
        '
        'cmbAdrNameBis
        '
        Me.cmbAdrNameBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAdrNameBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAdrNameBis.DropDownHeight = 200
        Me.cmbAdrNameBis.DropDownWidth = 250
        Me.cmbAdrNameBis.FormattingEnabled = True
        Me.cmbAdrNameBis.IntegralHeight = False
        Me.cmbAdrNameBis.Location = New System.Drawing.Point(219, 129)
        Me.cmbAdrNameBis.Name = "cmbAdrNameBis"
        Me.cmbAdrNameBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbAdrNameBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAdrNameBis.EvrovanJITDataTable = Nothing
        Me.cmbAdrNameBis.EvrovanJITOneClickClose = False
        Me.cmbAdrNameBis.EvrovanJITSelectedText = ""
        Me.cmbAdrNameBis.EvrovanJITSelectedValue = Nothing
        Me.cmbAdrNameBis.TabIndex = 16
        '
        'cmbAdrNameVon
        '
        Me.cmbAdrNameVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbAdrNameVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbAdrNameVon.DropDownHeight = 200
        Me.cmbAdrNameVon.DropDownWidth = 250
        Me.cmbAdrNameVon.FormattingEnabled = True
        Me.cmbAdrNameVon.IntegralHeight = False
        Me.cmbAdrNameVon.Location = New System.Drawing.Point(76, 129)
        Me.cmbAdrNameVon.Name = "cmbAdrNameVon"
        Me.cmbAdrNameVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbAdrNameVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbAdrNameVon.EvrovanJITDataTable = Nothing
        Me.cmbAdrNameVon.EvrovanJITOneClickClose = False
        Me.cmbAdrNameVon.EvrovanJITSelectedText = ""
        Me.cmbAdrNameVon.EvrovanJITSelectedValue = Nothing
        Me.cmbAdrNameVon.TabIndex = 1
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(-2, 12)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(74, 18)
        Me.Label17.TabIndex = 57
        Me.Label17.Tag = "FiBuElemente"
        Me.Label17.Text = "FiBuStatus"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbFiBuStatus
        '
        Me.cmbFiBuStatus.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbFiBuStatus.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbFiBuStatus.DropDownHeight = 200
        Me.cmbFiBuStatus.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbFiBuStatus.DropDownWidth = 242
        Me.cmbFiBuStatus.FormattingEnabled = True
        Me.cmbFiBuStatus.IntegralHeight = False
        Me.cmbFiBuStatus.Location = New System.Drawing.Point(76, 9)
        Me.cmbFiBuStatus.Name = "cmbFiBuStatus"
        Me.cmbFiBuStatus.Size = New System.Drawing.Size(121, 21)
        Me.cmbFiBuStatus.TabIndex = 56
        Me.cmbFiBuStatus.Tag = "FiBuElemente"
        '
        'cmbUSTBis
        '
        Me.cmbUSTBis.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUSTBis.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUSTBis.DropDownHeight = 200
        Me.cmbUSTBis.DropDownWidth = 242
        Me.cmbUSTBis.FormattingEnabled = True
        Me.cmbUSTBis.IntegralHeight = False
        Me.cmbUSTBis.Location = New System.Drawing.Point(219, 210)
        Me.cmbUSTBis.Name = "cmbUSTBis"
        Me.cmbUSTBis.Size = New System.Drawing.Size(121, 21)
        Me.cmbUSTBis.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbUSTBis.EvrovanJITDataTable = Nothing
        Me.cmbUSTBis.EvrovanJITOneClickClose = False
        Me.cmbUSTBis.EvrovanJITSelectedText = ""
        Me.cmbUSTBis.EvrovanJITSelectedValue = Nothing
        Me.cmbUSTBis.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(9, 213)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(63, 13)
        Me.Label2.TabIndex = 60
        Me.Label2.Text = "UST"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(203, 213)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(10, 13)
        Me.Label4.TabIndex = 59
        Me.Label4.Text = "-"
        '
        'cmbUSTVon
        '
        Me.cmbUSTVon.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.cmbUSTVon.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.cmbUSTVon.DropDownHeight = 200
        Me.cmbUSTVon.DropDownWidth = 242
        Me.cmbUSTVon.FormattingEnabled = True
        Me.cmbUSTVon.IntegralHeight = False
        Me.cmbUSTVon.Location = New System.Drawing.Point(76, 210)
        Me.cmbUSTVon.Name = "cmbUSTVon"
        Me.cmbUSTVon.Size = New System.Drawing.Size(121, 21)
        Me.cmbUSTVon.EvrovanJITAutoCompleteReloadOption = Nothing
        Me.cmbUSTVon.EvrovanJITDataTable = Nothing
        Me.cmbUSTVon.EvrovanJITOneClickClose = False
        Me.cmbUSTVon.EvrovanJITSelectedText = ""
        Me.cmbUSTVon.EvrovanJITSelectedValue = Nothing
        Me.cmbUSTVon.TabIndex = 33
        '
        'FiBuEingrenzung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.BackColor = System.Drawing.Color.Transparent
        Me.ClientSize = New System.Drawing.Size(366, 316)
        Me.Controls.Add(Me.cmbUSTBis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.cmbUSTVon)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.cmbFiBuStatus)
        Me.Controls.Add(Me.ctlEingBuchDatum)
        Me.Controls.Add(Me.cmbAdrNummerBis)
        Me.Controls.Add(Me.cmbAdrNummerVon)
        Me.Controls.Add(Me.dtpBuchDatumVon)
        Me.Controls.Add(Me.dtpBuchDatumBis)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.cmbGegenkontoBis)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.cmbGegenkontoVon)
        Me.Controls.Add(Me.cmbKontoBis)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.cmbKontoVon)
        Me.Controls.Add(Me.cmbVorgNrBis)
        Me.Controls.Add(Me.lblNummer2)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.cmbVorgNrVon)
        Me.Controls.Add(Me.cmbRechNrBis)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cmbRechNrVon)
        Me.Controls.Add(Me.cmbAdrNameBis)
        Me.Controls.Add(Me.lblAdrName)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblAdrNr)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cmbAdrNameVon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FiBuEingrenzung"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbAdrNameVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAdrNr As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblAdrName As System.Windows.Forms.Label
    Friend WithEvents cmbAdrNameBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbRechNrBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbRechNrVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbVorgNrBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents lblNummer2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cmbVorgNrVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbKontoBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents cmbKontoVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbGegenkontoBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents cmbGegenkontoVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents dtpBuchDatumVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpBuchDatumBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents ctlEingBuchDatum As Quatero.Controls.ctlEingrenzDatumVonBis
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cmbFiBuStatus As Quatero.Controls.EvrovanComboBox
    Friend WithEvents cmbAdrNummerBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbAdrNummerVon As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents cmbUSTBis As Quatero.Controls.EvrovanComboBoxJustInTime
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbUSTVon As Quatero.Controls.EvrovanComboBoxJustInTime
End Class
