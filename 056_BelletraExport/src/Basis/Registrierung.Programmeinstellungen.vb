Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Belbetix (ticket sale) licence; never granted here.</summary>
        Public ReadOnly Property BelbetixKunde As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Call center module licence; never granted here.</summary>
        Public ReadOnly Property CallCenter As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
