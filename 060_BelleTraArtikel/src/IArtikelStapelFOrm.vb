''' <summary>
''' Article batch forms (ArtikelStapel's sub forms) switch their view through SetAnsicht and carry
''' the batch option they show.
''' </summary>
Public Interface IArtikelStapelFOrm
    Sub SetAnsicht(ByVal nArtikelStapelOption As ArtikelStapelOption)
    Property ArtikelStapelOption As ArtikelStapelOption
End Interface
