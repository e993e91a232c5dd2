''' <summary>
''' Two shared string properties hold fixed key texts; callers may reassign them at runtime.
''' </summary>
Public Class AuftragVorgabenKeys

    Public Shared Property AngebotNachDruckSperren As String = "AUFTR_Angebot_Sperren1"
    Public Shared Property AngebotNachWechselnInAuftragSperren As String = "AUFTR_Angebot_Sperren2"

End Class
