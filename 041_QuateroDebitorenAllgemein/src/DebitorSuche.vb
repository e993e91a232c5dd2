' Debtor search that forwards both Suchen overloads to an IDebiConnectSuche object, which the
' constructor obtains from ClassLoader.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen

Public Class DebitorSuche

    Private _ConnSuche As IDebiConnectSuche

    Public Sub New()
        Dim loader As New ClassLoader("Quatero.Debitoren, Version=1.0.0.0, Culture=neutral, PublicKeyToken=a67efc8137fb78e4", "C:\quatero.net\DLLs\Quatero.Debitoren.dll", "Quatero.Debitoren.DebiConnectSuche")
        ' TryCast leaves _ConnSuche Nothing for an incompatible object, and Suchen then throws a
        ' NullReferenceException.
        _ConnSuche = TryCast(loader.GetInctance, IDebiConnectSuche)
    End Sub
    Public Function Suchen() As DebitorBase
        Return _ConnSuche.Suchen()
    End Function

    Public Function Suchen(ByVal SuchWort As String, ByVal RechArt As DebiRechArt) As DebitorBase
        Return _ConnSuche.Suchen(SuchWort, RechArt)
    End Function

End Class
