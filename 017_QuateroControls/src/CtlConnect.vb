' Holds one SqlConnector shared by all users of this class; it is created on first use and can be
' replaced through the shared property.
Imports Quatero.Basis.Datenbank

Public Class CtlConnect

    Private Shared _SqlConnector As New Quatero.Basis.Datenbank.SqlConnector
    Public Shared Property SqlConnector() As SqlConnector
        Get
            Return _SqlConnector
        End Get
        Set(ByVal value As SqlConnector)
            _SqlConnector = value
        End Set
    End Property

End Class
