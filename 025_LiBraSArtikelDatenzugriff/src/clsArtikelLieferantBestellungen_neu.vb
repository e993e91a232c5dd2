''' <summary>
''' Wraps rows of the Artikel_LieferantBestellungen table as objects.
''' clsArtikelBestellVorgangCollection reads every row of that table and wraps each one in a
''' clsArtikelBestellVorgang, whose properties read and write the columns of that row. Related data
''' is loaded on first access and cached in fields: the address row found by LieferantNr, a
''' clsArtikelBestellPosCollection with this object as its parent, and the reservation header and
''' detail rows found by VorgangNr. clsArtikel_SonstDaten holds only the integer constants 1 to 6.
''' </summary>
Public Class clsArtikel_SonstDaten
    Public Const Katalogseite_B2C As Integer = 1
    Public Const Katalogseite_B2B As Integer = 2
    Public Const Zolltarifnummer As Integer = 3
    Public Const HerstellerArtikelnummer As Integer = 4
    Public Const HerstellerName As Integer = 5
    Public Const Verkauf_Mindestabnahme As Integer = 6
End Class

Public Class clsArtikelBestellVorgang
    Inherits clsBaseDBDaten

    Private objDABestPos As tblArtikel_LieferantBestellungen_DetailsTableAdapters.Artikel_LieferantBestellungen_DetailsTableAdapter
    Private objDTBestPos As tblArtikel_LieferantBestellungen_Details.Artikel_LieferantBestellungen_DetailsDataTable

    Private objDAArtikel As tblArtikelTableAdapters.ArtikelTableAdapter

    Private objRow As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow

    ''' <summary>
    ''' VorgangNr is the key for every reservation query in this class, so it must hold its final
    ''' value before any of those members is first read.
    ''' </summary>
    Public Property VorgangNr As Integer
        Get
            Return objRow.VorgangNr
        End Get
        Set(ByVal value As Integer)
            ' Like every setter in this class, this changes only the wrapped row and saves nothing
            ' to the database. PropertyChanged is the empty method from clsBaseDBDaten, so it has
            ' no effect unless a subclass overrides it.
            objRow.VorgangNr = value
            PropertyChanged("VorgangNr")
        End Set
    End Property

    Public Property AnfrageNr As Integer
        Get
            Return objRow.AnfrageNr
        End Get
        Set(ByVal value As Integer)
            objRow.AnfrageNr = value
            PropertyChanged("AnfrageNr")
        End Set
    End Property

    Public Property AnlageDatum As Date
        Get
            Return objRow.AnlageDatum
        End Get
        Set(ByVal value As Date)
            objRow.AnlageDatum = value
            PropertyChanged("AnlageDatum")
        End Set
    End Property

    Public Property BestellDatum As Date
        Get
            ' Reading a null column from the typed row throws an exception. The catch turns that,
            ' and any other read error, into 1 January 1900, so callers get that value instead of
            ' an exception.
            Try
                Return objRow.BestellDatum
            Catch ex As Exception
                Return DateSerial(1900, 1, 1)
            End Try

        End Get
        Set(ByVal value As Date)
            objRow.BestellDatum = value
            PropertyChanged("BestellDatum")
        End Set
    End Property

    Private objBestellpositionen As clsArtikelBestellPosCollection

    ''' <summary>
    ''' The collection is created on the first read, with this object as its parent, and the same
    ''' instance is returned on later reads. Debug.Print logs each read in debug builds only.
    ''' </summary>
    Public Overridable Property Bestellpositionen As clsArtikelBestellPosCollection
        Get
            Debug.Print("Get Bestellpositionen " & VorgangNr)
            If objBestellpositionen Is Nothing Then
                objBestellpositionen = New clsArtikelBestellPosCollection(Me)
            End If
            Return objBestellpositionen
        End Get
        Set(ByVal value As clsArtikelBestellPosCollection)

        End Set
    End Property

    Private objLieferantAdrDaten As tblAdressen.AdressenRow
    Public Property LieferantAdrDaten As tblAdressen.AdressenRow
        Get
            ' Nothing means the address is either not loaded yet or was not found. When it was not
            ' found, LoadLieferantDaten stores Nothing again, so every later read repeats the
            ' query.
            If objLieferantAdrDaten Is Nothing Then
                LoadLieferantDaten()
            End If
            Return objLieferantAdrDaten
        End Get
        Set(ByVal value As tblAdressen.AdressenRow)
            objLieferantAdrDaten = value
            PropertyChanged("LieferantAdrDaten")
        End Set
    End Property

    ''' <summary>
    ''' Queries addresses with the fixed first argument 3 and the current LieferantNr, and keeps the
    ''' first row. When the query returns no rows, Rows(0) throws and the catch stores Nothing. Both
    ''' paths assign through the property, so PropertyChanged("LieferantAdrDaten") is called either
    ''' way.
    ''' </summary>
    Private Sub LoadLieferantDaten()
        Dim DA As New tblAdressenTableAdapters.AdressenTableAdapter
        Try
            LieferantAdrDaten = DA.GetDataByGruppeNummer(3, LieferantNr).Rows(0)
        Catch ex As Exception
            LieferantAdrDaten = Nothing
        End Try
    End Sub

    Public Property LieferantNr As Integer
        Get
            Return objRow.LieferantNr
        End Get
        Set(ByVal value As Integer)
            ' Only a real change writes the row and reloads the address. Setting the same number
            ' again does nothing, so the cached address row is kept.
            If objRow.LieferantNr <> value Then
                objRow.LieferantNr = value
                PropertyChanged("LieferantNr")
                LoadLieferantDaten()
            End If
        End Set
    End Property

    Public Property Status As String
        Get
            Return objRow.Status
        End Get
        Set(ByVal value As String)
            objRow.Status = value
            PropertyChanged("Status")
        End Set
    End Property

    Public Property LieferScheinNr As String
        Get
            Return objRow.LieferScheinNr
        End Get
        Set(ByVal value As String)
            objRow.LieferScheinNr = value
            PropertyChanged("LieferScheinNr")
        End Set
    End Property

    Public Property LieferDatum As Date
        Get
            ' A null column comes back as Nothing, which for Date means DateTime.MinValue (1
            ' January 0001). This differs from the 1900 fallback that BestellDatum uses.
            If objRow.IsLieferDatumNull Then
                Return Nothing
            Else
                Return objRow.LieferDatum
            End If

        End Get
        Set(ByVal value As Date)
            objRow.LieferDatum = value
            PropertyChanged("LieferDatum")
        End Set
    End Property

    Public Property RechnungNr As String
        Get
            Return objRow.RechnungNr
        End Get
        Set(ByVal value As String)
            objRow.RechnungNr = value
            PropertyChanged("RechnungNr")
        End Set
    End Property

    Public Property RechnungDatum As Date
        Get
            ' Uses the same null rule as LieferDatum.
            If objRow.IsRechnungDatumNull Then
                Return Nothing
            Else
                Return objRow.RechnungDatum
            End If

        End Get
        Set(ByVal value As Date)
            objRow.RechnungDatum = value
            PropertyChanged("RechnungDatum")
        End Set
    End Property

    Public Property Bemerkung As String
        Get
            Return objRow.Bemerkung
        End Get
        Set(ByVal value As String)
            objRow.Bemerkung = value
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Public Property Faelligkeit As String
        Get
            Return objRow.Fälligkeit.ToString
        End Get
        Set(ByVal value As String)
            objRow.Fälligkeit = value
            PropertyChanged("Faelligkeit")
        End Set
    End Property

    Public Property VerkehrsNrAusAdresse As Boolean
        Get
            Return objRow.VerkehrsNrAusAdresse
        End Get
        Set(ByVal value As Boolean)
            objRow.VerkehrsNrAusAdresse = value
            PropertyChanged("VerkehrsNrAusAdresse")
        End Set
    End Property

    Public Property GesendetAn As String
        Get
            Return objRow.GesendetAn
        End Get
        Set(ByVal value As String)
            objRow.GesendetAn = value
            PropertyChanged("GesendetAn")
        End Set
    End Property

    Public Property VorgangsWaehrung As String
        Get
            Return objRow.VorgangsWährung
        End Get
        Set(ByVal value As String)
            objRow.VorgangsWährung = value
            PropertyChanged("VorgangsWaehrung")
        End Set
    End Property

    Public Property UeberweisungAm As Date
        Get
            Return objRow.ÜberweisungAm
        End Get
        Set(ByVal value As Date)
            objRow.ÜberweisungAm = value
            PropertyChanged("UeberweisungAm")
        End Set
    End Property

    Public Property BestellWert As Double
        Get
            Return objRow.BestellWert
        End Get
        Set(ByVal value As Double)
            objRow.BestellWert = value
            PropertyChanged("BestellWert")
        End Set
    End Property

    Public Property Summe_Halb As Double
        Get
            Return objRow.Summe_Halb
        End Get
        Set(ByVal value As Double)
            objRow.Summe_Halb = value
            PropertyChanged("Summe_Halb")
        End Set
    End Property

    Public Property Summe_Ohne As Double
        Get
            Return objRow.Summe_Ohne
        End Get
        Set(ByVal value As Double)
            objRow.Summe_Ohne = value
            PropertyChanged("Summe_Ohne")
        End Set
    End Property

    Public Property MwST_voll As Double
        Get
            Return objRow.MwST_voll
        End Get
        Set(ByVal value As Double)
            objRow.MwST_voll = value
            PropertyChanged("MwST_voll")
        End Set
    End Property

    Public Property MwST_halb As Double
        Get
            Return objRow.MwST_halb
        End Get
        Set(ByVal value As Double)
            objRow.MwST_halb = value
            PropertyChanged("MwST_halb")
        End Set
    End Property

    Public Property Summe_voll As Double
        Get
            Return objRow.Summe_voll
        End Get
        Set(ByVal value As Double)
            objRow.Summe_voll = value
            PropertyChanged("Summe_voll")
        End Set
    End Property

    Public Property Lieferkosten As Double
        Get
            Return objRow.Lieferkosten
        End Get
        Set(ByVal value As Double)
            objRow.Lieferkosten = value
            PropertyChanged("Lieferkosten")
        End Set
    End Property

    Public Property Bezahlt As Boolean
        Get
            Return objRow.Bezahlt
        End Get
        Set(ByVal value As Boolean)
            objRow.Bezahlt = value
            PropertyChanged("Bezahlt")
        End Set
    End Property

    Public Property Bezahlen As Boolean
        Get
            Return objRow.Bezahlen
        End Get
        Set(ByVal value As Boolean)
            objRow.Bezahlen = value
            PropertyChanged("Bezahlen")
        End Set
    End Property

    Public Property FiBuGebucht As Boolean
        Get
            Return objRow.FiBuGebucht
        End Get
        Set(ByVal value As Boolean)
            objRow.FiBuGebucht = value
            PropertyChanged("FiBuGebucht")
        End Set
    End Property

    Public Property FiBuGebuchtDate As Date
        Get
            ' Uses the same null rule as LieferDatum.
            If objRow.IsFiBuGebuchtDateNull Then
                Return Nothing
            Else
                Return objRow.FiBuGebuchtDate
            End If

        End Get
        Set(ByVal value As Date)
            objRow.FiBuGebuchtDate = value
            PropertyChanged("FiBuGebuchtDate")
        End Set
    End Property

    Public Property AutoWareneingangAbDem As Date
        Get
            ' Uses the same null rule as LieferDatum.
            If objRow.IsAutoWareneingangAbDemNull Then
                Return Nothing
            Else
                Return objRow.AutoWareneingangAbDem
            End If
        End Get
        Set(ByVal value As Date)
            objRow.AutoWareneingangAbDem = value
            PropertyChanged("AutoWareneingangAbDem")
        End Set
    End Property

    Public Property VVABestellungen As Boolean
        Get
            Return objRow.VVABestellungen
        End Get
        Set(ByVal value As Boolean)
            objRow.VVABestellungen = value
            PropertyChanged("VVABestellungen")
        End Set
    End Property

    Private objDTReservierungen As tblArtikel_KundenReservierung.Artikel_KundenReservierungDataTable
    ''' <summary>
    ''' Both DTReservierungenDetails and Kundenreservierungen write this field, so whichever of them
    ''' ran last decides which table it holds.
    ''' </summary>
    Private objDTReservierungenDetails As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable

    ''' <summary>
    ''' Runs the query on every call and replaces objDTReservierungenDetails, so the result is
    ''' always freshly read for the current VorgangNr.
    ''' </summary>
    Public Function DTReservierungenDetails() As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable
        Using DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
            objDTReservierungenDetails = DA.GetDataByBestVorgangNr(VorgangNr)
        End Using
        Return objDTReservierungenDetails
    End Function
    Private objKundenreservierungen As List(Of clsArtikel_Kundenreservierung)
    ''' <summary>
    ''' Maps each ArtikelIdent to the detail rows that carry it. It is filled only as a side effect
    ''' of the first read of Kundenreservierungen.
    ''' </summary>
    Private objListReservierungenArtikelident As SortedList(Of Integer, List(Of tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow))
    Private objListReservierungenKopfMitArtikelident As SortedList(Of Integer, List(Of clsArtikel_Kundenreservierung))
    Public ReadOnly Property Kundenreservierungen As List(Of clsArtikel_Kundenreservierung)
        Get
            ' The list is built only once. First each header row for VorgangNr is wrapped, then
            ' the detail rows are grouped. Later reads return the same list even if VorgangNr has
            ' changed since.
            If objKundenreservierungen Is Nothing Then
                Using DA As New tblArtikel_KundenReservierungTableAdapters.Artikel_KundenReservierungTableAdapter
                    objDTReservierungen = DA.GetDataByBestVorgangNr(VorgangNr)
                End Using

                objKundenreservierungen = New List(Of clsArtikel_Kundenreservierung)
                For Each R As tblArtikel_KundenReservierung.Artikel_KundenReservierungRow In objDTReservierungen
                    objKundenreservierungen.Add(New clsArtikel_Kundenreservierung(R))
                Next

                Using DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
                    objDTReservierungenDetails = DA.GetDataByBestVorgangNr(VorgangNr)
                End Using
                objListReservierungenArtikelident = New SortedList(Of Integer, List(Of tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow))
                objListReservierungenKopfMitArtikelident = New SortedList(Of Integer, List(Of clsArtikel_Kundenreservierung))
                ' For example, detail rows with ArtikelIdent 7, 9, 7 give key 7 with two rows and
                ' key 9 with one row. SortedList keeps the keys in ascending order.
                For Each d As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow In objDTReservierungenDetails
                    If objListReservierungenArtikelident.ContainsKey(d.ArtikelIdent) Then
                        Dim l As List(Of tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow) = objListReservierungenArtikelident(d.ArtikelIdent)
                        l.Add(d)
                    Else
                        Dim l As New List(Of tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow)
                        l.Add(d)
                        objListReservierungenArtikelident.Add(d.ArtikelIdent, l)
                    End If
                Next
            End If
            Return objKundenreservierungen

        End Get
    End Property

    ''' <summary>
    ''' This is a separate cache, used only by KundenreservierungenZuArtikelident.
    ''' </summary>
    Private objDTReservierungenUebersicht As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable

    Public Function KundenreservierungenZuArtikelident(ByVal Artikelident As Integer) As List(Of tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow)
        ' The detail rows are loaded on the first call only, and each call filters that cached
        ' table. Changes in the database after the first call are not seen. An ident with no rows,
        ' for example 12 when only 7 and 9 occur, gives an empty list rather than Nothing.
        If objDTReservierungenUebersicht Is Nothing Then
            Using DA As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
                objDTReservierungenUebersicht = DA.GetDataByBestVorgangNr(VorgangNr)
            End Using
        End If
        Return (From s As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow In objDTReservierungenUebersicht
                Where s.ArtikelIdent = Artikelident Select s).ToList
    End Function

    ''' <summary>
    ''' Keeps a reference to the given row, so the property setters change that same row object.
    ''' </summary>
    Public Sub New(ByVal R As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow)
        objRow = R
    End Sub

    ''' <summary>
    ''' Leaves objRow unset, so the row-backed properties need an instance built with the other
    ''' constructor.
    ''' </summary>
    Public Sub New()

    End Sub

End Class

Public Class clsArtikelBestellVorgangCollection
    Inherits ObjectModel.ObservableCollection(Of clsArtikelBestellVorgang)

    Private Connection As SqlClient.SqlConnection

    ''' <summary>
    ''' Calls New() first, so all rows are already loaded before Connection is stored, and the
    ''' loading does not use it.
    ''' </summary>
    Public Sub New(ByVal con As SqlClient.SqlConnection)
        Me.New
        Connection = con
    End Sub
    Public Sub New()
        MyBase.New()
        ' GetData has no filter, so every row of the table is wrapped, in the order the adapter
        ' returns them. Add raises CollectionChanged for each row.
        Dim DA As New tblArtikel_LieferantBestellungenTableAdapters.Artikel_LieferantBestellungenTableAdapter
        Dim DT As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenDataTable = DA.GetData
        For Each R As tblArtikel_LieferantBestellungen.Artikel_LieferantBestellungenRow In DT.Rows
            Add(New clsArtikelBestellVorgang(R))
        Next

    End Sub


End Class
