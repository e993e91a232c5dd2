''' <summary>
''' Declares no members here; Einstellungen keeps an instance of it to run its SQL commands.
''' </summary>
Public Class ELSSchnittstelle
End Class
