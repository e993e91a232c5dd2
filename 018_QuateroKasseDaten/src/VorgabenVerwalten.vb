''' <summary>
''' Holds the register settings (Vorgabewerte) of the running program. The callers reach
''' globalVorgaben through the module, also without naming it.
''' </summary>
Public Module VorgabenVerwalten
    Private m_globalVar As Vorgabewerte

    ''' <summary>
    '''     Liest den Inhalt der Vorgabetabelle
    ''' </summary>
    Public Sub globalVorgabenNachlesen()
        m_globalVar = Nothing
        m_globalVar = New Vorgabewerte
    End Sub

    ''' <summary>The connector of the register data (Vorgabewerte.SqlConnector) for the classes of this part.</summary>
    Friend ReadOnly Property SqlConnector As Quatero.Basis.Datenbank.SqlConnector
        Get
            Return Vorgabewerte.SqlConnector
        End Get
    End Property

    Public Function globalVorgaben() As Vorgabewerte
        If m_globalVar Is Nothing Then m_globalVar = New Vorgabewerte
        Return m_globalVar
    End Function
End Module
