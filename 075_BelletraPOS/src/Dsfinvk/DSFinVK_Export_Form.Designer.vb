Namespace Dsfinvk
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DSFinVK_Export_Form
    Inherits System.Windows.Forms.Form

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
        Me.dtpVon = New System.Windows.Forms.DateTimePicker()
        Me.dtpBis = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.grpKasseExport = New System.Windows.Forms.GroupBox()
        Me.lblBisKasse = New System.Windows.Forms.Label()
        Me.lblVonKasse = New System.Windows.Forms.Label()
        Me.cmbBisKasse = New System.Windows.Forms.ComboBox()
        Me.cmbVonKasse = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.cmdChosePath = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.check_ExportKassendaten = New System.Windows.Forms.CheckBox()
        Me.check_ExportRechnungsdaten = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.grpKasseExport.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'dtpVon
        '
        Me.dtpVon.Location = New System.Drawing.Point(93, 21)
        Me.dtpVon.Name = "dtpVon"
        Me.dtpVon.Size = New System.Drawing.Size(200, 20)
        Me.dtpVon.TabIndex = 0
        '
        'dtpBis
        '
        Me.dtpBis.Location = New System.Drawing.Point(93, 47)
        Me.dtpBis.Name = "dtpBis"
        Me.dtpBis.Size = New System.Drawing.Size(200, 20)
        Me.dtpBis.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(262, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bitte wählen sie welcher Bereich exportiert werden soll"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(113, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Von............................."
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 53)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Bis............................."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dtpVon)
        Me.GroupBox1.Controls.Add(Me.dtpBis)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 91)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(447, 84)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Datum"
        '
        'grpKasseExport
        '
        Me.grpKasseExport.Controls.Add(Me.lblBisKasse)
        Me.grpKasseExport.Controls.Add(Me.lblVonKasse)
        Me.grpKasseExport.Controls.Add(Me.cmbBisKasse)
        Me.grpKasseExport.Controls.Add(Me.cmbVonKasse)
        Me.grpKasseExport.Controls.Add(Me.Label4)
        Me.grpKasseExport.Controls.Add(Me.Label5)
        Me.grpKasseExport.Location = New System.Drawing.Point(15, 181)
        Me.grpKasseExport.Name = "grpKasseExport"
        Me.grpKasseExport.Size = New System.Drawing.Size(447, 84)
        Me.grpKasseExport.TabIndex = 6
        Me.grpKasseExport.TabStop = False
        Me.grpKasseExport.Text = "Kasse"
        '
        'lblBisKasse
        '
        Me.lblBisKasse.Location = New System.Drawing.Point(254, 50)
        Me.lblBisKasse.Name = "lblBisKasse"
        Me.lblBisKasse.Size = New System.Drawing.Size(39, 21)
        Me.lblBisKasse.TabIndex = 8
        Me.lblBisKasse.Text = "Label6"
        Me.lblBisKasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblVonKasse
        '
        Me.lblVonKasse.Location = New System.Drawing.Point(254, 19)
        Me.lblVonKasse.Name = "lblVonKasse"
        Me.lblVonKasse.Size = New System.Drawing.Size(39, 21)
        Me.lblVonKasse.TabIndex = 7
        Me.lblVonKasse.Text = "Label6"
        Me.lblVonKasse.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cmbBisKasse
        '
        Me.cmbBisKasse.FormattingEnabled = True
        Me.cmbBisKasse.Location = New System.Drawing.Point(93, 50)
        Me.cmbBisKasse.Name = "cmbBisKasse"
        Me.cmbBisKasse.Size = New System.Drawing.Size(155, 21)
        Me.cmbBisKasse.TabIndex = 6
        '
        'cmbVonKasse
        '
        Me.cmbVonKasse.FormattingEnabled = True
        Me.cmbVonKasse.Location = New System.Drawing.Point(93, 19)
        Me.cmbVonKasse.Name = "cmbVonKasse"
        Me.cmbVonKasse.Size = New System.Drawing.Size(155, 21)
        Me.cmbVonKasse.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 49)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(108, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Bis............................."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(16, 23)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 3
        Me.Label5.Text = "Von............................."
        '
        'Button1
        '
        Me.Button1.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(15, 352)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(447, 23)
        Me.Button1.TabIndex = 7
        Me.Button1.Text = "Export Starten"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cmdChosePath)
        Me.GroupBox3.Controls.Add(Me.txtPath)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 35)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(447, 50)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ausgabe"
        '
        'cmdChosePath
        '
        Me.cmdChosePath.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.cmdChosePath.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(190, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(253, Byte), Integer))
        Me.cmdChosePath.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cmdChosePath.Location = New System.Drawing.Point(412, 19)
        Me.cmdChosePath.Name = "cmdChosePath"
        Me.cmdChosePath.Size = New System.Drawing.Size(29, 22)
        Me.cmdChosePath.TabIndex = 5
        Me.cmdChosePath.Text = "..."
        Me.cmdChosePath.UseVisualStyleBackColor = True
        '
        'txtPath
        '
        Me.txtPath.Enabled = False
        Me.txtPath.Location = New System.Drawing.Point(93, 20)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(313, 20)
        Me.txtPath.TabIndex = 4
        Me.txtPath.Text = "C:\TEMP\DSFinV-K\"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(16, 24)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(116, 13)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "Pfad............................."
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.check_ExportKassendaten)
        Me.GroupBox4.Controls.Add(Me.check_ExportRechnungsdaten)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 271)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(447, 75)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Export Optionen"
        '
        'check_ExportKassendaten
        '
        Me.check_ExportKassendaten.AutoSize = True
        Me.check_ExportKassendaten.Checked = True
        Me.check_ExportKassendaten.CheckState = System.Windows.Forms.CheckState.Checked
        Me.check_ExportKassendaten.Location = New System.Drawing.Point(19, 26)
        Me.check_ExportKassendaten.Name = "check_ExportKassendaten"
        Me.check_ExportKassendaten.Size = New System.Drawing.Size(143, 17)
        Me.check_ExportKassendaten.TabIndex = 1
        Me.check_ExportKassendaten.Text = "Kassendaten exportieren"
        Me.check_ExportKassendaten.UseVisualStyleBackColor = True
        '
        'check_ExportRechnungsdaten
        '
        Me.check_ExportRechnungsdaten.AutoSize = True
        Me.check_ExportRechnungsdaten.Location = New System.Drawing.Point(19, 49)
        Me.check_ExportRechnungsdaten.Name = "check_ExportRechnungsdaten"
        Me.check_ExportRechnungsdaten.Size = New System.Drawing.Size(163, 17)
        Me.check_ExportRechnungsdaten.TabIndex = 0
        Me.check_ExportRechnungsdaten.Text = "Rechnungsdaten exportieren"
        Me.check_ExportRechnungsdaten.UseVisualStyleBackColor = True
        '
        'DSFinVK_Export_Form
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(474, 388)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.grpKasseExport)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "DSFinVK_Export_Form"
        Me.Text = "DSFinV-K Export"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.grpKasseExport.ResumeLayout(False)
        Me.grpKasseExport.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dtpVon As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpBis As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpKasseExport As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmbBisKasse As System.Windows.Forms.ComboBox
    Friend WithEvents cmbVonKasse As System.Windows.Forms.ComboBox
    Friend WithEvents lblBisKasse As System.Windows.Forms.Label
    Friend WithEvents lblVonKasse As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtPath As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmdChosePath As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents check_ExportRechnungsdaten As System.Windows.Forms.CheckBox
    Friend WithEvents check_ExportKassendaten As System.Windows.Forms.CheckBox
End Class
End Namespace
