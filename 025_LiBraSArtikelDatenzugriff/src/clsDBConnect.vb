''' <summary>The connection string of this part's TableAdapters (setting LiBraSVVAConnectionString), as the programs hand it on.</summary>
Public Class clsDBConnect
    Public Shared Property ConnectString As String
        Get
            Return My.MySettings.Default.LiBraSVVAConnectionString
        End Get
        Set(value As String)
            My.MySettings.Default("LiBraSVVAConnectionString") = value
        End Set
    End Property
End Class
