''' <summary>
''' Base of a creditor booking. KreditorBuchung in the creditors' part holds its row and commands
''' itself; the sign rule of the booking kinds is kept here.
''' </summary>
Public Class KreditorBuchungBase

    ''' <summary>
    ''' The stored sign follows the booking kind: invoices (and their split parts) and the booking
    ''' of a credit note against an invoice on the credit note's side are stored negative, all
    ''' others positive. The open amount is the negated sum of the bookings.
    ''' </summary>
    Protected Function SetKreditorVorzeichen(ByVal Betrag As Double, ByVal EvrovanKonto As KreditorEvrovanKonto) As Double
        Select Case EvrovanKonto
            Case KreditorEvrovanKonto.Eingangsrechnung, KreditorEvrovanKonto.KPL, KreditorEvrovanKonto.VER,
                 KreditorEvrovanKonto.Gutschriftverbuchung, KreditorEvrovanKonto.GSS
                Return Math.Abs(Betrag) * -1
            Case Else
                Return Math.Abs(Betrag)
        End Select
    End Function

End Class
