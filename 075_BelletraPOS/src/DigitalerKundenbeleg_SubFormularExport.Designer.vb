<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DigitalerKundenbeleg_SubFormularExport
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
        Me.btnZurück = New System.Windows.Forms.Button()
        Me.tbAdresse = New System.Windows.Forms.TextBox()
        Me.btnStart = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnZurück
        '
        Me.btnZurück.Location = New System.Drawing.Point(328, 41)
        Me.btnZurück.Name = "btnZurück"
        Me.btnZurück.Size = New System.Drawing.Size(109, 40)
        Me.btnZurück.TabIndex = 51
        Me.btnZurück.Text = "Zurück"
        Me.btnZurück.UseVisualStyleBackColor = True
        '
        'tbAdresse
        '
        Me.tbAdresse.Location = New System.Drawing.Point(24, 10)
        Me.tbAdresse.Name = "tbAdresse"
        Me.tbAdresse.Size = New System.Drawing.Size(413, 20)
        Me.tbAdresse.TabIndex = 27
        '
        'btnStart
        '
        Me.btnStart.Location = New System.Drawing.Point(213, 41)
        Me.btnStart.Name = "btnStart"
        Me.btnStart.Size = New System.Drawing.Size(109, 40)
        Me.btnStart.TabIndex = 50
        Me.btnStart.Text = "Start"
        Me.btnStart.UseVisualStyleBackColor = True
        '
        'DigitalerKundenbeleg_SubFormularExport
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(462, 93)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnZurück)
        Me.Controls.Add(Me.tbAdresse)
        Me.Controls.Add(Me.btnStart)
        Me.Name = "DigitalerKundenbeleg_SubFormularExport"
        Me.ShowIcon = False
        Me.Text = "Export Kundenbelege"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnZurück As Button
    Friend WithEvents tbAdresse As TextBox
    Friend WithEvents btnStart As Button
End Class
