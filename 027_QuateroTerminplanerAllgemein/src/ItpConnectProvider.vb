''' <summary>
''' Declares two calls: showing an appointment by ProjektId and LfdNr, and creating a customer
''' appointment with optional date.
''' </summary>
Public Interface ItpConnectProvider

    Sub OpenTerminplanerShowTermin(ByVal ProjektId As Integer, ByVal LfdNr As Integer)
    Sub OpenTerminplanerTerminAnlegen_Kunde(ByVal KdNr As Integer, ByVal Beschreibung As String, Optional ByVal Datum As DateTime = #12/31/1899#)

End Interface
