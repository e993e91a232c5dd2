Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Subscription module; never granted here.</summary>
        Public ReadOnly Property Aboverwaltung As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Licensed as the book-trade edition; no licence data here, so not granted.</summary>
        Public ReadOnly Property isBuchProg As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
