' Loads a type at run time from a fixed assembly path and keeps the instance. It forwards requests
' to start an order or refresh the order view to that instance, passing the program part as an
' enum.
Imports Quatero.Basis
Imports Quatero.Elo

Public Class tpRegieConnect
    Private _RegieStart As Object

    Sub New()
        Dim regCL As New Quatero.Basis.Datentypen.ClassLoader("Quatero.ABA_Online, Version=1.0.0.0, Culture=neutral, PublicKeyToken=ed4c5324be729b19", "C:\quatero.net\DLLs\Quatero.ABA_Online.dll", "Quatero.ABA_Online.ProgrammStart")
        _RegieStart = regCL.GetInctance()

    End Sub

    Public Enum Programmteil
        RegieProgramm = 1
        AuftragWebService = 2
    End Enum

    Sub RegieAuftragStarten(ByVal nVorgang As String, ByVal nTerminLfdNr As String, ByVal nProgModul As Programmteil)
        ' The call is late-bound on Object, so the member is resolved by name at run time, and any
        ' mismatch only shows up when it is called.
        _RegieStart.RegieAuftragStarten(nVorgang, nTerminLfdNr, nProgModul)
    End Sub

    Sub RegieAuftragAnsichtAktualisieren(ByVal nVorgang As String, ByVal nProgModul As Programmteil)
        _RegieStart.RegieAuftragAnsichtAktualisieren(nVorgang, nProgModul)
    End Sub


End Class
