Imports Quatero.Basis.Vorgaben

Namespace Global.Belletra.Basis.Variables
    ''' <summary>The settings the article detail screens (060) read.</summary>
    Partial Public NotInheritable Class GlobalVar
        ''' <summary>Ordering splits the planned quantity into reservations and subscriptions.</summary>
        Public Shared ReadOnly Property Artikel_ReservierungenAusAbosBeimBestellenErzeugen As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("Artikel_ReservierungenAusAbosBeimBestellenErzeugen", False)
            End Get
        End Property
        ''' <summary>Subscriptions are opened in the program itself, not in the Access front end.</summary>
        Public Shared ReadOnly Property DotNetAktiv_Abo As Boolean
            Get
                Return VorgabeBool.GetVorgabewert("DotNetAktiv_Abo", False)
            End Get
        End Property
        ''' <summary>1: the article shows the plain ordered quantity, else ordered AO/BE.</summary>
        Public Shared ReadOnly Property Artikel_BestellAnzeige As Integer
            Get
                Return VorgabeInt.GetVorgabewert("Artikel_BestellAnzeige", 1)
            End Get
        End Property
    End Class
End Namespace
