''' <summary>
''' An empty class that declares no members and has no behaviour of its own.
''' </summary>
Public Class ZeitenImportieren

End Class
