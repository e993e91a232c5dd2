<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MZeitMap
    Inherits Basis.Forms.EvrovanForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.MZeitBrowser = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'MZeitBrowser
        '
        Me.MZeitBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MZeitBrowser.Location = New System.Drawing.Point(0, 0)
        Me.MZeitBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.MZeitBrowser.Name = "MZeitBrowser"
        Me.MZeitBrowser.ScrollBarsEnabled = False
        Me.MZeitBrowser.Size = New System.Drawing.Size(584, 562)
        Me.MZeitBrowser.TabIndex = 0
        '
        'MZeitMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.ClientSize = New System.Drawing.Size(584, 562)
        Me.Controls.Add(Me.MZeitBrowser)
        Me.Name = "MZeitMap"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents MZeitBrowser As System.Windows.Forms.WebBrowser
End Class
