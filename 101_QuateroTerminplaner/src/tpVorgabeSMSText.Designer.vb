<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeSMSText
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
        Me.btnStandard = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.btnPlatzhalter = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.txtSMSText = New Quatero.Controls.EvrovanTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalter)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtSMSText)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(487, 297)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "SMS Textaufbau"
        '
        'btnStandard
        '
        Me.btnStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandard.Location = New System.Drawing.Point(375, 80)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(96, 23)
        Me.btnStandard.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandard.EvrovanClickOnEnter = False
        Me.btnStandard.EvrovanImageKey = Nothing
        Me.btnStandard.TabIndex = 21
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(40, 269)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(120, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 20
        Me.EvrovanLabel3.Text = "Eine SMS 160 Zeichen."
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(15, 254)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(171, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 19
        Me.EvrovanLabel2.Text = "Info: Termintext max 600 Zeichen. "
        '
        'btnPlatzhalter
        '
        Me.btnPlatzhalter.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalter.Location = New System.Drawing.Point(375, 51)
        Me.btnPlatzhalter.Name = "btnPlatzhalter"
        Me.btnPlatzhalter.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalter.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalter.EvrovanClickOnEnter = False
        Me.btnPlatzhalter.EvrovanImageKey = Nothing
        Me.btnPlatzhalter.TabIndex = 18
        Me.btnPlatzhalter.Text = "Platzhalter..."
        Me.btnPlatzhalter.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(15, 33)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Termintext"
        '
        'txtSMSText
        '
        Me.txtSMSText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSMSText.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSMSText.Location = New System.Drawing.Point(18, 51)
        Me.txtSMSText.MaxLength = 600
        Me.txtSMSText.Multiline = True
        Me.txtSMSText.Name = "txtSMSText"
        Me.txtSMSText.Size = New System.Drawing.Size(348, 198)
        Me.txtSMSText.EvrovanDataBoundProzentBox = False
        Me.txtSMSText.EvrovanFormatEnabled = False
        Me.txtSMSText.EvrovanFormatString = "#,##0.00"
        Me.txtSMSText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtSMSText.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtSMSText.EvrovanProzentAusgabeAktivieren = False
        Me.txtSMSText.EvrovanProzentText = "0,00000"
        Me.txtSMSText.TabIndex = 0
        '
        'tpVorgabeSMSText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(510, 321)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeSMSText"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSMSText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalter As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnStandard As Quatero.Controls.EvrovanButton
End Class
