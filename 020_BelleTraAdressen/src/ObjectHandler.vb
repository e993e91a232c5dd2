' Holds application-wide shared state: a search term that can be copied to the clipboard, and two
' lookup tables loaded from the address database on first read and cached. Both tables begin with
' a blank row (0 and empty text) ahead of the real entries.
Imports System.Data.SqlClient
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen

Public Class ObjectHandler


    Shared Sub New()

        InternetSuchbegriff = ""


    End Sub

    Public Shared Property InternetSuchbegriff

    Public Shared Sub CopyToClipboard()
        ' An empty term leaves the clipboard unchanged.
        If InternetSuchbegriff <> "" Then Clipboard.SetText(InternetSuchbegriff)
    End Sub


    Private Shared _LieferantenListe As DataTable
    Public Shared Property LieferantenListe As DataTable
        Get
            ' Loaded only while the cache is Nothing, so setting the property to Nothing forces a
            ' reload on the next read.
            If _LieferantenListe Is Nothing Then
                _LieferantenListe = Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT 0 as Nummer, '' as Suchname UNION ALL SELECT Nummer, Suchname FROM Adressen where GRUPPE = 3 and SuchName <> '' and Suchname IS NOT NULL ORDER BY Suchname", False)
            End If
            Return _LieferantenListe
        End Get
        Set(value As DataTable)
            _LieferantenListe = value
        End Set
    End Property

    Private Shared _Bonitätsgruppen As DataTable
    Public Shared Property Bonitätsgruppen As DataTable
        Get
            If _Bonitätsgruppen Is Nothing Then
                ReloadBonitätsgruppen()
            End If
            Return _Bonitätsgruppen
        End Get
        Set(value As DataTable)
            _Bonitätsgruppen = value
        End Set
    End Property

    ''' <summary>
    ''' Replaces the cache unconditionally, unlike the getter, which loads only when empty.
    ''' </summary>
    Public Shared Sub ReloadBonitätsgruppen()
        _Bonitätsgruppen = Nothing
        _Bonitätsgruppen = Adressen.Allgemein.AdrConnect.SqlConnector.GetData("SELECT 0 As Stufe, '' As Bezeichnung UNION ALL SELECT Stufe As Stufe, Bezeichnung FROM Bonitätsgruppen", False)

    End Sub

End Class
