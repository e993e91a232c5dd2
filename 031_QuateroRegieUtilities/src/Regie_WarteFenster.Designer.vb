<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Regie_WarteFenster
    Inherits Global.Quatero.Basis.Forms.EvrovanForm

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
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.lblAnzahl = New System.Windows.Forms.Label()
        Me.lblWarten = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ProgressBar1.Location = New System.Drawing.Point(3, 261)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(503, 23)
        Me.ProgressBar1.TabIndex = 5
        '
        'lblAnzahl
        '
        Me.lblAnzahl.Font = New System.Drawing.Font("Microsoft Tai Le", 16.0!)
        Me.lblAnzahl.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAnzahl.Location = New System.Drawing.Point(38, 129)
        Me.lblAnzahl.Name = "lblAnzahl"
        Me.lblAnzahl.Size = New System.Drawing.Size(387, 49)
        Me.lblAnzahl.TabIndex = 4
        Me.lblAnzahl.Text = "Auftrag 1 von 9999"
        Me.lblAnzahl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblWarten
        '
        Me.lblWarten.Font = New System.Drawing.Font("Microsoft Tai Le", 16.0!)
        Me.lblWarten.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWarten.Location = New System.Drawing.Point(3, 67)
        Me.lblWarten.Name = "lblWarten"
        Me.lblWarten.Size = New System.Drawing.Size(495, 49)
        Me.lblWarten.TabIndex = 3
        Me.lblWarten.Text = "Bitte warten - Aufträge werden erstellt"
        Me.lblWarten.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Regie_WarteFenster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(510, 286)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.lblAnzahl)
        Me.Controls.Add(Me.lblWarten)
        Me.Name = "Regie_WarteFenster"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.Text = "Regie Übergabe"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblAnzahl As System.Windows.Forms.Label
    Friend WithEvents lblWarten As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
End Class
