Namespace Global.Belletra.Basis
    Partial Public Class Registrierung
        ''' <summary>Licensed TSE registers; none here, so no register is signed up for a TSE.</summary>
        Public ReadOnly Property KassenSichV_AnzahlKassen As Integer
            Get
                Return 0
            End Get
        End Property

        ''' <summary>The customer number of the branch module licence; none here.</summary>
        Public ReadOnly Property LiBraS_FilialModulNr As String
            Get
                Return ""
            End Get
        End Property
    End Class
End Namespace
