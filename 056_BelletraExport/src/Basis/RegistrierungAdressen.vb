Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>The restricted edition: without licence data only its functions are open.</summary>
        Public ReadOnly Property Light As Boolean
            Get
                Return True
            End Get
        End Property
        ''' <summary>Staff time recording module; never granted here.</summary>
        Public ReadOnly Property Zeiterfassung As Boolean
            Get
                Return False
            End Get
        End Property
        ''' <summary>The licensee's company as the licence names it; none is known here.</summary>
        Public ReadOnly Property FirmaOnline As String
            Get
                Return ""
            End Get
        End Property
    End Class
End Namespace
