''' <summary>
''' Holds a net and a gross amount; MWST returns a set value, or Brutto minus Netto while it is zero
''' (for example Netto 100, Brutto 119 gives 19).
''' </summary>
Public Structure TypTeilbetrag
    Public Netto As Double
    Public Brutto As Double
    Dim dblMWST As Double
    Property MWST As Double
        Get
            If dblMWST = 0 Then
                Return Brutto - Netto
            Else
                Return dblMWST
            End If
        End Get
        Set(value As Double)
            dblMWST = value
        End Set
    End Property
End Structure
