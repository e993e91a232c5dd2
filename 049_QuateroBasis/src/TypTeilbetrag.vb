''' <summary>
''' Holds a net and a gross amount. MWST returns the stored tax when it is nonzero, otherwise Brutto
''' minus Netto, e.g. 119 − 100 = 19. Setting it to 0 restores the derived value.
''' </summary>
Public Structure TypTeilbetrag
    Public Netto As Double
    Public Brutto As Double
    Private dblMWST As Double

    Public Property MWST As Double
        Get
            If dblMWST = 0 Then
                Return Brutto - Netto
            Else
                Return dblMWST
            End If
        End Get
        Set(ByVal Value As Double)
            dblMWST = Value
        End Set
    End Property
End Structure
