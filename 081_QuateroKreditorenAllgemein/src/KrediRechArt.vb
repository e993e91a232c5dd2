''' <summary>
''' Which creditor invoices a search takes (values as in the search macros' choice list).
''' </summary>
Public Enum KrediRechArt
    Alle = 0
    offen = 1
    bezahlt = 2
    Ueberzahlt = 3
End Enum
