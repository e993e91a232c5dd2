Imports System.Data.SqlClient
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Daten.Sätze

''' <summary>
''' The article search that the other parts run without a window: set HKZ, SuchIndex, Suchbegriff,
''' Suchart and the price options, call StartSatzSuche, then read the first hit as ArtikelSatz
''' with its sub-articles, raw materials and file links; AnzahlSaetze then holds the number of hits.
''' </summary>
Public Class Suche
    Inherits ArtikelSuchenStored

    Public Property RohstoffeLesen As Boolean = False
    ''' <summary>The customer the search is made for.</summary>
    Public Property AdrNummer As Integer
    Public Property ArtikelSatz As ArtikelSuchSatz

    Public ReadOnly Property UnterArtikel As UnterArtikel
        Get
            Return ArtikelSatz?.UnterArtikel
        End Get
    End Property

    Public ReadOnly Property DateiLinks As Artikel_Bilder_Verarbeiten
        Get
            Return ArtikelSatz?.DateiLinks
        End Get
    End Property

    Public ReadOnly Property Rohstoffe As Artikel_Rohstoffe_Verarbeiten
        Get
            Return ArtikelSatz?.Rohstoffe
        End Get
    End Property

    Public Sub New()
        Init()
    End Sub

    ''' <summary>Searches the article with this Nummer (its ID), in every HKZ.</summary>
    Public Sub New(ByVal Nummer As Integer)
        Init()
        ArtikelID = Nummer
        HKZ = ""
        SuchIndex = ArtikelSuche.SuchIndexe.cnstID
        Suchbegriff = Nummer.ToString
        Suchart = enumSuchRichtung.Exakt
    End Sub

    Public Sub Init()
        ArtikelSatz = Nothing
    End Sub

    ''' <summary>
    ''' Runs the stored search ArtikelSuchen and fills ArtikelSatz from its first row; reference
    ''' articles are read as well when asked for.
    ''' </summary>
    Public Sub StartSatzSuche(Optional ByVal ReferenzArtikelLesen As Boolean = False)
        Init()
        Dim Daten As New DataTable
        Using Command As New SqlCommand
            SuchenStoredParameterBesetzen(Command)
            Using dataRdr As SqlDataReader = Command.ExecuteReader
                Daten.Load(dataRdr)
            End Using
        End Using
        AnzahlSaetze = Daten.Rows.Count
        If AnzahlSaetze > 0 Then SatzFüllen(Daten.Rows(0), DatenSourceBeimLesen.Artikel_SuchenStored, ReferenzArtikelLesen)
    End Sub

    Private Sub SatzFüllen(ByVal Row As DataRow, ByVal Quelle As DatenSourceBeimLesen, ByVal ReferenzArtikelLesen As Boolean)
        ArtikelSatz = New ArtikelSuchSatz With {.AufrufVonModul = AufrufVonModul, .MitKupfer = MitKupfer,
            .RohstoffeLesen = RohstoffeLesen, .ReferenzArtikelLesen = ReferenzArtikelLesen}
        ArtikelSatz.SuchSatzFüllen(Row, "Nummer", Quelle, LangTextLesen)
    End Sub

End Class
