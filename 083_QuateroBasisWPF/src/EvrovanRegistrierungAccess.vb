Option Compare Text
Imports System.ServiceModel
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry

Public Class EvrovanRegistrierungAccess

    ''' <summary>Stellt fest, ob unsere Funktion einen Wert für eine Modulfreigabe hat. Ob also ein Modul verfügbar ist (bzw freigeschaltet) </summary>
    ''' <param name="nModul">Das abzufragende Modul</param>
    ''' <remarks>Ja - Das nennt man ZUGRIFFSKONTROLLE.</remarks>
    Public Shared Function ModulFreigeschalten(ByVal nModul As Registrierung.Modul) As Boolean
        Return ModulFreigeschalten(nModul, True)
    End Function

    ''' <summary>Stellt fest, ob unsere Funktion einen Wert für eine Modulfreigabe hat. Ob also ein Modul verfügbar ist (bzw freigeschaltet) </summary>
    ''' <param name="nModul">Das abzufragende Modul</param>
    ''' <remarks>Ja - Das nennt man ZUGRIFFSKONTROLLE.</remarks>
    Public Shared Function ModulFreigeschalten(ByVal nModul As Registrierung.Modul, ByVal nMeldungAusgeben As Boolean) As Boolean

        Dim objaufrufAccess As New EvrovanWpfAccessAufruf
        Dim vList As Object = objaufrufAccess.RunFunctionWithArgs("ModulFreigeschalten", Registrierung.Modul.Alles, nMeldungAusgeben, "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚", "╚")
        Dim myResult As String = UtilString.NZ(vList, "falsch")
        If objaufrufAccess.NDdeError Then Return True
        If myResult.ToLower <> "wahr" AndAlso myResult.ToLower <> "true" AndAlso myResult <> "1" AndAlso myResult <> "-1" Then Return False

        Return True
    End Function

End Class
