' Holds a single shared SqlConnector, created when the class is first initialized.
Option Strict Off

Imports Quatero.Basis.Datenbank
Class DbConnect
  Public Shared Property SqlConnector As New SqlConnector()
End Class
