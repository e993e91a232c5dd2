Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben

''' <summary>
''' A currency of table Währungen (WKZID, WKZ, FaktorEUR = units per EUR, DINWKZ), read through
''' 057's WährungenTableAdapter. The home currency is setting "Hauswaehrung" (WKZID, default 1),
''' the print currency setting "Druckwaehrung" (default: the home currency). A currency that is
''' not found has WKZID -1 and FaktorEUR 0.
''' </summary>
Public Class Waehrung

    Public Property WKZID As Integer = -1
    Public Property WKZ As String
    Public Property FaktorEUR As Double
    Public Property DINWKZ As String

    Public Shared Function GetHauswaehrung() As Waehrung
        Return GetWaehrung(CByte(VorgabeInt.GetVorgabewert("Hauswaehrung", 1)))
    End Function

    Public Shared Function GetDruckwaehrung() As Waehrung
        Return GetWaehrung(CByte(VorgabeInt.GetVorgabewert("Druckwaehrung", VorgabeInt.GetVorgabewert("Hauswaehrung", 1))))
    End Function

    Public Shared Function GetWaehrung(ByVal WKZID As Byte) As Waehrung
        Using da As New tblWährungenTableAdapters.WährungenTableAdapter
            Return FromRow(da.GetDataByWKZID(WKZID).FirstOrDefault())
        End Using
    End Function

    ''' <summary>WKZ is the currency's code or its DIN code.</summary>
    Public Shared Function GetWaehrung(ByVal WKZ As String) As Waehrung
        Using da As New tblWährungenTableAdapters.WährungenTableAdapter
            Return FromRow(da.GetData().FirstOrDefault(Function(r) r.WKZ = WKZ OrElse r.DINWKZ = WKZ))
        End Using
    End Function

    Private Shared Function FromRow(ByVal row As tblWährungen.WährungenRow) As Waehrung
        Dim result As New Waehrung
        If row IsNot Nothing Then
            result.WKZID = row.WKZID
            result.WKZ = row.WKZ
            result.FaktorEUR = If(row.IsFaktorEURNull, 0, CDbl(row.FaktorEUR))
            result.DINWKZ = row.DINWKZ
        End If
        Return result
    End Function

    ''' <summary>The WKZID as text of at least Stellen digits.</summary>
    Public Function GetWKZID(ByVal Stellen As Integer) As String
        Return WKZID.ToString(New String("0"c, Math.Max(Stellen, 1)))
    End Function

    ''' <summary>
    ''' Betrag in currency Von converted to currency Nach through their FaktorEUR:
    ''' Betrag * Nach / Von. An amount with a currency without factor stays unchanged.
    ''' </summary>
    Public Shared Function WährungWechseln(ByVal Von As Waehrung, ByVal Nach As Waehrung, ByVal Betrag As Double) As Double
        If Von.FaktorEUR = 0 OrElse Nach.FaktorEUR = 0 Then Return Betrag
        Return Betrag * Nach.FaktorEUR / Von.FaktorEUR
    End Function

    Public Shared Function WährungWechseln(ByVal VonWKZ As String, ByVal NachWKZ As String, ByVal Betrag As Double) As Double
        Return WährungWechseln(GetWaehrung(VonWKZ), GetWaehrung(NachWKZ), Betrag)
    End Function

    ''' <summary>The rate from home to print currency that two amounts of one document show.</summary>
    Public Shared Function GetUmrechnungskursHausZuDruck(ByVal HausBetrag As Double, ByVal DruckBetrag As Double) As Double
        If HausBetrag = 0 Then Return 1
        Return DruckBetrag / HausBetrag
    End Function

End Class
