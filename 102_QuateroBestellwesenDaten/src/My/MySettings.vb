Namespace My

    ''' <summary>
    ''' The part's settings: DBConnect, the connection string of the TableAdapters, is the program's
    ''' connection (SqlConnect), the one the rest of the part reads and writes through.
    ''' </summary>
    Friend NotInheritable Class MySettings
        Public Shared ReadOnly Property [Default] As New MySettings

        Public ReadOnly Property DBConnect As String
            Get
                Return Quatero.Basis.Datenbank.SqlConnect.GetConnectionString()
            End Get
        End Property
    End Class

End Namespace
