''' <summary>
''' The connector this assembly's own commands use, created once and shared by every caller in it.
''' </summary>
Friend Class DbConnect
    Public Shared Property SqlConnector As New SqlConnector
End Class
