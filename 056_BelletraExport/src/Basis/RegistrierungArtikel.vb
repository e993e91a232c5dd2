Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Article modules of the licence (Könemann customer prices, sales price calculation, stock keeping by stores); never granted here.</summary>
        Public ReadOnly Property KönemannKunde As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property Lagerverwaltung As Boolean
            Get
                Return False
            End Get
        End Property

        Public ReadOnly Property VKKalkulieren As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
