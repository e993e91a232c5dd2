<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmFormatdatei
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmFormatdatei))
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.AnzahlExemplare = New System.Windows.Forms.NumericUpDown()
        Me.EvrovanGroupBox1 = New Quatero.Controls.EvrovanGroupBox()
        Me.blnEtikett = New System.Windows.Forms.RadioButton()
        Me.blnList = New System.Windows.Forms.RadioButton()
        Me.EvrovanLabel3 = New Quatero.Controls.evrovanLabel()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.NameDeckblattDatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.NameFormatdatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.FormatDateiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdLLEditDeckblatt = New System.Windows.Forms.Button()
        CType(Me.AnzahlExemplare, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.EvrovanGroupBox1.SuspendLayout()
        Me.FormatDateiMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(21, 18)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(62, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 1
        Me.EvrovanLabel1.Text = "Formatdatei"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(21, 66)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(56, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 2
        Me.EvrovanLabel2.Text = "Exemplare"
        '
        'AnzahlExemplare
        '
        Me.AnzahlExemplare.Location = New System.Drawing.Point(119, 64)
        Me.AnzahlExemplare.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.AnzahlExemplare.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.AnzahlExemplare.Name = "AnzahlExemplare"
        Me.AnzahlExemplare.Size = New System.Drawing.Size(50, 20)
        Me.AnzahlExemplare.TabIndex = 3
        Me.AnzahlExemplare.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'EvrovanGroupBox1
        '
        Me.EvrovanGroupBox1.Controls.Add(Me.blnEtikett)
        Me.EvrovanGroupBox1.Controls.Add(Me.blnList)
        Me.EvrovanGroupBox1.Location = New System.Drawing.Point(24, 101)
        Me.EvrovanGroupBox1.Name = "EvrovanGroupBox1"
        Me.EvrovanGroupBox1.Size = New System.Drawing.Size(333, 87)
        Me.EvrovanGroupBox1.EvrovanScalingEnabled = True
        Me.EvrovanGroupBox1.TabIndex = 4
        Me.EvrovanGroupBox1.TabStop = False
        Me.EvrovanGroupBox1.Text = "Formularart"
        '
        'blnEtikett
        '
        Me.blnEtikett.AutoSize = True
        Me.blnEtikett.Location = New System.Drawing.Point(14, 51)
        Me.blnEtikett.Name = "blnEtikett"
        Me.blnEtikett.Size = New System.Drawing.Size(55, 17)
        Me.blnEtikett.TabIndex = 1
        Me.blnEtikett.TabStop = True
        Me.blnEtikett.Text = "Etikett"
        Me.blnEtikett.UseVisualStyleBackColor = True
        '
        'blnList
        '
        Me.blnList.AutoSize = True
        Me.blnList.Location = New System.Drawing.Point(14, 28)
        Me.blnList.Name = "blnList"
        Me.blnList.Size = New System.Drawing.Size(108, 17)
        Me.blnList.TabIndex = 0
        Me.blnList.TabStop = True
        Me.blnList.Text = "Rechnung / Liste"
        Me.blnList.UseVisualStyleBackColor = True
        '
        'EvrovanLabel3
        '
        Me.EvrovanLabel3.AutoSize = True
        Me.EvrovanLabel3.Location = New System.Drawing.Point(21, 43)
        Me.EvrovanLabel3.Name = "EvrovanLabel3"
        Me.EvrovanLabel3.Size = New System.Drawing.Size(53, 13)
        Me.EvrovanLabel3.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel3.TabIndex = 6
        Me.EvrovanLabel3.Text = "Deckblatt"
        '
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.Location = New System.Drawing.Point(387, 14)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(24, 19)
        Me.cmdEdit.TabIndex = 13
        Me.cmdEdit.Text = "..."
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'NameDeckblattDatei
        '
        Me.NameDeckblattDatei.AllowDrop = True
        Me.NameDeckblattDatei.AllowMultiSelect = False
        Me.NameDeckblattDatei.FileFilters = "Alle Word-Dokumente|*.doc;*docx|Druckvorlagen|*.lst"
        Me.NameDeckblattDatei.FileSelectTitel = "Vorlagendatei"
        Me.NameDeckblattDatei.Location = New System.Drawing.Point(119, 39)
        Me.NameDeckblattDatei.Margin = New System.Windows.Forms.Padding(0)
        Me.NameDeckblattDatei.Name = "NameDeckblattDatei"
        Me.NameDeckblattDatei.SelectedFiles = Nothing
        Me.NameDeckblattDatei.Size = New System.Drawing.Size(265, 21)
        Me.NameDeckblattDatei.evrovanDatenPfad = ""
        Me.NameDeckblattDatei.TabIndex = 5
        '
        'NameFormatdatei
        '
        Me.NameFormatdatei.AllowDrop = True
        Me.NameFormatdatei.AllowMultiSelect = False
        Me.NameFormatdatei.ContextMenuStrip = Me.FormatDateiMenu
        Me.NameFormatdatei.FileFilters = "List & Label Listenprojekt|*.lst"
        Me.NameFormatdatei.FileSelectTitel = "Vorlagendatei auswählen"
        Me.NameFormatdatei.Location = New System.Drawing.Point(119, 14)
        Me.NameFormatdatei.Margin = New System.Windows.Forms.Padding(0)
        Me.NameFormatdatei.Name = "NameFormatdatei"
        Me.NameFormatdatei.SelectedFiles = Nothing
        Me.NameFormatdatei.Size = New System.Drawing.Size(265, 21)
        Me.NameFormatdatei.evrovanDatenPfad = ""
        Me.NameFormatdatei.TabIndex = 0
        '
        'FormatDateiMenu
        '
        Me.FormatDateiMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem, Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem})
        Me.FormatDateiMenu.Name = "FormatDateiMenu"
        Me.FormatDateiMenu.Size = New System.Drawing.Size(388, 48)
        '
        'FormatdateiFürAlleFormulareVerwendenToolStripMenuItem
        '
        Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem.Name = "FormatdateiFürAlleFormulareVerwendenToolStripMenuItem"
        Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem.Size = New System.Drawing.Size(387, 22)
        Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem.Text = "Formatdatei für alle Formulare verwenden"
        '
        'FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem
        '
        Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem.Name = "FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem"
        Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem.Size = New System.Drawing.Size(387, 22)
        Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem.Text = "Formatdatei für alle Formulare (gleiche Vorlage) verwenden"
        '
        'cmdLLEditDeckblatt
        '
        Me.cmdLLEditDeckblatt.Image = CType(resources.GetObject("cmdLLEditDeckblatt.Image"), System.Drawing.Image)
        Me.cmdLLEditDeckblatt.Location = New System.Drawing.Point(387, 40)
        Me.cmdLLEditDeckblatt.Name = "cmdLLEditDeckblatt"
        Me.cmdLLEditDeckblatt.Size = New System.Drawing.Size(24, 19)
        Me.cmdLLEditDeckblatt.TabIndex = 14
        Me.cmdLLEditDeckblatt.Text = "..."
        Me.cmdLLEditDeckblatt.UseVisualStyleBackColor = True
        Me.cmdLLEditDeckblatt.Visible = False
        '
        'ufrmFormatdatei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(425, 215)
        Me.Controls.Add(Me.cmdLLEditDeckblatt)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.EvrovanLabel3)
        Me.Controls.Add(Me.NameDeckblattDatei)
        Me.Controls.Add(Me.EvrovanGroupBox1)
        Me.Controls.Add(Me.AnzahlExemplare)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.NameFormatdatei)
        Me.Name = "ufrmFormatdatei"
        Me.Text = "ufrmFormatdatei"
        CType(Me.AnzahlExemplare, System.ComponentModel.ISupportInitialize).EndInit()
        Me.EvrovanGroupBox1.ResumeLayout(False)
        Me.EvrovanGroupBox1.PerformLayout()
        Me.FormatDateiMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NameFormatdatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents AnzahlExemplare As System.Windows.Forms.NumericUpDown
    Friend WithEvents EvrovanGroupBox1 As Quatero.Controls.EvrovanGroupBox
    Friend WithEvents blnEtikett As System.Windows.Forms.RadioButton
    Friend WithEvents blnList As System.Windows.Forms.RadioButton
    Friend WithEvents EvrovanLabel3 As Quatero.Controls.evrovanLabel
    Friend WithEvents NameDeckblattDatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
    Friend WithEvents FormatDateiMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FormatdateiFürAlleFormulareVerwendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdLLEditDeckblatt As System.Windows.Forms.Button
End Class
