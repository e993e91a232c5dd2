<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeToolTipText
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkAktiv = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.btnStandard = New Quatero.Controls.EvrovanButton()
        Me.btnPlatzhalter = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtInfoText = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.chkAktiv)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalter)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtInfoText)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(498, 333)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Globale Einstellungen"
        '
        'chkAktiv
        '
        Me.chkAktiv.AutoSize = True
        Me.chkAktiv.Location = New System.Drawing.Point(56, 26)
        Me.chkAktiv.Name = "chkAktiv"
        Me.chkAktiv.Size = New System.Drawing.Size(15, 14)
        Me.chkAktiv.TabIndex = 29
        Me.chkAktiv.UseVisualStyleBackColor = True
        Me.chkAktiv.VorgabeDefaultValue = "0"
        Me.chkAktiv.VorgabeInfoText = Nothing
        Me.chkAktiv.VorgabeKey = "Tp_IndividToolTipText"
        Me.chkAktiv.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.COMPUTER
        Me.chkAktiv.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(15, 26)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(35, 26)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 22
        Me.EvrovanLabel3.Text = "Aktiv"
        '
        'btnStandard
        '
        Me.btnStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandard.Location = New System.Drawing.Point(383, 100)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(96, 23)
        Me.btnStandard.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandard.EvrovanClickOnEnter = False
        Me.btnStandard.EvrovanImageKey = Nothing
        Me.btnStandard.TabIndex = 21
        Me.btnStandard.Tag = "TptextFelder"
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'btnPlatzhalter
        '
        Me.btnPlatzhalter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalter.Location = New System.Drawing.Point(383, 71)
        Me.btnPlatzhalter.Name = "btnPlatzhalter"
        Me.btnPlatzhalter.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalter.EvrovanClickOnEnter = False
        Me.btnPlatzhalter.EvrovanImageKey = Nothing
        Me.btnPlatzhalter.TabIndex = 18
        Me.btnPlatzhalter.Tag = "TptextFelder"
        Me.btnPlatzhalter.Text = "Platzhalter..."
        Me.btnPlatzhalter.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(15, 56)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(123, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Tag = "TptextFelder"
        Me.EvrovanLabel1.Text = "Termin Tooltip Text"
        '
        'txtInfoText
        '
        Me.txtInfoText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtInfoText.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfoText.Location = New System.Drawing.Point(18, 72)
        Me.txtInfoText.MaxLength = 1000
        Me.txtInfoText.Multiline = True
        Me.txtInfoText.Name = "txtInfoText"
        Me.txtInfoText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInfoText.Size = New System.Drawing.Size(359, 241)
        Me.txtInfoText.EvrovanDataBoundProzentBox = False
        Me.txtInfoText.EvrovanFormatEnabled = False
        Me.txtInfoText.EvrovanFormatString = "#,##0.00"
        Me.txtInfoText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtInfoText.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtInfoText.EvrovanOnFocusTextSelected = False
        Me.txtInfoText.EvrovanProzentAusgabeAktivieren = False
        Me.txtInfoText.EvrovanProzentText = "0,00000"
        Me.txtInfoText.EvrovanWinContextMenuEnabled = True
        Me.txtInfoText.TabIndex = 0
        Me.txtInfoText.Tag = "TptextFelder"
        Me.txtInfoText.WordWrap = False
        '
        'tpVorgabeToolTipText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(521, 357)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeToolTipText"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Termin Tool Tip"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtInfoText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalter As Quatero.Controls.EvrovanButton
    Friend WithEvents btnStandard As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents chkAktiv As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
