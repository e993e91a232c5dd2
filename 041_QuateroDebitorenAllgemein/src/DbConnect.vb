''' <summary>
''' The connector this part's own commands use (SqlConnector in DebitorBase, DebitorBuchungBase),
''' created once and shared by every caller in it.
''' </summary>
Friend Module DbConnect
    Public Property SqlConnector As New Quatero.Basis.Datenbank.SqlConnector
End Module
