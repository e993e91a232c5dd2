<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmExportFormatdatei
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ufrmExportFormatdatei))
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.NameFormatdatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.FormatDateiMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.FormatdateiFürAlleFormulareVerwendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdEdit = New System.Windows.Forms.Button()
        Me.FormatDateiMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(21, 22)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(130, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 3
        Me.EvrovanLabel1.Text = "Formatdatei - Excel Export"
        '
        'NameFormatdatei
        '
        Me.NameFormatdatei.AllowDrop = True
        Me.NameFormatdatei.AllowMultiSelect = False
        Me.NameFormatdatei.FileFilters = "Excel Dateien|*.xl*"
        Me.NameFormatdatei.FileSelectTitel = "Vorlagendatei auswählen"
        Me.NameFormatdatei.Location = New System.Drawing.Point(202, 18)
        Me.NameFormatdatei.Margin = New System.Windows.Forms.Padding(0)
        Me.NameFormatdatei.Name = "NameFormatdatei"
        Me.NameFormatdatei.SelectedFiles = Nothing
        Me.NameFormatdatei.Size = New System.Drawing.Size(265, 21)
        Me.NameFormatdatei.evrovanDatenPfad = ""
        Me.NameFormatdatei.TabIndex = 2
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
        'cmdEdit
        '
        Me.cmdEdit.Image = CType(resources.GetObject("cmdEdit.Image"), System.Drawing.Image)
        Me.cmdEdit.Location = New System.Drawing.Point(470, 18)
        Me.cmdEdit.Name = "cmdEdit"
        Me.cmdEdit.Size = New System.Drawing.Size(22, 21)
        Me.cmdEdit.TabIndex = 14
        Me.cmdEdit.Text = "..."
        Me.cmdEdit.UseVisualStyleBackColor = True
        '
        'ufrmExportFormatdatei
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(507, 157)
        Me.Controls.Add(Me.cmdEdit)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.NameFormatdatei)
        Me.Name = "ufrmExportFormatdatei"
        Me.Text = "ufrmExportFormatdatei"
        Me.FormatDateiMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents NameFormatdatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents FormatDateiMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FormatdateiFürAlleFormulareVerwendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FormatdateiFürAlleFormularegleicheVorlageVerwendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmdEdit As System.Windows.Forms.Button
End Class
