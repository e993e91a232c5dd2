<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZeitErfExport
    Inherits Quatero.Basis.Forms.EvrovanForm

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
        Me.SFHEinstellungen = New Quatero.Controls.SubFormHolder()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.SFHFelderauswahl = New Quatero.Controls.SubFormHolder()
        Me.SFHVorschau = New Quatero.Controls.SubFormHolder()
        Me.BWVorschauAnz = New System.ComponentModel.BackgroundWorker()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SFHEinstellungen
        '
        Me.SFHEinstellungen.BackColor = System.Drawing.Color.Transparent
        Me.SFHEinstellungen.Dock = System.Windows.Forms.DockStyle.Top
        Me.SFHEinstellungen.Location = New System.Drawing.Point(0, 0)
        Me.SFHEinstellungen.Name = "SFHEinstellungen"
        Me.SFHEinstellungen.Size = New System.Drawing.Size(980, 174)
        Me.SFHEinstellungen.SubForm = Nothing
        Me.SFHEinstellungen.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHEinstellungen.SubFormOhneClose = Nothing
        Me.SFHEinstellungen.TabIndex = 0
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 174)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.SFHFelderauswahl)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SFHVorschau)
        Me.SplitContainer1.Size = New System.Drawing.Size(980, 435)
        Me.SplitContainer1.SplitterDistance = 250
        Me.SplitContainer1.TabIndex = 1
        '
        'SFHFelderauswahl
        '
        Me.SFHFelderauswahl.BackColor = System.Drawing.Color.Transparent
        Me.SFHFelderauswahl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SFHFelderauswahl.Location = New System.Drawing.Point(0, 0)
        Me.SFHFelderauswahl.Name = "SFHFelderauswahl"
        Me.SFHFelderauswahl.Size = New System.Drawing.Size(250, 435)
        Me.SFHFelderauswahl.SubForm = Nothing
        Me.SFHFelderauswahl.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHFelderauswahl.SubFormOhneClose = Nothing
        Me.SFHFelderauswahl.TabIndex = 1
        '
        'SFHVorschau
        '
        Me.SFHVorschau.BackColor = System.Drawing.Color.Transparent
        Me.SFHVorschau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SFHVorschau.Location = New System.Drawing.Point(0, 0)
        Me.SFHVorschau.Name = "SFHVorschau"
        Me.SFHVorschau.Size = New System.Drawing.Size(726, 435)
        Me.SFHVorschau.SubForm = Nothing
        Me.SFHVorschau.SubFormDockStyle = System.Windows.Forms.DockStyle.Fill
        Me.SFHVorschau.SubFormOhneClose = Nothing
        Me.SFHVorschau.TabIndex = 1
        '
        'BWVorschauAnz
        '
        Me.BWVorschauAnz.WorkerSupportsCancellation = True
        '
        'ZeitErfExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(980, 609)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.SFHEinstellungen)
        Me.Name = "ZeitErfExport"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormHilfeAktiviert = True
        Me.EvrovanFormHilfeKontext = Quatero.Basis.FormsCore.EvrovanHilfeKontextIDs.ZeitErfZeitenExport
        Me.Text = "ZeitErfExport"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents SFHEinstellungen As Quatero.Controls.SubFormHolder
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SFHFelderauswahl As Quatero.Controls.SubFormHolder
    Friend WithEvents SFHVorschau As Quatero.Controls.SubFormHolder
    Friend WithEvents BWVorschauAnz As System.ComponentModel.BackgroundWorker
End Class
