' Loads the ProgrammStart type from a separately stored assembly when constructed. It then
' forwards order start and view refresh calls to that instance. Because _RegieStart is typed
' Object, these calls are late-bound and resolve only at run time.
Imports Quatero.Basis.Datentypen

Public Class KDRegieConnect
    Dim _RegieStart As Object

    ''' <summary>
    ''' Passed unchanged to the loaded instance to tell it which caller started it.
    ''' </summary>
    Public Enum Programmteil
        RegieProgramm = 1
        AuftragWebService = 2
    End Enum

    Public Sub New()
        Dim AbaOnlink As New ClassLoader("Quatero.ABA_Online, Version=1.0.0.0, Culture=neutral, PublicKeyToken=ed4c5324be729b19", "C:\quatero.net\DLLs\Quatero.ABA_Online.dll", "Quatero.ABA_Online.ProgrammStart")
        _RegieStart = AbaOnlink.GetInctance()
    End Sub

    Public Sub RegieAuftragStarten(ByVal nVorgang As String, ByVal nTerminLfdNr As String, ByVal nProgModul As KDRegieConnect.Programmteil)
        _RegieStart.RegieAuftragStarten(nVorgang, nTerminLfdNr, nProgModul)
    End Sub

    Public Sub RegieAuftragAnsichtAktualisieren(ByVal nVorgang As String, ByVal nProgModul As KDRegieConnect.Programmteil)
        _RegieStart.RegieAuftragAnsichtAktualisieren(nVorgang, nProgModul)
    End Sub
End Class
