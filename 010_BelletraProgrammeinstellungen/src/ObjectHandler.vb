''' <summary>
''' Shared auto-property holding one MainWindow reference, Nothing until assigned.
''' </summary>
Public Class ObjectHandler
    Public Shared Property Hauptfenster() As MainWindow
End Class
