''' <summary>
''' Holds nine distinct integer codes, 0 to 8, as public constants; the class has no fields or
''' methods, so it serves only as one shared set of named values.
''' </summary>
Public Class clsBasePositionSonstDaten
    Public Const AllgemeineVerarbeitungsinfo As Integer = 0
    Public Const MobileOffer_ArtikelEntfernt As Integer = 1
    Public Const MobileOffer_ArtikelMengeGeaendert As Integer = 2
    Public Const MobileOffer_ArtikelTextGeaendert As Integer = 3
    Public Const MobileOffer_PaketTextGeaendert As Integer = 4
    Public Const MobileOffer_ArtikelOhneEK As Integer = 5
    Public Const MobileOffer_VerarbInfo As Integer = 6

    Public Const PositionFarbmarkierung As Integer = 7
    Public Const AnAufmassAppUebertragen As Integer = 8

End Class
