<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnmeldung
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
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.cmbBenutzer = New Quatero.Controls.EvrovanComboBox()
        Me.btnPwdÄndern = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnAnmelden = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.lblStatus = New Quatero.Controls.evrovanLabel()
        Me.ctlLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.cmbMandant = New Quatero.Controls.EvrovanComboBox()
        Me.txtPasswort = New Quatero.Controls.EvrovanTextBox()
        Me.ctlLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanLabel1.Location = New System.Drawing.Point(3, 0)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(91, 25)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 7
        Me.EvrovanLabel1.Text = "Benutzer"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbBenutzer
        '
        Me.cmbBenutzer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbBenutzer.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbBenutzer.FormattingEnabled = True
        Me.cmbBenutzer.Location = New System.Drawing.Point(100, 3)
        Me.cmbBenutzer.Name = "cmbBenutzer"
        Me.cmbBenutzer.Size = New System.Drawing.Size(253, 21)
        Me.cmbBenutzer.TabIndex = 3
        '
        'btnPwdÄndern
        '
        Me.btnPwdÄndern.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnPwdÄndern.Location = New System.Drawing.Point(359, 53)
        Me.btnPwdÄndern.Name = "btnPwdÄndern"
        Me.btnPwdÄndern.Size = New System.Drawing.Size(64, 19)
        Me.btnPwdÄndern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPwdÄndern.EvrovanClickOnEnter = False
        Me.btnPwdÄndern.EvrovanImageKey = Nothing
        Me.btnPwdÄndern.TabIndex = 10
        Me.btnPwdÄndern.TabStop = False
        Me.btnPwdÄndern.Text = "Ändern"
        Me.btnPwdÄndern.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanLabel2.Location = New System.Drawing.Point(3, 50)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(91, 25)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 11
        Me.EvrovanLabel2.Text = "Passwort"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnAnmelden
        '
        Me.btnAnmelden.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnmelden.Location = New System.Drawing.Point(223, 119)
        Me.btnAnmelden.Name = "btnAnmelden"
        Me.btnAnmelden.Size = New System.Drawing.Size(97, 30)
        Me.btnAnmelden.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnmelden.EvrovanClickOnEnter = False
        Me.btnAnmelden.EvrovanImageKey = Nothing
        Me.btnAnmelden.TabIndex = 1
        Me.btnAnmelden.Text = "Anmelden"
        Me.btnAnmelden.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnAbbrechen.Location = New System.Drawing.Point(326, 119)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(97, 30)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 2
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'lblStatus
        '
        Me.lblStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblStatus.ForeColor = System.Drawing.Color.Red
        Me.lblStatus.Location = New System.Drawing.Point(100, 75)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(253, 25)
        Me.lblStatus.EvrovanWährungAnzeigen = False
        Me.lblStatus.TabIndex = 14
        Me.lblStatus.Text = "Falsches Passwort!"
        Me.lblStatus.Visible = False
        '
        'ctlLayoutPanel
        '
        Me.ctlLayoutPanel.BackColor = System.Drawing.Color.Transparent
        Me.ctlLayoutPanel.ColumnCount = 4
        Me.ctlLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.ctlLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 259.0!))
        Me.ctlLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 70.0!))
        Me.ctlLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.ctlLayoutPanel.Controls.Add(Me.EvrovanLabel3, 0, 1)
        Me.ctlLayoutPanel.Controls.Add(Me.cmbMandant, 1, 1)
        Me.ctlLayoutPanel.Controls.Add(Me.cmbBenutzer, 1, 0)
        Me.ctlLayoutPanel.Controls.Add(Me.lblStatus, 1, 3)
        Me.ctlLayoutPanel.Controls.Add(Me.EvrovanLabel1, 0, 0)
        Me.ctlLayoutPanel.Controls.Add(Me.btnPwdÄndern, 2, 2)
        Me.ctlLayoutPanel.Controls.Add(Me.EvrovanLabel2, 0, 2)
        Me.ctlLayoutPanel.Controls.Add(Me.txtPasswort, 1, 2)
        Me.ctlLayoutPanel.Location = New System.Drawing.Point(0, 8)
        Me.ctlLayoutPanel.Name = "ctlLayoutPanel"
        Me.ctlLayoutPanel.RowCount = 5
        Me.ctlLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.ctlLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.ctlLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.ctlLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.ctlLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.ctlLayoutPanel.Size = New System.Drawing.Size(442, 105)
        Me.ctlLayoutPanel.TabIndex = 15
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.EvrovanLabel3.Location = New System.Drawing.Point(3, 25)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(91, 25)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 16
        Me.EvrovanLabel3.Tag = "NummernkreisEingabe"
        Me.EvrovanLabel3.Text = "Nummernkreis"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbMandant
        '
        Me.cmbMandant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cmbMandant.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbMandant.FormattingEnabled = True
        Me.cmbMandant.Location = New System.Drawing.Point(100, 28)
        Me.cmbMandant.Name = "cmbMandant"
        Me.cmbMandant.Size = New System.Drawing.Size(253, 21)
        Me.cmbMandant.TabIndex = 15
        Me.cmbMandant.Tag = "NummernkreisEingabe"
        '
        'txtPasswort
        '
        Me.txtPasswort.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtPasswort.Location = New System.Drawing.Point(100, 53)
        Me.txtPasswort.Name = "txtPasswort"
        Me.txtPasswort.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPasswort.Size = New System.Drawing.Size(253, 20)
        Me.txtPasswort.EvrovanDataBoundProzentBox = False
        Me.txtPasswort.EvrovanFormatEnabled = False
        Me.txtPasswort.EvrovanFormatString = "#,##0.00"
        Me.txtPasswort.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtPasswort.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtPasswort.EvrovanOnFocusTextSelected = False
        Me.txtPasswort.EvrovanProzentAusgabeAktivieren = False
        Me.txtPasswort.EvrovanProzentText = "0,00000"
        Me.txtPasswort.EvrovanSetDefaultValue = True
        Me.txtPasswort.EvrovanWinContextMenuEnabled = True
        Me.txtPasswort.TabIndex = 16
        '
        'frmAnmeldung
        '
        Me.AcceptButton = Me.btnAnmelden
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.CancelButton = Me.btnAbbrechen
        Me.ClientSize = New System.Drawing.Size(443, 161)
        Me.Controls.Add(Me.ctlLayoutPanel)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnAnmelden)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAnmeldung"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Anmeldung"
        Me.ctlLayoutPanel.ResumeLayout(False)
        Me.ctlLayoutPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbBenutzer As Quatero.Controls.EvrovanComboBox
    Friend WithEvents btnPwdÄndern As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnAnmelden As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents lblStatus As Quatero.Controls.evrovanLabel
    Friend WithEvents ctlLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents cmbMandant As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtPasswort As Quatero.Controls.EvrovanTextBox
End Class
