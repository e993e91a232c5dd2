Imports BelleTra.Artikel.Allgemein

''' <summary>
''' The till's article search: the hits of the last search, handed out a page at a time. A page
''' past either end is empty, so the till keeps the page it shows.
''' </summary>
Public Class ArtikelSucheKasse
    Private Shared Treffer As New List(Of Long)
    Private Shared Seite As Integer
    Private Shared SeitenGröße As Integer = 50

    Public Shared Function Suchen(Suchbegriff As String, Anzahl As Integer, Eingrenzung As EingrenzungSuche, VollTextSuche As Boolean) As ArtikelSuchenKasseResult
        Treffer = ArtikelConnect.DatenSuche(Suchbegriff, False, Eingrenzung, False, VollTextSuche).Rows.Cast(Of DataRow).Select(Function(r) CLng(r("Artikelident"))).ToList()
        SeitenGröße = Math.Max(1, Anzahl)
        Seite = 0
        Return SeiteLesen(0)
    End Function

    Public Shared Function Weiter() As ArtikelSuchenKasseResult
        Return SeiteLesen(Seite + 1)
    End Function

    Public Shared Function zurück() As ArtikelSuchenKasseResult
        Return SeiteLesen(Seite - 1)
    End Function

    Private Shared Function SeiteLesen(Nr As Integer) As ArtikelSuchenKasseResult
        Dim Von As Integer = Nr * SeitenGröße
        If Nr < 0 OrElse (Von >= Treffer.Count AndAlso Nr > 0) Then Return New ArtikelSuchenKasseResult
        Seite = Nr
        Dim col As New ArtikelCollection
        For Each Ident In Treffer.Skip(Von).Take(SeitenGröße)
            col.Add(New ArtikelBase(Ident))
        Next
        Return New ArtikelSuchenKasseResult(col.Count, col, Von, Von + col.Count - 1)
    End Function
End Class
