<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDVorgabeAnlagenNeueSpalte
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
        Me.txtLänge = New Quatero.Controls.EvrovanTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbTyp = New Quatero.Controls.EvrovanComboBox()
        Me.txtÜberschrift = New Quatero.Controls.EvrovanTextBox()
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
        Me.GroupBox1.Controls.Add(Me.txtLänge)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.cmbTyp)
        Me.GroupBox1.Controls.Add(Me.txtÜberschrift)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 13)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(288, 122)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Spalte"
        '
        'txtLänge
        '
        Me.txtLänge.Location = New System.Drawing.Point(82, 78)
        Me.txtLänge.MaxLength = 4
        Me.txtLänge.Name = "txtLänge"
        Me.txtLänge.Size = New System.Drawing.Size(67, 20)
        Me.txtLänge.EvrovanDataBoundProzentBox = False
        Me.txtLänge.EvrovanFormatEnabled = False
        Me.txtLänge.EvrovanFormatString = "#,##0.00"
        Me.txtLänge.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtLänge.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtLänge.EvrovanOnFocusTextSelected = False
        Me.txtLänge.EvrovanProzentAusgabeAktivieren = False
        Me.txtLänge.EvrovanProzentText = "0,00000"
        Me.txtLänge.EvrovanWinContextMenuEnabled = True
        Me.txtLänge.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 81)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(68, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "Länge"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(6, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(68, 23)
        Me.Label2.TabIndex = 7
        Me.Label2.Text = "Typ"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'cmbTyp
        '
        Me.cmbTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTyp.FormattingEnabled = True
        Me.cmbTyp.Location = New System.Drawing.Point(80, 51)
        Me.cmbTyp.Name = "cmbTyp"
        Me.cmbTyp.Size = New System.Drawing.Size(190, 21)
        Me.cmbTyp.TabIndex = 6
        '
        'txtÜberschrift
        '
        Me.txtÜberschrift.Location = New System.Drawing.Point(80, 25)
        Me.txtÜberschrift.Name = "txtÜberschrift"
        Me.txtÜberschrift.Size = New System.Drawing.Size(190, 20)
        Me.txtÜberschrift.EvrovanDataBoundProzentBox = False
        Me.txtÜberschrift.EvrovanFormatEnabled = False
        Me.txtÜberschrift.EvrovanFormatString = "#,##0.00"
        Me.txtÜberschrift.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtÜberschrift.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtÜberschrift.EvrovanOnFocusTextSelected = False
        Me.txtÜberschrift.EvrovanProzentAusgabeAktivieren = False
        Me.txtÜberschrift.EvrovanProzentText = "0,00000"
        Me.txtÜberschrift.EvrovanWinContextMenuEnabled = True
        Me.txtÜberschrift.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(6, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(68, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Überschrift"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnAnlegen
        '
        Me.btnAnlegen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnlegen.Location = New System.Drawing.Point(95, 144)
        Me.btnAnlegen.Name = "btnAnlegen"
        Me.btnAnlegen.Size = New System.Drawing.Size(100, 23)
        Me.btnAnlegen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAnlegen.EvrovanClickOnEnter = True
        Me.btnAnlegen.EvrovanImageKey = Nothing
        Me.btnAnlegen.TabIndex = 28
        Me.btnAnlegen.Text = "Anlegen"
        Me.btnAnlegen.UseVisualStyleBackColor = True
        '
        'btnAbbrechen
        '
        Me.btnAbbrechen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbbrechen.Location = New System.Drawing.Point(201, 144)
        Me.btnAbbrechen.Name = "btnAbbrechen"
        Me.btnAbbrechen.Size = New System.Drawing.Size(100, 23)
        Me.btnAbbrechen.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnAbbrechen.EvrovanClickOnEnter = True
        Me.btnAbbrechen.EvrovanImageKey = Nothing
        Me.btnAbbrechen.TabIndex = 29
        Me.btnAbbrechen.Text = "Abbrechen"
        Me.btnAbbrechen.UseVisualStyleBackColor = True
        '
        'KDVorgabeAnlagenNeueSpalte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(313, 179)
        Me.Controls.Add(Me.btnAbbrechen)
        Me.Controls.Add(Me.btnAnlegen)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "KDVorgabeAnlagenNeueSpalte"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Neue Spalte anlegen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnAnlegen As Quatero.Controls.EvrovanButton
    Friend WithEvents btnAbbrechen As Quatero.Controls.EvrovanButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtÜberschrift As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmbTyp As Quatero.Controls.EvrovanComboBox
    Friend WithEvents txtLänge As Quatero.Controls.EvrovanTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
End Class
