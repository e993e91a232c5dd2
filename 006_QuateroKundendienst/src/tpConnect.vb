''' <summary>
''' This part's way to the scheduler: its connector (101) lies above this part, so it is loaded by
''' name and called through the interface the scheduler base declares.
''' </summary>
Friend Class tpConnect

    Public Shared Sub OpenTerminplanerTerminAnlegen_Kunde(ByVal KdNr As Integer, ByVal Beschreibung As String, Optional ByVal Datum As DateTime = #12/31/1899#)
        Dim Loader As New Quatero.Basis.Datentypen.ClassLoader("Quatero.Terminplaner, Version=1.0.0.0, Culture=neutral, PublicKeyToken=null",
                                                               "C:\quatero.net\DLLs\Quatero.Terminplaner.dll", "Quatero.Terminplaner.tpConnect")
        Dim Provider As Terminplaner.Allgemein.ItpConnectProvider = DirectCast(Loader.GetInctance(), Terminplaner.Allgemein.ItpConnectProvider)
        Provider.OpenTerminplanerTerminAnlegen_Kunde(KdNr, Beschreibung, Datum)
    End Sub

End Class
