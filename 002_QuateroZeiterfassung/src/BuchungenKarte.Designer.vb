<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BuchungenKarte
    Inherits Quatero.Basis.FormsCore.EvrovanFormCore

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
        Me.wbBuchung = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'wbBuchung
        '
        Me.wbBuchung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.wbBuchung.Location = New System.Drawing.Point(0, 0)
        Me.wbBuchung.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbBuchung.Name = "wbBuchung"
        Me.wbBuchung.ScriptErrorsSuppressed = True
        Me.wbBuchung.ScrollBarsEnabled = False
        Me.wbBuchung.Size = New System.Drawing.Size(800, 450)
        Me.wbBuchung.TabIndex = 0
        Me.wbBuchung.Url = New System.Uri("https://www.google.com/maps/place/Beispielfirma/@50.0,10.0,17z", System.UriKind.Absolute)
        '
        'BuchungenKarte
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 450)
        Me.Controls.Add(Me.wbBuchung)
        Me.Name = "BuchungenKarte"
        Me.EvrovanFormBackupLeft = 15
        Me.EvrovanFormBackupTop = 15
        Me.EvrovanFormWindowSaveOption = Quatero.Basis.FormsCore.UtilFormWindowSaveOption.SaveWindowPositionAndWindowSize
        Me.Text = "BuchungenKarte"
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents wbBuchung As System.Windows.Forms.WebBrowser
End Class
