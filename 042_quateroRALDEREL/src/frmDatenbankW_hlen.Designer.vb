<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDatenbankWählen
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDatenbankWählen))
        Me.cmdAbbruch = New Quatero.Controls.EvrovanButton()
        Me.cmdSpeichern = New Quatero.Controls.EvrovanButton()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.NameDatenbankdatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.NameSicherheitsdatei = New Quatero.Controls.evrovanFileSelectionTextBox()
        Me.cmdDatenAufSQLServer = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'cmdAbbruch
        '
        Me.cmdAbbruch.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdAbbruch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdAbbruch.Location = New System.Drawing.Point(416, 107)
        Me.cmdAbbruch.Name = "cmdAbbruch"
        Me.cmdAbbruch.Size = New System.Drawing.Size(105, 32)
        Me.cmdAbbruch.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdAbbruch.EvrovanClickOnEnter = False
        Me.cmdAbbruch.EvrovanImageKey = ""
        Me.cmdAbbruch.TabIndex = 0
        Me.cmdAbbruch.Text = "Zurück"
        Me.cmdAbbruch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdAbbruch.UseVisualStyleBackColor = True
        '
        'cmdSpeichern
        '
        Me.cmdSpeichern.Image = CType(resources.GetObject("cmdSpeichern.Image"), System.Drawing.Image)
        Me.cmdSpeichern.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmdSpeichern.Location = New System.Drawing.Point(305, 107)
        Me.cmdSpeichern.Name = "cmdSpeichern"
        Me.cmdSpeichern.Size = New System.Drawing.Size(105, 32)
        Me.cmdSpeichern.EvrovanButtonSize = Quatero.Controls.EvrovanButton.EvrovanButtonSizeOption.KleinerButton
        Me.cmdSpeichern.EvrovanClickOnEnter = False
        Me.cmdSpeichern.EvrovanImageKey = "Speichern"
        Me.cmdSpeichern.TabIndex = 1
        Me.cmdSpeichern.Text = "Übernehmen"
        Me.cmdSpeichern.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.cmdSpeichern.UseVisualStyleBackColor = True
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(40, 26)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(83, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 2
        Me.EvrovanLabel1.Text = "Datenbankdatei"
        Me.EvrovanLabel1.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(41, 59)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(82, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 3
        Me.EvrovanLabel2.Text = "Sicherheitsdatei"
        Me.EvrovanLabel2.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'NameDatenbankdatei
        '
        Me.NameDatenbankdatei.AllowDrop = True
        Me.NameDatenbankdatei.AllowMultiSelect = False
        Me.NameDatenbankdatei.FileFilters = "RALDEREL Datenbankdatei|*.mdb"
        Me.NameDatenbankdatei.FileSelectTitel = "Vorlagendatei auswählen"
        Me.NameDatenbankdatei.Location = New System.Drawing.Point(127, 22)
        Me.NameDatenbankdatei.Margin = New System.Windows.Forms.Padding(0)
        Me.NameDatenbankdatei.Name = "NameDatenbankdatei"
        Me.NameDatenbankdatei.SelectedFiles = Nothing
        Me.NameDatenbankdatei.Size = New System.Drawing.Size(394, 21)
        Me.NameDatenbankdatei.evrovanDatenPfad = ""
        Me.NameDatenbankdatei.TabIndex = 4
        '
        'NameSicherheitsdatei
        '
        Me.NameSicherheitsdatei.AllowDrop = True
        Me.NameSicherheitsdatei.AllowMultiSelect = False
        Me.NameSicherheitsdatei.FileFilters = "RALDEREL Sicherheitdatei|*.mdw"
        Me.NameSicherheitsdatei.FileSelectTitel = "Vorlagendatei auswählen"
        Me.NameSicherheitsdatei.Location = New System.Drawing.Point(127, 55)
        Me.NameSicherheitsdatei.Margin = New System.Windows.Forms.Padding(0)
        Me.NameSicherheitsdatei.Name = "NameSicherheitsdatei"
        Me.NameSicherheitsdatei.SelectedFiles = Nothing
        Me.NameSicherheitsdatei.Size = New System.Drawing.Size(394, 21)
        Me.NameSicherheitsdatei.evrovanDatenPfad = ""
        Me.NameSicherheitsdatei.TabIndex = 5
        '
        'cmdDatenAufSQLServer
        '
        Me.cmdDatenAufSQLServer.Location = New System.Drawing.Point(48, 103)
        Me.cmdDatenAufSQLServer.Name = "cmdDatenAufSQLServer"
        Me.cmdDatenAufSQLServer.Size = New System.Drawing.Size(193, 35)
        Me.cmdDatenAufSQLServer.TabIndex = 6
        Me.cmdDatenAufSQLServer.Text = "Daten zu SQL-Server übertragen"
        Me.cmdDatenAufSQLServer.UseVisualStyleBackColor = True
        '
        'frmDatenbankWählen
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.cmdAbbruch
        Me.ClientSize = New System.Drawing.Size(547, 152)
        Me.Controls.Add(Me.cmdDatenAufSQLServer)
        Me.Controls.Add(Me.NameSicherheitsdatei)
        Me.Controls.Add(Me.NameDatenbankdatei)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.cmdSpeichern)
        Me.Controls.Add(Me.cmdAbbruch)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDatenbankWählen"
        Me.ShowInTaskbar = False
        Me.Text = "RALDEREL Datenbankdatei wählen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmdAbbruch As Quatero.Controls.EvrovanButton
    Friend WithEvents cmdSpeichern As Quatero.Controls.EvrovanButton
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents NameDatenbankdatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents NameSicherheitsdatei As Quatero.Controls.evrovanFileSelectionTextBox
    Friend WithEvents cmdDatenAufSQLServer As System.Windows.Forms.Button
End Class
