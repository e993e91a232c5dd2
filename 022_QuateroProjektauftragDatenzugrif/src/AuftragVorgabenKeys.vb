''' <summary>
''' Exposes two shared, settable string properties holding setting keys, so callers can swap either
''' key at runtime.
''' </summary>
Public Class AuftragVorgabenKeys


#Region "Abfragen"
    Public Shared Property AngebotNachDruckSperren As String = "AUFTR_Angebot_Sperren1"
    Public Shared Property AngebotNachWechselnInAuftragSperren As String = "AUFTR_Angebot_Sperren2"

#End Region

End Class
