Imports Quatero.Adressen.Allgemein

''' <summary>
''' Remembers the last thing the customer tree showed, a search term or a chosen list of
''' addresses with its article filter, so that LetzteSuchAuswahlAnzeigen can show it again.
''' </summary>
Public Class KISBaumAnzeigeSpeicher

    Private Shared _Suchbegriff As String
    Private Shared _Auswahl As AdresseCollection
    Private Shared _MitArtikelSucheFilter As Boolean

    Public Shared Sub SuchbegirffSpeichern(ByVal Suchbegriff As String)
        _Suchbegriff = Suchbegriff
        _Auswahl = Nothing
    End Sub

    Public Shared Sub AuswahlSpeichern(ByVal Auswahl As AdresseCollection, ByVal MitArtikelSucheFilter As Boolean)
        _Auswahl = Auswahl
        _MitArtikelSucheFilter = MitArtikelSucheFilter
        _Suchbegriff = Nothing
    End Sub

    ''' <summary>
    ''' Repeats the last search or shows the last choice again; nothing when neither was kept.
    ''' </summary>
    Public Shared Sub LetzteSuchAuswahlAnzeigen(ByVal SucheStarten As KISBaumProvider.DelSucheStarten, ByVal ShowAdressen As KISBaumProvider.DelShowAdressen)
        If _Auswahl IsNot Nothing Then
            ShowAdressen(_Auswahl, _MitArtikelSucheFilter)
        ElseIf _Suchbegriff IsNot Nothing Then
            Dim Suchbegriff As String = _Suchbegriff
            SucheStarten(Suchbegriff)
        End If
    End Sub

End Class
