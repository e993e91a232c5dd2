' Tests filing a customer's print into the archive through the ELO classes. The archive name is
' unique per process and stored in the txtArchiv setting, and Dispose deletes that archive's
' folder under local application data. The first test logs in, prepares the debtor mask and
' creates the year/Debitoren/Rechnungen/B structure. It then puts a PDF into the postbox, tags it
' and files it under the register from GetRigisterZuKunde, and finally reads the filed PDF and its
' ESW keyword file from disk. The second test checks how the bytRegister setting picks the name
' that gives the register and the document name.
Imports System.IO
Imports Quatero.Basis.Vorgaben
Imports Quatero.Elo
Imports Xunit

''' <summary>
''' 065's filing as the print engine calls it (a PDF put into the postbox, tagged, filed under the
''' customer's register), into the ELO stand-in; the archive is named by the setting txtArchiv.
''' </summary>
Public Class ELOTests
    Implements IClassFixture(Of ServerFixture), IDisposable

    Private ReadOnly Archiv As String = "QuateroEloTests" & Process.GetCurrentProcess().Id

    Public Sub New(server As ServerFixture)
        VorgabeStr.SaveVorgabewert("txtArchiv", Archiv)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim wurzel = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ELO", Archiv)
        ' Deleting recursively removes the whole archive tree, so runs leave no filed documents
        ' behind.
        If Directory.Exists(wurzel) Then Directory.Delete(wurzel, True)
    End Sub

    <Fact>
    Public Sub APrintIsFiledUnderItsCustomersRegister()
        Dim elo As New ELO
        Assert.True(elo.ELOObject.Login())
        Assert.True(elo.ELOStructObj.AktMaskeDebitorAnlegen())
        Dim d = elo.ELOObject.Delimiter, jahr = CStr(Now.Year)
        ' The target structure is created before filing, with its parts joined by the archive's
        ' own delimiter.
        elo.ELOObject.CreateStructure(d & jahr & d & "Debitoren" & d & "Rechnungen" & d & "B")

        Dim pdf = Path.Combine(Path.GetTempPath(), "R-1.pdf")
        File.WriteAllText(pdf, "Rechnung R-1")
        Dim register = elo.GetRigisterZuKunde("10042", "Müller", "", " Beispiel")
        ' Postbox, tagging and filing run in this order, as the print engine calls them: the file
        ' is tagged while in the postbox and then filed.
        Assert.True(elo.ELOObject.AddPostboxFile(pdf))
        elo.Verschlagworten_Debitor(strKzBez:=register.DocumentName, strKdNr:="10042", strRechNr:="R-1", PDFArchivierung:=True)
        Assert.True(elo.Ablegen_Debitor(ELOStruct.AblageortDebitor.RECHNUNG, register.Register))

        Dim ablage = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "ELO", Archiv, "Archiv", jahr, "Debitoren", "Rechnungen", "B")
        Assert.Equal("Rechnung R-1", File.ReadAllText(Directory.GetFiles(ablage, "*.pdf").Single()))
        ' The ESW keyword file holds the short name built from the fourth argument and the
        ' customer number.
        Assert.Contains("Kurz= Beispiel.10042", File.ReadAllLines(Directory.GetFiles(ablage, "*.ESW").Single()))
    End Sub

    <Fact>
    Public Sub TheRegisterFollowsTheNameChosenInTheSettings()
        Dim elo As New ELO
        VorgabeStr.SaveVorgabewert("bytRegister", CStr(ELO.RegisterAblage.Name1))
        Dim r = elo.GetRigisterZuKunde("7", "Zander", "Berta", "Suche")
        ' With Name1 chosen, the register is the first letter of "Zander" and the document name is
        ' that name plus the number.
        Assert.Equal({"Z", "Zander.7"}, {r.Register, r.DocumentName})

        VorgabeStr.SaveVorgabewert("bytRegister", CStr(ELO.RegisterAblage.Name2))
        r = elo.GetRigisterZuKunde("7", "Zander", "", "Suche")
        ' With Name2 chosen but an empty second name, the register falls back to "sonstige" and
        ' the name to "unbekannt".
        Assert.Equal({"sonstige", "unbekannt"}, {r.Register, r.DocumentName})
        ' The setting is put back to SuchName so later tests find the choice they expect.
        VorgabeStr.SaveVorgabewert("bytRegister", CStr(ELO.RegisterAblage.SuchName))
    End Sub
End Class
