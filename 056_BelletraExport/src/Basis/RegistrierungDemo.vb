Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Without a licence the program runs as a demo: always so here.</summary>
        Public ReadOnly Property isDemoVersion As Boolean
            Get
                Return True
            End Get
        End Property
    End Class
End Namespace
