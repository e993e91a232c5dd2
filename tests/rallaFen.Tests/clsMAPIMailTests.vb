' Sends one mail through clsMAPIMail in the order start, create, send, end, and checks the outcome
' in the provider's "Gesendet" folder under local application data. That folder must gain exactly
' one file, and the newest file must begin with the To and Subject headers and end with the body
' text.
Imports System.IO
Imports rallaFen
Imports Xunit

''' <summary>A mail handed to the MAPI provider, as the Access front end hands it on.</summary>
Public Class clsMAPIMailTests

    <Fact>
    Public Sub Mail_WirdGesendet_MitEmpfaengerBetreffUndText()
        Dim gesendet = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "MAPI", "Gesendet")
        ' Files from earlier runs are counted first so the check below can expect exactly one
        ' more; a missing folder counts as zero.
        Dim vorher = If(Directory.Exists(gesendet), Directory.GetFiles(gesendet).Length, 0)
        Dim mail As New clsMAPIMail
        Assert.True(mail.StartEMailProg())
        Dim nachricht = mail.CreateMailObject("Rechnung 4711", {"kunde@beispiel.example", "zweiter@beispiel.example"}, Nothing, Nothing, "Anbei die Rechnung.", Nothing)
        Assert.True(mail.SendMailObject(nachricht))
        mail.EndEMailProg()

        Dim dateien = New DirectoryInfo(gesendet).GetFiles().OrderBy(Function(f) f.LastWriteTimeUtc).ToArray()
        Assert.Equal(vorher + 1, dateien.Length)
        Dim text = File.ReadAllText(dateien.Last().FullName)
        Assert.StartsWith("To: kunde@beispiel.example" & vbCrLf & "Subject: Rechnung 4711", text)
        Assert.EndsWith("Anbei die Rechnung.", text)
    End Sub
End Class
