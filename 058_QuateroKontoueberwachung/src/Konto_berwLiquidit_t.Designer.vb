<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KontoüberwLiquidität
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
        Me.txtKrediRech = New Quatero.Controls.EvrovanTextBox()
        Me.txtKrediGs = New Quatero.Controls.EvrovanTextBox()
        Me.txtDebiGs = New Quatero.Controls.EvrovanTextBox()
        Me.txtDebiRech = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtKontobestände = New Quatero.Controls.EvrovanTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtKassenbestande = New Quatero.Controls.EvrovanTextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtLiquidität = New Quatero.Controls.EvrovanTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "offene Kreditorenrechnungen"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label2.Location = New System.Drawing.Point(6, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "offene Kreditorengutschriften"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKrediRech
        '
        Me.txtKrediRech.ForeColor = System.Drawing.Color.Black
        Me.txtKrediRech.Location = New System.Drawing.Point(183, 75)
        Me.txtKrediRech.Name = "txtKrediRech"
        Me.txtKrediRech.ReadOnly = True
        Me.txtKrediRech.Size = New System.Drawing.Size(100, 20)
        Me.txtKrediRech.EvrovanDataBoundProzentBox = False
        Me.txtKrediRech.EvrovanFormatEnabled = True
        Me.txtKrediRech.EvrovanFormatString = "#,##0.00"
        Me.txtKrediRech.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKrediRech.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrediRech.EvrovanOnFocusTextSelected = False
        Me.txtKrediRech.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrediRech.EvrovanProzentText = "0,00000"
        Me.txtKrediRech.TabIndex = 16
        Me.txtKrediRech.TabStop = False
        Me.txtKrediRech.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtKrediGs
        '
        Me.txtKrediGs.Location = New System.Drawing.Point(183, 38)
        Me.txtKrediGs.Name = "txtKrediGs"
        Me.txtKrediGs.ReadOnly = True
        Me.txtKrediGs.Size = New System.Drawing.Size(100, 20)
        Me.txtKrediGs.EvrovanDataBoundProzentBox = False
        Me.txtKrediGs.EvrovanFormatEnabled = True
        Me.txtKrediGs.EvrovanFormatString = "#,##0.00"
        Me.txtKrediGs.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKrediGs.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKrediGs.EvrovanOnFocusTextSelected = False
        Me.txtKrediGs.EvrovanProzentAusgabeAktivieren = False
        Me.txtKrediGs.EvrovanProzentText = "0,00000"
        Me.txtKrediGs.TabIndex = 17
        Me.txtKrediGs.TabStop = False
        Me.txtKrediGs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDebiGs
        '
        Me.txtDebiGs.ForeColor = System.Drawing.Color.Black
        Me.txtDebiGs.Location = New System.Drawing.Point(183, 101)
        Me.txtDebiGs.Name = "txtDebiGs"
        Me.txtDebiGs.ReadOnly = True
        Me.txtDebiGs.Size = New System.Drawing.Size(100, 20)
        Me.txtDebiGs.EvrovanDataBoundProzentBox = False
        Me.txtDebiGs.EvrovanFormatEnabled = True
        Me.txtDebiGs.EvrovanFormatString = "#,##0.00"
        Me.txtDebiGs.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtDebiGs.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDebiGs.EvrovanOnFocusTextSelected = False
        Me.txtDebiGs.EvrovanProzentAusgabeAktivieren = False
        Me.txtDebiGs.EvrovanProzentText = "0,00000"
        Me.txtDebiGs.TabIndex = 21
        Me.txtDebiGs.TabStop = False
        Me.txtDebiGs.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtDebiRech
        '
        Me.txtDebiRech.ForeColor = System.Drawing.SystemColors.WindowText
        Me.txtDebiRech.Location = New System.Drawing.Point(183, 12)
        Me.txtDebiRech.Name = "txtDebiRech"
        Me.txtDebiRech.ReadOnly = True
        Me.txtDebiRech.Size = New System.Drawing.Size(100, 20)
        Me.txtDebiRech.EvrovanDataBoundProzentBox = False
        Me.txtDebiRech.EvrovanFormatEnabled = True
        Me.txtDebiRech.EvrovanFormatString = "#,##0.00"
        Me.txtDebiRech.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtDebiRech.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtDebiRech.EvrovanOnFocusTextSelected = False
        Me.txtDebiRech.EvrovanProzentAusgabeAktivieren = False
        Me.txtDebiRech.EvrovanProzentText = "0,00000"
        Me.txtDebiRech.TabIndex = 20
        Me.txtDebiRech.TabStop = False
        Me.txtDebiRech.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label3
        '
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(6, 104)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(160, 13)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "offene Debitorenngutschriften"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label4.Location = New System.Drawing.Point(3, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(163, 13)
        Me.Label4.TabIndex = 18
        Me.Label4.Text = "offene Debitorenrechnungen"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKontobestände
        '
        Me.txtKontobestände.Location = New System.Drawing.Point(183, 139)
        Me.txtKontobestände.Name = "txtKontobestände"
        Me.txtKontobestände.ReadOnly = True
        Me.txtKontobestände.Size = New System.Drawing.Size(100, 20)
        Me.txtKontobestände.EvrovanDataBoundProzentBox = False
        Me.txtKontobestände.EvrovanFormatEnabled = True
        Me.txtKontobestände.EvrovanFormatString = "#,##0.00"
        Me.txtKontobestände.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKontobestände.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKontobestände.EvrovanOnFocusTextSelected = False
        Me.txtKontobestände.EvrovanProzentAusgabeAktivieren = False
        Me.txtKontobestände.EvrovanProzentText = "0,00000"
        Me.txtKontobestände.TabIndex = 23
        Me.txtKontobestände.TabStop = False
        Me.txtKontobestände.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(35, 142)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(131, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "Kontobestände"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtKassenbestande
        '
        Me.txtKassenbestande.Location = New System.Drawing.Point(183, 165)
        Me.txtKassenbestande.Name = "txtKassenbestande"
        Me.txtKassenbestande.ReadOnly = True
        Me.txtKassenbestande.Size = New System.Drawing.Size(100, 20)
        Me.txtKassenbestande.EvrovanDataBoundProzentBox = False
        Me.txtKassenbestande.EvrovanFormatEnabled = True
        Me.txtKassenbestande.EvrovanFormatString = "#,##0.00"
        Me.txtKassenbestande.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtKassenbestande.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKassenbestande.EvrovanOnFocusTextSelected = False
        Me.txtKassenbestande.EvrovanProzentAusgabeAktivieren = False
        Me.txtKassenbestande.EvrovanProzentText = "0,00000"
        Me.txtKassenbestande.TabIndex = 25
        Me.txtKassenbestande.TabStop = False
        Me.txtKassenbestande.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(32, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(134, 13)
        Me.Label6.TabIndex = 24
        Me.Label6.Text = "Kassenbestände"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Silver
        Me.Label13.Location = New System.Drawing.Point(12, 195)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(280, 1)
        Me.Label13.TabIndex = 26
        '
        'txtLiquidität
        '
        Me.txtLiquidität.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLiquidität.Location = New System.Drawing.Point(183, 205)
        Me.txtLiquidität.Name = "txtLiquidität"
        Me.txtLiquidität.ReadOnly = True
        Me.txtLiquidität.Size = New System.Drawing.Size(100, 20)
        Me.txtLiquidität.EvrovanDataBoundProzentBox = False
        Me.txtLiquidität.EvrovanFormatEnabled = True
        Me.txtLiquidität.EvrovanFormatString = "#,##0.00"
        Me.txtLiquidität.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtLiquidität.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLiquidität.EvrovanOnFocusTextSelected = False
        Me.txtLiquidität.EvrovanProzentAusgabeAktivieren = False
        Me.txtLiquidität.EvrovanProzentText = "0,00000"
        Me.txtLiquidität.TabIndex = 28
        Me.txtLiquidität.TabStop = False
        Me.txtLiquidität.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(38, 208)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 13)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Liquidität"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(164, 41)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(17, 13)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "+"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(166, 78)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(14, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "-"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(166, 104)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(14, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "-"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'KontoüberwLiquidität
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(306, 241)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLiquidität)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtKassenbestande)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtKontobestände)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtDebiGs)
        Me.Controls.Add(Me.txtDebiRech)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtKrediGs)
        Me.Controls.Add(Me.txtKrediRech)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KontoüberwLiquidität"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Liquidität"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKrediRech As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtKrediGs As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtDebiGs As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtDebiRech As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtKontobestände As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtKassenbestande As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtLiquidität As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
End Class
