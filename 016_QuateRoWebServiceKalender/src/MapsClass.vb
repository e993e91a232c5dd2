Imports QuateRo.WebService.Kalender.MapsSOAP

''' <summary>
''' The maps client: asks the maps interface of the server number whether the customer is
''' registered for the number of geocoding calls about to be made.
''' </summary>
Public Class MapsClass

    Private ReadOnly _Soap As New MapsSchnittstelle
    Private ReadOnly _Login As New LoginStruct

    Public Sub New(ByVal Version As Double, ByVal Evrovan_ServerNr As Integer, ByVal Evrovan_KdNr As Integer)
        ServiceInit(_Soap, Evrovan_ServerNr, UrlTyp.MapsApi)
        _Login.Version = Version
        _Login.Zertifikat = EvrovanZertifikat
        _Login.Evrovan_KdNr = Evrovan_KdNr
    End Sub

    Public Function CheckMapsRegistrierung(ByVal GeocodingApiAufrufe As Integer) As MapsCheckResponseStruct
        Return _Soap.CheckMapsRegistrierung(_Login, GeocodingApiAufrufe)
    End Function

End Class
