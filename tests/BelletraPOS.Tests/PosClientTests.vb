' Starts the POS client under mono and waits for it to work off a print command. Its config makes
' it read commands from a temp folder and print receipts into a file. The config is written next
' to the test binaries, where the client's exe also lies.
Imports System.IO
Imports System.Threading
Imports Xunit

''' <summary>043's POS client, started as its program: it goes to the tray and works off a command file.</summary>
Public Class PosClientTests
    <Fact>
    Public Sub Befehlsdatei_DrucktDenBon()
        Dim exe = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Belletra.POS.Client.exe")
        Dim ordner = Path.Combine(Path.GetTempPath(), "posclient" & Process.GetCurrentProcess().Id)
        Directory.CreateDirectory(ordner)
        Dim bon = Path.Combine(ordner, "bon.txt")
        File.WriteAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "POSClientConfig.xml"),
            "<?xml version=""1.0""?><POSSetting><KassenDisplay_Port>COM1</KassenDisplay_Port><KassenDisplayTyp>NODISPLAY</KassenDisplayTyp>" &
            "<ImportFolder>" & ordner & "/</ImportFolder><UpdateIntervall>200</UpdateIntervall><BondruckerAnschluss>" & bon & "</BondruckerAnschluss></POSSetting>")
        ' A first line of BONDRUCKEN marks a print job. The remaining line is the expected receipt
        ' text, and the command file is expected to be deleted once handled.
        File.WriteAllLines(Path.Combine(ordner, "Pos_1.txt"), {"BONDRUCKEN", "Der Titel 20,00"})

        Using p = Process.Start(New ProcessStartInfo("mono", """" & exe & """") With {.UseShellExecute = False})
            Dim bis = Date.Now.AddSeconds(60)
            ' Polls every 200 ms until the receipt file appears, 60 seconds pass or the client
            ' exits; a client still running is then killed.
            While Not File.Exists(bon) AndAlso Date.Now < bis AndAlso Not p.HasExited
                Thread.Sleep(200)
            End While
            If Not p.HasExited Then p.Kill()
        End Using

        Assert.Equal("Der Titel 20,00" & vbNewLine, File.ReadAllText(bon))
        Assert.False(File.Exists(Path.Combine(ordner, "Pos_1.txt")))
        Directory.Delete(ordner, True)
    End Sub
End Class
