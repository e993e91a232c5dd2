<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ufrmELOArchivierung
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
        Me.blnArchivierungMitPDF = New System.Windows.Forms.CheckBox()
        Me.ArchivDrucker = New Quatero.Controls.EvrovanComboBox()
        Me.EvrovanLabel1 = New Quatero.Controls.evrovanLabel()
        Me.EvrovanLabel2 = New Quatero.Controls.evrovanLabel()
        Me.blnPDFImmerNeu = New System.Windows.Forms.CheckBox()
        Me.SuspendLayout()
        '
        'blnArchivierungMitPDF
        '
        Me.blnArchivierungMitPDF.AutoSize = True
        Me.blnArchivierungMitPDF.Location = New System.Drawing.Point(15, 114)
        Me.blnArchivierungMitPDF.Name = "blnArchivierungMitPDF"
        Me.blnArchivierungMitPDF.Size = New System.Drawing.Size(165, 17)
        Me.blnArchivierungMitPDF.TabIndex = 0
        Me.blnArchivierungMitPDF.Text = "PDF erstellen und archivieren"
        Me.blnArchivierungMitPDF.UseVisualStyleBackColor = True
        '
        'ArchivDrucker
        '
        Me.ArchivDrucker.FormattingEnabled = True
        Me.ArchivDrucker.Location = New System.Drawing.Point(12, 44)
        Me.ArchivDrucker.Name = "ArchivDrucker"
        Me.ArchivDrucker.Size = New System.Drawing.Size(378, 21)
        Me.ArchivDrucker.TabIndex = 3
        '
        'EvrovanLabel1
        '
        Me.EvrovanLabel1.AutoSize = True
        Me.EvrovanLabel1.Location = New System.Drawing.Point(12, 27)
        Me.EvrovanLabel1.Name = "EvrovanLabel1"
        Me.EvrovanLabel1.Size = New System.Drawing.Size(107, 13)
        Me.EvrovanLabel1.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel1.TabIndex = 4
        Me.EvrovanLabel1.Text = "Archivierungsdrucker"
        '
        'EvrovanLabel2
        '
        Me.EvrovanLabel2.AutoSize = True
        Me.EvrovanLabel2.Location = New System.Drawing.Point(12, 68)
        Me.EvrovanLabel2.Name = "EvrovanLabel2"
        Me.EvrovanLabel2.Size = New System.Drawing.Size(378, 13)
        Me.EvrovanLabel2.EvrovanWährungAnzeigen = False
        Me.EvrovanLabel2.TabIndex = 5
        Me.EvrovanLabel2.Text = "Bitte wählen Sie ausschließlich den installierten ELO-Archivierungsdrucker aus!"
        '
        'blnPDFImmerNeu
        '
        Me.blnPDFImmerNeu.AutoSize = True
        Me.blnPDFImmerNeu.Location = New System.Drawing.Point(15, 137)
        Me.blnPDFImmerNeu.Name = "blnPDFImmerNeu"
        Me.blnPDFImmerNeu.Size = New System.Drawing.Size(218, 17)
        Me.blnPDFImmerNeu.TabIndex = 6
        Me.blnPDFImmerNeu.Text = "Firmenpapier bei PDF Erstellung drucken"
        Me.blnPDFImmerNeu.UseVisualStyleBackColor = True
        '
        'ufrmELOArchivierung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(544, 268)
        Me.Controls.Add(Me.blnPDFImmerNeu)
        Me.Controls.Add(Me.EvrovanLabel2)
        Me.Controls.Add(Me.EvrovanLabel1)
        Me.Controls.Add(Me.ArchivDrucker)
        Me.Controls.Add(Me.blnArchivierungMitPDF)
        Me.Name = "ufrmELOArchivierung"
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents blnArchivierungMitPDF As System.Windows.Forms.CheckBox
    Friend WithEvents ArchivDrucker As Quatero.Controls.EvrovanComboBox
    Friend WithEvents EvrovanLabel1 As Quatero.Controls.evrovanLabel
    Friend WithEvents EvrovanLabel2 As Quatero.Controls.evrovanLabel
    Friend WithEvents blnPDFImmerNeu As System.Windows.Forms.CheckBox

End Class
