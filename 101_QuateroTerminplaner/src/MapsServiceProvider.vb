Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports QuateRo.WebService.Kalender

''' <summary>
''' Asks the maps registration service (016's MapsClass) before addresses are geocoded, whether
''' this customer may make that many geocoding calls; tells the user when not.
''' </summary>
Public Class MapsServiceProvider

    Public Function CheckMapsRegistrierung(ByVal GeocodingApiAufrufe As Integer) As Boolean
        Try
            Dim Maps As New MapsClass(App.Globals.ProgrammVersion, WebserviceConfig.ServerNr_GoogleMapsSchnittstelle, _
                                      VorgabeInt.GetVorgabewert("EvrovanKundenNr", 999999))
            Dim Antwort = Maps.CheckMapsRegistrierung(GeocodingApiAufrufe)
            If Antwort IsNot Nothing AndAlso Antwort.Registriert Then Return True
            Dim Meldung As String = "Der Kartendienst ist nicht registriert."
            If Antwort IsNot Nothing AndAlso Antwort.Response IsNot Nothing Then Meldung &= vbNewLine & Antwort.Response.Meldung
            MsgBox(Meldung, MsgBoxStyle.Exclamation, "Karte")
        Catch ex As Exception
            MsgBox("Der Kartendienst ist nicht erreichbar: " & ex.Message, MsgBoxStyle.Exclamation, "Karte")
        End Try
        Return False
    End Function

End Class
