<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDMesswerteInfo
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(KDMesswerteInfo))
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.EvrovanLabel6 = New Quatero.Controls.evrovanLabel()
        Me.lbl4 = New Quatero.Controls.evrovanLabel()
        Me.lblFormelO2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel9 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel7 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel8 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel10 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel11 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel12 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel13 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel14 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel15 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel16 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel17 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel18 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel19 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel20 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel21 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel22 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel23 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel24 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel25 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel26 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel27 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel28 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel29 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel30 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel31 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel32 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel33 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel34 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel35 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel36 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel37 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel38 = New Quatero.Controls.evrovanLabel()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(289, 569)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(94, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.EvrovanLabel38)
        Me.Panel1.Controls.Add(Me.EvrovanLabel37)
        Me.Panel1.Controls.Add(Me.EvrovanLabel36)
        Me.Panel1.Controls.Add(Me.EvrovanLabel35)
        Me.Panel1.Controls.Add(Me.EvrovanLabel34)
        Me.Panel1.Controls.Add(Me.EvrovanLabel33)
        Me.Panel1.Controls.Add(Me.EvrovanLabel32)
        Me.Panel1.Controls.Add(Me.EvrovanLabel31)
        Me.Panel1.Controls.Add(Me.EvrovanLabel29)
        Me.Panel1.Controls.Add(Me.EvrovanLabel30)
        Me.Panel1.Controls.Add(Me.EvrovanLabel27)
        Me.Panel1.Controls.Add(Me.EvrovanLabel28)
        Me.Panel1.Controls.Add(Me.EvrovanLabel25)
        Me.Panel1.Controls.Add(Me.EvrovanLabel26)
        Me.Panel1.Controls.Add(Me.EvrovanLabel23)
        Me.Panel1.Controls.Add(Me.EvrovanLabel24)
        Me.Panel1.Controls.Add(Me.EvrovanLabel22)
        Me.Panel1.Controls.Add(Me.EvrovanLabel21)
        Me.Panel1.Controls.Add(Me.EvrovanLabel20)
        Me.Panel1.Controls.Add(Me.EvrovanLabel18)
        Me.Panel1.Controls.Add(Me.EvrovanLabel19)
        Me.Panel1.Controls.Add(Me.EvrovanLabel16)
        Me.Panel1.Controls.Add(Me.EvrovanLabel17)
        Me.Panel1.Controls.Add(Me.EvrovanLabel14)
        Me.Panel1.Controls.Add(Me.EvrovanLabel15)
        Me.Panel1.Controls.Add(Me.EvrovanLabel12)
        Me.Panel1.Controls.Add(Me.EvrovanLabel13)
        Me.Panel1.Controls.Add(Me.EvrovanLabel10)
        Me.Panel1.Controls.Add(Me.EvrovanLabel11)
        Me.Panel1.Controls.Add(Me.EvrovanLabel8)
        Me.Panel1.Controls.Add(Me.EvrovanLabel7)
        Me.Panel1.Controls.Add(Me.EvrovanLabel6)
        Me.Panel1.Controls.Add(Me.lbl4)
        Me.Panel1.Controls.Add(Me.lblFormelO2)
        Me.Panel1.Controls.Add(Me.EvrovanLabel9)
        Me.Panel1.Controls.Add(Me.EvrovanLabel5)
        Me.Panel1.Controls.Add(Me.EvrovanLabel3)
        Me.Panel1.Controls.Add(Me.EvrovanLabel4)
        Me.Panel1.Controls.Add(Me.EvrovanLabel2)
        Me.Panel1.Controls.Add(Me.EvrovanLabel1)
        Me.Panel1.Location = New System.Drawing.Point(-3, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(399, 563)
        Me.Panel1.TabIndex = 1
        '
        'EvrovanLabel6
        '
        Me.EvrovanLabel6.AutoSize = True
        Me.EvrovanLabel6.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanLabel6.Location = New System.Drawing.Point(203, 76)
        Me.EvrovanLabel6.Name = "EvrovanLabel6"
        Me.EvrovanLabel6.Size = New System.Drawing.Size(20, 13)
        Me.EvrovanLabel6.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel6.TabIndex = 8
        Me.EvrovanLabel6.Text = "A2"
        '
        'lbl4
        '
        Me.lbl4.AutoSize = True
        Me.lbl4.BackColor = System.Drawing.Color.Transparent
        Me.lbl4.Location = New System.Drawing.Point(203, 93)
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Size = New System.Drawing.Size(42, 13)
        Me.lbl4.EvrovanWährungAnzeigen = False
        Me.lbl4.TabIndex = 6
        Me.lbl4.Text = "21 - O2"
        '
        'lblFormelO2
        '
        Me.lblFormelO2.AutoSize = True
        Me.lblFormelO2.Location = New System.Drawing.Point(112, 84)
        Me.lblFormelO2.Name = "lblFormelO2"
        Me.lblFormelO2.Size = New System.Drawing.Size(172, 13)
        Me.lblFormelO2.EvrovanWährungAnzeigen = False
        Me.lblFormelO2.TabIndex = 7
        Me.lblFormelO2.Text = "q(a) =   (tA - tL) * (                    + B )"
        '
        'EvrovanLabel9
        '
        Me.EvrovanLabel9.AutoSize = True
        Me.EvrovanLabel9.Location = New System.Drawing.Point(15, 84)
        Me.EvrovanLabel9.Name = "EvrovanLabel9"
        Me.EvrovanLabel9.Size = New System.Drawing.Size(76, 13)
        Me.EvrovanLabel9.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel9.TabIndex = 5
        Me.EvrovanLabel9.Text = "Messung  O2 :"
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanLabel5.Location = New System.Drawing.Point(203, 33)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(20, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 4
        Me.EvrovanLabel5.Text = "A1"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.BackColor = System.Drawing.Color.Transparent
        Me.EvrovanLabel3.Location = New System.Drawing.Point(203, 49)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 2
        Me.EvrovanLabel3.Text = "CO2"
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(112, 41)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(157, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 3
        Me.EvrovanLabel4.Text = "q(a) =   (tA - tL) * (               + B )"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(15, 41)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(80, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 1
        Me.EvrovanLabel2.Text = "Messung CO2 :"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EvrovanLabel1.Location = New System.Drawing.Point(15, 9)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(241, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 0
        Me.EvrovanLabel1.Text = "Berechnungsformel für Abgasverlust  q(a)"
        '
        'EvrovanLabel7
        '
        Me.EvrovanLabel7.AutoSize = True
        Me.EvrovanLabel7.Location = New System.Drawing.Point(15, 123)
        Me.EvrovanLabel7.Name = "EvrovanLabel7"
        Me.EvrovanLabel7.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel7.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel7.TabIndex = 9
        Me.EvrovanLabel7.Text = "q(a) "
        '
        'EvrovanLabel8
        '
        Me.EvrovanLabel8.AutoSize = True
        Me.EvrovanLabel8.Location = New System.Drawing.Point(49, 123)
        Me.EvrovanLabel8.Name = "EvrovanLabel8"
        Me.EvrovanLabel8.Size = New System.Drawing.Size(99, 13)
        Me.EvrovanLabel8.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel8.TabIndex = 10
        Me.EvrovanLabel8.Text = "= Abgasverlust in %"
        '
        'EvrovanLabel10
        '
        Me.EvrovanLabel10.AutoSize = True
        Me.EvrovanLabel10.Location = New System.Drawing.Point(49, 146)
        Me.EvrovanLabel10.Name = "EvrovanLabel10"
        Me.EvrovanLabel10.Size = New System.Drawing.Size(121, 13)
        Me.EvrovanLabel10.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel10.TabIndex = 12
        Me.EvrovanLabel10.Text = "= Abgastemperatur in °C"
        '
        'EvrovanLabel11
        '
        Me.EvrovanLabel11.AutoSize = True
        Me.EvrovanLabel11.Location = New System.Drawing.Point(15, 146)
        Me.EvrovanLabel11.Name = "EvrovanLabel11"
        Me.EvrovanLabel11.Size = New System.Drawing.Size(26, 13)
        Me.EvrovanLabel11.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel11.TabIndex = 11
        Me.EvrovanLabel11.Text = "tA   "
        '
        'EvrovanLabel12
        '
        Me.EvrovanLabel12.AutoSize = True
        Me.EvrovanLabel12.Location = New System.Drawing.Point(49, 169)
        Me.EvrovanLabel12.Name = "EvrovanLabel12"
        Me.EvrovanLabel12.Size = New System.Drawing.Size(171, 13)
        Me.EvrovanLabel12.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel12.TabIndex = 14
        Me.EvrovanLabel12.Text = "= Verbrennungslufttemperatur in °C"
        '
        'EvrovanLabel13
        '
        Me.EvrovanLabel13.AutoSize = True
        Me.EvrovanLabel13.Location = New System.Drawing.Point(15, 169)
        Me.EvrovanLabel13.Name = "EvrovanLabel13"
        Me.EvrovanLabel13.Size = New System.Drawing.Size(28, 13)
        Me.EvrovanLabel13.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel13.TabIndex = 13
        Me.EvrovanLabel13.Text = "tL    "
        '
        'EvrovanLabel14
        '
        Me.EvrovanLabel14.AutoSize = True
        Me.EvrovanLabel14.Location = New System.Drawing.Point(49, 192)
        Me.EvrovanLabel14.Name = "EvrovanLabel14"
        Me.EvrovanLabel14.Size = New System.Drawing.Size(283, 13)
        Me.EvrovanLabel14.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel14.TabIndex = 16
        Me.EvrovanLabel14.Text = "= Volumengehalt an Kohlendioxid im trockenen Abgas in %"
        '
        'EvrovanLabel15
        '
        Me.EvrovanLabel15.AutoSize = True
        Me.EvrovanLabel15.Location = New System.Drawing.Point(15, 192)
        Me.EvrovanLabel15.Name = "EvrovanLabel15"
        Me.EvrovanLabel15.Size = New System.Drawing.Size(31, 13)
        Me.EvrovanLabel15.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel15.TabIndex = 15
        Me.EvrovanLabel15.Text = "CO2 "
        '
        'EvrovanLabel16
        '
        Me.EvrovanLabel16.AutoSize = True
        Me.EvrovanLabel16.Location = New System.Drawing.Point(49, 215)
        Me.EvrovanLabel16.Name = "EvrovanLabel16"
        Me.EvrovanLabel16.Size = New System.Drawing.Size(274, 13)
        Me.EvrovanLabel16.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel16.TabIndex = 18
        Me.EvrovanLabel16.Text = "= Volumengehalt an Sauerstoff  im trockenen Abgas in %"
        '
        'EvrovanLabel17
        '
        Me.EvrovanLabel17.AutoSize = True
        Me.EvrovanLabel17.Location = New System.Drawing.Point(15, 215)
        Me.EvrovanLabel17.Name = "EvrovanLabel17"
        Me.EvrovanLabel17.Size = New System.Drawing.Size(33, 13)
        Me.EvrovanLabel17.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel17.TabIndex = 17
        Me.EvrovanLabel17.Text = "O2    "
        '
        'EvrovanLabel18
        '
        Me.EvrovanLabel18.AutoSize = True
        Me.EvrovanLabel18.Location = New System.Drawing.Point(49, 238)
        Me.EvrovanLabel18.Name = "EvrovanLabel18"
        Me.EvrovanLabel18.Size = New System.Drawing.Size(136, 13)
        Me.EvrovanLabel18.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel18.TabIndex = 20
        Me.EvrovanLabel18.Text = "= Stickstoffmonoxyd in ppm"
        '
        'EvrovanLabel19
        '
        Me.EvrovanLabel19.AutoSize = True
        Me.EvrovanLabel19.Location = New System.Drawing.Point(15, 238)
        Me.EvrovanLabel19.Name = "EvrovanLabel19"
        Me.EvrovanLabel19.Size = New System.Drawing.Size(35, 13)
        Me.EvrovanLabel19.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel19.TabIndex = 19
        Me.EvrovanLabel19.Text = "NO    "
        '
        'EvrovanLabel20
        '
        Me.EvrovanLabel20.AutoSize = True
        Me.EvrovanLabel20.Location = New System.Drawing.Point(56, 271)
        Me.EvrovanLabel20.Name = "EvrovanLabel20"
        Me.EvrovanLabel20.Size = New System.Drawing.Size(36, 13)
        Me.EvrovanLabel20.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel20.TabIndex = 21
        Me.EvrovanLabel20.Text = "Heizöl"
        '
        'EvrovanLabel21
        '
        Me.EvrovanLabel21.AutoSize = True
        Me.EvrovanLabel21.Location = New System.Drawing.Point(56, 304)
        Me.EvrovanLabel21.Name = "EvrovanLabel21"
        Me.EvrovanLabel21.Size = New System.Drawing.Size(46, 39)
        Me.EvrovanLabel21.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel21.TabIndex = 22
        Me.EvrovanLabel21.Text = "=  0,50" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "=  0,68" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "=  0,009"
        '
        'EvrovanLabel22
        '
        Me.EvrovanLabel22.AutoSize = True
        Me.EvrovanLabel22.Location = New System.Drawing.Point(15, 304)
        Me.EvrovanLabel22.Name = "EvrovanLabel22"
        Me.EvrovanLabel22.Size = New System.Drawing.Size(26, 39)
        Me.EvrovanLabel22.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel22.TabIndex = 23
        Me.EvrovanLabel22.Text = "A1  " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "A2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "B "
        '
        'EvrovanLabel23
        '
        Me.EvrovanLabel23.AutoSize = True
        Me.EvrovanLabel23.Location = New System.Drawing.Point(112, 304)
        Me.EvrovanLabel23.Name = "EvrovanLabel23"
        Me.EvrovanLabel23.Size = New System.Drawing.Size(34, 39)
        Me.EvrovanLabel23.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel23.TabIndex = 25
        Me.EvrovanLabel23.Text = "0,37" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,66" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,009"
        '
        'EvrovanLabel24
        '
        Me.EvrovanLabel24.AutoSize = True
        Me.EvrovanLabel24.Location = New System.Drawing.Point(112, 271)
        Me.EvrovanLabel24.Name = "EvrovanLabel24"
        Me.EvrovanLabel24.Size = New System.Drawing.Size(40, 13)
        Me.EvrovanLabel24.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel24.TabIndex = 24
        Me.EvrovanLabel24.Text = "Erdgas"
        '
        'EvrovanLabel25
        '
        Me.EvrovanLabel25.AutoSize = True
        Me.EvrovanLabel25.Location = New System.Drawing.Point(163, 304)
        Me.EvrovanLabel25.Name = "EvrovanLabel25"
        Me.EvrovanLabel25.Size = New System.Drawing.Size(34, 39)
        Me.EvrovanLabel25.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel25.TabIndex = 27
        Me.EvrovanLabel25.Text = "0,35" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,63" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,011"
        '
        'EvrovanLabel26
        '
        Me.EvrovanLabel26.AutoSize = True
        Me.EvrovanLabel26.Location = New System.Drawing.Point(163, 271)
        Me.EvrovanLabel26.Name = "EvrovanLabel26"
        Me.EvrovanLabel26.Size = New System.Drawing.Size(49, 13)
        Me.EvrovanLabel26.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel26.TabIndex = 26
        Me.EvrovanLabel26.Text = "Stadtgas"
        '
        'EvrovanLabel27
        '
        Me.EvrovanLabel27.AutoSize = True
        Me.EvrovanLabel27.Location = New System.Drawing.Point(211, 304)
        Me.EvrovanLabel27.Name = "EvrovanLabel27"
        Me.EvrovanLabel27.Size = New System.Drawing.Size(34, 39)
        Me.EvrovanLabel27.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel27.TabIndex = 29
        Me.EvrovanLabel27.Text = "0,29" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,60" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,011"
        '
        'EvrovanLabel28
        '
        Me.EvrovanLabel28.AutoSize = True
        Me.EvrovanLabel28.Location = New System.Drawing.Point(211, 271)
        Me.EvrovanLabel28.Name = "EvrovanLabel28"
        Me.EvrovanLabel28.Size = New System.Drawing.Size(60, 13)
        Me.EvrovanLabel28.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel28.TabIndex = 28
        Me.EvrovanLabel28.Text = "Kokereigas"
        '
        'EvrovanLabel29
        '
        Me.EvrovanLabel29.AutoSize = True
        Me.EvrovanLabel29.Location = New System.Drawing.Point(273, 304)
        Me.EvrovanLabel29.Name = "EvrovanLabel29"
        Me.EvrovanLabel29.Size = New System.Drawing.Size(34, 39)
        Me.EvrovanLabel29.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel29.TabIndex = 31
        Me.EvrovanLabel29.Text = "0,42" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,63" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "0,008"
        '
        'EvrovanLabel30
        '
        Me.EvrovanLabel30.AutoSize = True
        Me.EvrovanLabel30.Location = New System.Drawing.Point(273, 271)
        Me.EvrovanLabel30.Name = "EvrovanLabel30"
        Me.EvrovanLabel30.Size = New System.Drawing.Size(116, 26)
        Me.EvrovanLabel30.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel30.TabIndex = 30
        Me.EvrovanLabel30.Text = "Flüssiggas und" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Flüssiggas-Luftgemisch"
        '
        'EvrovanLabel31
        '
        Me.EvrovanLabel31.AutoSize = True
        Me.EvrovanLabel31.Location = New System.Drawing.Point(15, 368)
        Me.EvrovanLabel31.Name = "EvrovanLabel31"
        Me.EvrovanLabel31.Size = New System.Drawing.Size(359, 26)
        Me.EvrovanLabel31.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel31.TabIndex = 32
        Me.EvrovanLabel31.Text = "Toleranzwerte: nicht mehr als  1%  Abweichung                                           " & _
            Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "                                                " & _
            "2%  Abweichung bei Brenner ohne Gebläse"
        '
        'EvrovanLabel32
        '
        Me.EvrovanLabel32.AutoSize = True
        Me.EvrovanLabel32.Location = New System.Drawing.Point(15, 417)
        Me.EvrovanLabel32.Name = "EvrovanLabel32"
        Me.EvrovanLabel32.Size = New System.Drawing.Size(358, 78)
        Me.EvrovanLabel32.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel32.TabIndex = 33
        Me.EvrovanLabel32.Text = resources.GetString("EvrovanLabel32.Text")
        '
        'EvrovanLabel33
        '
        Me.EvrovanLabel33.AutoSize = True
        Me.EvrovanLabel33.Location = New System.Drawing.Point(15, 522)
        Me.EvrovanLabel33.Name = "EvrovanLabel33"
        Me.EvrovanLabel33.Size = New System.Drawing.Size(155, 13)
        Me.EvrovanLabel33.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel33.TabIndex = 34
        Me.EvrovanLabel33.Text = "CO - Gehalt in Volumenprozent:"
        '
        'EvrovanLabel34
        '
        Me.EvrovanLabel34.AutoSize = True
        Me.EvrovanLabel34.Location = New System.Drawing.Point(68, 539)
        Me.EvrovanLabel34.Name = "EvrovanLabel34"
        Me.EvrovanLabel34.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel34.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel34.TabIndex = 35
        Me.EvrovanLabel34.Text = "7,3%"
        '
        'EvrovanLabel35
        '
        Me.EvrovanLabel35.AutoSize = True
        Me.EvrovanLabel35.Location = New System.Drawing.Point(112, 539)
        Me.EvrovanLabel35.Name = "EvrovanLabel35"
        Me.EvrovanLabel35.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel35.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel35.TabIndex = 36
        Me.EvrovanLabel35.Text = "5,8%"
        '
        'EvrovanLabel36
        '
        Me.EvrovanLabel36.AutoSize = True
        Me.EvrovanLabel36.Location = New System.Drawing.Point(163, 539)
        Me.EvrovanLabel36.Name = "EvrovanLabel36"
        Me.EvrovanLabel36.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel36.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel36.TabIndex = 37
        Me.EvrovanLabel36.Text = "5,5%"
        '
        'EvrovanLabel37
        '
        Me.EvrovanLabel37.AutoSize = True
        Me.EvrovanLabel37.Location = New System.Drawing.Point(211, 539)
        Me.EvrovanLabel37.Name = "EvrovanLabel37"
        Me.EvrovanLabel37.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel37.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel37.TabIndex = 38
        Me.EvrovanLabel37.Text = "4,8%"
        '
        'EvrovanLabel38
        '
        Me.EvrovanLabel38.AutoSize = True
        Me.EvrovanLabel38.Location = New System.Drawing.Point(273, 539)
        Me.EvrovanLabel38.Name = "EvrovanLabel38"
        Me.EvrovanLabel38.Size = New System.Drawing.Size(30, 13)
        Me.EvrovanLabel38.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel38.TabIndex = 39
        Me.EvrovanLabel38.Text = "6,7%"
        '
        'KDMesswerteInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(395, 602)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOK)
        Me.MaximizeBox = False
        Me.MinimumSize = New System.Drawing.Size(411, 640)
        Me.Name = "KDMesswerteInfo"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "Formel für Abgasverlustberechnung"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnOK As Controls.EvrovanButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents EvrovanLabel1 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel5 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel4 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel6 As Controls.evrovanLabel
    Friend WithEvents lbl4 As Controls.evrovanLabel
    Friend WithEvents lblFormelO2 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel9 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel18 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel19 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel16 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel17 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel14 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel15 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel12 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel13 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel10 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel11 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel8 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel7 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel21 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel20 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel29 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel30 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel27 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel28 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel25 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel26 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel23 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel24 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel22 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel32 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel31 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel38 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel37 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel36 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel35 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel34 As Controls.evrovanLabel
    Friend WithEvents EvrovanLabel33 As Controls.evrovanLabel
End Class
