<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdreTelPfadEingabe
    Inherits Basis.Forms.EvrovanForm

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
    Me.GroupBox1 = New System.Windows.Forms.GroupBox()
    Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
    Me.btnSpeichern = New Quatero.Controls.EvrovanButton()
    Me.txtPfad = New Quatero.Controls.EvrovanTextBox()
    Me.btnDateiAuswahl = New Quatero.Controls.EvrovanButton()
    Me.GroupBox1.SuspendLayout()
    Me.SuspendLayout()
    '
    'GroupBox1
    '
    Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.GroupBox1.Controls.Add(Me.btnDateiAuswahl)
    Me.GroupBox1.Controls.Add(Me.txtPfad)
    Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
    Me.GroupBox1.Name = "GroupBox1"
    Me.GroupBox1.Size = New System.Drawing.Size(537, 73)
    Me.GroupBox1.TabIndex = 0
    Me.GroupBox1.TabStop = False
    Me.GroupBox1.Text = "eTel Programm-Pfad"
    '
    'btnAbbrechen
    '
    Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnAbbrechen.Location = New System.Drawing.Point(450, 96)
    Me.btnAbbrechen.Name = "btnAbbrechen"
    Me.btnAbbrechen.Size = New System.Drawing.Size(99, 23)
    Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnAbbrechen.EvrovanClickOnEnter = False
    Me.btnAbbrechen.EvrovanImageKey = Nothing
    Me.btnAbbrechen.TabIndex = 1
    Me.btnAbbrechen.Text = "&Abbrechen"
    Me.btnAbbrechen.UseVisualStyleBackColor = True
    '
    'btnSpeichern
    '
    Me.btnSpeichern.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnSpeichern.Location = New System.Drawing.Point(345, 96)
    Me.btnSpeichern.Name = "btnSpeichern"
    Me.btnSpeichern.Size = New System.Drawing.Size(99, 23)
    Me.btnSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnSpeichern.EvrovanClickOnEnter = False
    Me.btnSpeichern.EvrovanImageKey = Nothing
    Me.btnSpeichern.TabIndex = 2
    Me.btnSpeichern.Text = "&Speichern"
    Me.btnSpeichern.UseVisualStyleBackColor = True
    '
    'txtPfad
    '
    Me.txtPfad.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.txtPfad.Location = New System.Drawing.Point(15, 30)
    Me.txtPfad.Name = "txtPfad"
    Me.txtPfad.Size = New System.Drawing.Size(485, 20)
    Me.txtPfad.EvrovanDataBoundProzentBox = False
    Me.txtPfad.EvrovanFormatEnabled = False
    Me.txtPfad.EvrovanFormatString = "#,##0.00"
    Me.txtPfad.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
    Me.txtPfad.EvrovanOnFocusCursorOnTextEnd = False
    Me.txtPfad.EvrovanOnFocusTextSelected = False
    Me.txtPfad.EvrovanProzentAusgabeAktivieren = False
    Me.txtPfad.EvrovanProzentText = "0,00000"
    Me.txtPfad.EvrovanWinContextMenuEnabled = True
    Me.txtPfad.TabIndex = 0
    '
    'btnDateiAuswahl
    '
    Me.btnDateiAuswahl.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnDateiAuswahl.Location = New System.Drawing.Point(504, 27)
    Me.btnDateiAuswahl.Name = "btnDateiAuswahl"
    Me.btnDateiAuswahl.Size = New System.Drawing.Size(26, 24)
    Me.btnDateiAuswahl.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
    Me.btnDateiAuswahl.EvrovanClickOnEnter = False
    Me.btnDateiAuswahl.EvrovanImageKey = Nothing
    Me.btnDateiAuswahl.TabIndex = 3
    Me.btnDateiAuswahl.Text = "..."
    Me.btnDateiAuswahl.UseVisualStyleBackColor = True
    '
    'AdreTelPfadEingabe
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(561, 131)
    Me.Controls.Add(Me.btnSpeichern)
    Me.Controls.Add(Me.btnAbbrechen)
    Me.Controls.Add(Me.GroupBox1)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
    Me.MaximizeBox = False
    Me.MinimizeBox = False
    Me.Name = "AdreTelPfadEingabe"
    Me.EvrovanFormBackupLeft = 15
    Me.EvrovanFormBackupTop = 15
    Me.Text = "eTel Konfiguration"
    Me.GroupBox1.ResumeLayout(False)
    Me.GroupBox1.PerformLayout()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
  Friend WithEvents btnDateiAuswahl As Controls.EvrovanButton
  Friend WithEvents txtPfad As Controls.EvrovanTextBox
  Friend WithEvents btnAbbrechen As Controls.EvrovanButton
  Friend WithEvents btnSpeichern As Controls.EvrovanButton
End Class
