Imports QuateroServiceSoap
Imports Xunit

' The download of a file from the address a file list names (EvrovanService_Download): the SQL-CLR
' procedure reads its proxy setting over the context connection first, so the download it hands on
' to is tried here.
Public Class DateiDownloadTests
    <Fact>
    Public Sub DateiMitZugangsdatenLadenUndFehlendeMelden()
        Using server As New DateiServer("kunde7", "geheim")
            Dim inhalt = Text.Encoding.ASCII.GetBytes("V 0512345 Preisliste")
            server.AddDatei("preise/DATANORM.001", inhalt)
            Dim ordner = IO.Path.GetTempPath() & Guid.NewGuid().ToString("N") & "/"
            IO.Directory.CreateDirectory(ordner)
            Dim rc As Integer, fehler As String = Nothing

            ' Three in a row: each closes its response, so the two connections allowed per server are free again.
            For i = 1 To 3
                BrinoTec.EvrovanService_Util.EvrovanService_Download(ordner, "DATANORM.001", server.Url & "preise/DATANORM.001", 0, "kunde7", "geheim", "", Nothing, rc, fehler)
                Assert.Equal(0, rc)
                Assert.Equal(inhalt, IO.File.ReadAllBytes(ordner & "DATANORM.001"))
            Next

            BrinoTec.EvrovanService_Util.EvrovanService_Download(ordner, "fehlt.001", server.Url & "preise/fehlt.001", 0, "kunde7", "geheim", "", Nothing, rc, fehler)
            Assert.Equal(10, rc)
            Assert.False(IO.File.Exists(ordner & "fehlt.001"))
        End Using
    End Sub
End Class
