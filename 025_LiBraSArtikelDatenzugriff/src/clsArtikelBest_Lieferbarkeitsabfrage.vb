' Collects article order positions for an availability query and writes the supplier's answers
' back into order details and customer reservations. Callers create positions with AddNew or
' AddArtikel, choose one with Edit, and read or set fields through properties indexed by LfdNr: 0
' means the current position, and any other value is the 1-based collection index. Every setter
' goes through ÄnderePosition, which marks the position as changed. BestellungAktualisieren later
' walks the marked positions, places new or follow-up orders through
' ArtikelBestellungen.BestelleArtikel and relinks customer reservations. Option Compare Text makes
' the string comparisons in this code ignore case, such as the order-sign match in
' FindBestellzeichen.
Option Compare Text

Imports Quatero.Basis
Imports Belletra.Basis.Variables
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_DetailsTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_LieferantBestellungen_Details
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_KundenReservierung_DetailsTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_KundenReservierung_Details
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Lieferant_PreiseTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_Lieferant_Preise

Public Class clsArtikelBest_Lieferbarkeitsabfrage

    '--Sammelmerkmal der Abfrage
    Class clsArtikelBestPos
        ''' <summary>
        ''' Plain field holder for one position. The outer class reads and writes these fields
        ''' directly, and only the indexed property setters mark Geändert.
        ''' </summary>
        Public Artikelident As Long
        Public AnfrageMenge As Double
        ''' <summary>
        ''' Read and written through MengeBestellt. BestellungAktualisieren compares MengeLieferbar
        ''' against it only when the position is not ordered normally; the normal path uses
        ''' AnfrageMenge instead.
        ''' </summary>
        Public BestellMenge As Double
        Public LieferantNr As Integer
        ''' <summary>
        ''' Only the LieferbarVon setter writes this, saving the previous nonzero LieferantNr here.
        ''' </summary>
        Public LieferantNrAlt As Integer
        Public UrLieferantNr As Integer
        ''' <summary>
        ''' Together with Best_LfdNr this identifies the existing order detail row and forms the
        ''' order sign via FormatVorgang_LfdNr. Both are replaced when a fresh order is placed for a
        ''' position without a detail row.
        ''' </summary>
        Public Best_VorgangNr As Integer
        Public Best_LfdNr As Integer
        Public NurLieferbarAbfrage As Boolean '--wenn False: diese Position wurde mit NormalBestellen markiert
        Public NormalBestellen As Boolean   '--von NurLieferbar kommendes Merkmal, das die OK-Lieferbarkeitsabfrage-Position auf normale Bestellung umstellt
        Public SofortAnfrageArtikel As Boolean
        Public Vormerken As Boolean
        Public Verlagsauslieferung As Boolean
        Public MengeLieferbar As Double
        ''' <summary>
        ''' Set by ÄnderePosition on every property write and cleared when BestellungAktualisieren
        ''' takes the position. Positions still False are skipped there.
        ''' </summary>
        Public Geändert As Boolean
        Public Meldeschlüssel As String
        Public Abholername As String
        Public AbholernameFürBestVorgang As String
        Public Versandweg As String
        Public Adressat As Integer
        Public Partie As Double
        Public Bedingung As Integer

        ''' <summary>
        ''' Used only when a new order is placed for a position without a detail row, to point the
        ''' reservation at that new order.
        ''' </summary>
        Public ReservierungMenge As Double
        Public ReservierungVorgangNr As String
        Public ReservierungLfdNr As Integer
    End Class

    ''' <summary>
    ''' Position addressed when a property is called with LfdNr 0. It stays Nothing until AddNew,
    ''' AddArtikel or Edit runs, so index 0 fails before that.
    ''' </summary>
    Private objCurPos As clsArtikelBestPos
    Private lngCurLfdNr As Long
    ''' <summary>
    ''' Positions are added without keys, so they are reachable only by their 1-based index.
    ''' </summary>
    Private objCol As Collection  '--mit clsArtikelBPos gefülllte Collection
    ''' <summary>
    ''' When True, BestellungAktualisieren processes no positions at all.
    ''' </summary>
    Private blnÜbertragungFehlerhaft As Boolean

    ''' <summary>
    ''' Creates the empty collection that every other member relies on.
    ''' </summary>
    Public Sub New()
        Class_Initialize()
    End Sub

    ''' <summary>
    ''' Only callers change this flag; the class itself just reads it at the start of
    ''' BestellungAktualisieren.
    ''' </summary>
    Public Property ÜbertragungFehlerhaft() As Boolean
        Get
            ÜbertragungFehlerhaft = blnÜbertragungFehlerhaft
        End Get

        Set(ByVal Value As Boolean)
            blnÜbertragungFehlerhaft = Value
        End Set
    End Property

    ''' <summary>
    ''' Linear search that returns the 1-based index of the first position whose formatted order
    ''' number equals strBestellzeichen, or 0 when none matches. Passing that 0 on as LfdNr would
    ''' select the current position rather than signal "not found".
    ''' </summary>
    Public Function FindBestellzeichen(ByVal strBestellzeichen As String) As Long
        Dim p As Integer
        Dim objItem As clsArtikelBestPos
        
        With objCol
            For p = 1 To .Count

                objItem = objCol.Item(p)
                If ArtikelBestellungen.FormatVorgang_LfdNr(objItem.Best_VorgangNr, objItem.Best_LfdNr) = strBestellzeichen Then
                    Return p
                End If

            Next

        End With

        Return 0
    End Function

    ''' <summary>
    ''' Default indexer of the class, so obj(n) reads or sets NormalBestellen. As in every indexed
    ''' property here, LfdNr 0 targets objCurPos and other values the collection index, and an index
    ''' outside 1 to count raises an error from the Collection. The getter leaves Geändert alone,
    ''' while the setter marks the position.
    ''' </summary>
    Default Public Property NormalBestellen(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                NormalBestellen = objCurPos.NormalBestellen
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                NormalBestellen = objItem.NormalBestellen
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.NormalBestellen = Value
        End Set

    End Property

    Public Property Bedingung(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                Bedingung = objCurPos.Bedingung
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Bedingung = objItem.Bedingung
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Bedingung = Value
        End Set
    End Property

    Public Property SofortAnfrageArtikel(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                SofortAnfrageArtikel = objCurPos.SofortAnfrageArtikel
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                SofortAnfrageArtikel = objItem.SofortAnfrageArtikel
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.SofortAnfrageArtikel = Value
        End Set
    End Property

    Public Property PosGeändert(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                PosGeändert = objCurPos.Geändert
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                PosGeändert = objItem.Geändert
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Geändert = Value
        End Set
    End Property

    Public Property NurLieferbarAbfrage(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                NurLieferbarAbfrage = objCurPos.NurLieferbarAbfrage
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                NurLieferbarAbfrage = objItem.NurLieferbarAbfrage
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.NurLieferbarAbfrage = Value
        End Set
    End Property

    Public Property ReservierungMenge(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                ReservierungMenge = objCurPos.ReservierungMenge
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                ReservierungMenge = objItem.ReservierungMenge
            End If

        End Get

        Set(ByVal Value As Double)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.ReservierungMenge = Value
        End Set
    End Property

    Public Property ReservierungVorgangNr(ByVal LfdNr As Integer) As String
        Get

            If LfdNr = 0 Then
                ReservierungVorgangNr = objCurPos.ReservierungVorgangNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                ReservierungVorgangNr = objItem.ReservierungVorgangNr
            End If

        End Get

        Set(ByVal Value As String)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.ReservierungVorgangNr = Value
        End Set
    End Property

    Public Property ReservierungLfdNr(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                ReservierungLfdNr = objCurPos.ReservierungLfdNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                ReservierungLfdNr = objItem.ReservierungLfdNr
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.ReservierungLfdNr = Value
        End Set
    End Property

    Public Property AnfrageMenge(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                AnfrageMenge = objCurPos.AnfrageMenge
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                AnfrageMenge = objItem.AnfrageMenge
            End If

        End Get

        Set(ByVal Value As Double)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.AnfrageMenge = Value
        End Set
    End Property

    Public Property Partie(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                Partie = objCurPos.Partie
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Partie = objItem.Partie
            End If

        End Get

        Set(ByVal Value As Double)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Partie = Value
        End Set
    End Property

    Public Property Meldeschlüssel(ByVal LfdNr As Integer) As String
        Get

            If LfdNr = 0 Then
                Meldeschlüssel = objCurPos.Meldeschlüssel
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Meldeschlüssel = objItem.Meldeschlüssel
            End If

        End Get

        Set(ByVal Value As String)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Meldeschlüssel = Value
        End Set
    End Property

    Public Property Abholername(ByVal LfdNr As Integer) As String
        Get

            If LfdNr = 0 Then
                Abholername = objCurPos.Abholername
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Abholername = objItem.Abholername
            End If

        End Get

        Set(ByVal Value As String)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Abholername = Value
        End Set
    End Property

    Public Property AbholernameFürBestellvorgang(ByVal LfdNr As Integer) As String
        Get

            If LfdNr = 0 Then
                AbholernameFürBestellvorgang = objCurPos.AbholernameFürBestVorgang
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                AbholernameFürBestellvorgang = objItem.AbholernameFürBestVorgang
            End If

        End Get

        Set(ByVal Value As String)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.AbholernameFürBestVorgang = Value
        End Set
    End Property

    Public Property Adressat(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                Adressat = objCurPos.Adressat
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Adressat = objItem.Adressat
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Adressat = Value
        End Set
    End Property

    Public Property Versandweg(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                Versandweg = objCurPos.Versandweg
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Versandweg = objItem.Versandweg
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Versandweg = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps to LieferantNr, the supplier the order goes to. On the normal path of
    ''' BestellungAktualisieren a shortfall is ordered only when this is nonzero.
    ''' </summary>
    Public Property LieferbarVon(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                LieferbarVon = objCurPos.LieferantNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                LieferbarVon = objItem.LieferantNr
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)

            ' Keeps the last nonzero supplier. With LieferantNr 12, setting 15 gives Alt 12;
            ' setting 0 then gives Alt 15; setting 20 afterwards leaves Alt at 15 because the
            ' value being replaced was 0.
            If objItem.LieferantNr <> 0 Then objItem.LieferantNrAlt = objItem.LieferantNr
            objItem.LieferantNr = Value
        End Set
    End Property

    Public Property MengeLieferbar(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                MengeLieferbar = objCurPos.MengeLieferbar
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)

                MengeLieferbar = objItem.MengeLieferbar

                objItem = Nothing
            End If

        End Get

        Set(ByVal Value As Double)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.MengeLieferbar = Value
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other getters, reading goes through ÄnderePosition. Merely reading this value
    ''' therefore marks the position as changed and pulls it into the next BestellungAktualisieren.
    ''' </summary>
    Public Property MengeBestellt(ByVal LfdNr As Integer) As Double
        Get
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            MengeBestellt = objItem.BestellMenge
        End Get

        Set(ByVal Value As Double)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.BestellMenge = Value
        End Set
    End Property

    Public Property Artikelident(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                Artikelident = objCurPos.Artikelident
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Artikelident = objItem.Artikelident
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Artikelident = Value
        End Set

    End Property

    Public Property Vormerken(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                Vormerken = objCurPos.Vormerken
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Vormerken = objItem.Vormerken
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Vormerken = Value
        End Set
    End Property

    Public Property Verlagsauslieferung(ByVal LfdNr As Integer) As Boolean
        Get

            If LfdNr = 0 Then
                Verlagsauslieferung = objCurPos.Verlagsauslieferung
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                Verlagsauslieferung = objItem.Verlagsauslieferung
            End If

        End Get

        Set(ByVal Value As Boolean)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.Verlagsauslieferung = Value
        End Set
    End Property

    Public ReadOnly Property BestVorgangNr(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                BestVorgangNr = objCurPos.Best_VorgangNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                BestVorgangNr = objItem.Best_VorgangNr
            End If

        End Get
    End Property

    Public ReadOnly Property BestLfdNr(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                BestLfdNr = objCurPos.Best_LfdNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)
                BestLfdNr = objItem.Best_LfdNr
            End If

        End Get
    End Property

    ''' <summary>
    ''' A MaxLänge below 10 only shows a message box and the code continues. The returned text is
    ''' FormatVorgang_LfdNr's result for the position, with no length applied.
    ''' </summary>
    Public ReadOnly Property Bestellzeichen(ByVal LfdNr As Integer, ByVal MaxLänge As Integer) As String
        Get
            Dim objItem As clsArtikelBestPos

            If MaxLänge < 10 Then
                MsgBox("Zur Zeit werden nur Bestellzeichen mit Länge>=10 unterstützt")
            End If

            If LfdNr = 0 Then
                objItem = objCurPos
            Else
                objItem = objCol.Item(LfdNr)
            End If

            Return ArtikelBestellungen.FormatVorgang_LfdNr(objItem.Best_VorgangNr, objItem.Best_LfdNr)

        End Get
    End Property

    ''' <summary>
    ''' Not cached: each read asks DBDaten.AppDaten for the ordered quantity of the position's
    ''' article, passing the code "BE".
    ''' </summary>
    Public ReadOnly Property MengeGesamtBestellt(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                MengeGesamtBestellt = DBDaten.AppDaten.GetBestellteMenge(objCurPos.Artikelident, "BE")
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)

                MengeGesamtBestellt = DBDaten.AppDaten.GetBestellteMenge(objItem.Artikelident, "BE")
            End If

        End Get
    End Property

    ''' <summary>
    ''' Queried from DBDaten.AppDaten on each read by article ident; nothing is stored in the
    ''' position.
    ''' </summary>
    Public ReadOnly Property MengeReserviert(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                MengeReserviert = DBDaten.AppDaten.GetReservierteMenge(objCurPos.Artikelident)
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)

                MengeReserviert = DBDaten.AppDaten.GetReservierteMenge(objItem.Artikelident)
                objItem = Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' Like MengeReserviert, this is a fresh query per read for the position's article.
    ''' </summary>
    Public ReadOnly Property MengeAbholfach(ByVal LfdNr As Integer) As Double
        Get

            If LfdNr = 0 Then
                MengeAbholfach = DBDaten.AppDaten.GetAbholfachMenge(objCurPos.Artikelident)
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)

                MengeAbholfach = DBDaten.AppDaten.GetAbholfachMenge(objItem.Artikelident)
                objItem = Nothing
            End If

        End Get
    End Property

    ''' <summary>
    ''' Stored in UrLieferantNr, separate from LieferantNr and LieferantNrAlt.
    ''' BestellungAktualisieren does not read it.
    ''' </summary>
    Public Property LieferantUnterverkehrsnummer(ByVal LfdNr As Integer) As Integer
        Get

            If LfdNr = 0 Then
                LieferantUnterverkehrsnummer = objCurPos.UrLieferantNr
            Else
                Dim objItem As clsArtikelBestPos
                objItem = objCol.Item(LfdNr)

                LieferantUnterverkehrsnummer = objItem.UrLieferantNr
                objItem = Nothing
            End If

        End Get

        Set(ByVal Value As Integer)
            Dim objItem As clsArtikelBestPos
            objItem = ÄnderePosition(LfdNr)
            objItem.UrLieferantNr = Value
        End Set

    End Property

    ''' <summary>
    ''' Makes an existing position current for later LfdNr 0 access.
    ''' </summary>
    Public Sub Edit(ByVal LfdNr As Long)
        objCurPos = objCol.Item(LfdNr)
    End Sub

    ''' <summary>
    ''' Appends a blank position and makes it current, so its collection index equals the new count.
    ''' </summary>
    Public Sub AddNew()
        objCurPos = New clsArtikelBestPos
        objCol.Add(objCurPos, , , )

    End Sub

    Public Sub Update()
    End Sub

    ''' <summary>
    ''' Fills fields directly instead of through the properties. The new position therefore starts
    ''' with Geändert, NormalBestellen and NurLieferbarAbfrage all False, and
    ''' BestellungAktualisieren ignores it until some setter touches it.
    ''' </summary>
    Public Sub AddArtikel(ByVal Artikelident As Long, ByVal Menge As Double, ByVal Best_VorgangNr As Long, ByVal Best_LfdNr As Long)

        AddNew()
        objCurPos.Artikelident = Artikelident
        objCurPos.AnfrageMenge = Menge
        objCurPos.Best_VorgangNr = Best_VorgangNr
        objCurPos.Best_LfdNr = Best_LfdNr
        objCurPos.Verlagsauslieferung = False
        objCurPos.Vormerken = False

    End Sub

    ''' <summary>
    ''' Valid indexes for the properties run from 1 to this value.
    ''' </summary>
    Public ReadOnly Property count() As Integer
        Get
            count = objCol.Count
        End Get
    End Property

    ''' <summary>
    ''' For every position marked Geändert, looks up the existing order detail row by Best_VorgangNr
    ''' and Best_LfdNr. Without such a row, it places a full new order when NormalBestellen is set.
    ''' With a row, it stores the reply key, sets the delivered quantity, orders any shortfall and
    ''' repoints the customer reservations tied to the old order position.
    ''' </summary>
    Public Sub BestellungAktualisieren()

        ' Never assigned, so it stays 0, and the lookup below runs for every position whose
        ' Best_VorgangNr is nonzero.
        Dim intlfdNr As Integer
        Dim tb_DBArtikelBestPos As Artikel_LieferantBestellungen_DetailsDataTable
        Dim DBArtikelBestPosRow As Artikel_LieferantBestellungen_DetailsRow = Nothing
        Dim objItem As clsArtikelBestPos

        Dim tb_DBKundenReservierung As Artikel_KundenReservierung_DetailsDataTable
        Dim DBKundenReservierungRow As Artikel_KundenReservierung_DetailsRow
        Dim blnÜbertragen As Boolean

        Dim RückVorgangNr As Integer
        Dim RückLfdNr As Integer
        Dim lngLfdNr As Integer
        Dim bleibtvorgemerkt As Boolean

        Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - start", 2)

        ' A nonzero custom property lets shortfalls still be ordered for positions marked
        ' Vormerken. The stored text must convert with CDbl, or the call fails before any position
        ' is processed.
        bleibtvorgemerkt = CDbl(GlobalVar.GetCustomPropertyDefault("ArtikelSofortAnfrVormerker", "0")) <> 0

        ' With the error flag set, only the start and end log entries are written.
        If ÜbertragungFehlerhaft = False Then

            'Meldeschlüssel und Liefermenge übertragen und bei Bedarf neue Reservierung

            Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - ColCount: " & objCol.Count, 2)

            For lngLfdNr = 1 To objCol.Count

                objItem = objCol.Item(lngLfdNr)

                If objItem.Geändert = True Then

                    ' Cleared before the work is done, so a later call does not process the
                    ' position again, even if this one stops with an error partway.
                    objItem.Geändert = False

                    Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - MeldeschlüsselEintragen Ende", 2)

                    ' Starts True, so a position with Best_VorgangNr 0 skips the database lookup
                    ' and is treated as having no detail row yet.
                    blnÜbertragen = True
                    If Not intlfdNr = objItem.Best_VorgangNr Then
                        Using DBArtikelBestPos As New Artikel_LieferantBestellungen_DetailsTableAdapter()
                            tb_DBArtikelBestPos = DBArtikelBestPos.GetDataByVorgangNr(objItem.Best_VorgangNr)
                        End Using

                        ' The details are loaded afresh per position. A Nothing result means the
                        ' order has no detail with that LfdNr, which routes the position to the
                        ' new-order branch.
                        DBArtikelBestPosRow = tb_DBArtikelBestPos.FindByVorgangNrLfdNr(objItem.Best_VorgangNr, objItem.Best_LfdNr)

                        blnÜbertragen = DBArtikelBestPosRow Is Nothing
                    End If

                    If blnÜbertragen Then

                        ' Without NormalBestellen, nothing happens for a position that has no
                        ' detail row.
                        If objItem.NormalBestellen Then
                            ' Orders the full AnfrageMenge with Partie converted by CInt.
                            ' RückVorgangNr and RückLfdNr, passed into the call, then become the
                            ' position's order numbers, so Bestellzeichen and FindBestellzeichen
                            ' refer to the new order.
                            ArtikelBestellungen.BestelleArtikel(objItem.Artikelident, objItem.LieferantNr, objItem.AnfrageMenge, RückVorgangNr, RückLfdNr, objItem.AbholernameFürBestVorgang, objItem.Verlagsauslieferung, objItem.Vormerken, objItem.SofortAnfrageArtikel, 0, 0, 0, 0, True, CInt(objItem.Partie), "")
                            objItem.Best_LfdNr = RückLfdNr
                            objItem.Best_VorgangNr = RückVorgangNr


                            ' Only positions that carry a reservation number get that reservation
                            ' updated with ReservierungMenge and the new order numbers.
                            If objItem.ReservierungVorgangNr <> "" Then
                                Using DBKundenReservierung As New Artikel_KundenReservierung_DetailsTableAdapter()
                                    DBKundenReservierung.UpdateMengeBestellt_BestVorgangNr_LfdNr(objItem.ReservierungMenge, RückVorgangNr, RückLfdNr, objItem.ReservierungVorgangNr, objItem.ReservierungLfdNr)
                                End Using
                            End If
                        End If

                    Else


                        ' The reply key is written whenever a detail row exists, before the
                        ' quantity logic decides anything.
                        DBArtikelBestPosRow.Rückmeldung = objItem.Meldeschlüssel

                        ' Normal path: NormalBestellen is set, and the position is either not
                        ' Vormerken or the custom property allows ordering despite Vormerken. For
                        ' example, NormalBestellen True, Vormerken True and a property of 0 go to
                        ' the Else branch.
                        If objItem.NormalBestellen And (Not objItem.Vormerken Or bleibtvorgemerkt) Then

                            '--alle, die nicht gelierfert wurden bestellen, wenn sie vormerken oder bestellen sollen 
                            If objItem.MengeLieferbar < objItem.AnfrageMenge Then
                                '--außer der Unterschied ist gleich 0 und es wurde angeklickt: bestellen

                                If objItem.LieferantNr <> 0 Then

                                    Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Start", 2)

                                    ' Orders only the shortfall and passes the old order numbers
                                    ' along with it; with AnfrageMenge 5 and MengeLieferbar 2,
                                    ' this orders 3. Nothing is ordered when LieferantNr is 0.
                                    ArtikelBestellungen.BestelleArtikel(objItem.Artikelident, objItem.LieferantNr, objItem.AnfrageMenge - objItem.MengeLieferbar, RückVorgangNr, RückLfdNr, objItem.AbholernameFürBestVorgang, objItem.Verlagsauslieferung, objItem.Vormerken, objItem.SofortAnfrageArtikel, 0, 0, objItem.Best_VorgangNr, objItem.Best_LfdNr, True, 0, "")
                                End If

                            Else
                                ' Everything was deliverable, so the reservations below will point
                                ' at the position's own order numbers.
                                RückVorgangNr = objItem.Best_VorgangNr
                                RückLfdNr = objItem.Best_LfdNr
                            End If

                            Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Mitte", 2)

                            ' The detail row now holds the delivered quantity rather than the
                            ' requested one, plus the position's Partie.
                            DBArtikelBestPosRow("Menge") = objItem.MengeLieferbar
                            DBArtikelBestPosRow("Partie") = objItem.Partie

                            ' A detail with nothing delivered does not stay marked Vormerken, so
                            ' the flag is turned off when Menge ends at 0.
                            If DBArtikelBestPosRow("Vormerken") And DBArtikelBestPosRow("Menge") = 0 Then
                                DBArtikelBestPosRow("Vormerken") = False
                            End If

                            '--jetzt noch die Kundenbestellzuordnung ändern

                            Using DBKundenReservierung As New Artikel_KundenReservierung_DetailsTableAdapter()
                                ' Loads all customer reservations linked to the old order
                                ' position.
                                tb_DBKundenReservierung = DBKundenReservierung.GetDataByBestVorgangNr_LfdNr(objItem.Best_VorgangNr, objItem.Best_LfdNr)
                            End Using

                            ' Reads as (TypeName(...) = "Nothing") = False, meaning the
                            ' reservation table was returned.
                            If TypeName(tb_DBKundenReservierung) = "Nothing" = False Then

                                For Each DBKundenReservierungRow In tb_DBKundenReservierung

                                    ' A partial delivery leaves the reservations unassigned (0 and
                                    ' 0), while no delivery or full delivery links them to
                                    ' RückVorgangNr and RückLfdNr. With AnfrageMenge 5:
                                    ' MengeLieferbar 0 links them to the new order for 5,
                                    ' MengeLieferbar 5 links them to the unchanged position, and
                                    ' MengeLieferbar 2 clears them.
                                    If objItem.MengeLieferbar > 0 And objItem.MengeLieferbar < objItem.AnfrageMenge Then

                                        '--hier gibt es eine Reduzierung der Bestellmenge
                                        '--die Reservierungen bleiben also komplett zur Zeit im Vormerken, daher keine ebestvorgangnr
                                        DBKundenReservierungRow.Best_VorgangNr = 0
                                        DBKundenReservierungRow.Best_LfdNr = 0
                                    Else

                                        DBKundenReservierungRow.Best_VorgangNr = RückVorgangNr
                                        DBKundenReservierungRow.Best_LfdNr = RückLfdNr
                                    End If

                                Next

                                Using DBKundenReservierung As New Artikel_KundenReservierung_DetailsTableAdapter()
                                    ' Writes the changed reservation rows back through a new
                                    ' adapter, since the loading adapter has already been
                                    ' disposed.
                                    DBKundenReservierung.Update(tb_DBKundenReservierung)
                                End Using
                            End If

                            tb_DBKundenReservierung = Nothing

                            Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Ende", 2)
                        Else

                            '--Nicht bestellen, wenn Vormerken >1, aber den Rest teillieferbar und NURLIEFERBAR_ABFRAGE
                            '--Wenn vormerken<>0 und Bestellen=TRUE: bis Aufwand größer
                            If objItem.MengeLieferbar < objItem.BestellMenge Then

                                ' Orders the rest only for positions not marked Vormerken, or when
                                ' the custom property allows it. Otherwise the row keeps
                                ' BestellMenge.
                                If objItem.Vormerken = False Or bleibtvorgemerkt Then

                                    Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Start", 2)

                                    ' The shortfall test above uses BestellMenge, but the amount
                                    ' ordered is still AnfrageMenge minus MengeLieferbar. With
                                    ' BestellMenge 4, AnfrageMenge 5 and MengeLieferbar 1, the
                                    ' order is for 4. No LieferantNr check is made on this path.
                                    ArtikelBestellungen.BestelleArtikel(objItem.Artikelident, objItem.LieferantNr, objItem.AnfrageMenge - objItem.MengeLieferbar, RückVorgangNr, RückLfdNr, objItem.AbholernameFürBestVorgang, objItem.Verlagsauslieferung, objItem.Vormerken, objItem.SofortAnfrageArtikel, 0, 0, objItem.Best_VorgangNr, objItem.Best_LfdNr, True, 0, "")

                                    Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Mitte", 2)

                                    DBArtikelBestPosRow("Menge") = objItem.MengeLieferbar
                                    DBArtikelBestPosRow("Partie") = objItem.Partie

                                    If DBArtikelBestPosRow("Vormerken") And DBArtikelBestPosRow("Menge") = 0 Then
                                        DBArtikelBestPosRow("Vormerken") = False
                                    End If

                                    '--jetzt noch die Kundenbestellzuordnung ändern

                                    Using DBKundenReservierung As New Artikel_KundenReservierung_DetailsTableAdapter()
                                        tb_DBKundenReservierung = DBKundenReservierung.GetDataByBestVorgangNr_LfdNr(objItem.Best_VorgangNr, objItem.Best_LfdNr)
                                    End Using

                                    If TypeName(tb_DBKundenReservierung) = "Nothing" = False Then

                                        For Each DBKundenReservierungRow In tb_DBKundenReservierung
                                            ' On this path, reservations are unassigned whatever
                                            ' quantity was delivered.
                                            DBKundenReservierungRow.Best_VorgangNr = 0
                                            DBKundenReservierungRow.Best_LfdNr = 0
                                        Next

                                        Using DBKundenReservierung As New Artikel_KundenReservierung_DetailsTableAdapter()
                                            DBKundenReservierung.Update(tb_DBKundenReservierung)
                                        End Using
                                    End If

                                    tb_DBKundenReservierung = Nothing

                                Else

                                    '--sonst alles lieferbare vormerken
                                    DBArtikelBestPosRow.Menge = objItem.BestellMenge


                                End If

                                Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - BestelleArtikel Ende", 2)

                            Else
                                ' Enough was delivered to cover BestellMenge, so the row simply
                                ' takes BestellMenge.
                                DBArtikelBestPosRow.Menge = objItem.BestellMenge
                            End If

                            ' Set only on this path; the normal path changes Vormerken only
                            ' through the reset at Menge 0.
                            DBArtikelBestPosRow.Verlagsauslieferung = objItem.Verlagsauslieferung

                            ' Vormerken is copied only for rows with a positive quantity, so a row
                            ' at 0 keeps its stored value.
                            If DBArtikelBestPosRow("Menge") > 0 Then DBArtikelBestPosRow.Vormerken = objItem.Vormerken
                        End If
                    End If
                End If
            Next
        End If

        Belletra.Basis.Logging.Anlegen("BestellungAktualisieren - Ende", 2)

    End Sub
    ''' <summary>
    ''' Shared by every setter and by the MengeBestellt getter. It resolves LfdNr like the getters
    ''' and sets Geändert through late binding on the Object, which is how writes become visible to
    ''' BestellungAktualisieren.
    ''' </summary>
    Private Function ÄnderePosition(ByVal LfdNr As Long) As Object
        Dim objItem As Object

        If LfdNr = 0 Then
            objItem = objCurPos
        Else
            objItem = objCol.Item(LfdNr)
        End If

        objItem.Geändert = True

        Return objItem

    End Function

    Private Sub Class_Initialize()
        objCol = New Collection
    End Sub

    ''' <summary>
    ''' Writes pending changes through BestellungAktualisieren before dropping the collection, so
    ''' the positions are processed while they still exist.
    ''' </summary>
    Private Sub Class_Terminate()

        BestellungAktualisieren()
        objCol = Nothing

    End Sub

End Class
