Namespace Global.Belletra.Basis
    ''' <summary>
    ''' The Belletra licence as the settings hand it on (GlobalVar.LiBraSRegistierung). No licence
    ''' data can be had here, so the check stays in force and refuses: the modules it guards stay
    ''' locked and no customer number is known.
    ''' </summary>
    Public Class Registrierung
        Public ReadOnly Property Nummer As String
            Get
                Return ""
            End Get
        End Property

        ''' <summary>Stock web service module; never granted here.</summary>
        Public ReadOnly Property Webservice_Bestandsanzeige As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Bestseller list sales export module; never granted here.</summary>
        Public ReadOnly Property HarenBestListe As Boolean
            Get
                Return False
            End Get
        End Property

        ''' <summary>Alphabuch bookshop licence; never granted here.</summary>
        Public ReadOnly Property IsAlphaBuchBuchhandlung As Boolean
            Get
                Return False
            End Get
        End Property
    End Class
End Namespace
