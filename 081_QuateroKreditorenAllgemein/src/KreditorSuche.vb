Imports Quatero.Basis.Datentypen

''' <summary>
''' The payables part's search (Quatero.Kreditoren.KrediConnectSuche), reached through the class
''' loader as DebitorSuche reaches the receivables part's.
''' </summary>
Public Class KreditorSuche

    Private _ConnSuche As IKrediConnectSuche

    Public Sub New()
        Dim loader As New ClassLoader("Quatero.Kreditoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=ddf963a67c59f82d", "C:\quatero.net\DLLs\Quatero.Kreditoren.dll", "Quatero.Kreditoren.KrediConnectSuche")
        _ConnSuche = TryCast(loader.GetInctance, IKrediConnectSuche)
    End Sub

    Public Function Suchen() As KreditorBase
        Return _ConnSuche.Suchen()
    End Function

End Class

Partial Public Interface IKrediConnectSuche
    Function Suchen() As KreditorBase
End Interface
