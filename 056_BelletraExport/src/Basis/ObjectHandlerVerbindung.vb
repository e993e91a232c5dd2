' Exposes SqlConnect's program-wide connection string through Verbindung. Reading and setting it
' here act on the same value that Verbindung.Connection checks before it hands out a connection.
Namespace Global.Belletra.Basis
    Partial Public NotInheritable Class ObjectHandler
        Partial Public Class Verbindung
            ''' <summary>The connection string of the program's database (Quatero.Basis.Datenbank.SqlConnect).</summary>
            Public Property ConnectionString As String
                Get
                    Return Quatero.Basis.Datenbank.SqlConnect.ConnectionString
                End Get
                Set(value As String)
                    Quatero.Basis.Datenbank.SqlConnect.ConnectionString = value
                End Set
            End Property
        End Class
    End Class
End Namespace
