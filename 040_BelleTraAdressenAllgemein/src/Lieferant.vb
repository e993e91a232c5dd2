''' <summary>
''' AuslieferungUndZusammenschluss (3) is its own value, so a test for = Auslieferung does not match
''' it.
''' </summary>
Public Enum LieferantTyp As Byte
    ''' <summary>
    ''' nicht interessant, geht auch als Buchhändler durch
    ''' </summary>
    Standard = 0
    ''' <summary>
    ''' Für Auslieferungen benutzt
    ''' </summary>
    Auslieferung = 1
    ''' <summary>
    ''' Dient als Zusammenschlussverlag
    ''' </summary>
    Verlagszusammenschluss = 2
    ''' <summary>
    ''' Auslieferung UND Zusammenschlussverlag
    ''' </summary>
    AuslieferungUndZusammenschluss = 3
    ''' <summary>
    ''' Für Vertreter
    ''' </summary>
    Vertreter = 4

End Enum
''' <summary>
''' Vertreter is 2 here but 4 in LieferantTyp, so values cannot be cast between the two.
''' </summary>
Public Enum LieferantZuordnungsTyp As Byte
    ''' <summary>
    ''' nur ein Verlag
    ''' </summary>
    Standard = 0
    ''' <summary>
    ''' Verlag wird ausgeliefert (Bekommt A-Gutschriften)
    ''' </summary>
    Auslieferung = 1
    ''' <summary>
    ''' Vertreter des Verlags
    ''' </summary>
    Vertreter = 2

End Enum
''' <summary>
''' Matches LieferantTyp for 0 to 4; Alles = 99 lies outside that range.
''' </summary>
Public Enum LieferantTypSuchFilter As Byte
    ''' <summary>
    ''' nicht interessant, geht auch als Buchhändler durch
    ''' </summary>
    Standard = 0
    ''' <summary>
    ''' Für Auslieferungen benutzt
    ''' </summary>
    Auslieferung = 1
    ''' <summary>
    ''' Dient als Zusammenschlussverlag
    ''' </summary>
    Verlagszusammenschluss = 2
    ''' <summary>
    ''' Auslieferung UND Zusammenschlussverlag
    ''' </summary>
    AuslieferungUndZusammenschluss = 3
    ''' <summary>
    ''' Für Vertreter
    ''' </summary>
    Vertreter = 4
    Alles = 99
End Enum
