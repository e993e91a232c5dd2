Imports System.IO
Imports Quatero.Basis.Datenbank

''' <summary>
''' The LiBraS database (database/Belletra.sql) that the book-trade parts open through SqlConnect:
''' made beside the stand-in's database and connected in its place.
''' </summary>
Public Class LibrasFixture
    Implements IDisposable

    Private ReadOnly Server As New ServerFixture()

    Public Sub New()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        While Not File.Exists(Path.Combine(root, "database", "Belletra.sql")) : root = Path.GetDirectoryName(root.TrimEnd("/"c)) : End While
        ' ServerFixture serves the databases of this folder.
        Dim dataDir = Path.Combine(Path.GetTempPath(), "SqlServerTests" & Process.GetCurrentProcess().Id)
        Using p = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(root, "bin", "SqlServer", "SqlServer.exe") & """ create """ & Path.Combine(dataDir, "libras.db") & """ """ & Path.Combine(root, "database", "Belletra.sql") & """") With {.UseShellExecute = False})
            p.WaitForExit()
        End Using
        SqlConnect.ConnectionString = SqlConnect.ConnectionString.Replace("evrovan", "libras")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Server.Dispose()
    End Sub
End Class
