<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdrUnterGruppeAuswahl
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
        Me.cmbUnterGruppe = New Quatero.Controls.EvrovanComboBox()
        Me.BelletraLabel1 = New Quatero.Controls.EvrovanLabel()
        Me.btnOK = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.chkNichtMehrAnzeigen = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'cmbUnterGruppe
        '
        Me.cmbUnterGruppe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbUnterGruppe.FormattingEnabled = True
        Me.cmbUnterGruppe.Location = New System.Drawing.Point(62, 9)
        Me.cmbUnterGruppe.Name = "cmbUnterGruppe"
        Me.cmbUnterGruppe.Size = New System.Drawing.Size(189, 21)
        Me.cmbUnterGruppe.TabIndex = 2
        Me.cmbUnterGruppe.TabStop = False
        '
        'BelletraLabel1
        '
        Me.BelletraLabel1.Location = New System.Drawing.Point(4, 12)
        Me.BelletraLabel1.Name = "BelletraLabel1"
        Me.BelletraLabel1.Size = New System.Drawing.Size(52, 23)
        Me.BelletraLabel1.TabIndex = 3
        Me.BelletraLabel1.Text = "Gruppe"
        Me.BelletraLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.BelletraLabel1.EvrovanWährungAnzeigen = False
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.White
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Location = New System.Drawing.Point(61, 51)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(92, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        Me.btnOK.TextColor = System.Drawing.Color.Black
        Me.btnOK.UseVisualStyleBackColor = True
        Me.btnOK.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnOK.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnOK.Belletra_BorderRadius = 0
        Me.btnOK.Belletra_BorderSize = 1
        Me.btnOK.Belletra_UseCustomFlatDesign = False
        Me.btnOK.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnOK.EvrovanClickOnEnter = False
        Me.btnOK.EvrovanImageKey = Nothing
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.BackColor = System.Drawing.Color.White
        Me.btnAbbrechen.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAbbrechen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.btnAbbrechen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbbrechen.ForeColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Location = New System.Drawing.Point(159, 51)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(92, 23)
        Me.btnAbbrechen.TabIndex = 1
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.TextColor = System.Drawing.Color.Black
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        Me.btnAbbrechen.Belletra_BackgroundColor = System.Drawing.Color.White
        Me.btnAbbrechen.Belletra_BorderColor = System.Drawing.Color.Black
        Me.btnAbbrechen.Belletra_BorderRadius = 3
        Me.btnAbbrechen.Belletra_BorderSize = 1
        Me.btnAbbrechen.Belletra_UseCustomFlatDesign = False
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = False
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        '
        'chkNichtMehrAnzeigen
        '
        Me.chkNichtMehrAnzeigen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.chkNichtMehrAnzeigen.AutoSize = True
        Me.chkNichtMehrAnzeigen.Location = New System.Drawing.Point(12, 81)
        Me.chkNichtMehrAnzeigen.Name = "chkNichtMehrAnzeigen"
        Me.chkNichtMehrAnzeigen.Size = New System.Drawing.Size(190, 17)
        Me.chkNichtMehrAnzeigen.TabIndex = 6
        Me.chkNichtMehrAnzeigen.TabStop = False
        Me.chkNichtMehrAnzeigen.Text = "Diesen Dialog nicht mehr anzeigen"
        Me.chkNichtMehrAnzeigen.UseVisualStyleBackColor = True
        Me.chkNichtMehrAnzeigen.Visible = False
        '
        'AdrUnterGruppeAuswahl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(272, 103)
        Me.Controls.Add(Me.chkNichtMehrAnzeigen)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.BelletraLabel1)
        Me.Controls.Add(Me.cmbUnterGruppe)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdrUnterGruppeAuswahl"
        Me.Text = "Gruppenauswahl "
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents cmbUnterGruppe As Quatero.Controls.EvrovanComboBox
    Friend WithEvents BelletraLabel1 As Quatero.Controls.EvrovanLabel
    Friend WithEvents btnOK As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents chkNichtMehrAnzeigen As System.Windows.Forms.CheckBox
End Class
