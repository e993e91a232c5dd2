' Tests the Stundenbericht calls of BrinoTec.BrinoTec against a local StundenberichtServer. Each
' test registers reports or PDFs on the server and calls the module with ServerNr, 3.1 and 4711.
' It then checks what came back in the trailing variables (the payload, the return code rc and the
' message fehler), or what the server recorded. A return code of 0 means success; the tests pin 1
' for an unknown report id and 11 for a refused file name.
Imports QuateroServiceSoap
Imports Xunit

Public Class StundenberichtTests
    Private Const ServerNr = 11   ' the code's web server on this machine
    Private ReadOnly Server As New StundenberichtServer(Host)

    <Fact>
    Public Sub BerichtLesenUndStatusSetzen()
        Server.AddBericht("m-1", "<Stundenbericht><Monteur>12</Monteur><Stunden>7.5</Stunden></Stundenbericht>")
        Dim xml As String = Nothing, rc As Integer, fehler As String = Nothing
        ' xml receives the report as the server holds it, so its Stunden element still reads
        ' "7.5".
        BrinoTec.BrinoTec.EvrovanStundenbericht_GetXML(ServerNr, 3.1, 4711, "m-1", xml, rc, fehler)
        Assert.Equal(0, rc)
        Assert.Equal("7.5", XElement.Parse(xml).Element("Stunden").Value)

        ' The status 2 reaches the server, where Server.Status reads it back under the same id.
        BrinoTec.BrinoTec.EvrovanStundenbericht_Set_eMailStatus(ServerNr, 3.1, 4711, "m-1", 2, rc, fehler)
        Assert.Equal(0, rc)
        Assert.Equal(2, Server.Status("m-1"))
    End Sub

    <Fact>
    Public Sub PdfInsVerzeichnisSchreiben()
        Dim pdf = Text.Encoding.ASCII.GetBytes("%PDF-1.4 Bericht")
        Server.AddPDF("m-2", "Bericht 2.pdf", pdf)
        ' This name starts with "..\", pointing into the folder's parent, for the refusal checked
        ' below.
        Server.AddPDF("m-3", "..\fremd.pdf", pdf)
        ' A fresh folder named by a 32-digit Guid keeps runs from finding each other's files.
        Dim ordner = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(ordner)
        Dim name As String = Nothing, rc As Integer, fehler As String = Nothing
        ' name receives the file name the call chose; combined with ordner, that file must hold
        ' exactly the registered PDF bytes.
        BrinoTec.BrinoTec.EvrovanStundenbericht_GetPDFFile(ServerNr, 3.1, 4711, "m-2", ordner, name, rc, fehler)
        Assert.Equal(0, rc)
        Assert.Equal(pdf, IO.File.ReadAllBytes(IO.Path.Combine(ordner, name)))
        ' A file name from the server that leads out of the folder is refused.
        BrinoTec.BrinoTec.EvrovanStundenbericht_GetPDFFile(ServerNr, 3.1, 4711, "m-3", ordner, name, rc, fehler)
        Assert.Equal(11, rc)
        Assert.StartsWith("Ungültiger Dateiname", fehler)
    End Sub

    <Fact>
    Public Sub UnbekannterBerichtMeldetFehler()
        Dim xml As String = Nothing, rc As Integer, fehler As String = Nothing
        BrinoTec.BrinoTec.EvrovanStundenbericht_GetXML(ServerNr, 3.1, 4711, "fehlt", xml, rc, fehler)
        ' An unknown id gives rc 1 and an empty string, not Nothing, in xml; putting both into one
        ' string array checks them together.
        Assert.Equal({"1", ""}, {rc.ToString(), xml})
        BrinoTec.BrinoTec.EvrovanStundenbericht_Set_eMailStatus(ServerNr, 3.1, 4711, "fehlt", 2, rc, fehler)
        Assert.Equal(1, rc)
        ' The message names the id that was asked for.
        Assert.Contains("fehlt", fehler)
    End Sub
End Class
