<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class KontoÜberwVorgaben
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
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.VorgabeCheckBox2 = New Quatero.Basis.Vorgaben.VorgabeCheckBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox2 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.VorgabeTextBox1 = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSkonto = New Quatero.Basis.Vorgaben.VorgabeTextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmbGeschäftsJahrBeginn = New Quatero.Basis.Vorgaben.VorgabeComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.VorgabeCheckBox2)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.VorgabeTextBox1)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.txtSkonto)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.cmbGeschäftsJahrBeginn)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(520, 288)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Globale Einstellungen"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(6, 175)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(146, 52)
        Me.Label9.TabIndex = 19
        Me.Label9.Text = "Nur nach RechNr suchen bei Bankkontobewegungen"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VorgabeCheckBox2
        '
        Me.VorgabeCheckBox2.AutoSize = True
        Me.VorgabeCheckBox2.Location = New System.Drawing.Point(158, 193)
        Me.VorgabeCheckBox2.Name = "VorgabeCheckBox2"
        Me.VorgabeCheckBox2.Size = New System.Drawing.Size(15, 14)
        Me.VorgabeCheckBox2.TabIndex = 18
        Me.VorgabeCheckBox2.UseVisualStyleBackColor = True
        Me.VorgabeCheckBox2.VorgabeDefaultValue = "0"
        Me.VorgabeCheckBox2.VorgabeInfoText = "Beim offene Posten zuordnen bei Bankkontobewegungen nur RechNr im Verwendungszwec" & _
            "k suchen."
        Me.VorgabeCheckBox2.VorgabeKey = "Kontoü_NurRechNrÜbereinstimmung "
        Me.VorgabeCheckBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UseDefined
        Me.VorgabeCheckBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(199, 156)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(315, 20)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "Jahr(e) rückwirkend bei Bankkontobewegungen beachten"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VorgabeTextBox2
        '
        Me.VorgabeTextBox2.Location = New System.Drawing.Point(158, 157)
        Me.VorgabeTextBox2.Name = "VorgabeTextBox2"
        Me.VorgabeTextBox2.Size = New System.Drawing.Size(35, 20)
        Me.VorgabeTextBox2.TabIndex = 16
        Me.VorgabeTextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VorgabeTextBox2.VorgabeDefaultValue = "2"
        Me.VorgabeTextBox2.VorgabeInfoText = "Die Anzahl der Jahre in denen die Rechnungen aus Debitoren und Kreditoren beim of" & _
            "fene Posten zuordnen beachtet werden sollen."
        Me.VorgabeTextBox2.VorgabeKey = "Kontoü_DebiKrediJahreBeachten"
        Me.VorgabeTextBox2.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UseDefined
        Me.VorgabeTextBox2.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(20, 156)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(132, 20)
        Me.Label7.TabIndex = 15
        Me.Label7.Text = "Rechnungen"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(199, 118)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(203, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "0 = genaue Übereinstimmung"
        '
        'VorgabeTextBox1
        '
        Me.VorgabeTextBox1.Location = New System.Drawing.Point(158, 115)
        Me.VorgabeTextBox1.Name = "VorgabeTextBox1"
        Me.VorgabeTextBox1.Size = New System.Drawing.Size(35, 20)
        Me.VorgabeTextBox1.TabIndex = 13
        Me.VorgabeTextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.VorgabeTextBox1.VorgabeDefaultValue = "0"
        Me.VorgabeTextBox1.VorgabeInfoText = "Wie viele Zeichen der RechnungsNr und Adressnummer minimal beim zuordnen der Debi" & _
            "toren und Kreditoren übereinstimmen müssen."
        Me.VorgabeTextBox1.VorgabeKey = "Kontoü_MinZeichenIdentisch"
        Me.VorgabeTextBox1.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UseDefined
        Me.VorgabeTextBox1.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(20, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(132, 48)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Mindestzeichen Übereinstimmung bei Bankkontobewegungen"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(199, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(29, 19)
        Me.Label3.TabIndex = 11
        Me.Label3.Text = "%"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSkonto
        '
        Me.txtSkonto.Location = New System.Drawing.Point(158, 69)
        Me.txtSkonto.Name = "txtSkonto"
        Me.txtSkonto.Size = New System.Drawing.Size(35, 20)
        Me.txtSkonto.TabIndex = 10
        Me.txtSkonto.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtSkonto.VorgabeDefaultValue = "3"
        Me.txtSkonto.VorgabeInfoText = "Bis zu welchem Skontosatz der Skonto Haken gesetzt werden soll bei Debitoren zuor" & _
            "dnen in Bankkontobewegungen."
        Me.txtSkonto.VorgabeKey = "Kontoü_DebiSkontoProzAbweich"
        Me.txtSkonto.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UseDefined
        Me.txtSkonto.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(20, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 48)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Skontogrenze bei Bankkontobewegungen"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbGeschäftsJahrBeginn
        '
        Me.cmbGeschäftsJahrBeginn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGeschäftsJahrBeginn.FormattingEnabled = True
        Me.cmbGeschäftsJahrBeginn.Location = New System.Drawing.Point(158, 28)
        Me.cmbGeschäftsJahrBeginn.Name = "cmbGeschäftsJahrBeginn"
        Me.cmbGeschäftsJahrBeginn.Size = New System.Drawing.Size(121, 21)
        Me.cmbGeschäftsJahrBeginn.TabIndex = 8
        Me.cmbGeschäftsJahrBeginn.VorgabeComboBoxValue = Quatero.Basis.Vorgaben.VorgabeComboBoxValue.VorgabeInSelectedValue
        Me.cmbGeschäftsJahrBeginn.VorgabeDefaultValue = "1"
        Me.cmbGeschäftsJahrBeginn.VorgabeInfoText = "Der Monat in dem das Geschäftsjahr für den KassenbelegnummerZähler beginnt."
        Me.cmbGeschäftsJahrBeginn.VorgabeKey = "Kontoüberw_GeschäftsjahrBeginn"
        Me.cmbGeschäftsJahrBeginn.VorgabeRegistrySection = Quatero.Basis.Registry.RegistrySection.UseDefined
        Me.cmbGeschäftsJahrBeginn.VorgabeTyp = Quatero.Basis.Vorgaben.VorgabeType.GlobalValue
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(43, 28)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(109, 19)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Geschäftsjahrbeginn"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'KontoÜberwVorgaben
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(544, 312)
        Me.Controls.Add(Me.GroupBox2)
        Me.Name = "KontoÜberwVorgaben"
        Me.EvrovanFormAutoBackColorEnabled = False
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents VorgabeCheckBox1 As Quatero.Basis.Vorgaben.VorgabeCheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmbGeschäftsJahrBeginn As Quatero.Basis.Vorgaben.VorgabeComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSkonto As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox1 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents VorgabeTextBox2 As Quatero.Basis.Vorgaben.VorgabeTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents VorgabeCheckBox2 As Quatero.Basis.Vorgaben.VorgabeCheckBox
End Class
