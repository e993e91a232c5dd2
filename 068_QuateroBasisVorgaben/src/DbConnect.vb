Imports Quatero.Basis.Datenbank

''' <summary>
''' This part's connection: the pages call SqlConnector without qualification (a module, so its
''' member comes before the Datenbank type of the same name).
''' </summary>
Friend Module DbConnect
    ''' <summary>
    ''' One connector shared by every caller in this assembly, created with the module.
    ''' </summary>
    Public Property SqlConnector As New SqlConnector
End Module
