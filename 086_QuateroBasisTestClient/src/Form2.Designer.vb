<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits Quatero.Basis.Forms.EvrovanForm

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Tabs = New System.Windows.Forms.TabControl
        Me.tabArtikel = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.ZuschlagVkKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.ZuschlagVK = New Quatero.Controls.EvrovanTextBox
        Me.RegieZuschlagsMultiFest = New Quatero.Controls.EvrovanTextBox
        Me.AuftragZuschlagsMultiFest = New Quatero.Controls.EvrovanTextBox
        Me.bezZuschlagGruppenBezeichnung = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.ZuschlGr = New Quatero.Controls.EvrovanMCComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Brutto = New Quatero.Controls.EvrovanTextBox
        Me.lblWerks = New System.Windows.Forms.Label
        Me.Netto = New Quatero.Controls.EvrovanTextBox
        Me.lblNetto = New System.Windows.Forms.Label
        Me.lblBrutto = New System.Windows.Forms.Label
        Me.Werks = New Quatero.Controls.EvrovanTextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.VkListeFest = New System.Windows.Forms.CheckBox
        Me.RabattGr = New Quatero.Controls.EvrovanMCComboBox
        Me.Label49 = New System.Windows.Forms.Label
        Me.ekfest = New System.Windows.Forms.CheckBox
        Me.bezRabatt = New System.Windows.Forms.Label
        Me.bezRabattGruppenBezeichnung = New System.Windows.Forms.Label
        Me.EKMulti = New Quatero.Controls.EvrovanTextBox
        Me.EK = New Quatero.Controls.EvrovanTextBox
        Me.ListenVk = New Quatero.Controls.EvrovanTextBox
        Me.lblRabattGruppe = New System.Windows.Forms.Label
        Me.lblEkMulti = New System.Windows.Forms.Label
        Me.eKtEXT = New System.Windows.Forms.Label
        Me.lblVkListe = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.VkMulti = New Quatero.Controls.EvrovanTextBox
        Me.Nummer = New Quatero.Controls.EvrovanTextBox
        Me.PreisArt = New Quatero.Controls.EvrovanTextBox
        Me.VKMultiKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.Rab_ZuschlagGruppeKleinteile = New Quatero.Controls.EvrovanTextBox
        Me.Rab_ZuschlagGruppeAuftrag = New Quatero.Controls.EvrovanTextBox
        Me.bezHKZName = New System.Windows.Forms.Label
        Me.HKZ = New Quatero.Controls.EvrovanMCComboBox
        Me.Text3 = New Quatero.Controls.EvrovanTextBox
        Me.Text2 = New Quatero.Controls.EvrovanTextBox
        Me.Text1 = New Quatero.Controls.EvrovanTextBox
        Me.MatchCode = New Quatero.Controls.EvrovanTextBox
        Me.Artikelnummer = New Quatero.Controls.EvrovanTextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.BestellNr = New Quatero.Controls.EvrovanTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.tabLangtext = New System.Windows.Forms.TabPage
        Me.tabGrunddaten = New System.Windows.Forms.TabPage
        Me.tabInfos = New System.Windows.Forms.TabPage
        Me.tabStatistik = New System.Windows.Forms.TabPage
        Me.tabPreisgruppen = New System.Windows.Forms.TabPage
        Me.tabBilder = New System.Windows.Forms.TabPage
        Me.tabKupfer = New System.Windows.Forms.TabPage
        Me.tabReferenzen = New System.Windows.Forms.TabPage
        Me.tabUnterartikel = New System.Windows.Forms.TabPage
        Me.tabPreishistorie = New System.Windows.Forms.TabPage
        Me.Tabs.SuspendLayout()
        Me.tabArtikel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Tabs
        '
        Me.Tabs.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Tabs.Controls.Add(Me.tabArtikel)
        Me.Tabs.Controls.Add(Me.tabLangtext)
        Me.Tabs.Controls.Add(Me.tabGrunddaten)
        Me.Tabs.Controls.Add(Me.tabInfos)
        Me.Tabs.Controls.Add(Me.tabStatistik)
        Me.Tabs.Controls.Add(Me.tabPreisgruppen)
        Me.Tabs.Controls.Add(Me.tabBilder)
        Me.Tabs.Controls.Add(Me.tabKupfer)
        Me.Tabs.Controls.Add(Me.tabReferenzen)
        Me.Tabs.Controls.Add(Me.tabUnterartikel)
        Me.Tabs.Controls.Add(Me.tabPreishistorie)
        Me.Tabs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tabs.Location = New System.Drawing.Point(131, 7)
        Me.Tabs.Multiline = True
        Me.Tabs.Name = "Tabs"
        Me.Tabs.SelectedIndex = 0
        Me.Tabs.Size = New System.Drawing.Size(405, 581)
        Me.Tabs.TabIndex = 24
        Me.Tabs.TabStop = False
        '
        'tabArtikel
        '
        Me.tabArtikel.Controls.Add(Me.GroupBox3)
        Me.tabArtikel.Controls.Add(Me.GroupBox2)
        Me.tabArtikel.Controls.Add(Me.GroupBox1)
        Me.tabArtikel.Location = New System.Drawing.Point(4, 40)
        Me.tabArtikel.Name = "tabArtikel"
        Me.tabArtikel.Padding = New System.Windows.Forms.Padding(3)
        Me.tabArtikel.Size = New System.Drawing.Size(397, 537)
        Me.tabArtikel.TabIndex = 0
        Me.tabArtikel.Text = "Artikel"
        Me.tabArtikel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.Label14)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.Label60)
        Me.GroupBox3.Controls.Add(Me.ZuschlagVkKleinteile)
        Me.GroupBox3.Controls.Add(Me.ZuschlagVK)
        Me.GroupBox3.Controls.Add(Me.RegieZuschlagsMultiFest)
        Me.GroupBox3.Controls.Add(Me.AuftragZuschlagsMultiFest)
        Me.GroupBox3.Controls.Add(Me.bezZuschlagGruppenBezeichnung)
        Me.GroupBox3.Controls.Add(Me.Label13)
        Me.GroupBox3.Controls.Add(Me.ZuschlGr)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 382)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(385, 123)
        Me.GroupBox3.TabIndex = 17
        Me.GroupBox3.TabStop = False
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(220, 55)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(35, 13)
        Me.Label14.TabIndex = 30
        Me.Label14.Text = "Regie"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(127, 55)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(41, 13)
        Me.Label12.TabIndex = 29
        Me.Label12.Text = "Auftrag"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(312, 74)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(24, 13)
        Me.Label60.TabIndex = 28
        Me.Label60.Text = "fest"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ZuschlagVkKleinteile
        '
        Me.ZuschlagVkKleinteile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ZuschlagVkKleinteile.Location = New System.Drawing.Point(223, 95)
        Me.ZuschlagVkKleinteile.Name = "ZuschlagVkKleinteile"
        Me.ZuschlagVkKleinteile.ReadOnly = True
        Me.ZuschlagVkKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.ZuschlagVkKleinteile.EvrovanFormatEnabled = True
        Me.ZuschlagVkKleinteile.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVkKleinteile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVkKleinteile.TabIndex = 16
        '
        'ZuschlagVK
        '
        Me.ZuschlagVK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ZuschlagVK.Location = New System.Drawing.Point(129, 95)
        Me.ZuschlagVK.Name = "ZuschlagVK"
        Me.ZuschlagVK.ReadOnly = True
        Me.ZuschlagVK.Size = New System.Drawing.Size(83, 20)
        Me.ZuschlagVK.EvrovanFormatEnabled = True
        Me.ZuschlagVK.EvrovanFormatString = "#,##0.00"
        Me.ZuschlagVK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ZuschlagVK.TabIndex = 15
        '
        'RegieZuschlagsMultiFest
        '
        Me.RegieZuschlagsMultiFest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.RegieZuschlagsMultiFest.Location = New System.Drawing.Point(223, 71)
        Me.RegieZuschlagsMultiFest.Name = "RegieZuschlagsMultiFest"
        Me.RegieZuschlagsMultiFest.ReadOnly = True
        Me.RegieZuschlagsMultiFest.Size = New System.Drawing.Size(83, 20)
        Me.RegieZuschlagsMultiFest.EvrovanFormatEnabled = False
        Me.RegieZuschlagsMultiFest.EvrovanFormatString = "#,##0.00"
        Me.RegieZuschlagsMultiFest.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.RegieZuschlagsMultiFest.TabIndex = 14
        '
        'AuftragZuschlagsMultiFest
        '
        Me.AuftragZuschlagsMultiFest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.AuftragZuschlagsMultiFest.Location = New System.Drawing.Point(129, 71)
        Me.AuftragZuschlagsMultiFest.Name = "AuftragZuschlagsMultiFest"
        Me.AuftragZuschlagsMultiFest.ReadOnly = True
        Me.AuftragZuschlagsMultiFest.Size = New System.Drawing.Size(83, 20)
        Me.AuftragZuschlagsMultiFest.EvrovanFormatEnabled = False
        Me.AuftragZuschlagsMultiFest.EvrovanFormatString = "#,##0.00"
        Me.AuftragZuschlagsMultiFest.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.AuftragZuschlagsMultiFest.TabIndex = 13
        '
        'bezZuschlagGruppenBezeichnung
        '
        Me.bezZuschlagGruppenBezeichnung.Location = New System.Drawing.Point(220, 27)
        Me.bezZuschlagGruppenBezeichnung.Name = "bezZuschlagGruppenBezeichnung"
        Me.bezZuschlagGruppenBezeichnung.Size = New System.Drawing.Size(116, 13)
        Me.bezZuschlagGruppenBezeichnung.TabIndex = 20
        Me.bezZuschlagGruppenBezeichnung.Text = "bez"
        Me.bezZuschlagGruppenBezeichnung.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(57, 98)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(67, 13)
        Me.Label13.TabIndex = 13
        Me.Label13.Text = "Zuschlag Vk"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ZuschlGr
        '
        Me.ZuschlGr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.ArrowColor = System.Drawing.Color.Black
        Me.ZuschlGr.BindedControl = Nothing
        Me.ZuschlGr.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.NoBordo
        Me.ZuschlGr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.ZuschlGr.ColumnNum = 4
        Me.ZuschlGr.ColumnWidth = "120; 40;100;120"
        Me.ZuschlGr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.ZuschlGr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.ZuschlGr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.ZuschlGr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.ZuschlGr.DisplayMember = "Text"
        Me.ZuschlGr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.ZuschlGr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.ZuschlGr.DropDownForeColor = System.Drawing.Color.Black
        Me.ZuschlGr.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.ComboBox
        Me.ZuschlGr.DropDownWidth = 400
        Me.ZuschlGr.GridLineColor = System.Drawing.Color.LightGray
        Me.ZuschlGr.GridLineHorizontal = False
        Me.ZuschlGr.GridLineVertical = False
        Me.ZuschlGr.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.ImmediateCaching
        Me.ZuschlGr.Location = New System.Drawing.Point(130, 19)
        Me.ZuschlGr.ManagingFastMouseMoving = True
        Me.ZuschlGr.ManagingFastMouseMovingInterval = 30
        Me.ZuschlGr.Name = "ZuschlGr"
        Me.ZuschlGr.SelectedItem = Nothing
        Me.ZuschlGr.SelectedValue = Nothing
        Me.ZuschlGr.Size = New System.Drawing.Size(83, 21)
        Me.ZuschlGr.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(52, 74)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(72, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "Zuschlagmulti"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(31, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(90, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "Zuschlaggruppen"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Brutto)
        Me.GroupBox2.Controls.Add(Me.lblWerks)
        Me.GroupBox2.Controls.Add(Me.Netto)
        Me.GroupBox2.Controls.Add(Me.lblNetto)
        Me.GroupBox2.Controls.Add(Me.lblBrutto)
        Me.GroupBox2.Controls.Add(Me.Werks)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.VkListeFest)
        Me.GroupBox2.Controls.Add(Me.RabattGr)
        Me.GroupBox2.Controls.Add(Me.Label49)
        Me.GroupBox2.Controls.Add(Me.ekfest)
        Me.GroupBox2.Controls.Add(Me.bezRabatt)
        Me.GroupBox2.Controls.Add(Me.bezRabattGruppenBezeichnung)
        Me.GroupBox2.Controls.Add(Me.EKMulti)
        Me.GroupBox2.Controls.Add(Me.EK)
        Me.GroupBox2.Controls.Add(Me.ListenVk)
        Me.GroupBox2.Controls.Add(Me.lblRabattGruppe)
        Me.GroupBox2.Controls.Add(Me.lblEkMulti)
        Me.GroupBox2.Controls.Add(Me.eKtEXT)
        Me.GroupBox2.Controls.Add(Me.lblVkListe)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 209)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(385, 167)
        Me.GroupBox2.TabIndex = 16
        Me.GroupBox2.TabStop = False
        '
        'Brutto
        '
        Me.Brutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Brutto.ForeColor = System.Drawing.Color.Black
        Me.Brutto.Location = New System.Drawing.Point(130, 26)
        Me.Brutto.Name = "Brutto"
        Me.Brutto.Size = New System.Drawing.Size(84, 20)
        Me.Brutto.EvrovanFormatEnabled = True
        Me.Brutto.EvrovanFormatString = "#,##0.00"
        Me.Brutto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Brutto.TabIndex = 8
        '
        'lblWerks
        '
        Me.lblWerks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWerks.Location = New System.Drawing.Point(220, 10)
        Me.lblWerks.Name = "lblWerks"
        Me.lblWerks.Size = New System.Drawing.Size(84, 13)
        Me.lblWerks.TabIndex = 33
        Me.lblWerks.Text = "Werkspreis"
        Me.lblWerks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Netto
        '
        Me.Netto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Netto.Location = New System.Drawing.Point(40, 26)
        Me.Netto.Name = "Netto"
        Me.Netto.Size = New System.Drawing.Size(81, 20)
        Me.Netto.EvrovanFormatEnabled = True
        Me.Netto.EvrovanFormatString = "#,##0.00"
        Me.Netto.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Netto.TabIndex = 30
        '
        'lblNetto
        '
        Me.lblNetto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetto.Location = New System.Drawing.Point(37, 10)
        Me.lblNetto.Name = "lblNetto"
        Me.lblNetto.Size = New System.Drawing.Size(84, 13)
        Me.lblNetto.TabIndex = 31
        Me.lblNetto.Text = "Nettopreis"
        Me.lblNetto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBrutto
        '
        Me.lblBrutto.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBrutto.Location = New System.Drawing.Point(127, 10)
        Me.lblBrutto.Name = "lblBrutto"
        Me.lblBrutto.Size = New System.Drawing.Size(85, 13)
        Me.lblBrutto.TabIndex = 29
        Me.lblBrutto.Text = "Bruttopreis"
        Me.lblBrutto.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Werks
        '
        Me.Werks.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Werks.Location = New System.Drawing.Point(223, 26)
        Me.Werks.Name = "Werks"
        Me.Werks.Size = New System.Drawing.Size(84, 20)
        Me.Werks.EvrovanFormatEnabled = True
        Me.Werks.EvrovanFormatString = "#,##0.00"
        Me.Werks.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Werks.TabIndex = 32
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(220, 65)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(24, 13)
        Me.Label17.TabIndex = 27
        Me.Label17.Text = "fest"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'VkListeFest
        '
        Me.VkListeFest.AutoSize = True
        Me.VkListeFest.Location = New System.Drawing.Point(250, 65)
        Me.VkListeFest.Name = "VkListeFest"
        Me.VkListeFest.Size = New System.Drawing.Size(15, 14)
        Me.VkListeFest.TabIndex = 26
        Me.VkListeFest.UseVisualStyleBackColor = True
        '
        'RabattGr
        '
        Me.RabattGr.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.ArrowColor = System.Drawing.Color.Black
        Me.RabattGr.BindedControl = Nothing
        Me.RabattGr.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.NoBordo
        Me.RabattGr.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.RabattGr.ColumnNum = 4
        Me.RabattGr.ColumnWidth = "120; 40;100;120"
        Me.RabattGr.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.RabattGr.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.RabattGr.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.RabattGr.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.RabattGr.DisplayMember = "Text"
        Me.RabattGr.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.RabattGr.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.RabattGr.DropDownForeColor = System.Drawing.Color.Black
        Me.RabattGr.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.ComboBox
        Me.RabattGr.DropDownWidth = 400
        Me.RabattGr.GridLineColor = System.Drawing.Color.LightGray
        Me.RabattGr.GridLineHorizontal = False
        Me.RabattGr.GridLineVertical = False
        Me.RabattGr.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.ImmediateCaching
        Me.RabattGr.Location = New System.Drawing.Point(129, 88)
        Me.RabattGr.ManagingFastMouseMoving = True
        Me.RabattGr.ManagingFastMouseMovingInterval = 30
        Me.RabattGr.Name = "RabattGr"
        Me.RabattGr.SelectedItem = Nothing
        Me.RabattGr.SelectedValue = Nothing
        Me.RabattGr.Size = New System.Drawing.Size(83, 21)
        Me.RabattGr.TabIndex = 10
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(220, 141)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(24, 13)
        Me.Label49.TabIndex = 25
        Me.Label49.Text = "fest"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ekfest
        '
        Me.ekfest.AutoSize = True
        Me.ekfest.Location = New System.Drawing.Point(250, 141)
        Me.ekfest.Name = "ekfest"
        Me.ekfest.Size = New System.Drawing.Size(15, 14)
        Me.ekfest.TabIndex = 24
        Me.ekfest.UseVisualStyleBackColor = True
        '
        'bezRabatt
        '
        Me.bezRabatt.Location = New System.Drawing.Point(312, 96)
        Me.bezRabatt.Name = "bezRabatt"
        Me.bezRabatt.Size = New System.Drawing.Size(39, 13)
        Me.bezRabatt.TabIndex = 23
        Me.bezRabatt.Text = "Rabatt"
        Me.bezRabatt.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'bezRabattGruppenBezeichnung
        '
        Me.bezRabattGruppenBezeichnung.Location = New System.Drawing.Point(218, 96)
        Me.bezRabattGruppenBezeichnung.Name = "bezRabattGruppenBezeichnung"
        Me.bezRabattGruppenBezeichnung.Size = New System.Drawing.Size(86, 13)
        Me.bezRabattGruppenBezeichnung.TabIndex = 22
        Me.bezRabattGruppenBezeichnung.Text = "bez"
        '
        'EKMulti
        '
        Me.EKMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.EKMulti.Location = New System.Drawing.Point(130, 115)
        Me.EKMulti.Name = "EKMulti"
        Me.EKMulti.ReadOnly = True
        Me.EKMulti.Size = New System.Drawing.Size(83, 20)
        Me.EKMulti.EvrovanFormatEnabled = False
        Me.EKMulti.EvrovanFormatString = "#,##0.00"
        Me.EKMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EKMulti.TabIndex = 11
        '
        'EK
        '
        Me.EK.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.EK.Location = New System.Drawing.Point(130, 141)
        Me.EK.Name = "EK"
        Me.EK.ReadOnly = True
        Me.EK.Size = New System.Drawing.Size(83, 20)
        Me.EK.EvrovanFormatEnabled = True
        Me.EK.EvrovanFormatString = "#,##0.00"
        Me.EK.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.EK.TabIndex = 12
        '
        'ListenVk
        '
        Me.ListenVk.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ListenVk.Location = New System.Drawing.Point(130, 62)
        Me.ListenVk.Name = "ListenVk"
        Me.ListenVk.ReadOnly = True
        Me.ListenVk.Size = New System.Drawing.Size(83, 20)
        Me.ListenVk.EvrovanFormatEnabled = True
        Me.ListenVk.EvrovanFormatString = "#,##0.00"
        Me.ListenVk.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.ListenVk.TabIndex = 9
        '
        'lblRabattGruppe
        '
        Me.lblRabattGruppe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRabattGruppe.Location = New System.Drawing.Point(6, 92)
        Me.lblRabattGruppe.Name = "lblRabattGruppe"
        Me.lblRabattGruppe.Size = New System.Drawing.Size(116, 13)
        Me.lblRabattGruppe.TabIndex = 7
        Me.lblRabattGruppe.Text = "Rabattgruppen"
        Me.lblRabattGruppe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblEkMulti
        '
        Me.lblEkMulti.AutoSize = True
        Me.lblEkMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEkMulti.Location = New System.Drawing.Point(79, 118)
        Me.lblEkMulti.Name = "lblEkMulti"
        Me.lblEkMulti.Size = New System.Drawing.Size(45, 13)
        Me.lblEkMulti.TabIndex = 8
        Me.lblEkMulti.Text = "Ek-Multi"
        Me.lblEkMulti.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'eKtEXT
        '
        Me.eKtEXT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eKtEXT.Location = New System.Drawing.Point(13, 144)
        Me.eKtEXT.Name = "eKtEXT"
        Me.eKtEXT.Size = New System.Drawing.Size(111, 13)
        Me.eKtEXT.TabIndex = 9
        Me.eKtEXT.Text = "EK über"
        Me.eKtEXT.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'lblVkListe
        '
        Me.lblVkListe.AutoSize = True
        Me.lblVkListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVkListe.Location = New System.Drawing.Point(71, 68)
        Me.lblVkListe.Name = "lblVkListe"
        Me.lblVkListe.Size = New System.Drawing.Size(51, 13)
        Me.lblVkListe.TabIndex = 10
        Me.lblVkListe.Text = "Listen Vk"
        Me.lblVkListe.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.VkMulti)
        Me.GroupBox1.Controls.Add(Me.Nummer)
        Me.GroupBox1.Controls.Add(Me.PreisArt)
        Me.GroupBox1.Controls.Add(Me.VKMultiKleinteile)
        Me.GroupBox1.Controls.Add(Me.Rab_ZuschlagGruppeKleinteile)
        Me.GroupBox1.Controls.Add(Me.Rab_ZuschlagGruppeAuftrag)
        Me.GroupBox1.Controls.Add(Me.bezHKZName)
        Me.GroupBox1.Controls.Add(Me.HKZ)
        Me.GroupBox1.Controls.Add(Me.Text3)
        Me.GroupBox1.Controls.Add(Me.Text2)
        Me.GroupBox1.Controls.Add(Me.Text1)
        Me.GroupBox1.Controls.Add(Me.MatchCode)
        Me.GroupBox1.Controls.Add(Me.Artikelnummer)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.BestellNr)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(385, 197)
        Me.GroupBox1.TabIndex = 15
        Me.GroupBox1.TabStop = False
        '
        'VkMulti
        '
        Me.VkMulti.BackColor = System.Drawing.Color.Red
        Me.VkMulti.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VkMulti.Location = New System.Drawing.Point(300, 42)
        Me.VkMulti.Name = "VkMulti"
        Me.VkMulti.ReadOnly = True
        Me.VkMulti.Size = New System.Drawing.Size(83, 20)
        Me.VkMulti.EvrovanFormatEnabled = False
        Me.VkMulti.EvrovanFormatString = "#,##0.00"
        Me.VkMulti.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VkMulti.TabIndex = 28
        Me.VkMulti.Visible = False
        '
        'Nummer
        '
        Me.Nummer.BackColor = System.Drawing.Color.Red
        Me.Nummer.Location = New System.Drawing.Point(334, 42)
        Me.Nummer.Name = "Nummer"
        Me.Nummer.ReadOnly = True
        Me.Nummer.Size = New System.Drawing.Size(15, 20)
        Me.Nummer.EvrovanFormatEnabled = False
        Me.Nummer.EvrovanFormatString = "#,##0.00"
        Me.Nummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Nummer.TabIndex = 19
        Me.Nummer.Visible = False
        '
        'PreisArt
        '
        Me.PreisArt.BackColor = System.Drawing.Color.Red
        Me.PreisArt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.PreisArt.Location = New System.Drawing.Point(300, 42)
        Me.PreisArt.Name = "PreisArt"
        Me.PreisArt.ReadOnly = True
        Me.PreisArt.Size = New System.Drawing.Size(83, 20)
        Me.PreisArt.EvrovanFormatEnabled = False
        Me.PreisArt.EvrovanFormatString = "#,##0.00"
        Me.PreisArt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.PreisArt.TabIndex = 30
        Me.PreisArt.Visible = False
        '
        'VKMultiKleinteile
        '
        Me.VKMultiKleinteile.BackColor = System.Drawing.Color.Red
        Me.VKMultiKleinteile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.VKMultiKleinteile.Location = New System.Drawing.Point(300, 42)
        Me.VKMultiKleinteile.Name = "VKMultiKleinteile"
        Me.VKMultiKleinteile.ReadOnly = True
        Me.VKMultiKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.VKMultiKleinteile.EvrovanFormatEnabled = False
        Me.VKMultiKleinteile.EvrovanFormatString = "#,##0.00"
        Me.VKMultiKleinteile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.VKMultiKleinteile.TabIndex = 29
        Me.VKMultiKleinteile.Visible = False
        '
        'Rab_ZuschlagGruppeKleinteile
        '
        Me.Rab_ZuschlagGruppeKleinteile.BackColor = System.Drawing.Color.Red
        Me.Rab_ZuschlagGruppeKleinteile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Rab_ZuschlagGruppeKleinteile.Location = New System.Drawing.Point(300, 38)
        Me.Rab_ZuschlagGruppeKleinteile.Name = "Rab_ZuschlagGruppeKleinteile"
        Me.Rab_ZuschlagGruppeKleinteile.ReadOnly = True
        Me.Rab_ZuschlagGruppeKleinteile.Size = New System.Drawing.Size(83, 20)
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatEnabled = False
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatString = "#,##0.00"
        Me.Rab_ZuschlagGruppeKleinteile.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Rab_ZuschlagGruppeKleinteile.TabIndex = 31
        Me.Rab_ZuschlagGruppeKleinteile.Visible = False
        '
        'Rab_ZuschlagGruppeAuftrag
        '
        Me.Rab_ZuschlagGruppeAuftrag.BackColor = System.Drawing.Color.Red
        Me.Rab_ZuschlagGruppeAuftrag.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Rab_ZuschlagGruppeAuftrag.Location = New System.Drawing.Point(300, 38)
        Me.Rab_ZuschlagGruppeAuftrag.Name = "Rab_ZuschlagGruppeAuftrag"
        Me.Rab_ZuschlagGruppeAuftrag.ReadOnly = True
        Me.Rab_ZuschlagGruppeAuftrag.Size = New System.Drawing.Size(83, 20)
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatEnabled = False
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatString = "#,##0.00"
        Me.Rab_ZuschlagGruppeAuftrag.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Rab_ZuschlagGruppeAuftrag.TabIndex = 32
        Me.Rab_ZuschlagGruppeAuftrag.Visible = False
        '
        'bezHKZName
        '
        Me.bezHKZName.AutoSize = True
        Me.bezHKZName.Location = New System.Drawing.Point(219, 20)
        Me.bezHKZName.Name = "bezHKZName"
        Me.bezHKZName.Size = New System.Drawing.Size(57, 13)
        Me.bezHKZName.TabIndex = 18
        Me.bezHKZName.Text = "HKZName"
        Me.bezHKZName.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'HKZ
        '
        Me.HKZ.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ.ArrowColor = System.Drawing.Color.Black
        Me.HKZ.BindedControl = Nothing
        Me.HKZ.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.NoBordo
        Me.HKZ.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.HKZ.ColumnNum = 4
        Me.HKZ.ColumnWidth = "120; 40;100;120"
        Me.HKZ.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.HKZ.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.HKZ.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.HKZ.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.HKZ.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.HKZ.DisplayMember = "Text"
        Me.HKZ.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.HKZ.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.HKZ.DropDownForeColor = System.Drawing.Color.Black
        Me.HKZ.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.ComboBox
        Me.HKZ.DropDownWidth = 400
        Me.HKZ.GridLineColor = System.Drawing.Color.LightGray
        Me.HKZ.GridLineHorizontal = False
        Me.HKZ.GridLineVertical = False
        Me.HKZ.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.ImmediateCaching
        Me.HKZ.Location = New System.Drawing.Point(130, 15)
        Me.HKZ.ManagingFastMouseMoving = True
        Me.HKZ.ManagingFastMouseMovingInterval = 30
        Me.HKZ.Name = "HKZ"
        Me.HKZ.SelectedItem = Nothing
        Me.HKZ.SelectedValue = Nothing
        Me.HKZ.Size = New System.Drawing.Size(83, 21)
        Me.HKZ.TabIndex = 1
        '
        'Text3
        '
        Me.Text3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text3.Location = New System.Drawing.Point(129, 167)
        Me.Text3.Name = "Text3"
        Me.Text3.ReadOnly = True
        Me.Text3.Size = New System.Drawing.Size(239, 20)
        Me.Text3.EvrovanFormatEnabled = False
        Me.Text3.EvrovanFormatString = "#,##0.00"
        Me.Text3.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text3.TabIndex = 7
        '
        'Text2
        '
        Me.Text2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text2.Location = New System.Drawing.Point(129, 142)
        Me.Text2.Name = "Text2"
        Me.Text2.ReadOnly = True
        Me.Text2.Size = New System.Drawing.Size(239, 20)
        Me.Text2.EvrovanFormatEnabled = False
        Me.Text2.EvrovanFormatString = "#,##0.00"
        Me.Text2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text2.TabIndex = 6
        '
        'Text1
        '
        Me.Text1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Text1.Location = New System.Drawing.Point(129, 117)
        Me.Text1.Name = "Text1"
        Me.Text1.ReadOnly = True
        Me.Text1.Size = New System.Drawing.Size(239, 20)
        Me.Text1.EvrovanFormatEnabled = False
        Me.Text1.EvrovanFormatString = "#,##0.00"
        Me.Text1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Text1.TabIndex = 5
        '
        'MatchCode
        '
        Me.MatchCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.MatchCode.Location = New System.Drawing.Point(129, 92)
        Me.MatchCode.Name = "MatchCode"
        Me.MatchCode.ReadOnly = True
        Me.MatchCode.Size = New System.Drawing.Size(146, 20)
        Me.MatchCode.EvrovanFormatEnabled = False
        Me.MatchCode.EvrovanFormatString = "#,##0.00"
        Me.MatchCode.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.MatchCode.TabIndex = 4
        '
        'Artikelnummer
        '
        Me.Artikelnummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Artikelnummer.Location = New System.Drawing.Point(129, 67)
        Me.Artikelnummer.Name = "Artikelnummer"
        Me.Artikelnummer.ReadOnly = True
        Me.Artikelnummer.Size = New System.Drawing.Size(146, 20)
        Me.Artikelnummer.EvrovanFormatEnabled = False
        Me.Artikelnummer.EvrovanFormatString = "#,##0.00"
        Me.Artikelnummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.Artikelnummer.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label1.Location = New System.Drawing.Point(77, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Händler"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BestellNr
        '
        Me.BestellNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.BestellNr.Location = New System.Drawing.Point(130, 42)
        Me.BestellNr.Name = "BestellNr"
        Me.BestellNr.ReadOnly = True
        Me.BestellNr.Size = New System.Drawing.Size(146, 20)
        Me.BestellNr.EvrovanFormatEnabled = False
        Me.BestellNr.EvrovanFormatString = "#,##0.00"
        Me.BestellNr.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.BestellNr.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(46, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Bestellnummer"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(48, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Artikelnummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(60, 101)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Matchcode"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(76, 123)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Kurztext"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'tabLangtext
        '
        Me.tabLangtext.Location = New System.Drawing.Point(4, 40)
        Me.tabLangtext.Name = "tabLangtext"
        Me.tabLangtext.Padding = New System.Windows.Forms.Padding(3)
        Me.tabLangtext.Size = New System.Drawing.Size(397, 537)
        Me.tabLangtext.TabIndex = 1
        Me.tabLangtext.Text = "Langtext"
        Me.tabLangtext.UseVisualStyleBackColor = True
        '
        'tabGrunddaten
        '
        Me.tabGrunddaten.Location = New System.Drawing.Point(4, 40)
        Me.tabGrunddaten.Name = "tabGrunddaten"
        Me.tabGrunddaten.Size = New System.Drawing.Size(397, 537)
        Me.tabGrunddaten.TabIndex = 2
        Me.tabGrunddaten.Text = "Grunddaten"
        Me.tabGrunddaten.UseVisualStyleBackColor = True
        '
        'tabInfos
        '
        Me.tabInfos.Location = New System.Drawing.Point(4, 40)
        Me.tabInfos.Name = "tabInfos"
        Me.tabInfos.Size = New System.Drawing.Size(397, 537)
        Me.tabInfos.TabIndex = 3
        Me.tabInfos.Text = "Infos"
        Me.tabInfos.UseVisualStyleBackColor = True
        '
        'tabStatistik
        '
        Me.tabStatistik.Location = New System.Drawing.Point(4, 40)
        Me.tabStatistik.Name = "tabStatistik"
        Me.tabStatistik.Size = New System.Drawing.Size(397, 537)
        Me.tabStatistik.TabIndex = 4
        Me.tabStatistik.Text = "Statistik"
        Me.tabStatistik.UseVisualStyleBackColor = True
        '
        'tabPreisgruppen
        '
        Me.tabPreisgruppen.Location = New System.Drawing.Point(4, 40)
        Me.tabPreisgruppen.Name = "tabPreisgruppen"
        Me.tabPreisgruppen.Size = New System.Drawing.Size(397, 537)
        Me.tabPreisgruppen.TabIndex = 5
        Me.tabPreisgruppen.Text = "Preisgruppen"
        Me.tabPreisgruppen.UseVisualStyleBackColor = True
        '
        'tabBilder
        '
        Me.tabBilder.Location = New System.Drawing.Point(4, 40)
        Me.tabBilder.Name = "tabBilder"
        Me.tabBilder.Size = New System.Drawing.Size(397, 537)
        Me.tabBilder.TabIndex = 6
        Me.tabBilder.Text = "Bilder/Dateien"
        Me.tabBilder.UseVisualStyleBackColor = True
        '
        'tabKupfer
        '
        Me.tabKupfer.Location = New System.Drawing.Point(4, 40)
        Me.tabKupfer.Name = "tabKupfer"
        Me.tabKupfer.Size = New System.Drawing.Size(397, 537)
        Me.tabKupfer.TabIndex = 7
        Me.tabKupfer.Text = "Kupfer"
        Me.tabKupfer.UseVisualStyleBackColor = True
        '
        'tabReferenzen
        '
        Me.tabReferenzen.Location = New System.Drawing.Point(4, 40)
        Me.tabReferenzen.Name = "tabReferenzen"
        Me.tabReferenzen.Size = New System.Drawing.Size(397, 537)
        Me.tabReferenzen.TabIndex = 8
        Me.tabReferenzen.Text = "Referenzen"
        Me.tabReferenzen.UseVisualStyleBackColor = True
        '
        'tabUnterartikel
        '
        Me.tabUnterartikel.Location = New System.Drawing.Point(4, 40)
        Me.tabUnterartikel.Name = "tabUnterartikel"
        Me.tabUnterartikel.Size = New System.Drawing.Size(397, 537)
        Me.tabUnterartikel.TabIndex = 9
        Me.tabUnterartikel.Text = "Unterartikel"
        Me.tabUnterartikel.UseVisualStyleBackColor = True
        '
        'tabPreishistorie
        '
        Me.tabPreishistorie.Location = New System.Drawing.Point(4, 40)
        Me.tabPreishistorie.Name = "tabPreishistorie"
        Me.tabPreishistorie.Size = New System.Drawing.Size(397, 537)
        Me.tabPreishistorie.TabIndex = 10
        Me.tabPreishistorie.Text = "Preishistorie"
        Me.tabPreishistorie.UseVisualStyleBackColor = True
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(666, 594)
        Me.Controls.Add(Me.Tabs)
        Me.Name = "Form2"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormTabWithEnterEnabled = True
        Me.Text = "Form2"
        Me.Tabs.ResumeLayout(False)
        Me.tabArtikel.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Tabs As System.Windows.Forms.TabControl
    Friend WithEvents tabArtikel As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents ZuschlagVkKleinteile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ZuschlagVK As Quatero.Controls.EvrovanTextBox
    Friend WithEvents RegieZuschlagsMultiFest As Quatero.Controls.EvrovanTextBox
    Friend WithEvents AuftragZuschlagsMultiFest As Quatero.Controls.EvrovanTextBox
    Friend WithEvents bezZuschlagGruppenBezeichnung As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ZuschlGr As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Brutto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblWerks As System.Windows.Forms.Label
    Friend WithEvents Netto As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblNetto As System.Windows.Forms.Label
    Friend WithEvents lblBrutto As System.Windows.Forms.Label
    Friend WithEvents Werks As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents VkListeFest As System.Windows.Forms.CheckBox
    Friend WithEvents RabattGr As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents ekfest As System.Windows.Forms.CheckBox
    Friend WithEvents bezRabatt As System.Windows.Forms.Label
    Friend WithEvents bezRabattGruppenBezeichnung As System.Windows.Forms.Label
    Friend WithEvents EKMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EK As Quatero.Controls.EvrovanTextBox
    Friend WithEvents ListenVk As Quatero.Controls.EvrovanTextBox
    Friend WithEvents lblRabattGruppe As System.Windows.Forms.Label
    Friend WithEvents lblEkMulti As System.Windows.Forms.Label
    Friend WithEvents eKtEXT As System.Windows.Forms.Label
    Friend WithEvents lblVkListe As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VkMulti As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Nummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents PreisArt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents VKMultiKleinteile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Rab_ZuschlagGruppeKleinteile As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Rab_ZuschlagGruppeAuftrag As Quatero.Controls.EvrovanTextBox
    Friend WithEvents bezHKZName As System.Windows.Forms.Label
    Friend WithEvents HKZ As Quatero.Controls.EvrovanMCComboBox
    Friend WithEvents Text3 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Text2 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Text1 As Quatero.Controls.EvrovanTextBox
    Friend WithEvents MatchCode As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Artikelnummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents BestellNr As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents tabLangtext As System.Windows.Forms.TabPage
    Friend WithEvents tabGrunddaten As System.Windows.Forms.TabPage
    Friend WithEvents tabInfos As System.Windows.Forms.TabPage
    Friend WithEvents tabStatistik As System.Windows.Forms.TabPage
    Friend WithEvents tabPreisgruppen As System.Windows.Forms.TabPage
    Friend WithEvents tabBilder As System.Windows.Forms.TabPage
    Friend WithEvents tabKupfer As System.Windows.Forms.TabPage
    Friend WithEvents tabReferenzen As System.Windows.Forms.TabPage
    Friend WithEvents tabUnterartikel As System.Windows.Forms.TabPage
    Friend WithEvents tabPreishistorie As System.Windows.Forms.TabPage
End Class
