' Declares the read-mode and write-mode codes used by article data access, on top of the inherited
' SQL connector.
Imports Quatero.Artikel.Daten

Public Class Funktionen
    Inherits Artikel_SqlConnector

    Public Enum LeseArt
        Erster = 1
        Naechster = 2
        Vorher = 3
        Letzter = 4
        Wahlfrei = 5
        ArtikelIdent = 6
        HKZ_Bestellnummer = 7
    End Enum
    Public Enum Schreibart
        Anlegen = 1
        Update = 2
    End Enum
End Class
