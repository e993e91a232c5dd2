<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmMailPDFArchivierung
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
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.PDFDateinameKopie = New quatero.Druckengine.FileSelectionMitPlatzhalterTextBox()
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel()
        Me.blnZUGFeRDEnabled = New System.Windows.Forms.CheckBox()
        Me.PDFDateiname = New quatero.Druckengine.FileSelectionMitPlatzhalterTextBox()
        Me.ArtWeiterVerarbeitung = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanGroupBox2 = New Quatero.Controls.EvrovanGroupBox()
        Me.MailBetreff = New quatero.Druckengine.evrovanPlatzhalterRTFTextBox()
        Me.MailText = New quatero.Druckengine.evrovanPlatzhalterRTFTextBox()
        Me.EvrovanLabel4 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.LabelF4 = New System.Windows.Forms.Label()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.EvrovanGroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.PDFDateinameKopie)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel5)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnZUGFeRDEnabled)
        Me.EvrovanGroupBox1.Controls.Add(Me.PDFDateiname)
        Me.EvrovanGroupBox1.Controls.Add(Me.ArtWeiterVerarbeitung)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel2)
        Me.EvrovanGroupBox1.Controls.Add(Me.EvrovanLabel1)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(18, 18)
        Me.EvrovanGroupBox1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(746, 191)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 1
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "PDF Archivierung / eMail Versand"
        '
        'PDFDateinameKopie
        '
        Me.PDFDateinameKopie.DatenProvider = Nothing
        Me.PDFDateinameKopie.FileFilters = Nothing
        Me.PDFDateinameKopie.FileSelectTitel = Nothing
        Me.PDFDateinameKopie.IntellisenseBox = Nothing
        Me.PDFDateinameKopie.Location = New System.Drawing.Point(189, 118)
        Me.PDFDateinameKopie.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.PDFDateinameKopie.Name = "PDFDateinameKopie"
        Me.PDFDateinameKopie.SelectedFiles = Nothing
        Me.PDFDateinameKopie.Size = New System.Drawing.Size(534, 29)
        Me.PDFDateinameKopie.evrovanDatenPfad = ""
        Me.PDFDateinameKopie.TabIndex = 2
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(33, 121)
        Me.EvrovanLabel5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(140, 20)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 7
        Me.EvrovanLabel5.Text = "Dateiname - Kopie"
        '
        'blnZUGFeRDEnabled
        '
        Me.blnZUGFeRDEnabled.AutoSize = True
        Me.blnZUGFeRDEnabled.Location = New System.Drawing.Point(34, 160)
        Me.blnZUGFeRDEnabled.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.blnZUGFeRDEnabled.Name = "blnZUGFeRDEnabled"
        Me.blnZUGFeRDEnabled.Size = New System.Drawing.Size(232, 24)
        Me.blnZUGFeRDEnabled.TabIndex = 6
        Me.blnZUGFeRDEnabled.Text = "ZUGFeRD Daten erzeugen"
        Me.blnZUGFeRDEnabled.UseVisualStyleBackColor = True
        '
        'PDFDateiname
        '
        Me.PDFDateiname.DatenProvider = Nothing
        Me.PDFDateiname.FileFilters = Nothing
        Me.PDFDateiname.FileSelectTitel = Nothing
        Me.PDFDateiname.IntellisenseBox = Nothing
        Me.PDFDateiname.Location = New System.Drawing.Point(192, 42)
        Me.PDFDateiname.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.PDFDateiname.Name = "PDFDateiname"
        Me.PDFDateiname.SelectedFiles = Nothing
        Me.PDFDateiname.Size = New System.Drawing.Size(534, 29)
        Me.PDFDateiname.evrovanDatenPfad = ""
        Me.PDFDateiname.TabIndex = 0
        '
        'ArtWeiterVerarbeitung
        '
        Me.ArtWeiterVerarbeitung.FormattingEnabled = True
        Me.ArtWeiterVerarbeitung.Items.AddRange(New Object() {"Nein", "automatische PDF Archivierung", "PDF Archivierung mit Nachfrage"})
        Me.ArtWeiterVerarbeitung.Location = New System.Drawing.Point(189, 80)
        Me.ArtWeiterVerarbeitung.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.ArtWeiterVerarbeitung.Name = "ArtWeiterVerarbeitung"
        Me.ArtWeiterVerarbeitung.Size = New System.Drawing.Size(536, 28)
        Me.ArtWeiterVerarbeitung.TabIndex = 1
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(34, 85)
        Me.EvrovanLabel2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(143, 20)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "Weiterverarbeitung"
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(34, 43)
        Me.EvrovanLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(87, 20)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Dateiname"
        '
        'EvrovanGroupBox2
        '
        Me.EvrovanGroupBox2.Controls.Add(Me.MailBetreff)
        Me.EvrovanGroupBox2.Controls.Add(Me.MailText)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel4)
        Me.EvrovanGroupBox2.Controls.Add(Me.EvrovanLabel3)
        Me.EvrovanGroupBox2.Location = New System.Drawing.Point(18, 236)
        Me.EvrovanGroupBox2.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EvrovanGroupBox2.Name = "EvrovanGroupBox2"
        Me.EvrovanGroupBox2.Padding = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.EvrovanGroupBox2.Size = New System.Drawing.Size(746, 323)
        Me.EvrovanGroupBox2.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox2.TabIndex = 2
        Me.EvrovanGroupBox2.TabStop = False
        Me.EvrovanGroupBox2.Text = "Mail Textvorgaben"
        '
        'MailBetreff
        '
        Me.MailBetreff.ASCIIMode = True
        Me.MailBetreff.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MailBetreff.DateinamenErzeugung = False
        Me.MailBetreff.DatenProvider = Nothing
        Me.MailBetreff.IntellisenseBox = Nothing
        Me.MailBetreff.Location = New System.Drawing.Point(190, 25)
        Me.MailBetreff.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MailBetreff.Multiline = False
        Me.MailBetreff.Name = "MailBetreff"
        Me.MailBetreff.ShowIntellisenseBoxOnKeyPress = False
        Me.MailBetreff.Size = New System.Drawing.Size(537, 40)
        Me.MailBetreff.TabIndex = 0
        Me.MailBetreff.Text = ""
        Me.MailBetreff.Variablen = Nothing
        '
        'MailText
        '
        Me.MailText.ASCIIMode = True
        Me.MailText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MailText.DateinamenErzeugung = False
        Me.MailText.DatenProvider = Nothing
        Me.MailText.DetectUrls = False
        Me.MailText.EnableAutoDragDrop = True
        Me.MailText.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MailText.HideSelection = False
        Me.MailText.IntellisenseBox = Nothing
        Me.MailText.Location = New System.Drawing.Point(189, 74)
        Me.MailText.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.MailText.Name = "MailText"
        Me.MailText.ShowIntellisenseBoxOnKeyPress = False
        Me.MailText.Size = New System.Drawing.Size(538, 234)
        Me.MailText.TabIndex = 1
        Me.MailText.Text = ""
        Me.MailText.Variablen = Nothing
        '
        'EvrovanLabel4
        '
        Me.EvrovanLabel4.AutoSize = True
        Me.EvrovanLabel4.Location = New System.Drawing.Point(34, 69)
        Me.EvrovanLabel4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EvrovanLabel4.Name = "EvrovanLabel4"
        Me.EvrovanLabel4.Size = New System.Drawing.Size(71, 20)
        Me.EvrovanLabel4.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel4.TabIndex = 5
        Me.EvrovanLabel4.Text = "Mail Text"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(34, 25)
        Me.EvrovanLabel3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(58, 20)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 4
        Me.EvrovanLabel3.Text = "Betreff"
        '
        'LabelF4
        '
        Me.LabelF4.AutoSize = True
        Me.LabelF4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelF4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelF4.Location = New System.Drawing.Point(208, 573)
        Me.LabelF4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LabelF4.Name = "LabelF4"
        Me.LabelF4.Size = New System.Drawing.Size(247, 23)
        Me.LabelF4.TabIndex = 3
        Me.LabelF4.Text = "F4 = Platzhalter auswählen"
        Me.LabelF4.Visible = False
        '
        'ufrmMailPDFArchivierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(790, 597)
        Me.Controls.Add(Me.LabelF4)
        Me.Controls.Add(Me.EvrovanGroupBox2)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "ufrmMailPDFArchivierung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.Text = "ufrmMailPDFArchivierung"
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.EvrovanGroupBox2.ResumeLayout(False)
        Me.EvrovanGroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents ArtWeiterVerarbeitung As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanGroupBox2 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents EvrovanLabel4 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents PDFDateiname As quatero.Druckengine.FileSelectionMitPlatzhalterTextBox
    Friend WithEvents MailBetreff As quatero.Druckengine.evrovanPlatzhalterRTFTextBox
    Friend WithEvents MailText As quatero.Druckengine.evrovanPlatzhalterRTFTextBox
    Friend WithEvents LabelF4 As System.Windows.Forms.Label
    Friend WithEvents blnZUGFeRDEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents PDFDateinameKopie As quatero.Druckengine.FileSelectionMitPlatzhalterTextBox
End Class
