Partial Class AuftragFuerWebService
    Inherits Quatero.Basis.Forms.EvrovanForm
#Region "Vom Windows Form-Designer generierter Code "
    'Hinweis: die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponentPart3()
        Me.tabAuftrag.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAuftrag.Size = New System.Drawing.Size(808, 474)
        Me.tabAuftrag.TabIndex = 0
        Me.tabAuftrag.Text = "Auftrag"
        Me.tabAuftrag.UseVisualStyleBackColor = True
        Me.grpBaustellenAdresse.Controls.Add(Me.tbx_BaustelleSuchName)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbx_BaustelleNr)
        Me.grpBaustellenAdresse.Controls.Add(Me.btnAdresseSuchen_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel21)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel20)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel19)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel18)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel17)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel16)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel15)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel14)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel13)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel12)
        Me.grpBaustellenAdresse.Controls.Add(Me.EvrovanLabel11)
        Me.grpBaustellenAdresse.Controls.Add(Me.btnBaustelleFelderLöschen)
        Me.grpBaustellenAdresse.Controls.Add(Me.btnBearbeitenAdr_Baustelle)
        Me.grpBaustellenAdresse.Controls.Add(Me.btnPlusAdr_Baustelle)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxEmail_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxOrt_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxTelefon_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxPLZ_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxLand_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxStraße_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxName3_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxAnrede_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxName2_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.tbxName1_B)
        Me.grpBaustellenAdresse.Controls.Add(Me.ShapeContainer1)
        Me.grpBaustellenAdresse.Location = New System.Drawing.Point(6, 6)
        Me.grpBaustellenAdresse.Name = "grpBaustellenAdresse"
        Me.grpBaustellenAdresse.Size = New System.Drawing.Size(359, 308)
        Me.grpBaustellenAdresse.EvrovanScalingEnabled = True
        Me.grpBaustellenAdresse.TabIndex = 15
        Me.grpBaustellenAdresse.TabStop = False
        Me.grpBaustellenAdresse.Text = "Baustelle"
        '
        'tbx_BaustelleSuchName
        '
        Me.tbx_BaustelleSuchName.BackColor = System.Drawing.SystemColors.Control
        Me.tbx_BaustelleSuchName.Location = New System.Drawing.Point(214, 15)
        Me.tbx_BaustelleSuchName.Name = "tbx_BaustelleSuchName"
        Me.tbx_BaustelleSuchName.ReadOnly = True
        Me.tbx_BaustelleSuchName.Size = New System.Drawing.Size(107, 20)
        Me.tbx_BaustelleSuchName.TabIndex = 91
        Me.tbx_BaustelleSuchName.TabStop = False
        Me.tbx_BaustelleSuchName.Tag = ""
        '
        'tbx_BaustelleNr
        '
        Me.tbx_BaustelleNr.Location = New System.Drawing.Point(116, 15)
        Me.tbx_BaustelleNr.Name = "tbx_BaustelleNr"
        Me.tbx_BaustelleNr.Size = New System.Drawing.Size(92, 20)
        Me.tbx_BaustelleNr.TabIndex = 90
        Me.tbx_BaustelleNr.Tag = "ADR_Baustelle"
        '
        'EvrovanLabel21
        '
        Me.EvrovanLabel21.Location = New System.Drawing.Point(304, 238)
        Me.EvrovanLabel21.Name = "EvrovanLabel21"
        Me.EvrovanLabel21.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel21.Size = New System.Drawing.Size(52, 13)
        Me.EvrovanLabel21.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel21.TabIndex = 46
        Me.EvrovanLabel21.Text = "Email"
        '
        'EvrovanLabel20
        '
        Me.EvrovanLabel20.Location = New System.Drawing.Point(100, 238)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel20.Size = New System.Drawing.Size(52, 13)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 45
        Me.EvrovanLabel20.Text = "Telefon"
        '
        'EvrovanLabel19
        '
        Me.EvrovanLabel19.Location = New System.Drawing.Point(319, 192)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel19.Size = New System.Drawing.Size(34, 13)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 44
        Me.EvrovanLabel19.Text = "Ort"
        '
        'EvrovanLabel18
        '
        Me.EvrovanLabel18.Location = New System.Drawing.Point(79, 192)
        Me.EvrovanLabel18.Name = "EvrovanLabel18"
        Me.EvrovanLabel18.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel18.Size = New System.Drawing.Size(34, 13)
        Me.EvrovanLabel18.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel18.TabIndex = 43
        Me.EvrovanLabel18.Text = "PLZ"
        '
        'EvrovanLabel17
        '
        Me.EvrovanLabel17.Location = New System.Drawing.Point(21, 192)
        Me.EvrovanLabel17.Name = "EvrovanLabel17"
        Me.EvrovanLabel17.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel17.Size = New System.Drawing.Size(17, 13)
        Me.EvrovanLabel17.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel17.TabIndex = 42
        Me.EvrovanLabel17.Text = "L"
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.Location = New System.Drawing.Point(38, 161)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel16.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 41
        Me.EvrovanLabel16.Text = "Straße"
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.Location = New System.Drawing.Point(38, 133)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel15.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 40
        Me.EvrovanLabel15.Text = "Name3"
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.Location = New System.Drawing.Point(38, 105)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel14.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 39
        Me.EvrovanLabel14.Text = "Name2"
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.Location = New System.Drawing.Point(38, 77)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel13.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 38
        Me.EvrovanLabel13.Text = "Name1"
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.Location = New System.Drawing.Point(38, 49)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel12.Size = New System.Drawing.Size(72, 13)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 37
        Me.EvrovanLabel12.Text = "Anrede"
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.Location = New System.Drawing.Point(21, 18)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel11.Size = New System.Drawing.Size(89, 13)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 36
        Me.EvrovanLabel11.Text = "Suchen"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(353, 289)
        Me.ShapeContainer1.TabIndex = 92
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 113
        Me.LineShape1.X2 = 349
        Me.LineShape1.Y1 = 23
        Me.LineShape1.Y2 = 23
        '
        'btnBaustelleGleichRgAdr
        '
        Me.btnBaustelleGleichRgAdr.Location = New System.Drawing.Point(370, 108)
        Me.btnBaustelleGleichRgAdr.Name = "btnBaustelleGleichRgAdr"
        Me.btnBaustelleGleichRgAdr.Size = New System.Drawing.Size(33, 24)
        Me.btnBaustelleGleichRgAdr.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnBaustelleGleichRgAdr.EvrovanClickOnEnter = False
        Me.btnBaustelleGleichRgAdr.EvrovanImageKey = Nothing
        Me.btnBaustelleGleichRgAdr.TabIndex = 0
        Me.btnBaustelleGleichRgAdr.Text = "=>"
        Me.btnBaustelleGleichRgAdr.UseVisualStyleBackColor = True
        '
        'grpRechnungsAdresse
        '
        Me.grpRechnungsAdresse.Controls.Add(Me.tbx_RechnungSuchName)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbx_RechnungNr)
        Me.grpRechnungsAdresse.Controls.Add(Me.btnAdresseSuchen_R)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel27)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel28)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel29)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel30)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel31)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel32)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel24)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel25)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel22)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel26)
        Me.grpRechnungsAdresse.Controls.Add(Me.EvrovanLabel23)
        Me.grpRechnungsAdresse.Controls.Add(Me.btnBRechnungFelderLöschen)
        Me.grpRechnungsAdresse.Controls.Add(Me.btnBearbeitenAdr_Rechnung)
        Me.grpRechnungsAdresse.Controls.Add(Me.btnPlusAdr_Rechnung)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxEmail)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxOrt)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxTelefon)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxPLZ)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxLand)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxStraße)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName3)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxAnrede)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName2)
        Me.grpRechnungsAdresse.Controls.Add(Me.tbxName1)
        Me.grpRechnungsAdresse.Controls.Add(Me.ShapeContainer2)
        Me.grpRechnungsAdresse.Location = New System.Drawing.Point(409, 6)
        Me.grpRechnungsAdresse.Name = "grpRechnungsAdresse"
        Me.grpRechnungsAdresse.Size = New System.Drawing.Size(371, 308)
        Me.grpRechnungsAdresse.EvrovanScalingEnabled = True
        Me.grpRechnungsAdresse.TabIndex = 16
        Me.grpRechnungsAdresse.TabStop = False
        Me.grpRechnungsAdresse.Text = "Rechnungsadresse"
        '
        'tbx_RechnungSuchName
        '
        Me.tbx_RechnungSuchName.BackColor = System.Drawing.SystemColors.Control
        Me.tbx_RechnungSuchName.Location = New System.Drawing.Point(223, 15)
        Me.tbx_RechnungSuchName.Name = "tbx_RechnungSuchName"
        Me.tbx_RechnungSuchName.ReadOnly = True
        Me.tbx_RechnungSuchName.Size = New System.Drawing.Size(105, 20)
        Me.tbx_RechnungSuchName.TabIndex = 93
        Me.tbx_RechnungSuchName.TabStop = False
        '
        'tbx_RechnungNr
        '
        Me.tbx_RechnungNr.Location = New System.Drawing.Point(123, 15)
        Me.tbx_RechnungNr.Name = "tbx_RechnungNr"
        Me.tbx_RechnungNr.Size = New System.Drawing.Size(96, 20)
        Me.tbx_RechnungNr.TabIndex = 92
        Me.tbx_RechnungNr.Tag = "ADR_Rechnung"
        '
        'EvrovanLabel27
        '
        Me.EvrovanLabel27.Location = New System.Drawing.Point(69, 161)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel27.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 55
        Me.EvrovanLabel27.Text = "Straße"
        '
        'EvrovanLabel28
        '
        Me.EvrovanLabel28.Location = New System.Drawing.Point(68, 133)
        Me.EvrovanLabel28.Name = "EvrovanLabel28"
        Me.EvrovanLabel28.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel28.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel28.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel28.TabIndex = 54
        Me.EvrovanLabel28.Text = "Name3"
        '
        'EvrovanLabel29
        '
        Me.EvrovanLabel29.Location = New System.Drawing.Point(69, 105)
        Me.EvrovanLabel29.Name = "EvrovanLabel29"
        Me.EvrovanLabel29.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel29.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel29.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel29.TabIndex = 53
        Me.EvrovanLabel29.Text = "Name2"
        '
        'EvrovanLabel30
        '
        Me.EvrovanLabel30.Location = New System.Drawing.Point(69, 77)
        Me.EvrovanLabel30.Name = "EvrovanLabel30"
        Me.EvrovanLabel30.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel30.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel30.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel30.TabIndex = 52
        Me.EvrovanLabel30.Text = "Name1"
        '
        'EvrovanLabel31
        '
        Me.EvrovanLabel31.Location = New System.Drawing.Point(68, 51)
        Me.EvrovanLabel31.Name = "EvrovanLabel31"
        Me.EvrovanLabel31.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel31.Size = New System.Drawing.Size(48, 13)
        Me.EvrovanLabel31.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel31.TabIndex = 51
        Me.EvrovanLabel31.Text = "Anrede"
        '
        'EvrovanLabel32
        '
        Me.EvrovanLabel32.Location = New System.Drawing.Point(51, 19)
        Me.EvrovanLabel32.Name = "EvrovanLabel32"
        Me.EvrovanLabel32.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel32.Size = New System.Drawing.Size(65, 13)
        Me.EvrovanLabel32.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel32.TabIndex = 50
        Me.EvrovanLabel32.Text = "Suchen"
        '
        'EvrovanLabel24
        '
        Me.EvrovanLabel24.Location = New System.Drawing.Point(328, 192)
        Me.EvrovanLabel24.Name = "EvrovanLabel24"
        Me.EvrovanLabel24.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel24.Size = New System.Drawing.Size(34, 13)
        Me.EvrovanLabel24.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel24.TabIndex = 49
        Me.EvrovanLabel24.Text = "Ort"
        '
        'EvrovanLabel25
        '
        Me.EvrovanLabel25.Location = New System.Drawing.Point(82, 192)
        Me.EvrovanLabel25.Name = "EvrovanLabel25"
        Me.EvrovanLabel25.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel25.Size = New System.Drawing.Size(34, 13)
        Me.EvrovanLabel25.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel25.TabIndex = 48
        Me.EvrovanLabel25.Text = "PLZ"
        '
        'EvrovanLabel22
        '
        Me.EvrovanLabel22.Location = New System.Drawing.Point(311, 238)
        Me.EvrovanLabel22.Name = "EvrovanLabel22"
        Me.EvrovanLabel22.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel22.Size = New System.Drawing.Size(52, 13)
        Me.EvrovanLabel22.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel22.TabIndex = 48
        Me.EvrovanLabel22.Text = "Email"
        '
        'EvrovanLabel26
        '
        Me.EvrovanLabel26.Location = New System.Drawing.Point(31, 192)
        Me.EvrovanLabel26.Name = "EvrovanLabel26"
        Me.EvrovanLabel26.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel26.Size = New System.Drawing.Size(17, 13)
        Me.EvrovanLabel26.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel26.TabIndex = 47
        Me.EvrovanLabel26.Text = "L"
        '
        'EvrovanLabel23
        '
        Me.EvrovanLabel23.Location = New System.Drawing.Point(110, 238)
        Me.EvrovanLabel23.Name = "EvrovanLabel23"
        Me.EvrovanLabel23.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.EvrovanLabel23.Size = New System.Drawing.Size(52, 13)
        Me.EvrovanLabel23.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel23.TabIndex = 47
        Me.EvrovanLabel23.Text = "Telefon"
        '
        'ShapeContainer2
        '
        Me.ShapeContainer2.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer2.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer2.Name = "ShapeContainer2"
        Me.ShapeContainer2.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape2})
        Me.ShapeContainer2.Size = New System.Drawing.Size(365, 289)
        Me.ShapeContainer2.TabIndex = 94
        Me.ShapeContainer2.TabStop = False
        '
        'LineShape2
        '
        Me.LineShape2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 120
        Me.LineShape2.X2 = 356
        Me.LineShape2.Y1 = 23
        Me.LineShape2.Y2 = 23
        '
        'EvrovanGroupBox3
        '
        Me.EvrovanGroupBox3.Controls.Add(Me.btnDoks_Büro)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxVorgang)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel10)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxErteiltDurch)
        Me.EvrovanGroupBox3.Controls.Add(Me.btnTerminanfrage)
        Me.EvrovanGroupBox3.Controls.Add(Me.cbxMobilesGerät)
        Me.EvrovanGroupBox3.Controls.Add(Me.btnArbeitenDazu)
        Me.EvrovanGroupBox3.Controls.Add(Me.lblStatus)
        Me.EvrovanGroupBox3.Controls.Add(Me.cmbStatus)
        Me.EvrovanGroupBox3.Controls.Add(Me.datZeit)
        Me.EvrovanGroupBox3.Controls.Add(Me.btnSenden)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox3.Controls.Add(Me.tbxAuszuführendeArbeiten)
        Me.EvrovanGroupBox3.Controls.Add(Me.cboAuszuführendeArbeiten)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox3.Controls.Add(Me.datErteiltAm)
        Me.EvrovanGroupBox3.Controls.Add(Me.datTermin)
        Me.EvrovanGroupBox3.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox3.Location = New System.Drawing.Point(6, 320)
        Me.EvrovanGroupBox3.Name = "EvrovanGroupBox3"
        Me.EvrovanGroupBox3.Size = New System.Drawing.Size(774, 169)
        Me.EvrovanGroupBox3.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox3.TabIndex = 17
        Me.EvrovanGroupBox3.TabStop = False
        Me.EvrovanGroupBox3.Text = "Auftragsdaten"
        '
        'btnDoks_Büro
        '
        Me.btnDoks_Büro.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDoks_Büro.Location = New System.Drawing.Point(6, 125)
        Me.btnDoks_Büro.Name = "btnDoks_Büro"
        Me.btnDoks_Büro.Size = New System.Drawing.Size(165, 23)
        Me.btnDoks_Büro.TabIndex = 44
        Me.btnDoks_Büro.Text = "Bilder / Dateien hinzufügen"
        Me.btnDoks_Büro.UseVisualStyleBackColor = True
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.Location = New System.Drawing.Point(390, 28)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(119, 18)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 42
        Me.EvrovanLabel10.Text = "Erteilt durch / am"
        Me.EvrovanLabel10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxErteiltDurch
        '
        Me.tbxErteiltDurch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxErteiltDurch.Location = New System.Drawing.Point(522, 24)
        Me.tbxErteiltDurch.Name = "tbxErteiltDurch"
        Me.tbxErteiltDurch.Size = New System.Drawing.Size(100, 22)
        Me.tbxErteiltDurch.EvrovanDataBoundProzentBox = False
        Me.tbxErteiltDurch.EvrovanFormatEnabled = False
        Me.tbxErteiltDurch.EvrovanFormatString = "#,##0.00"
        Me.tbxErteiltDurch.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxErteiltDurch.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxErteiltDurch.EvrovanOnFocusTextSelected = False
        Me.tbxErteiltDurch.EvrovanProzentAusgabeAktivieren = False
        Me.tbxErteiltDurch.EvrovanProzentText = "0,00000"
        Me.tbxErteiltDurch.EvrovanSetDefaultValue = True
        Me.tbxErteiltDurch.EvrovanWinContextMenuEnabled = True
        Me.tbxErteiltDurch.TabIndex = 41
        Me.tbxErteiltDurch.Tag = "AuftragsDaten"
        '
        'cbxMobilesGerät
        '
        Me.cbxMobilesGerät.FormattingEnabled = True
        Me.cbxMobilesGerät.Location = New System.Drawing.Point(522, 77)
        Me.cbxMobilesGerät.Name = "cbxMobilesGerät"
        Me.cbxMobilesGerät.Size = New System.Drawing.Size(233, 21)
        Me.cbxMobilesGerät.TabIndex = 39
        Me.cbxMobilesGerät.Tag = "Büro;"
        '
        'lblStatus
        '
        Me.lblStatus.Location = New System.Drawing.Point(434, 107)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(75, 18)
        Me.lblStatus.EvrovanWährungAnzeigen = False
        Me.lblStatus.TabIndex = 38
        Me.lblStatus.Tag = "AuftragsDaten"
        Me.lblStatus.Text = "Status"
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbStatus
        '
        Me.cmbStatus.FormattingEnabled = True
        Me.cmbStatus.Location = New System.Drawing.Point(522, 104)
        Me.cmbStatus.Name = "cmbStatus"
        Me.cmbStatus.Size = New System.Drawing.Size(233, 21)
        Me.cmbStatus.TabIndex = 7
        Me.cmbStatus.Tag = "AuftragsDaten"
        '
        'datZeit
        '
        Me.datZeit.Location = New System.Drawing.Point(667, 52)
        Me.datZeit.Name = "datZeit"
        Me.datZeit.Size = New System.Drawing.Size(88, 20)
        Me.datZeit.EvrovanDatumEingabe = False
        Me.datZeit.EvrovanLeerstringZulassen = True
        Me.datZeit.EvrovanUhrzeitEingabe = True
        Me.datZeit.TabIndex = 5
        Me.datZeit.Tag = "AuftragsDaten"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.Location = New System.Drawing.Point(0, 26)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(135, 18)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 25
        Me.EvrovanLabel5.Text = "auszuführende Arbeiten"
        Me.EvrovanLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tbxAuszuführendeArbeiten
        '
        Me.tbxAuszuführendeArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAuszuführendeArbeiten.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxAuszuführendeArbeiten.Location = New System.Drawing.Point(6, 54)
        Me.tbxAuszuführendeArbeiten.Multiline = True
        Me.tbxAuszuführendeArbeiten.Name = "tbxAuszuführendeArbeiten"
        Me.tbxAuszuführendeArbeiten.Size = New System.Drawing.Size(352, 69)
        Me.tbxAuszuführendeArbeiten.EvrovanDataBoundProzentBox = False
        Me.tbxAuszuführendeArbeiten.EvrovanFormatEnabled = False
        Me.tbxAuszuführendeArbeiten.EvrovanFormatString = "#,##0.00"
        Me.tbxAuszuführendeArbeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAuszuführendeArbeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAuszuführendeArbeiten.EvrovanOnFocusTextSelected = False
        Me.tbxAuszuführendeArbeiten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAuszuführendeArbeiten.EvrovanProzentText = "0,00000"
        Me.tbxAuszuführendeArbeiten.EvrovanSetDefaultValue = True
        Me.tbxAuszuführendeArbeiten.EvrovanWinContextMenuEnabled = True
        Me.tbxAuszuführendeArbeiten.TabIndex = 2
        Me.tbxAuszuführendeArbeiten.Tag = "AuftragsDaten"
        '
        'cboAuszuführendeArbeiten
        '
        Me.cboAuszuführendeArbeiten.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.ArrowColor = System.Drawing.Color.Black
        Me.cboAuszuführendeArbeiten.BindedControl = Nothing
        Me.cboAuszuführendeArbeiten.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Solido
        Me.cboAuszuführendeArbeiten.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboAuszuführendeArbeiten.ColumnNum = 1
        Me.cboAuszuführendeArbeiten.ColumnWidth = "121"
        Me.cboAuszuführendeArbeiten.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboAuszuführendeArbeiten.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboAuszuführendeArbeiten.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboAuszuführendeArbeiten.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboAuszuführendeArbeiten.DisplayMember = "Text"
        Me.cboAuszuführendeArbeiten.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAuszuführendeArbeiten.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboAuszuführendeArbeiten.DropDownForeColor = System.Drawing.Color.Black
        Me.cboAuszuführendeArbeiten.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboAuszuführendeArbeiten.DropDownWidth = 141
        Me.cboAuszuführendeArbeiten.GridLineColor = System.Drawing.Color.LightGray
        Me.cboAuszuführendeArbeiten.GridLineHorizontal = False
        Me.cboAuszuführendeArbeiten.GridLineVertical = False
        Me.cboAuszuführendeArbeiten.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.PrimoFocus
        Me.cboAuszuführendeArbeiten.Location = New System.Drawing.Point(141, 26)
        Me.cboAuszuführendeArbeiten.ManagingFastMouseMoving = True
        Me.cboAuszuführendeArbeiten.ManagingFastMouseMovingInterval = 30
        Me.cboAuszuführendeArbeiten.Name = "cboAuszuführendeArbeiten"
        Me.cboAuszuführendeArbeiten.SelectedItem = Nothing
        Me.cboAuszuführendeArbeiten.SelectedValue = Nothing
        Me.cboAuszuführendeArbeiten.Size = New System.Drawing.Size(173, 21)
        Me.cboAuszuführendeArbeiten.TabIndex = 0
        Me.cboAuszuführendeArbeiten.Tag = "AuftragsDaten"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(401, 80)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(108, 18)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 22
        Me.EvrovanLabel1.Tag = "Büro;"
        Me.EvrovanLabel1.Text = "An mobiles Gerät"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Location = New System.Drawing.Point(376, 54)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(133, 18)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 20
        Me.EvrovanLabel2.Text = "Termin Ausführung"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(632, 54)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(29, 18)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 18
        Me.EvrovanLabel3.Text = "Zeit"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'datErteiltAm
        '
        Me.datErteiltAm.Location = New System.Drawing.Point(635, 26)
        Me.datErteiltAm.Name = "datErteiltAm"
        Me.datErteiltAm.Size = New System.Drawing.Size(120, 20)
        Me.datErteiltAm.EvrovanDatumEingabe = True
        Me.datErteiltAm.EvrovanUhrzeitEingabe = True
        Me.datErteiltAm.TabIndex = 3
        Me.datErteiltAm.Tag = "AuftragsDaten"
        '
        'datTermin
        '
        Me.datTermin.Location = New System.Drawing.Point(522, 52)
        Me.datTermin.Name = "datTermin"
        Me.datTermin.Size = New System.Drawing.Size(100, 20)
        Me.datTermin.EvrovanDatumEingabe = True
        Me.datTermin.EvrovanLeerstringZulassen = True
        Me.datTermin.EvrovanUhrzeitEingabe = True
        Me.datTermin.TabIndex = 4
        Me.datTermin.Tag = "AuftragsDaten"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(623, 26)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(12, 18)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 43
        Me.EvrovanLabel4.Text = "/"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'tabReport
        '
        Me.tabReport.Controls.Add(Me.EvrovanGroupBox6)
        Me.tabReport.Location = New System.Drawing.Point(4, 22)
        Me.tabReport.Name = "tabReport"
        Me.tabReport.Padding = New System.Windows.Forms.Padding(3)
        Me.tabReport.Size = New System.Drawing.Size(808, 474)
        Me.tabReport.TabIndex = 2
        Me.tabReport.Text = "Ausgeführt"
        Me.tabReport.UseVisualStyleBackColor = True
        '
        'EvrovanGroupBox6
        '
        Me.EvrovanGroupBox6.Controls.Add(Me.btnDoks_Note)
        Me.EvrovanGroupBox6.Controls.Add(Me.btnArbeitenDazu2)
        Me.EvrovanGroupBox6.Controls.Add(Me.EvrovanLabel33)
        Me.EvrovanGroupBox6.Controls.Add(Me.cboAusgeführteArbeiten)
        Me.EvrovanGroupBox6.Controls.Add(Me.tbxAusgeführteArbeiten)
        Me.EvrovanGroupBox6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanGroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.EvrovanGroupBox6.Name = "EvrovanGroupBox6"
        Me.EvrovanGroupBox6.Size = New System.Drawing.Size(802, 468)
        Me.EvrovanGroupBox6.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox6.TabIndex = 4
        Me.EvrovanGroupBox6.TabStop = False
        '
        'btnDoks_Note
        '
        Me.btnDoks_Note.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDoks_Note.Location = New System.Drawing.Point(3, 445)
        Me.btnDoks_Note.Name = "btnDoks_Note"
        Me.btnDoks_Note.Size = New System.Drawing.Size(165, 23)
        Me.btnDoks_Note.TabIndex = 30
        Me.btnDoks_Note.Text = "Bilder / Dateien hinzufügen"
        Me.btnDoks_Note.UseVisualStyleBackColor = True
        '
        'EvrovanLabel33
        '
        Me.EvrovanLabel33.Location = New System.Drawing.Point(125, 22)
        Me.EvrovanLabel33.Name = "EvrovanLabel33"
        Me.EvrovanLabel33.Size = New System.Drawing.Size(143, 18)
        Me.EvrovanLabel33.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel33.TabIndex = 28
        Me.EvrovanLabel33.Text = "ausgeführte Arbeiten"
        Me.EvrovanLabel33.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboAusgeführteArbeiten
        '
        Me.cboAusgeführteArbeiten.ArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAusgeführteArbeiten.ArrowColor = System.Drawing.Color.Black
        Me.cboAusgeführteArbeiten.BindedControl = Nothing
        Me.cboAusgeführteArbeiten.BorderStyle = Quatero.Controls.EvrovanMCComboBox.TipiBordi.Solido
        Me.cboAusgeführteArbeiten.CharacterCasing = System.Windows.Forms.CharacterCasing.Normal
        Me.cboAusgeführteArbeiten.ColumnNum = 1
        Me.cboAusgeführteArbeiten.ColumnWidth = "121"
        Me.cboAusgeführteArbeiten.DisabledArrowBoxColor = System.Drawing.SystemColors.Control
        Me.cboAusgeführteArbeiten.DisabledArrowColor = System.Drawing.Color.LightGray
        Me.cboAusgeführteArbeiten.DisabledBackColor = System.Drawing.SystemColors.Control
        Me.cboAusgeführteArbeiten.DisabledBorderColor = System.Drawing.SystemColors.InactiveBorder
        Me.cboAusgeführteArbeiten.DisabledForeColor = System.Drawing.SystemColors.GrayText
        Me.cboAusgeführteArbeiten.DisplayMember = "Text"
        Me.cboAusgeführteArbeiten.DrawMode = System.Windows.Forms.DrawMode.OwnerDrawFixed
        Me.cboAusgeführteArbeiten.DropDownBackColor = System.Drawing.Color.FromArgb(CType(CType(193, Byte), Integer), CType(CType(210, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.cboAusgeführteArbeiten.DropDownForeColor = System.Drawing.Color.Black
        Me.cboAusgeführteArbeiten.DropDownStyle = Quatero.Controls.EvrovanMCComboBox.CustomDropDownStyle.DropDown
        Me.cboAusgeführteArbeiten.DropDownWidth = 141
        Me.cboAusgeführteArbeiten.GridLineColor = System.Drawing.Color.LightGray
        Me.cboAusgeführteArbeiten.GridLineHorizontal = False
        Me.cboAusgeführteArbeiten.GridLineVertical = False
        Me.cboAusgeführteArbeiten.LoadingType = Quatero.Controls.EvrovanMCComboBox.CaricamentoCombo.PrimoFocus
        Me.cboAusgeführteArbeiten.Location = New System.Drawing.Point(274, 19)
        Me.cboAusgeführteArbeiten.ManagingFastMouseMoving = True
        Me.cboAusgeführteArbeiten.ManagingFastMouseMovingInterval = 30
        Me.cboAusgeführteArbeiten.Name = "cboAusgeführteArbeiten"
        Me.cboAusgeführteArbeiten.SelectedItem = Nothing
        Me.cboAusgeführteArbeiten.SelectedValue = Nothing
        Me.cboAusgeführteArbeiten.Size = New System.Drawing.Size(234, 21)
        Me.cboAusgeführteArbeiten.TabIndex = 26
        Me.cboAusgeführteArbeiten.Tag = "AuftragsDaten"
        '
        'tbxAusgeführteArbeiten
        '
        Me.tbxAusgeführteArbeiten.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxAusgeführteArbeiten.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold)
        Me.tbxAusgeführteArbeiten.Location = New System.Drawing.Point(3, 59)
        Me.tbxAusgeführteArbeiten.Multiline = True
        Me.tbxAusgeführteArbeiten.Name = "tbxAusgeführteArbeiten"
        Me.tbxAusgeführteArbeiten.Size = New System.Drawing.Size(790, 352)
        Me.tbxAusgeführteArbeiten.EvrovanDataBoundProzentBox = False
        Me.tbxAusgeführteArbeiten.EvrovanFormatEnabled = False
        Me.tbxAusgeführteArbeiten.EvrovanFormatString = "#,##0.00"
        Me.tbxAusgeführteArbeiten.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxAusgeführteArbeiten.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxAusgeführteArbeiten.EvrovanOnFocusTextSelected = False
        Me.tbxAusgeführteArbeiten.EvrovanProzentAusgabeAktivieren = False
        Me.tbxAusgeführteArbeiten.EvrovanProzentText = "0,00000"
        Me.tbxAusgeführteArbeiten.EvrovanSetDefaultValue = True
        Me.tbxAusgeführteArbeiten.EvrovanWinContextMenuEnabled = True
        Me.tbxAusgeführteArbeiten.TabIndex = 4
        Me.tbxAusgeführteArbeiten.Tag = "AuftragsDaten"
        '
        'TabPositionen
        '
        Me.TabPositionen.Controls.Add(Me.grpPositionen)
        Me.TabPositionen.Location = New System.Drawing.Point(4, 22)
        Me.TabPositionen.Name = "TabPositionen"
        Me.TabPositionen.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPositionen.Size = New System.Drawing.Size(808, 474)
        Me.TabPositionen.TabIndex = 1
        Me.TabPositionen.Text = "Positionen"
        Me.TabPositionen.UseVisualStyleBackColor = True
        '
        'grpPositionen
        '
        Me.grpPositionen.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grpPositionen.Controls.Add(Me.grpArtikelDaten)
        Me.grpPositionen.Controls.Add(Me.bNavPositionen)
        Me.grpPositionen.Controls.Add(Me.grdPositionen)
        Me.grpPositionen.Location = New System.Drawing.Point(6, 6)
        Me.grpPositionen.Name = "grpPositionen"
        Me.grpPositionen.Size = New System.Drawing.Size(749, 462)
        Me.grpPositionen.EvrovanScalingEnabled = True
        Me.grpPositionen.TabIndex = 19
        Me.grpPositionen.TabStop = False
        Me.grpPositionen.Text = "Positionen"
        '
        'grpArtikelDaten
        '
        Me.grpArtikelDaten.Controls.Add(Me.tbxText3)
        Me.grpArtikelDaten.Controls.Add(Me.btnUGLDateiAuswählen)
        Me.grpArtikelDaten.Controls.Add(Me.tbxLangtext)
        Me.grpArtikelDaten.Controls.Add(Me.tbxID)
        Me.grpArtikelDaten.Controls.Add(Me.tbxArtikelNummer)
        Me.grpArtikelDaten.Controls.Add(Me.tbxRevNummer)
        Me.grpArtikelDaten.Controls.Add(Me.HKZ)
        Me.grpArtikelDaten.Controls.Add(Me.btnArtikelSuchen)
        Me.grpArtikelDaten.Controls.Add(Me.cmbArtikelArt)
        Me.grpArtikelDaten.Controls.Add(Me.btnFelderLeer)
        Me.grpArtikelDaten.Controls.Add(Me.tbxText1)
        Me.grpArtikelDaten.Controls.Add(Me.tbxBestellNr)
        Me.grpArtikelDaten.Controls.Add(Me.btnSpeichern)
        Me.grpArtikelDaten.Controls.Add(Me.tbxMenge)
        Me.grpArtikelDaten.Controls.Add(Me.EvrovanLabel8)
        Me.grpArtikelDaten.Controls.Add(Me.btnArtikelzuAuftrag)
        Me.grpArtikelDaten.Controls.Add(Me.tbxVk)
        Me.grpArtikelDaten.Controls.Add(Me.lblVK)
        Me.grpArtikelDaten.Controls.Add(Me.cbxMengeneinheit)
        Me.grpArtikelDaten.Controls.Add(Me.EvrovanLabel9)
        Me.grpArtikelDaten.Controls.Add(Me.tbxText2)
        Me.grpArtikelDaten.Controls.Add(Me.lblKurztext)
        Me.grpArtikelDaten.Controls.Add(Me.EvrovanLabel6)
        Me.grpArtikelDaten.Location = New System.Drawing.Point(15, 29)
        Me.grpArtikelDaten.Name = "grpArtikelDaten"
        Me.grpArtikelDaten.Size = New System.Drawing.Size(713, 202)
        Me.grpArtikelDaten.EvrovanScalingEnabled = True
        Me.grpArtikelDaten.TabIndex = 27
        Me.grpArtikelDaten.TabStop = False
        Me.grpArtikelDaten.Text = "Artikelauswahl"
        '
        'tbxLangtext
        '
        Me.tbxLangtext.FormatText = "{\rtf1\ansi\ansicpg1252\deff0\nouicompat\deflang1031{\fonttbl{\f0\fnil\fchars" &
    "et0 Microsoft Sans Serif;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "{\*\generator Riched20 10.0.18362}\viewkind4\uc1 " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.tbxLangtext.IsRTFText = False
        Me.tbxLangtext.Location = New System.Drawing.Point(208, 124)
        Me.tbxLangtext.Name = "tbxLangtext"
        Me.tbxLangtext.Size = New System.Drawing.Size(339, 72)
        Me.tbxLangtext.EvrovanSelectionAlignment = Quatero.Controls.Evrovan_RichTextBox.TextAlign.Left
        Me.tbxLangtext.TabIndex = 65
        Me.tbxLangtext.Text = ""
        Me.tbxLangtext.TextGeändert = True
        '
        'tbxID
        '
        Me.tbxID.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxID.BackColor = System.Drawing.Color.Red
        Me.tbxID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxID.Location = New System.Drawing.Point(470, 0)
        Me.tbxID.Name = "tbxID"
        Me.tbxID.Size = New System.Drawing.Size(58, 22)
        Me.tbxID.EvrovanDataBoundProzentBox = False
        Me.tbxID.EvrovanFormatEnabled = True
        Me.tbxID.EvrovanFormatString = "#,##0.00"
        Me.tbxID.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxID.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxID.EvrovanOnFocusTextSelected = False
        Me.tbxID.EvrovanProzentAusgabeAktivieren = False
        Me.tbxID.EvrovanProzentText = "0,00000"
        Me.tbxID.EvrovanSetDefaultValue = True
        Me.tbxID.EvrovanWinContextMenuEnabled = True
        Me.tbxID.TabIndex = 64
        Me.tbxID.Tag = "PositionsDaten"
        Me.tbxID.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbxID.Visible = False
        '
        'tbxArtikelNummer
        '
        Me.tbxArtikelNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxArtikelNummer.BackColor = System.Drawing.Color.Red
        Me.tbxArtikelNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxArtikelNummer.Location = New System.Drawing.Point(406, 16)
        Me.tbxArtikelNummer.Name = "tbxArtikelNummer"
        Me.tbxArtikelNummer.Size = New System.Drawing.Size(58, 22)
        Me.tbxArtikelNummer.EvrovanDataBoundProzentBox = False
        Me.tbxArtikelNummer.EvrovanFormatEnabled = True
        Me.tbxArtikelNummer.EvrovanFormatString = "#,##0.00"
        Me.tbxArtikelNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.tbxArtikelNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.tbxArtikelNummer.EvrovanOnFocusTextSelected = False
        Me.tbxArtikelNummer.EvrovanProzentAusgabeAktivieren = False
        Me.tbxArtikelNummer.EvrovanProzentText = "0,00000"
        Me.tbxArtikelNummer.EvrovanSetDefaultValue = True
        Me.tbxArtikelNummer.EvrovanWinContextMenuEnabled = True
        Me.tbxArtikelNummer.TabIndex = 62
        Me.tbxArtikelNummer.Tag = "PositionsDaten"
        Me.tbxArtikelNummer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.tbxArtikelNummer.Visible = False
        '
        'tbxRevNummer
        '
        Me.tbxRevNummer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tbxRevNummer.BackColor = System.Drawing.Color.Red
        Me.tbxRevNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tbxRevNummer.Location = New System.Drawing.Point(397, 11)
    End Sub
#End Region 'Windows Form-Designer
End Class
