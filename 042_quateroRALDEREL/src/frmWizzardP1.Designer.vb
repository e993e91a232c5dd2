<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizzardP1
    Inherits evrovanBaseWizzardSubForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmWizzardP1))
        Me.VorhandeneKapitel = New System.Windows.Forms.ListBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel
        Me.SheetNameGewählt = New Quatero.Controls.EvrovanTextBox
        Me.cmdGetSheet = New Quatero.Controls.EvrovanButton
        Me.AuswahlExportArt = New System.Windows.Forms.GroupBox
        Me.Dateiname = New Quatero.Controls.evrovanFileSelectionTextBox
        Me.EvrovanLabel5 = New Quatero.Controls.evrovanLabel
        Me.blnInBestehendeDatei = New System.Windows.Forms.RadioButton
        Me.blnInNeueDatei = New System.Windows.Forms.RadioButton
        Me.FontDialog1 = New System.Windows.Forms.FontDialog
        Me.AuswahlExportArt.SuspendLayout()
        Me.SuspendLayout()
        '
        'VorhandeneKapitel
        '
        Me.VorhandeneKapitel.DisplayMember = "BEZ"
        Me.VorhandeneKapitel.Dock = System.Windows.Forms.DockStyle.Left
        Me.VorhandeneKapitel.FormattingEnabled = True
        Me.VorhandeneKapitel.Location = New System.Drawing.Point(0, 0)
        Me.VorhandeneKapitel.Name = "VorhandeneKapitel"
        Me.VorhandeneKapitel.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.VorhandeneKapitel.Size = New System.Drawing.Size(234, 308)
        Me.VorhandeneKapitel.TabIndex = 0
        Me.VorhandeneKapitel.ValueMember = "KapitelID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(243, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(274, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Bitte wählen Sie das zu exportierende Kapitel"
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(23, 94)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(68, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 9
        Me.EvrovanLabel3.Text = "Tabellenblatt"
        Me.EvrovanLabel3.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SheetNameGewählt
        '
        Me.SheetNameGewählt.Location = New System.Drawing.Point(95, 90)
        Me.SheetNameGewählt.Name = "SheetNameGewählt"
        Me.SheetNameGewählt.Size = New System.Drawing.Size(297, 20)
        Me.SheetNameGewählt.EvrovanDataBoundProzentBox = False
        Me.SheetNameGewählt.EvrovanFormatEnabled = False
        Me.SheetNameGewählt.EvrovanFormatString = "#,##0.00"
        Me.SheetNameGewählt.EvrovanFormatValueTyp = Quatero.Controls.EvrovanTextBox.EvrovanFormatValueType.DoubleValue
        Me.SheetNameGewählt.EvrovanOnFocusCursorOnTextEnd = False
        Me.SheetNameGewählt.EvrovanProzentAusgabeAktivieren = False
        Me.SheetNameGewählt.EvrovanProzentText = "0,00000"
        Me.SheetNameGewählt.TabIndex = 8
        '
        'cmdGetSheet
        '
        Me.cmdGetSheet.Image = CType(resources.GetObject("cmdGetSheet.Image"), System.Drawing.Image)
        Me.cmdGetSheet.Location = New System.Drawing.Point(393, 88)
        Me.cmdGetSheet.Name = "cmdGetSheet"
        Me.cmdGetSheet.Size = New System.Drawing.Size(26, 24)
        Me.cmdGetSheet.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdGetSheet.EvrovanClickOnEnter = False
        Me.cmdGetSheet.EvrovanImageKey = "Excel"
        Me.cmdGetSheet.TabIndex = 10
        Me.cmdGetSheet.Text = "<<<"
        Me.cmdGetSheet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdGetSheet.UseVisualStyleBackColor = True
        '
        'AuswahlExportArt
        '
        Me.AuswahlExportArt.Controls.Add(Me.Dateiname)
        Me.AuswahlExportArt.Controls.Add(Me.EvrovanLabel5)
        Me.AuswahlExportArt.Controls.Add(Me.blnInBestehendeDatei)
        Me.AuswahlExportArt.Controls.Add(Me.blnInNeueDatei)
        Me.AuswahlExportArt.Controls.Add(Me.cmdGetSheet)
        Me.AuswahlExportArt.Controls.Add(Me.SheetNameGewählt)
        Me.AuswahlExportArt.Controls.Add(Me.EvrovanLabel3)
        Me.AuswahlExportArt.Location = New System.Drawing.Point(261, 44)
        Me.AuswahlExportArt.Name = "AuswahlExportArt"
        Me.AuswahlExportArt.Size = New System.Drawing.Size(422, 119)
        Me.AuswahlExportArt.TabIndex = 14
        Me.AuswahlExportArt.TabStop = False
        Me.AuswahlExportArt.Text = "Export..."
        '
        'Dateiname
        '
        Me.Dateiname.AllowDrop = True
        Me.Dateiname.AllowMultiSelect = False
        Me.Dateiname.FileFilters = ""
        Me.Dateiname.FileSelectTitel = Nothing
        Me.Dateiname.Location = New System.Drawing.Point(94, 63)
        Me.Dateiname.Margin = New System.Windows.Forms.Padding(0)
        Me.Dateiname.Name = "Dateiname"
        Me.Dateiname.SelectedFiles = Nothing
        Me.Dateiname.Size = New System.Drawing.Size(325, 20)
        Me.Dateiname.evrovanDatenPfad = ""
        Me.Dateiname.TabIndex = 11
        '
        'EvrovanLabel5
        '
        Me.EvrovanLabel5.AutoSize = True
        Me.EvrovanLabel5.Location = New System.Drawing.Point(35, 67)
        Me.EvrovanLabel5.Name = "EvrovanLabel5"
        Me.EvrovanLabel5.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel5.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel5.TabIndex = 10
        Me.EvrovanLabel5.Text = "Exceldatei"
        '
        'blnInBestehendeDatei
        '
        Me.blnInBestehendeDatei.AutoSize = True
        Me.blnInBestehendeDatei.Location = New System.Drawing.Point(6, 42)
        Me.blnInBestehendeDatei.Name = "blnInBestehendeDatei"
        Me.blnInBestehendeDatei.Size = New System.Drawing.Size(167, 17)
        Me.blnInBestehendeDatei.TabIndex = 1
        Me.blnInBestehendeDatei.Text = "in eine bestehende Exceldatei"
        Me.blnInBestehendeDatei.UseVisualStyleBackColor = True
        '
        'blnInNeueDatei
        '
        Me.blnInNeueDatei.AutoSize = True
        Me.blnInNeueDatei.Checked = True
        Me.blnInNeueDatei.Location = New System.Drawing.Point(6, 19)
        Me.blnInNeueDatei.Name = "blnInNeueDatei"
        Me.blnInNeueDatei.Size = New System.Drawing.Size(135, 17)
        Me.blnInNeueDatei.TabIndex = 0
        Me.blnInNeueDatei.TabStop = True
        Me.blnInNeueDatei.Text = "in eine neue Exceldatei"
        Me.blnInNeueDatei.UseVisualStyleBackColor = True
        '
        'frmWizzardP1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 308)
        Me.Controls.Add(Me.AuswahlExportArt)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.VorhandeneKapitel)
        Me.Name = "frmWizzardP1"
        Me.Text = "Form1"
        Me.AuswahlExportArt.ResumeLayout(False)
        Me.AuswahlExportArt.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents VorhandeneKapitel As System.Windows.Forms.ListBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents SheetNameGewählt As Quatero.Controls.EvrovanTextBox
    Friend WithEvents cmdGetSheet As Quatero.Controls.EvrovanButton
    Friend WithEvents AuswahlExportArt As System.Windows.Forms.GroupBox
    Friend WithEvents EvrovanLabel5 As Quatero.Controls.evrovanLabel
    Friend WithEvents blnInBestehendeDatei As System.Windows.Forms.RadioButton
    Friend WithEvents blnInNeueDatei As System.Windows.Forms.RadioButton
    Friend WithEvents Dateiname As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents FontDialog1 As System.Windows.Forms.FontDialog
End Class
