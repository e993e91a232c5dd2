''' <summary>Writes a text file for the POS software (customer display, drawer commands) in one go.</summary>
Public Class clsPosWriter
    Public Shared Sub WritePOSFile(Dateiname As String, Text As String)
        System.IO.File.WriteAllText(Dateiname, Text, System.Text.Encoding.Default)
    End Sub
End Class
