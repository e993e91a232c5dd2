Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Live sales statistics module; never granted here.</summary>
        Public ReadOnly Property LiveStatistik As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
