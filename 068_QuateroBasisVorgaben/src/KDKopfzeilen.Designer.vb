<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KDKopfzeilen
    Inherits VorgabeForm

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
        Me.VorgabeRadGroup1 = New Quatero.Basis.Vorgaben.VorgabeRadGroup()
        Me.txtFuß = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtKopf2 = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtKopf1 = New Quatero.Basis.Vorgaben.VorgabeStandardTextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox1 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.VorgabeRadGroup1.SuspendLayout()
        Me.SuspendLayout()
        '
        'VorgabeRadGroup1
        '
        Me.VorgabeRadGroup1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeRadGroup1.Controls.Add(Me.txtFuß)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label3)
        Me.VorgabeRadGroup1.Controls.Add(Me.txtKopf2)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label2)
        Me.VorgabeRadGroup1.Controls.Add(Me.txtKopf1)
        Me.VorgabeRadGroup1.Controls.Add(Me.Label1)
        Me.VorgabeRadGroup1.Location = New System.Drawing.Point(12, 12)
        Me.VorgabeRadGroup1.Name = "VorgabeRadGroup1"
        Me.VorgabeRadGroup1.Size = New System.Drawing.Size(596, 339)
        Me.VorgabeRadGroup1.TabIndex = 0
        Me.VorgabeRadGroup1.TabStop = False
        Me.VorgabeRadGroup1.Text = "Kopf- und Fußzeilen auf Arbeitsaufträgen"
        Me.VorgabeRadGroup1.VorgabeDefaultValue = Nothing
        Me.VorgabeRadGroup1.VorgabeInfoText = Nothing
        Me.VorgabeRadGroup1.VorgabeKey = Nothing
        Me.VorgabeRadGroup1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeRadGroup1.VorgabeSelectedValue = -1
        Me.VorgabeRadGroup1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'txtFuß
        '
        Me.txtFuß.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFuß.Location = New System.Drawing.Point(9, 250)
        Me.txtFuß.Multiline = True
        Me.txtFuß.Name = "txtFuß"
        Me.txtFuß.Size = New System.Drawing.Size(569, 65)
        Me.txtFuß.EvrovanDataBoundProzentBox = False
        Me.txtFuß.EvrovanFormatEnabled = False
        Me.txtFuß.EvrovanFormatString = "#,##0.00"
        Me.txtFuß.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtFuß.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtFuß.EvrovanProzentAusgabeAktivieren = False
        Me.txtFuß.EvrovanProzentText = "0,00000"
        Me.txtFuß.TabIndex = 6
        Me.txtFuß.VorgabeDefaultValue = Nothing
        Me.txtFuß.VorgabeInfoText = Nothing
        Me.txtFuß.VorgabeKey = "KDBericht_Fuss"
        Me.txtFuß.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.txtFuß.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(6, 234)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(25, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "&Fuß"
        '
        'txtKopf2
        '
        Me.txtKopf2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKopf2.Location = New System.Drawing.Point(9, 155)
        Me.txtKopf2.Multiline = True
        Me.txtKopf2.Name = "txtKopf2"
        Me.txtKopf2.Size = New System.Drawing.Size(569, 65)
        Me.txtKopf2.EvrovanDataBoundProzentBox = False
        Me.txtKopf2.EvrovanFormatEnabled = False
        Me.txtKopf2.EvrovanFormatString = "#,##0.00"
        Me.txtKopf2.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKopf2.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKopf2.EvrovanProzentAusgabeAktivieren = False
        Me.txtKopf2.EvrovanProzentText = "0,00000"
        Me.txtKopf2.TabIndex = 4
        Me.txtKopf2.VorgabeDefaultValue = Nothing
        Me.txtKopf2.VorgabeInfoText = Nothing
        Me.txtKopf2.VorgabeKey = "KDBericht_KopfKlein"
        Me.txtKopf2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.txtKopf2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 139)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Kopf &2"
        '
        'txtKopf1
        '
        Me.txtKopf1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKopf1.Location = New System.Drawing.Point(9, 62)
        Me.txtKopf1.Multiline = True
        Me.txtKopf1.Name = "txtKopf1"
        Me.txtKopf1.Size = New System.Drawing.Size(569, 65)
        Me.txtKopf1.EvrovanDataBoundProzentBox = False
        Me.txtKopf1.EvrovanFormatEnabled = False
        Me.txtKopf1.EvrovanFormatString = "#,##0.00"
        Me.txtKopf1.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.txtKopf1.EvrovanOnFocusCursorOnTextEnd = False
        Me.txtKopf1.EvrovanProzentAusgabeAktivieren = False
        Me.txtKopf1.EvrovanProzentText = "0,00000"
        Me.txtKopf1.TabIndex = 2
        Me.txtKopf1.VorgabeDefaultValue = Nothing
        Me.txtKopf1.VorgabeInfoText = Nothing
        Me.txtKopf1.VorgabeKey = "KDBericht_KopfGross"
        Me.txtKopf1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.txtKopf1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Kopf &1"
        '
        'VorgabeCheckBox1
        '
        Me.VorgabeCheckBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.VorgabeCheckBox1.AutoSize = True
        Me.VorgabeCheckBox1.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.VorgabeCheckBox1.Location = New System.Drawing.Point(107, 368)
        Me.VorgabeCheckBox1.Name = "VorgabeCheckBox1"
        Me.VorgabeCheckBox1.Size = New System.Drawing.Size(295, 17)
        Me.VorgabeCheckBox1.TabIndex = 1
        Me.VorgabeCheckBox1.Text = "'Durchzuführende Arbeiten' in Arbeitsauftrag übernehmen"
        Me.VorgabeCheckBox1.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox1.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox1.VorgabeInfoText = Nothing
        Me.VorgabeCheckBox1.VorgabeKey = "KDBemerkungInArbeitsauftragÜbernehmen"
        Me.VorgabeCheckBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.HKLM
        Me.VorgabeCheckBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'KDKopfzeilen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(620, 404)
        Me.Controls.Add(Me.VorgabeCheckBox1)
        Me.Controls.Add(Me.VorgabeRadGroup1)
        Me.Name = "KDKopfzeilen"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.VorgabeRadGroup1.ResumeLayout(False)
        Me.VorgabeRadGroup1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VorgabeRadGroup1 As Quatero.Basis.Vorgaben.VorgabeRadGroup
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtFuß As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtKopf2 As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtKopf1 As Quatero.Basis.Vorgaben.VorgabeStandardTextBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
