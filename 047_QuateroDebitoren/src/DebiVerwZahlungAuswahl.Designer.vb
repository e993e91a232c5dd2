<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DebiVerwZahlungAuswahl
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
        Me.chkFenster = New System.Windows.Forms.CheckBox
        Me.grpAuswahl = New Quatero.Controls.EvrovanGroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.dtpVertragEnde = New Quatero.Controls.EvrovanDateTimePicker
        Me.dtpVertragBeginn = New Quatero.Controls.EvrovanDateTimePicker
        Me.cmbVertragArt = New Quatero.Controls.EvrovanComboBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.EvrovanRadioButton4 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton3 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton2 = New Quatero.Controls.EvrovanRadioButton
        Me.EvrovanRadioButton1 = New Quatero.Controls.EvrovanRadioButton
        Me.lblRestbetragText = New System.Windows.Forms.Label
        Me.btnOK = New Quatero.Controls.EvrovanButton
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton
        Me.grpAuswahl.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkFenster
        '
        Me.chkFenster.AutoSize = True
        Me.chkFenster.Location = New System.Drawing.Point(14, 245)
        Me.chkFenster.Name = "chkFenster"
        Me.chkFenster.Size = New System.Drawing.Size(223, 17)
        Me.chkFenster.TabIndex = 0
        Me.chkFenster.TabStop = False
        Me.chkFenster.Text = "Auswahl merken und nicht mehr anzeigen"
        Me.chkFenster.UseVisualStyleBackColor = True
        '
        'grpAuswahl
        '
        Me.grpAuswahl.Controls.Add(Me.Label1)
        Me.grpAuswahl.Controls.Add(Me.dtpVertragEnde)
        Me.grpAuswahl.Controls.Add(Me.dtpVertragBeginn)
        Me.grpAuswahl.Controls.Add(Me.cmbVertragArt)
        Me.grpAuswahl.Controls.Add(Me.Label19)
        Me.grpAuswahl.Controls.Add(Me.EvrovanRadioButton4)
        Me.grpAuswahl.Controls.Add(Me.EvrovanRadioButton3)
        Me.grpAuswahl.Controls.Add(Me.EvrovanRadioButton2)
        Me.grpAuswahl.Controls.Add(Me.EvrovanRadioButton1)
        Me.grpAuswahl.Location = New System.Drawing.Point(12, 25)
        Me.grpAuswahl.Name = "grpAuswahl"
        Me.grpAuswahl.Size = New System.Drawing.Size(239, 173)
        Me.grpAuswahl.TabIndex = 1
        Me.grpAuswahl.TabStop = False
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 139)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(45, 18)
        Me.Label1.TabIndex = 68
        Me.Label1.Tag = "GewFelder"
        Me.Label1.Text = "Beginn"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label1.Visible = False
        '
        'dtpVertragEnde
        '
        Me.dtpVertragEnde.CustomFormat = "dd.MM.yyyy"
        Me.dtpVertragEnde.Enabled = False
        Me.dtpVertragEnde.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVertragEnde.Location = New System.Drawing.Point(145, 137)
        Me.dtpVertragEnde.Name = "dtpVertragEnde"
        Me.dtpVertragEnde.Size = New System.Drawing.Size(80, 20)
        Me.dtpVertragEnde.TabIndex = 67
        Me.dtpVertragEnde.TabStop = False
        Me.dtpVertragEnde.Tag = "GewFelder"
        Me.dtpVertragEnde.Value = New Date(2010, 1, 27, 0, 0, 0, 0)
        Me.dtpVertragEnde.ValueChangedCallback = Nothing
        Me.dtpVertragEnde.Visible = False
        '
        'dtpVertragBeginn
        '
        Me.dtpVertragBeginn.CustomFormat = "dd.MM.yyyy"
        Me.dtpVertragBeginn.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpVertragBeginn.Location = New System.Drawing.Point(59, 137)
        Me.dtpVertragBeginn.Name = "dtpVertragBeginn"
        Me.dtpVertragBeginn.Size = New System.Drawing.Size(80, 20)
        Me.dtpVertragBeginn.TabIndex = 66
        Me.dtpVertragBeginn.TabStop = False
        Me.dtpVertragBeginn.Tag = "GewFelder"
        Me.dtpVertragBeginn.Value = New Date(2010, 1, 27, 0, 0, 0, 0)
        Me.dtpVertragBeginn.ValueChangedCallback = Nothing
        Me.dtpVertragBeginn.Visible = False
        '
        'cmbVertragArt
        '
        Me.cmbVertragArt.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbVertragArt.FormattingEnabled = True
        Me.cmbVertragArt.Location = New System.Drawing.Point(59, 111)
        Me.cmbVertragArt.Name = "cmbVertragArt"
        Me.cmbVertragArt.Size = New System.Drawing.Size(125, 21)
        Me.cmbVertragArt.TabIndex = 65
        Me.cmbVertragArt.TabStop = False
        Me.cmbVertragArt.Tag = "GewFelder"
        Me.cmbVertragArt.Visible = False
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(19, 114)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(34, 18)
        Me.Label19.TabIndex = 64
        Me.Label19.Tag = "GewFelder"
        Me.Label19.Text = "Art"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Label19.Visible = False
        '
        'EvrovanRadioButton4
        '
        Me.EvrovanRadioButton4.AutoSize = True
        Me.EvrovanRadioButton4.Location = New System.Drawing.Point(6, 88)
        Me.EvrovanRadioButton4.Name = "EvrovanRadioButton4"
        Me.EvrovanRadioButton4.Size = New System.Drawing.Size(189, 17)
        Me.EvrovanRadioButton4.EvrovanRadionButtonValue = 3
        Me.EvrovanRadioButton4.TabIndex = 3
        Me.EvrovanRadioButton4.Text = "Rest als Gewährleistung eintragen "
        Me.EvrovanRadioButton4.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton3
        '
        Me.EvrovanRadioButton3.AutoSize = True
        Me.EvrovanRadioButton3.Location = New System.Drawing.Point(6, 65)
        Me.EvrovanRadioButton3.Name = "EvrovanRadioButton3"
        Me.EvrovanRadioButton3.Size = New System.Drawing.Size(166, 17)
        Me.EvrovanRadioButton3.EvrovanRadionButtonValue = 2
        Me.EvrovanRadioButton3.TabIndex = 2
        Me.EvrovanRadioButton3.Text = "Rest als Minderung eintragen "
        Me.EvrovanRadioButton3.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton2
        '
        Me.EvrovanRadioButton2.AutoSize = True
        Me.EvrovanRadioButton2.Location = New System.Drawing.Point(6, 42)
        Me.EvrovanRadioButton2.Name = "EvrovanRadioButton2"
        Me.EvrovanRadioButton2.Size = New System.Drawing.Size(150, 17)
        Me.EvrovanRadioButton2.EvrovanRadionButtonValue = 1
        Me.EvrovanRadioButton2.TabIndex = 1
        Me.EvrovanRadioButton2.Text = "Rest als Skonto eintragen "
        Me.EvrovanRadioButton2.UseVisualStyleBackColor = True
        '
        'EvrovanRadioButton1
        '
        Me.EvrovanRadioButton1.AutoSize = True
        Me.EvrovanRadioButton1.Checked = True
        Me.EvrovanRadioButton1.Location = New System.Drawing.Point(6, 19)
        Me.EvrovanRadioButton1.Name = "EvrovanRadioButton1"
        Me.EvrovanRadioButton1.Size = New System.Drawing.Size(95, 17)
        Me.EvrovanRadioButton1.EvrovanRadionButtonValue = 0
        Me.EvrovanRadioButton1.TabIndex = 0
        Me.EvrovanRadioButton1.TabStop = True
        Me.EvrovanRadioButton1.Text = "als Teilzahlung"
        Me.EvrovanRadioButton1.UseVisualStyleBackColor = True
        '
        'lblRestbetragText
        '
        Me.lblRestbetragText.AutoSize = True
        Me.lblRestbetragText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRestbetragText.Location = New System.Drawing.Point(12, 9)
        Me.lblRestbetragText.Name = "lblRestbetragText"
        Me.lblRestbetragText.Size = New System.Drawing.Size(73, 13)
        Me.lblRestbetragText.TabIndex = 2
        Me.lblRestbetragText.Text = "Restbetrag "
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(40, 204)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(89, 23)
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        Me.btnOK.TabIndex = 4
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(135, 204)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(88, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 5
        Me.btnAbbrechen.TabStop = False
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'DebiVerwZahlungAuswahl
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(262, 267)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.lblRestbetragText)
        Me.Controls.Add(Me.grpAuswahl)
        Me.Controls.Add(Me.chkFenster)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DebiVerwZahlungAuswahl"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormModul = Quatero.Basis.FormsCore.EvrovanFormModul.Debitoren
        Me.Text = "Debitor "
        Me.grpAuswahl.ResumeLayout(False)
        Me.grpAuswahl.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents chkFenster As System.Windows.Forms.CheckBox
    Friend WithEvents grpAuswahl As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanRadioButton1 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton2 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton3 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents EvrovanRadioButton4 As Quatero.Controls.EvrovanRadioButton
    Friend WithEvents lblRestbetragText As System.Windows.Forms.Label
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents dtpVertragEnde As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents dtpVertragBeginn As Quatero.Controls.EvrovanDateTimePicker
    Friend WithEvents cmbVertragArt As Quatero.Controls.EvrovanComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
End Class
