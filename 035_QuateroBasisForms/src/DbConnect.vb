' Exposes one shared SqlConnector, created when the class initializes and replaceable through the
' setter.
Imports Quatero.Basis.Datenbank

Friend Class DbConnect

    Public Shared Property SqlConnector As SqlConnector = New SqlConnector

End Class
