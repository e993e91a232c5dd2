<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tpVorgabeOutlookText
    Inherits Quatero.Basis.Vorgaben.VorgabeForm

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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.btnPlatzhalterBetreff = New Quatero.Controls.EvrovanButton
        Me.btnPlatzhalterOrt = New Quatero.Controls.EvrovanButton
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel
        Me.txtBetreff = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.txtOrt = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox
        Me.btnStandard = New Quatero.Controls.EvrovanButton
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel
        Me.btnPlatzhalterTermintext = New Quatero.Controls.EvrovanButton
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel
        Me.txtOutlookText = New Quatero.Controls.EvrovanTextBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterBetreff)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterOrt)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel4)
        Me.GroupBox1.Controls.Add(Me.txtBetreff)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel3)
        Me.GroupBox1.Controls.Add(Me.txtOrt)
        Me.GroupBox1.Controls.Add(Me.btnStandard)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.GroupBox1.Controls.Add(Me.btnPlatzhalterTermintext)
        Me.GroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.GroupBox1.Controls.Add(Me.txtOutlookText)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(527, 341)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Outlooktermin Textaufbau"
        '
        'btnPlatzhalterBetreff
        '
        Me.btnPlatzhalterBetreff.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterBetreff.Location = New System.Drawing.Point(412, 17)
        Me.btnPlatzhalterBetreff.Name = "btnPlatzhalterBetreff"
        Me.btnPlatzhalterBetreff.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterBetreff.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterBetreff.EvrovanClickOnEnter = False
        Me.btnPlatzhalterBetreff.EvrovanImageKey = Nothing
        Me.btnPlatzhalterBetreff.TabIndex = 27
        Me.btnPlatzhalterBetreff.Text = "Platzhalter..."
        Me.btnPlatzhalterBetreff.UseVisualStyleBackColor = True
        '
        'btnPlatzhalterOrt
        '
        Me.btnPlatzhalterOrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterOrt.Location = New System.Drawing.Point(412, 43)
        Me.btnPlatzhalterOrt.Name = "btnPlatzhalterOrt"
        Me.btnPlatzhalterOrt.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterOrt.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterOrt.EvrovanClickOnEnter = False
        Me.btnPlatzhalterOrt.EvrovanImageKey = Nothing
        Me.btnPlatzhalterOrt.TabIndex = 26
        Me.btnPlatzhalterOrt.Text = "Platzhalter..."
        Me.btnPlatzhalterOrt.UseVisualStyleBackColor = True
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.Location = New System.Drawing.Point(15, 22)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 25
        Me.EvrovanLabel4.Text = "Betreff"
        Me.EvrovanLabel4.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtBetreff
        '
        Me.txtBetreff.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBetreff.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtBetreff.Location = New System.Drawing.Point(74, 19)
        Me.txtBetreff.Name = "txtBetreff"
        Me.txtBetreff.Size = New System.Drawing.Size(332, 21)
        Me.txtBetreff.EvrovanDataBoundProzentBox = False
        Me.txtBetreff.EvrovanFormatEnabled = False
        Me.txtBetreff.EvrovanFormatString = "#,##0.00"
        Me.txtBetreff.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtBetreff.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtBetreff.EvrovanProzentAusgabeAktivieren = False
        Me.txtBetreff.EvrovanProzentText = "0,00000"
        Me.txtBetreff.TabIndex = 24
        Me.txtBetreff.VorgabeDefaultValue = ""
        Me.txtBetreff.VorgabeInfoText = Nothing
        Me.txtBetreff.VorgabeKey = "tpOutlookText_Betreff"
        Me.txtBetreff.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.RegisterMashine
        Me.txtBetreff.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.Location = New System.Drawing.Point(15, 48)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 23
        Me.EvrovanLabel3.Text = "Ort"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrt.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrt.Location = New System.Drawing.Point(74, 45)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(332, 21)
        Me.txtOrt.EvrovanDataBoundProzentBox = False
        Me.txtOrt.EvrovanFormatEnabled = False
        Me.txtOrt.EvrovanFormatString = "#,##0.00"
        Me.txtOrt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtOrt.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOrt.EvrovanProzentAusgabeAktivieren = False
        Me.txtOrt.EvrovanProzentText = "0,00000"
        Me.txtOrt.TabIndex = 22
        Me.txtOrt.VorgabeDefaultValue = ""
        Me.txtOrt.VorgabeInfoText = Nothing
        Me.txtOrt.VorgabeKey = "tpOutlookText_Ort"
        Me.txtOrt.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.RegisterMashine
        Me.txtOrt.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'btnStandard
        '
        Me.btnStandard.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnStandard.Location = New System.Drawing.Point(412, 273)
        Me.btnStandard.Name = "btnStandard"
        Me.btnStandard.Size = New System.Drawing.Size(96, 23)
        Me.btnStandard.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnStandard.EvrovanClickOnEnter = False
        Me.btnStandard.EvrovanImageKey = Nothing
        Me.btnStandard.TabIndex = 21
        Me.btnStandard.Text = "Standard"
        Me.btnStandard.UseVisualStyleBackColor = True
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(71, 304)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(171, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 19
        Me.EvrovanLabel2.Text = "Info: Termintext max 600 Zeichen. "
        '
        'btnPlatzhalterTermintext
        '
        Me.btnPlatzhalterTermintext.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPlatzhalterTermintext.Location = New System.Drawing.Point(412, 71)
        Me.btnPlatzhalterTermintext.Name = "btnPlatzhalterTermintext"
        Me.btnPlatzhalterTermintext.Size = New System.Drawing.Size(96, 23)
        Me.btnPlatzhalterTermintext.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.Standard
        Me.btnPlatzhalterTermintext.EvrovanClickOnEnter = False
        Me.btnPlatzhalterTermintext.EvrovanImageKey = Nothing
        Me.btnPlatzhalterTermintext.TabIndex = 18
        Me.btnPlatzhalterTermintext.Text = "Platzhalter..."
        Me.btnPlatzhalterTermintext.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.Location = New System.Drawing.Point(6, 71)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(65, 23)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Termintext"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'txtOutlookText
        '
        Me.txtOutlookText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOutlookText.Font = New System.Drawing.Font("Courier New", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutlookText.Location = New System.Drawing.Point(74, 71)
        Me.txtOutlookText.MaxLength = 600
        Me.txtOutlookText.Multiline = True
        Me.txtOutlookText.Name = "txtOutlookText"
        Me.txtOutlookText.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutlookText.Size = New System.Drawing.Size(332, 225)
        Me.txtOutlookText.EvrovanDataBoundProzentBox = False
        Me.txtOutlookText.EvrovanFormatEnabled = False
        Me.txtOutlookText.EvrovanFormatString = "#,##0.00"
        Me.txtOutlookText.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.StringValue
        Me.txtOutlookText.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtOutlookText.EvrovanProzentAusgabeAktivieren = False
        Me.txtOutlookText.EvrovanProzentText = "0,00000"
        Me.txtOutlookText.TabIndex = 0
        '
        'tpVorgabeOutlookText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(550, 365)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "tpVorgabeOutlookText"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "tpVorgabe"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtOutlookText As Quatero.Controls.EvrovanTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterTermintext As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnStandard As Quatero.Controls.EvrovanButton
    Friend WithEvents txtOrt As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents txtBetreff As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents btnPlatzhalterBetreff As Quatero.Controls.EvrovanButton
    Friend WithEvents btnPlatzhalterOrt As Quatero.Controls.EvrovanButton
End Class
