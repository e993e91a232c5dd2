<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Suchmakros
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Suchmakros))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnLoeschen = New Quatero.Controls.EvrovanButton
        Me.btnNeu = New Quatero.Controls.EvrovanButton
        Me.txtModul = New System.Windows.Forms.TextBox
        Me.txtRechnerId = New System.Windows.Forms.TextBox
        Me.txtBezeichnung = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.cmbDatum = New System.Windows.Forms.ComboBox
        Me.cmbAuswahl = New System.Windows.Forms.ComboBox
        Me.txtNummer2 = New System.Windows.Forms.TextBox
        Me.txtRechNr = New System.Windows.Forms.TextBox
        Me.txtAdr = New System.Windows.Forms.TextBox
        Me.cmbGruppiert = New System.Windows.Forms.ComboBox
        Me.cmbArt = New System.Windows.Forms.ComboBox
        Me.txtOPBetrag = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.chkGlobal = New System.Windows.Forms.CheckBox
        Me.dtpVon = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpBis = New Quatero.Controls.EvrovanDateTimePicker
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.LabelNummer2 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.LabelAdr = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.chkFenster = New System.Windows.Forms.CheckBox
        Me.btnSpeichern = New System.Windows.Forms.Button
        Me.btnAbbrechen = New System.Windows.Forms.Button
        Me.btnSuchen = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnLoeschen)
        Me.GroupBox1.Controls.Add(Me.btnNeu)
        Me.GroupBox1.Controls.Add(Me.txtModul)
        Me.GroupBox1.Controls.Add(Me.txtRechnerId)
        Me.GroupBox1.Controls.Add(Me.txtBezeichnung)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label30)
        Me.GroupBox1.Controls.Add(Me.cmbDatum)
        Me.GroupBox1.Controls.Add(Me.cmbAuswahl)
        Me.GroupBox1.Controls.Add(Me.txtNummer2)
        Me.GroupBox1.Controls.Add(Me.txtRechNr)
        Me.GroupBox1.Controls.Add(Me.txtAdr)
        Me.GroupBox1.Controls.Add(Me.cmbGruppiert)
        Me.GroupBox1.Controls.Add(Me.cmbArt)
        Me.GroupBox1.Controls.Add(Me.txtOPBetrag)
        Me.GroupBox1.Controls.Add(Me.Label10)
        Me.GroupBox1.Controls.Add(Me.chkGlobal)
        Me.GroupBox1.Controls.Add(Me.dtpVon)
        Me.GroupBox1.Controls.Add(Me.dtpBis)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LabelNummer2)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.LabelAdr)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 1)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(470, 324)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = ""
        Me.GroupBox1.Text = "Suchmakros anlegen / bearbeiten"
        '
        'btnLoeschen
        '
        Me.btnLoeschen.Location = New System.Drawing.Point(338, 25)
        Me.btnLoeschen.Name = "btnLoeschen"
        Me.btnLoeschen.Size = New System.Drawing.Size(26, 24)
        Me.btnLoeschen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnLoeschen.EvrovanClickOnEnter = False
        Me.btnLoeschen.EvrovanImageKey = "Minus"
        Me.btnLoeschen.TabIndex = 61
        Me.btnLoeschen.UseVisualStyleBackColor = True
        '
        'btnNeu
        '
        Me.btnNeu.Image = CType(resources.GetObject("btnNeu.Image"), System.Drawing.Image)
        Me.btnNeu.Location = New System.Drawing.Point(308, 25)
        Me.btnNeu.Name = "btnNeu"
        Me.btnNeu.Size = New System.Drawing.Size(26, 24)
        Me.btnNeu.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.btnNeu.EvrovanClickOnEnter = False
        Me.btnNeu.EvrovanImageKey = "Plus"
        Me.btnNeu.TabIndex = 60
        Me.btnNeu.UseVisualStyleBackColor = True
        '
        'txtModul
        '
        Me.txtModul.BackColor = System.Drawing.Color.Red
        Me.txtModul.Location = New System.Drawing.Point(309, 98)
        Me.txtModul.Name = "txtModul"
        Me.txtModul.Size = New System.Drawing.Size(123, 20)
        Me.txtModul.TabIndex = 59
        Me.txtModul.Visible = False
        '
        'txtRechnerId
        '
        Me.txtRechnerId.BackColor = System.Drawing.Color.Red
        Me.txtRechnerId.Location = New System.Drawing.Point(309, 72)
        Me.txtRechnerId.Name = "txtRechnerId"
        Me.txtRechnerId.Size = New System.Drawing.Size(123, 20)
        Me.txtRechnerId.TabIndex = 57
        Me.txtRechnerId.Visible = False
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Location = New System.Drawing.Point(125, 72)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(177, 20)
        Me.txtBezeichnung.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 17)
        Me.Label5.TabIndex = 55
        Me.Label5.Text = "Bezeichnung"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label30
        '
        Me.Label30.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label30.Location = New System.Drawing.Point(13, 59)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(439, 1)
        Me.Label30.TabIndex = 54
        '
        'cmbDatum
        '
        Me.cmbDatum.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatum.FormattingEnabled = True
        Me.cmbDatum.Location = New System.Drawing.Point(125, 253)
        Me.cmbDatum.Name = "cmbDatum"
        Me.cmbDatum.Size = New System.Drawing.Size(154, 21)
        Me.cmbDatum.TabIndex = 9
        '
        'cmbAuswahl
        '
        Me.cmbAuswahl.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbAuswahl.FormattingEnabled = True
        Me.cmbAuswahl.Location = New System.Drawing.Point(125, 28)
        Me.cmbAuswahl.Name = "cmbAuswahl"
        Me.cmbAuswahl.Size = New System.Drawing.Size(177, 21)
        Me.cmbAuswahl.TabIndex = 0
        Me.cmbAuswahl.TabStop = False
        '
        'txtNummer2
        '
        Me.txtNummer2.Location = New System.Drawing.Point(125, 197)
        Me.txtNummer2.Name = "txtNummer2"
        Me.txtNummer2.Size = New System.Drawing.Size(126, 20)
        Me.txtNummer2.TabIndex = 7
        '
        'txtRechNr
        '
        Me.txtRechNr.Location = New System.Drawing.Point(125, 171)
        Me.txtRechNr.Name = "txtRechNr"
        Me.txtRechNr.Size = New System.Drawing.Size(126, 20)
        Me.txtRechNr.TabIndex = 6
        '
        'txtAdr
        '
        Me.txtAdr.Location = New System.Drawing.Point(125, 145)
        Me.txtAdr.Name = "txtAdr"
        Me.txtAdr.Size = New System.Drawing.Size(126, 20)
        Me.txtAdr.TabIndex = 5
        '
        'cmbGruppiert
        '
        Me.cmbGruppiert.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGruppiert.FormattingEnabled = True
        Me.cmbGruppiert.Location = New System.Drawing.Point(338, 155)
        Me.cmbGruppiert.Name = "cmbGruppiert"
        Me.cmbGruppiert.Size = New System.Drawing.Size(126, 21)
        Me.cmbGruppiert.TabIndex = 4
        Me.cmbGruppiert.Visible = False
        '
        'cmbArt
        '
        Me.cmbArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbArt.FormattingEnabled = True
        Me.cmbArt.Location = New System.Drawing.Point(125, 118)
        Me.cmbArt.Name = "cmbArt"
        Me.cmbArt.Size = New System.Drawing.Size(177, 21)
        Me.cmbArt.TabIndex = 3
        '
        'txtOPBetrag
        '
        Me.txtOPBetrag.Location = New System.Drawing.Point(125, 223)
        Me.txtOPBetrag.Name = "txtOPBetrag"
        Me.txtOPBetrag.Size = New System.Drawing.Size(126, 20)
        Me.txtOPBetrag.TabIndex = 8
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(19, 226)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 17)
        Me.Label10.TabIndex = 43
        Me.Label10.Text = "OPBetrag"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkGlobal
        '
        Me.chkGlobal.AutoSize = True
        Me.chkGlobal.Location = New System.Drawing.Point(125, 98)
        Me.chkGlobal.Name = "chkGlobal"
        Me.chkGlobal.Size = New System.Drawing.Size(15, 14)
        Me.chkGlobal.TabIndex = 2
        Me.chkGlobal.TabStop = False
        Me.chkGlobal.UseVisualStyleBackColor = True
        '
        'dtpVon
        '
        Me.dtpVon.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpVon.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVon.Location = New System.Drawing.Point(125, 280)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(154, 20)
        Me.dtpVon.TabIndex = 10
        Me.dtpVon.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpVon.ValueChangedCallback = Nothing
        '
        'dtpBis
        '
        Me.dtpBis.CustomFormat = "ddd, dd.MM.yyyy"
        Me.dtpBis.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpBis.Location = New System.Drawing.Point(301, 280)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(154, 20)
        Me.dtpBis.TabIndex = 11
        Me.dtpBis.Value = New Date(2009, 7, 28, 0, 0, 0, 0)
        Me.dtpBis.ValueChangedCallback = Nothing
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(285, 284)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(10, 13)
        Me.Label9.TabIndex = 37
        Me.Label9.Text = "-"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(22, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(97, 18)
        Me.Label8.TabIndex = 34
        Me.Label8.Text = "Datum "
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelNummer2
        '
        Me.LabelNummer2.Location = New System.Drawing.Point(16, 200)
        Me.LabelNummer2.Name = "LabelNummer2"
        Me.LabelNummer2.Size = New System.Drawing.Size(103, 17)
        Me.LabelNummer2.TabIndex = 33
        Me.LabelNummer2.Text = "BelegNr"
        Me.LabelNummer2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(40, 174)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(79, 17)
        Me.Label6.TabIndex = 32
        Me.Label6.Text = "RechNr"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelAdr
        '
        Me.LabelAdr.Location = New System.Drawing.Point(16, 148)
        Me.LabelAdr.Name = "LabelAdr"
        Me.LabelAdr.Size = New System.Drawing.Size(103, 17)
        Me.LabelAdr.TabIndex = 31
        Me.LabelAdr.Text = "Lieferant"
        Me.LabelAdr.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(257, 158)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(75, 18)
        Me.Label4.TabIndex = 30
        Me.Label4.Text = "Gruppiert"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label4.Visible = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(40, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(79, 18)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Art"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(40, 98)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(79, 14)
        Me.Label2.TabIndex = 28
        Me.Label2.Text = "Global"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(37, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Suchmakro"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'chkFenster
        '
        Me.chkFenster.AutoSize = True
        Me.chkFenster.Location = New System.Drawing.Point(12, 331)
        Me.chkFenster.Name = "chkFenster"
        Me.chkFenster.Size = New System.Drawing.Size(192, 17)
        Me.chkFenster.TabIndex = 1
        Me.chkFenster.TabStop = False
        Me.chkFenster.Text = "Suchfenster nach Suche schließen"
        Me.chkFenster.UseVisualStyleBackColor = True
        '
        'btnSpeichern
        '
        Me.btnSpeichern.Location = New System.Drawing.Point(8, 354)
        Me.btnSpeichern.Name = "btnSpeichern"
        Me.btnSpeichern.Size = New System.Drawing.Size(108, 23)
        Me.btnSpeichern.TabIndex = 12
        Me.btnSpeichern.Text = "&Speichern"
        Me.btnSpeichern.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Location = New System.Drawing.Point(370, 354)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(108, 23)
        Me.btnAbbrechen.TabIndex = 14
        Me.btnAbbrechen.Text = "&Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'btnSuchen
        '
        Me.btnSuchen.Location = New System.Drawing.Point(256, 354)
        Me.btnSuchen.Name = "btnSuchen"
        Me.btnSuchen.Size = New System.Drawing.Size(108, 23)
        Me.btnSuchen.TabIndex = 13
        Me.btnSuchen.Text = "S&uchen"
        Me.btnSuchen.UseVisualStyleBackColor = True
        '
        'Suchmakros
        '
        Me.AcceptButton = Me.btnSuchen
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(488, 388)
        Me.Controls.Add(Me.btnSuchen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnSpeichern)
        Me.Controls.Add(Me.chkFenster)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Suchmakros"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Detailsuche"
        Me.TopMost = True
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LabelNummer2 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents LabelAdr As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents dtpVon As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpBis As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtNummer2 As System.Windows.Forms.TextBox
    Friend WithEvents txtRechNr As System.Windows.Forms.TextBox
    Friend WithEvents txtAdr As System.Windows.Forms.TextBox
    Friend WithEvents cmbGruppiert As System.Windows.Forms.ComboBox
    Friend WithEvents cmbArt As System.Windows.Forms.ComboBox
    Friend WithEvents txtOPBetrag As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents chkGlobal As System.Windows.Forms.CheckBox
    Friend WithEvents chkFenster As System.Windows.Forms.CheckBox
    Friend WithEvents btnSpeichern As System.Windows.Forms.Button
    Friend WithEvents btnAbbrechen As System.Windows.Forms.Button
    Friend WithEvents btnSuchen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents cmbAuswahl As System.Windows.Forms.ComboBox
    Friend WithEvents cmbDatum As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtBezeichnung As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtRechnerId As System.Windows.Forms.TextBox
    Friend WithEvents txtModul As System.Windows.Forms.TextBox
    Friend WithEvents btnLoeschen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnNeu As Quatero.Controls.EvrovanButton
End Class
