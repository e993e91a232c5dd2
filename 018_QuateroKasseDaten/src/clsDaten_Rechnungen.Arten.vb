Partial Public Class clsDaten_Rechnungen
    ''' <summary>
    ''' KleinteilKopf.Art of the small orders whose delivery notes and invoices the register takes
    ''' over (the numbering of the order parts; orders from ordering and picking follow it).
    ''' </summary>
    Public Enum eVorgangsArt
        Rechnung = 1
        Lieferschein = 2
        Auftrag = 8
        Bestellung = 9
        Kommisionierung = 10
    End Enum
End Class
