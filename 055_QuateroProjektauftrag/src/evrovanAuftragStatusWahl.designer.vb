Partial Class evrovanAuftragStatusWahl
    Inherits evrovanEXTCombo

    ''' <summary>
    ''' UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    ''' </summary>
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

    ' Erforderlich durch den Windows Form-Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Der Designer benötigt diese Methode - Der Inhalt kann im Code-Editor geändert werden.
    ''' </summary>
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
    End Sub

End Class
