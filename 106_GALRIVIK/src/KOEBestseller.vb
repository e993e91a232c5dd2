''' <summary>
''' Category codes run from 100 to 160 in steps of ten, and 0 is unused.
''' </summary>
Public Enum KOEBestseller
    HardcoverBelletristik = 100
    TaschenbuchBelletrstik = 110
    HardcoverSachbuch = 120
    TaschenbuchSachbuch = 130
    Hoerbuch = 140
    KinderJugenhoerbuch = 150
    Wirtschaft = 160

End Enum
