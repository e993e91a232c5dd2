<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPizza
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPizza))
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.txtParty4 = New System.Windows.Forms.TextBox
        Me.lblCent6 = New System.Windows.Forms.Label
        Me.txtPreis6 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.lblFläche6 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.txtParty3 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtParty2 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblPreisLeute3 = New System.Windows.Forms.Label
        Me.lblFlächeLeute3 = New System.Windows.Forms.Label
        Me.lblPreisLeute2 = New System.Windows.Forms.Label
        Me.lblFlächeLeute2 = New System.Windows.Forms.Label
        Me.lblPreisLeute1 = New System.Windows.Forms.Label
        Me.lblFlächeLeute1 = New System.Windows.Forms.Label
        Me.txtPizzaNr3 = New System.Windows.Forms.TextBox
        Me.txtPizzaNr2 = New System.Windows.Forms.TextBox
        Me.txtPizzaNr1 = New System.Windows.Forms.TextBox
        Me.txtLeute3 = New System.Windows.Forms.TextBox
        Me.txtLeute2 = New System.Windows.Forms.TextBox
        Me.txtLeute1 = New System.Windows.Forms.TextBox
        Me.lblCent5 = New System.Windows.Forms.Label
        Me.txtPreis5 = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.lblFläche5 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.txtParty1 = New System.Windows.Forms.TextBox
        Me.lblCent4 = New System.Windows.Forms.Label
        Me.txtPreis4 = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.lblFläche4 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtPizza4 = New System.Windows.Forms.TextBox
        Me.lblCent3 = New System.Windows.Forms.Label
        Me.txtPreis3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.lblFläche3 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtPizza3 = New System.Windows.Forms.TextBox
        Me.lblCent2 = New System.Windows.Forms.Label
        Me.lblCent1 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtPreis2 = New System.Windows.Forms.TextBox
        Me.txtPreis1 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.lblDm = New System.Windows.Forms.Label
        Me.lblNr2 = New System.Windows.Forms.Label
        Me.lblFläche2 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtPizza2 = New System.Windows.Forms.TextBox
        Me.lblNr1 = New System.Windows.Forms.Label
        Me.cmdClose = New System.Windows.Forms.Button
        Me.cmdKalk = New System.Windows.Forms.Button
        Me.lblFläche1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.txtPizza1 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(30, 423)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(140, 13)
        Me.Label24.TabIndex = 157
        Me.Label24.Text = "Alle Angaben ohne Gewähr!"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(12, 61)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(142, 13)
        Me.Label23.TabIndex = 156
        Me.Label23.Text = "Kalkulieren Sie einfach!"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(82, 215)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 155
        Me.Label21.Text = "Höhe"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(30, 215)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(34, 13)
        Me.Label18.TabIndex = 154
        Me.Label18.Text = "Breite"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(65, 262)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 13)
        Me.Label16.TabIndex = 153
        Me.Label16.Text = "x"
        '
        'txtParty4
        '
        Me.txtParty4.Location = New System.Drawing.Point(85, 259)
        Me.txtParty4.Name = "txtParty4"
        Me.txtParty4.Size = New System.Drawing.Size(24, 20)
        Me.txtParty4.TabIndex = 112
        Me.txtParty4.Text = "40"
        Me.txtParty4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCent6
        '
        Me.lblCent6.AutoSize = True
        Me.lblCent6.Location = New System.Drawing.Point(342, 262)
        Me.lblCent6.Name = "lblCent6"
        Me.lblCent6.Size = New System.Drawing.Size(0, 13)
        Me.lblCent6.TabIndex = 152
        Me.lblCent6.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent6.Visible = False
        '
        'txtPreis6
        '
        Me.txtPreis6.Location = New System.Drawing.Point(160, 259)
        Me.txtPreis6.Name = "txtPreis6"
        Me.txtPreis6.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis6.TabIndex = 113
        Me.txtPreis6.Text = "14"
        Me.txtPreis6.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(12, 260)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(16, 13)
        Me.Label20.TabIndex = 151
        Me.Label20.Text = "6."
        '
        'lblFläche6
        '
        Me.lblFläche6.AutoSize = True
        Me.lblFläche6.Location = New System.Drawing.Point(258, 262)
        Me.lblFläche6.Name = "lblFläche6"
        Me.lblFläche6.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche6.TabIndex = 150
        Me.lblFläche6.Visible = False
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(110, 262)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(21, 13)
        Me.Label22.TabIndex = 149
        Me.Label22.Text = "cm"
        '
        'txtParty3
        '
        Me.txtParty3.Location = New System.Drawing.Point(33, 259)
        Me.txtParty3.Name = "txtParty3"
        Me.txtParty3.Size = New System.Drawing.Size(24, 20)
        Me.txtParty3.TabIndex = 110
        Me.txtParty3.Text = "60"
        Me.txtParty3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(65, 236)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(12, 13)
        Me.Label3.TabIndex = 148
        Me.Label3.Text = "x"
        '
        'txtParty2
        '
        Me.txtParty2.Location = New System.Drawing.Point(85, 233)
        Me.txtParty2.Name = "txtParty2"
        Me.txtParty2.Size = New System.Drawing.Size(24, 20)
        Me.txtParty2.TabIndex = 106
        Me.txtParty2.Text = "32"
        Me.txtParty2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(342, 292)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 26)
        Me.Label14.TabIndex = 147
        Me.Label14.Text = "Preis" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pro Person"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(258, 292)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(59, 26)
        Me.Label11.TabIndex = 146
        Me.Label11.Text = "Fläche cm²" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pro Person"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(157, 292)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(74, 26)
        Me.Label9.TabIndex = 145
        Me.Label9.Text = "Pizza Nummer" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "eingeben"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(30, 292)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 26)
        Me.Label4.TabIndex = 144
        Me.Label4.Text = "Anzahl Personen die" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Essen wollen"
        '
        'lblPreisLeute3
        '
        Me.lblPreisLeute3.AutoSize = True
        Me.lblPreisLeute3.Location = New System.Drawing.Point(342, 386)
        Me.lblPreisLeute3.Name = "lblPreisLeute3"
        Me.lblPreisLeute3.Size = New System.Drawing.Size(0, 13)
        Me.lblPreisLeute3.TabIndex = 143
        Me.lblPreisLeute3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPreisLeute3.Visible = False
        '
        'lblFlächeLeute3
        '
        Me.lblFlächeLeute3.AutoSize = True
        Me.lblFlächeLeute3.Location = New System.Drawing.Point(258, 386)
        Me.lblFlächeLeute3.Name = "lblFlächeLeute3"
        Me.lblFlächeLeute3.Size = New System.Drawing.Size(0, 13)
        Me.lblFlächeLeute3.TabIndex = 142
        Me.lblFlächeLeute3.Visible = False
        '
        'lblPreisLeute2
        '
        Me.lblPreisLeute2.AutoSize = True
        Me.lblPreisLeute2.Location = New System.Drawing.Point(342, 360)
        Me.lblPreisLeute2.Name = "lblPreisLeute2"
        Me.lblPreisLeute2.Size = New System.Drawing.Size(0, 13)
        Me.lblPreisLeute2.TabIndex = 141
        Me.lblPreisLeute2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPreisLeute2.Visible = False
        '
        'lblFlächeLeute2
        '
        Me.lblFlächeLeute2.AutoSize = True
        Me.lblFlächeLeute2.Location = New System.Drawing.Point(258, 360)
        Me.lblFlächeLeute2.Name = "lblFlächeLeute2"
        Me.lblFlächeLeute2.Size = New System.Drawing.Size(0, 13)
        Me.lblFlächeLeute2.TabIndex = 140
        Me.lblFlächeLeute2.Visible = False
        '
        'lblPreisLeute1
        '
        Me.lblPreisLeute1.AutoSize = True
        Me.lblPreisLeute1.Location = New System.Drawing.Point(342, 334)
        Me.lblPreisLeute1.Name = "lblPreisLeute1"
        Me.lblPreisLeute1.Size = New System.Drawing.Size(0, 13)
        Me.lblPreisLeute1.TabIndex = 139
        Me.lblPreisLeute1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblPreisLeute1.Visible = False
        '
        'lblFlächeLeute1
        '
        Me.lblFlächeLeute1.AutoSize = True
        Me.lblFlächeLeute1.Location = New System.Drawing.Point(258, 334)
        Me.lblFlächeLeute1.Name = "lblFlächeLeute1"
        Me.lblFlächeLeute1.Size = New System.Drawing.Size(0, 13)
        Me.lblFlächeLeute1.TabIndex = 138
        Me.lblFlächeLeute1.Visible = False
        '
        'txtPizzaNr3
        '
        Me.txtPizzaNr3.Location = New System.Drawing.Point(160, 383)
        Me.txtPizzaNr3.Name = "txtPizzaNr3"
        Me.txtPizzaNr3.Size = New System.Drawing.Size(77, 20)
        Me.txtPizzaNr3.TabIndex = 123
        Me.txtPizzaNr3.Text = "3"
        Me.txtPizzaNr3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPizzaNr2
        '
        Me.txtPizzaNr2.Location = New System.Drawing.Point(160, 357)
        Me.txtPizzaNr2.Name = "txtPizzaNr2"
        Me.txtPizzaNr2.Size = New System.Drawing.Size(77, 20)
        Me.txtPizzaNr2.TabIndex = 120
        Me.txtPizzaNr2.Text = "2"
        Me.txtPizzaNr2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPizzaNr1
        '
        Me.txtPizzaNr1.Location = New System.Drawing.Point(160, 331)
        Me.txtPizzaNr1.Name = "txtPizzaNr1"
        Me.txtPizzaNr1.Size = New System.Drawing.Size(77, 20)
        Me.txtPizzaNr1.TabIndex = 116
        Me.txtPizzaNr1.Text = "1"
        Me.txtPizzaNr1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeute3
        '
        Me.txtLeute3.Location = New System.Drawing.Point(33, 383)
        Me.txtLeute3.Name = "txtLeute3"
        Me.txtLeute3.Size = New System.Drawing.Size(77, 20)
        Me.txtLeute3.TabIndex = 122
        Me.txtLeute3.Text = "2"
        Me.txtLeute3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeute2
        '
        Me.txtLeute2.Location = New System.Drawing.Point(33, 357)
        Me.txtLeute2.Name = "txtLeute2"
        Me.txtLeute2.Size = New System.Drawing.Size(77, 20)
        Me.txtLeute2.TabIndex = 118
        Me.txtLeute2.Text = "2"
        Me.txtLeute2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtLeute1
        '
        Me.txtLeute1.Location = New System.Drawing.Point(33, 331)
        Me.txtLeute1.Name = "txtLeute1"
        Me.txtLeute1.Size = New System.Drawing.Size(77, 20)
        Me.txtLeute1.TabIndex = 114
        Me.txtLeute1.Text = "2"
        Me.txtLeute1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCent5
        '
        Me.lblCent5.AutoSize = True
        Me.lblCent5.Location = New System.Drawing.Point(342, 236)
        Me.lblCent5.Name = "lblCent5"
        Me.lblCent5.Size = New System.Drawing.Size(0, 13)
        Me.lblCent5.TabIndex = 137
        Me.lblCent5.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent5.Visible = False
        '
        'txtPreis5
        '
        Me.txtPreis5.Location = New System.Drawing.Point(160, 233)
        Me.txtPreis5.Name = "txtPreis5"
        Me.txtPreis5.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis5.TabIndex = 108
        Me.txtPreis5.Text = "12"
        Me.txtPreis5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(12, 234)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(16, 13)
        Me.Label17.TabIndex = 136
        Me.Label17.Text = "5."
        '
        'lblFläche5
        '
        Me.lblFläche5.AutoSize = True
        Me.lblFläche5.Location = New System.Drawing.Point(258, 236)
        Me.lblFläche5.Name = "lblFläche5"
        Me.lblFläche5.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche5.TabIndex = 135
        Me.lblFläche5.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(110, 236)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(21, 13)
        Me.Label19.TabIndex = 134
        Me.Label19.Text = "cm"
        '
        'txtParty1
        '
        Me.txtParty1.Location = New System.Drawing.Point(33, 233)
        Me.txtParty1.Name = "txtParty1"
        Me.txtParty1.Size = New System.Drawing.Size(24, 20)
        Me.txtParty1.TabIndex = 104
        Me.txtParty1.Text = "45"
        Me.txtParty1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCent4
        '
        Me.lblCent4.AutoSize = True
        Me.lblCent4.Location = New System.Drawing.Point(342, 190)
        Me.lblCent4.Name = "lblCent4"
        Me.lblCent4.Size = New System.Drawing.Size(0, 13)
        Me.lblCent4.TabIndex = 133
        Me.lblCent4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent4.Visible = False
        '
        'txtPreis4
        '
        Me.txtPreis4.Location = New System.Drawing.Point(160, 187)
        Me.txtPreis4.Name = "txtPreis4"
        Me.txtPreis4.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis4.TabIndex = 103
        Me.txtPreis4.Text = "9"
        Me.txtPreis4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(12, 188)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(16, 13)
        Me.Label10.TabIndex = 132
        Me.Label10.Text = "4."
        '
        'lblFläche4
        '
        Me.lblFläche4.AutoSize = True
        Me.lblFläche4.Location = New System.Drawing.Point(258, 190)
        Me.lblFläche4.Name = "lblFläche4"
        Me.lblFläche4.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche4.TabIndex = 131
        Me.lblFläche4.Visible = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(110, 190)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(21, 13)
        Me.Label12.TabIndex = 130
        Me.Label12.Text = "cm"
        '
        'txtPizza4
        '
        Me.txtPizza4.Location = New System.Drawing.Point(33, 187)
        Me.txtPizza4.Name = "txtPizza4"
        Me.txtPizza4.Size = New System.Drawing.Size(77, 20)
        Me.txtPizza4.TabIndex = 101
        Me.txtPizza4.Text = "42"
        Me.txtPizza4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCent3
        '
        Me.lblCent3.AutoSize = True
        Me.lblCent3.Location = New System.Drawing.Point(342, 164)
        Me.lblCent3.Name = "lblCent3"
        Me.lblCent3.Size = New System.Drawing.Size(0, 13)
        Me.lblCent3.TabIndex = 129
        Me.lblCent3.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent3.Visible = False
        '
        'txtPreis3
        '
        Me.txtPreis3.Location = New System.Drawing.Point(160, 161)
        Me.txtPreis3.Name = "txtPreis3"
        Me.txtPreis3.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis3.TabIndex = 99
        Me.txtPreis3.Text = "8"
        Me.txtPreis3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(12, 162)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(16, 13)
        Me.Label13.TabIndex = 128
        Me.Label13.Text = "3."
        '
        'lblFläche3
        '
        Me.lblFläche3.AutoSize = True
        Me.lblFläche3.Location = New System.Drawing.Point(258, 164)
        Me.lblFläche3.Name = "lblFläche3"
        Me.lblFläche3.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche3.TabIndex = 126
        Me.lblFläche3.Visible = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(110, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(21, 13)
        Me.Label15.TabIndex = 124
        Me.Label15.Text = "cm"
        '
        'txtPizza3
        '
        Me.txtPizza3.Location = New System.Drawing.Point(33, 161)
        Me.txtPizza3.Name = "txtPizza3"
        Me.txtPizza3.Size = New System.Drawing.Size(77, 20)
        Me.txtPizza3.TabIndex = 98
        Me.txtPizza3.Text = "38"
        Me.txtPizza3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblCent2
        '
        Me.lblCent2.AutoSize = True
        Me.lblCent2.Location = New System.Drawing.Point(342, 138)
        Me.lblCent2.Name = "lblCent2"
        Me.lblCent2.Size = New System.Drawing.Size(0, 13)
        Me.lblCent2.TabIndex = 121
        Me.lblCent2.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent2.Visible = False
        '
        'lblCent1
        '
        Me.lblCent1.AutoSize = True
        Me.lblCent1.Location = New System.Drawing.Point(342, 112)
        Me.lblCent1.Name = "lblCent1"
        Me.lblCent1.Size = New System.Drawing.Size(0, 13)
        Me.lblCent1.TabIndex = 119
        Me.lblCent1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblCent1.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(342, 87)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(72, 13)
        Me.Label8.TabIndex = 117
        Me.Label8.Text = "Cents pro cm²"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(258, 87)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 13)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "Fläche cm²"
        '
        'txtPreis2
        '
        Me.txtPreis2.Location = New System.Drawing.Point(160, 135)
        Me.txtPreis2.Name = "txtPreis2"
        Me.txtPreis2.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis2.TabIndex = 97
        Me.txtPreis2.Text = "7"
        Me.txtPreis2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtPreis1
        '
        Me.txtPreis1.Location = New System.Drawing.Point(160, 109)
        Me.txtPreis1.Name = "txtPreis1"
        Me.txtPreis1.Size = New System.Drawing.Size(77, 20)
        Me.txtPreis1.TabIndex = 93
        Me.txtPreis1.Text = "5"
        Me.txtPreis1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(152, 87)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(85, 13)
        Me.Label6.TabIndex = 111
        Me.Label6.Text = "Preis der Pizza €"
        '
        'lblDm
        '
        Me.lblDm.AutoSize = True
        Me.lblDm.Location = New System.Drawing.Point(30, 87)
        Me.lblDm.Name = "lblDm"
        Me.lblDm.Size = New System.Drawing.Size(69, 13)
        Me.lblDm.TabIndex = 109
        Me.lblDm.Text = "Durchmesser"
        '
        'lblNr2
        '
        Me.lblNr2.AutoSize = True
        Me.lblNr2.Location = New System.Drawing.Point(12, 136)
        Me.lblNr2.Name = "lblNr2"
        Me.lblNr2.Size = New System.Drawing.Size(16, 13)
        Me.lblNr2.TabIndex = 107
        Me.lblNr2.Text = "2."
        '
        'lblFläche2
        '
        Me.lblFläche2.AutoSize = True
        Me.lblFläche2.Location = New System.Drawing.Point(258, 138)
        Me.lblFläche2.Name = "lblFläche2"
        Me.lblFläche2.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche2.TabIndex = 105
        Me.lblFläche2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(110, 138)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(21, 13)
        Me.Label5.TabIndex = 102
        Me.Label5.Text = "cm"
        '
        'txtPizza2
        '
        Me.txtPizza2.Location = New System.Drawing.Point(33, 135)
        Me.txtPizza2.Name = "txtPizza2"
        Me.txtPizza2.Size = New System.Drawing.Size(77, 20)
        Me.txtPizza2.TabIndex = 95
        Me.txtPizza2.Text = "32"
        Me.txtPizza2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblNr1
        '
        Me.lblNr1.AutoSize = True
        Me.lblNr1.Location = New System.Drawing.Point(12, 110)
        Me.lblNr1.Name = "lblNr1"
        Me.lblNr1.Size = New System.Drawing.Size(16, 13)
        Me.lblNr1.TabIndex = 100
        Me.lblNr1.Text = "1."
        '
        'cmdClose
        '
        Me.cmdClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdClose.Location = New System.Drawing.Point(328, 416)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Size = New System.Drawing.Size(100, 21)
        Me.cmdClose.TabIndex = 127
        Me.cmdClose.Text = "Schließen"
        Me.cmdClose.UseVisualStyleBackColor = True
        '
        'cmdKalk
        '
        Me.cmdKalk.Location = New System.Drawing.Point(222, 416)
        Me.cmdKalk.Name = "cmdKalk"
        Me.cmdKalk.Size = New System.Drawing.Size(100, 21)
        Me.cmdKalk.TabIndex = 125
        Me.cmdKalk.Text = "Berechnen"
        Me.cmdKalk.UseVisualStyleBackColor = True
        '
        'lblFläche1
        '
        Me.lblFläche1.AutoSize = True
        Me.lblFläche1.Location = New System.Drawing.Point(258, 112)
        Me.lblFläche1.Name = "lblFläche1"
        Me.lblFläche1.Size = New System.Drawing.Size(0, 13)
        Me.lblFläche1.TabIndex = 96
        Me.lblFläche1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(110, 112)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(21, 13)
        Me.Label2.TabIndex = 94
        Me.Label2.Text = "cm"
        '
        'txtPizza1
        '
        Me.txtPizza1.Location = New System.Drawing.Point(33, 109)
        Me.txtPizza1.Name = "txtPizza1"
        Me.txtPizza1.Size = New System.Drawing.Size(77, 20)
        Me.txtPizza1.TabIndex = 92
        Me.txtPizza1.Text = "24"
        Me.txtPizza1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(401, 52)
        Me.Label1.TabIndex = 91
        Me.Label1.Text = resources.GetString("Label1.Text")
        '
        'frmPizza
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(440, 449)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txtParty4)
        Me.Controls.Add(Me.lblCent6)
        Me.Controls.Add(Me.txtPreis6)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.lblFläche6)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.txtParty3)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtParty2)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPreisLeute3)
        Me.Controls.Add(Me.lblFlächeLeute3)
        Me.Controls.Add(Me.lblPreisLeute2)
        Me.Controls.Add(Me.lblFlächeLeute2)
        Me.Controls.Add(Me.lblPreisLeute1)
        Me.Controls.Add(Me.lblFlächeLeute1)
        Me.Controls.Add(Me.txtPizzaNr3)
        Me.Controls.Add(Me.txtPizzaNr2)
        Me.Controls.Add(Me.txtPizzaNr1)
        Me.Controls.Add(Me.txtLeute3)
        Me.Controls.Add(Me.txtLeute2)
        Me.Controls.Add(Me.txtLeute1)
        Me.Controls.Add(Me.lblCent5)
        Me.Controls.Add(Me.txtPreis5)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.lblFläche5)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtParty1)
        Me.Controls.Add(Me.lblCent4)
        Me.Controls.Add(Me.txtPreis4)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblFläche4)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtPizza4)
        Me.Controls.Add(Me.lblCent3)
        Me.Controls.Add(Me.txtPreis3)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lblFläche3)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txtPizza3)
        Me.Controls.Add(Me.lblCent2)
        Me.Controls.Add(Me.lblCent1)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtPreis2)
        Me.Controls.Add(Me.txtPreis1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblDm)
        Me.Controls.Add(Me.lblNr2)
        Me.Controls.Add(Me.lblFläche2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtPizza2)
        Me.Controls.Add(Me.lblNr1)
        Me.Controls.Add(Me.cmdClose)
        Me.Controls.Add(Me.cmdKalk)
        Me.Controls.Add(Me.lblFläche1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtPizza1)
        Me.Controls.Add(Me.Label1)
        Me.Name = "frmPizza"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Quatero - Pizza Flächen Kalkulator"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txtParty4 As System.Windows.Forms.TextBox
    Friend WithEvents lblCent6 As System.Windows.Forms.Label
    Friend WithEvents txtPreis6 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblFläche6 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txtParty3 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtParty2 As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblPreisLeute3 As System.Windows.Forms.Label
    Friend WithEvents lblFlächeLeute3 As System.Windows.Forms.Label
    Friend WithEvents lblPreisLeute2 As System.Windows.Forms.Label
    Friend WithEvents lblFlächeLeute2 As System.Windows.Forms.Label
    Friend WithEvents lblPreisLeute1 As System.Windows.Forms.Label
    Friend WithEvents lblFlächeLeute1 As System.Windows.Forms.Label
    Friend WithEvents txtPizzaNr3 As System.Windows.Forms.TextBox
    Friend WithEvents txtPizzaNr2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPizzaNr1 As System.Windows.Forms.TextBox
    Friend WithEvents txtLeute3 As System.Windows.Forms.TextBox
    Friend WithEvents txtLeute2 As System.Windows.Forms.TextBox
    Friend WithEvents txtLeute1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCent5 As System.Windows.Forms.Label
    Friend WithEvents txtPreis5 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblFläche5 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtParty1 As System.Windows.Forms.TextBox
    Friend WithEvents lblCent4 As System.Windows.Forms.Label
    Friend WithEvents txtPreis4 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblFläche4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPizza4 As System.Windows.Forms.TextBox
    Friend WithEvents lblCent3 As System.Windows.Forms.Label
    Friend WithEvents txtPreis3 As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblFläche3 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtPizza3 As System.Windows.Forms.TextBox
    Friend WithEvents lblCent2 As System.Windows.Forms.Label
    Friend WithEvents lblCent1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtPreis2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPreis1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lblDm As System.Windows.Forms.Label
    Friend WithEvents lblNr2 As System.Windows.Forms.Label
    Friend WithEvents lblFläche2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtPizza2 As System.Windows.Forms.TextBox
    Friend WithEvents lblNr1 As System.Windows.Forms.Label
    Friend WithEvents cmdClose As System.Windows.Forms.Button
    Friend WithEvents cmdKalk As System.Windows.Forms.Button
    Friend WithEvents lblFläche1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtPizza1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
