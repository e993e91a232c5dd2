''' <summary>
''' Comparison operators and AND/OR link options for narrowing article lists, each with Nix = -1
''' meaning no choice.
''' </summary>
Public Enum ArtikelEingrenzFilterVergleichOption
    Nix = -1
    Gleich = 0
    Ungleich
    KleinerAls
    GroeßerAls
    KleinerOderGleich
    GroeßerOderGleich
    VonBis
    Leer
    NichtLeer
    BeginntMit
    EndetMit
    Beinhaltet
End Enum

Public Enum ArtikelEingrenzFilterVerknüpfungOption
    Nix = -1
    Und = 0
    Oder
End Enum
