' Declares a subclass of Artikel_SqlConnector that adds no members, so it behaves exactly like its
' base class.
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Controls.Misc
Imports Quatero.Basis.DatenBank

Public Class DatenHandling_Tools
    Inherits Artikel_SqlConnector


End Class
