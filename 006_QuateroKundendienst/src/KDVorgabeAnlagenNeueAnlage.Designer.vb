<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeAnlagenNeueAnlage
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtNummer = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBezeichnung = New Quatero.Controls.EvrovanTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAnlegen = New Quatero.Controls.EvrovanButton()
        Me.btnAbbrechen = New Quatero.Controls.EvrovanButton()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.txtNummer)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.txtBezeichnung)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(307, 94)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Anlage"
        '
        'txtNummer
        '
        Me.txtNummer.Location = New System.Drawing.Point(101, 51)
        Me.txtNummer.Name = "txtNummer"
        Me.txtNummer.Size = New System.Drawing.Size(57, 20)
        Me.txtNummer.EvrovanDataBoundProzentBox = False
        Me.txtNummer.EvrovanFormatEnabled = False
        Me.txtNummer.EvrovanFormatString = "#,##0.00"
        Me.txtNummer.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtNummer.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtNummer.EvrovanProzentAusgabeAktivieren = False
        Me.txtNummer.EvrovanProzentText = "0,00000"
        Me.txtNummer.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(27, 54)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Nummer"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Location = New System.Drawing.Point(101, 25)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(190, 20)
        Me.txtBezeichnung.EvrovanDataBoundProzentBox = False
        Me.txtBezeichnung.EvrovanFormatEnabled = False
        Me.txtBezeichnung.EvrovanFormatString = "#,##0.00"
        Me.txtBezeichnung.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBezeichnung.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBezeichnung.EvrovanProzentAusgabeAktivieren = False
        Me.txtBezeichnung.EvrovanProzentText = "0,00000"
        Me.txtBezeichnung.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(89, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Bezeichnung"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.Location = New System.Drawing.Point(114, 116)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(100, 23)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnlegen.EvrovanClickOnEnter = True
        Me.btnAnlegen.EvrovanImageKey = Nothing
        Me.btnAnlegen.TabIndex = 3
        Me.btnAnlegen.Text = "Anlegen"
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(220, 116)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(100, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = True
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 4
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'KDVorgabeAnlagenNeueAnlage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(332, 151)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnAnlegen)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KDVorgabeAnlagenNeueAnlage"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Neue Anlage anlegen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBezeichnung As Quatero.Controls.EvrovanTextBox
    Friend WithEvents txtNummer As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
