Option Strict On
Option Explicit On
Option Infer Off
 
''' <summary>
''' Suche Kreditor
''' </summary>
Public Class KrediConnectSuche
    Implements Quatero.Kreditoren.Allgemein.IKrediConnectSuche

    ''' <summary>
    ''' ueberlaed
    ''' </summary>
    Function Suchen() As Quatero.Kreditoren.Allgemein.KreditorBase Implements Quatero.Kreditoren.Allgemein.IKrediConnectSuche.Suchen
        Return Kreditor.Suchen()
    End Function
    ''' <summary>
    ''' ueberlaed
    ''' </summary>
    Function Suchen(ByVal SuchWort As String, ByVal RechArt As Quatero.Kreditoren.Allgemein.KrediRechArt) As Quatero.Kreditoren.Allgemein.KreditorBase Implements Quatero.Kreditoren.Allgemein.IKrediConnectSuche.Suchen
        Return Kreditor.Suchen(SuchWort, RechArt)
    End Function
End Class
