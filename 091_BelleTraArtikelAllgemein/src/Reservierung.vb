' Represents one customer reservation, made of a header row and its position rows, and loads
' related data only when it is first read: header, all positions, the position matching LfdNr, abo
' link, bundle rows, extra-data rows, customer address and article. Each loaded value is cached
' behind its own flag; Reload clears most of these flags so the next read queries the database
' again. The Add methods write rows through table adapters and then clear the matching flag,
' except where noted. Shared helpers count or list a customer's positions, and the stock path
' books the assigned quantity, releases the reservation, and records the return on the position
' and on the customer's address before reloading. Down-payment data comes from one
' Kasse_Anzahlungen row, read once per instance.
Imports System.Data.SqlClient
Imports System.Linq
Imports LiBraS.Artikel
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_KundenReservierungTableAdapters
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_KundenReservierung_DetailsTableAdapters
Imports System.Data.SqlTypes
Imports LiBraS.Artikel.Datenzugriff
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports BelleTra.Basis.Logging
Imports BelleTra.Basis.Variables
Imports Quatero.Basis.Vorgaben

''' <summary>
''' Keyed by the inherited VorgangNr and LfdNr. Every lazy getter loads only while the inherited OK
''' is true; otherwise it returns whatever its backing field already holds, which is Nothing at
''' first.
''' </summary>
Public Class Reservierung
    Inherits Belletra.Basis.ReservierungsKey


#Region "Properties und Member"

#Region "internes"

    ''' <summary>
    ''' Each Geladen flag is set after a load attempt, including a failed one. A lookup that failed
    ''' therefore returns Nothing until Reload clears the flag, rather than being retried on every
    ''' read.
    ''' </summary>
    Private kopfDatenGeladen As Boolean = False

    Private da_Kopf As New Artikel_KundenReservierungTableAdapter
    Private _KopfDaten As Datenzugriff.tblArtikel_KundenReservierung.Artikel_KundenReservierungRow = Nothing

    Private posDatenGeladen As Boolean = False
    Private da_Pos As New tblArtikel_KundenReservierung_DetailsTableAdapters.Artikel_KundenReservierung_DetailsTableAdapter
    Private _PosDaten As Datenzugriff.tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow
    Private allePosDatenGeladen As Boolean = False
    Private _AllePosDaten As Datenzugriff.tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable

    Private AboLinkGeladen As Boolean = False
    Private da_aboLink As New tblArtikel_KundenReservierung_Details_AboLinkTableAdapters.Artikel_KundenReservierung_Details_AboLinkTableAdapter
    Private _AboLinkDaten As tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkRow

    Private BundleGeladen As Boolean = False
    Private da_Bundle As New tblArtikel_KundenReservierung_Details_BundleTableAdapters.Artikel_KundenReservierung_Details_BundleTableAdapter
    Private _BundleDaten As Datenzugriff.tblArtikel_KundenReservierung_Details_Bundle.Artikel_KundenReservierung_Details_BundleDataTable

    Private SonstDatenGeladen As Boolean = False
    Private da_SonstDaten As New tblArtikel_KundenReservierung_Details_SonstDatenTableAdapters.Artikel_KundenReservierung_Details_SonstDatenTableAdapter
    Private _SonstDaten As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable

    ''' <summary>
    ''' Cleared by Reload together with the header flag, because the address is built from
    ''' KopfDaten.KundenNr.
    ''' </summary>
    Private KundenadresseDatenGeladen As Boolean = False
    Private _KundenAdresse As Adresse

    ''' <summary>
    ''' Reload does not clear this flag, so the article object stays cached for the lifetime of the
    ''' instance.
    ''' </summary>
    Private ArtikelDatenGeladen As Boolean = False
    Private _Artikeldaten As ArtikelBase

    ''' <summary>
    ''' Backing field for AnzahlungRow. It is guarded by the public AnzahlungInfosGeladen flag
    ''' further down, and Reload does not reset that flag.
    ''' </summary>
    Private _AnzahlungRow As DataRow
#End Region

    ''' <summary>
    ''' Nachgelesene Kopfdaten
    ''' </summary>
    Public ReadOnly Property KopfDaten() As Datenzugriff.tblArtikel_KundenReservierung.Artikel_KundenReservierungRow
        Get
            If Not kopfDatenGeladen And OK Then
                Try
                    ' Indexing (0) on an empty result throws. The catch turns this into Nothing,
                    ' so an unknown VorgangNr gives a Nothing header instead of an exception.
                    _KopfDaten = da_Kopf.GetDataByVorgangNr(VorgangNr)(0)
                Catch ex As Exception
                    _KopfDaten = Nothing
                End Try
                kopfDatenGeladen = True
            End If
            Return _KopfDaten
        End Get
    End Property

    ''' <summary>
    ''' Nachgelesene Positionsdaten
    ''' </summary>
    Public ReadOnly Property PosDaten() As Datenzugriff.tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow
        Get
            ' The plain And evaluates every operand, so each read here also calls AllePosDaten. If
            ' the position table is Nothing, posDatenGeladen stays False, but AllePosDaten stays
            ' Nothing until Reload.
            If Not posDatenGeladen And OK And AllePosDaten IsNot Nothing Then
                Try
                    ' Single throws when no position or more than one position has this LfdNr, and
                    ' both cases become Nothing. Example: with positions 1, 2 and 3 and LfdNr 2,
                    ' row 2 is returned; with LfdNr 0, Nothing is returned.
                    _PosDaten =
                        (From n In AllePosDaten
                         Where n.LfdNr = LfdNr
                         Select n).Single()
                Catch ex As Exception
                    _PosDaten = Nothing
                End Try
                posDatenGeladen = True
            End If
            Return _PosDaten
        End Get
    End Property
    ''' <summary>
    ''' Nachgelesene ReservierungsPosDaten
    ''' </summary>
    Public ReadOnly Property AllePosDaten() As tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsDataTable
        Get
            If Not allePosDatenGeladen And OK Then
                Try
                    ' Loads every position of the VorgangNr regardless of LfdNr; PosDaten and the
                    ' quantity and amount helpers filter or sum this table.
                    _AllePosDaten = da_Pos.GetDataByVorgangNr(VorgangNr)
                Catch ex As Exception
                    _AllePosDaten = Nothing
                End Try
                allePosDatenGeladen = True
            End If
            Return _AllePosDaten
        End Get
    End Property

    Public ReadOnly Property AboLinkDaten() As tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkRow
        Get
            If Not AboLinkGeladen And OK Then
                Try
                    ' Single means that zero link rows, or duplicate link rows for this position,
                    ' both leave the cache at Nothing, and HasAboLinkInfo then reports False.
                    _AboLinkDaten = da_aboLink.GetDataByResVorgangLfdNr(VorgangNr, LfdNr).Single()
                Catch ex As Exception
                    _AboLinkDaten = Nothing
                End Try
                AboLinkGeladen = True
            End If
            Return _AboLinkDaten
        End Get
    End Property
    Function HasAboLinkInfo()
        Return (AboLinkDaten IsNot Nothing)
    End Function

    ''' <summary>
    ''' Inserts a link row when none is cached, otherwise changes the cached row in place and
    ''' updates it. Returns True only when the adapter update succeeds.
    ''' </summary>
    Function AddAboLink(AboVorgangNr As Integer, AboLfdNr As Integer) As Boolean
        If OK Then
            If HasAboLinkInfo() = False Then
                Dim dta As New tblArtikel_KundenReservierung_Details_AboLink.Artikel_KundenReservierung_Details_AboLinkDataTable
                ' The new row goes into the cache field before it is saved. On success
                ' AboLinkGeladen stays True, so later reads return this row without querying the
                ' database.
                _AboLinkDaten = dta.NewArtikel_KundenReservierung_Details_AboLinkRow

                _AboLinkDaten.AboVorgangLfdNr = AboLfdNr
                _AboLinkDaten.AboVorgangNr = AboVorgangNr
                _AboLinkDaten.ResLfdNr = LfdNr
                _AboLinkDaten.ResVorgangNr = VorgangNr

                Try
                    dta.Rows.Add(_AboLinkDaten)
                    da_aboLink.Update(dta)
                    Return True
                Catch ex As Exception

                End Try

            Else
                ' AboLinkDaten is already loaded at this point, because HasAboLinkInfo read it, so
                ' these assignments change the cached row that the next line writes back.
                AboLinkDaten.AboVorgangLfdNr = AboLfdNr
                AboLinkDaten.AboVorgangNr = AboVorgangNr
                Try
                    da_aboLink.Update(AboLinkDaten)
                    Return True
                Catch ex As Exception

                End Try
            End If
            ' Reached only after a failed save. Clearing the flag makes the next read fetch from
            ' the database again, which drops the unsaved row from the cache.
            AboLinkGeladen = False
        End If

        Return False
    End Function

    ''' <summary>
    ''' Nachgelesene Bundleinfos
    ''' </summary>
    Public ReadOnly Property ResBundleDaten() As Datenzugriff.tblArtikel_KundenReservierung_Details_Bundle.Artikel_KundenReservierung_Details_BundleDataTable
        Get
            If Not BundleGeladen And OK Then
                Try
                    ' The result may be an empty table. Only a load exception, or a key that is
                    ' not OK, leaves Nothing.
                    _BundleDaten = da_Bundle.GetDataByVorgangNr_LfdNr(VorgangNr, LfdNr)
                Catch ex As Exception
                    _BundleDaten = Nothing
                End Try
                BundleGeladen = True
            End If
            Return _BundleDaten
        End Get
    End Property
    ''' <summary>
    ''' True even when the loaded table has no rows; only Nothing gives False. This differs from
    ''' HasSonstDaten, which also requires at least one row.
    ''' </summary>
    Function HasBundleInfo() As Boolean
        Return (Not ResBundleDaten Is Nothing)
    End Function

    ''' <summary>
    ''' Adds one bundle row for this position. The enum LeistungsArt is stored as its underlying
    ''' value. Returns True only after a successful adapter update.
    ''' </summary>
    Public Function AddBundleInfo(EANText As String, Mwst As Int16, MwstSatz As Double, Anzahl As Double, VK As Double, Bezeichnung As String, LeistungsArt As ArtikelBase.BundleLeistungsArt) As Boolean
        If OK Then
            Dim Dta As New Datenzugriff.tblArtikel_KundenReservierung_Details_Bundle.Artikel_KundenReservierung_Details_BundleDataTable
            Dim Row As Datenzugriff.tblArtikel_KundenReservierung_Details_Bundle.Artikel_KundenReservierung_Details_BundleRow

            Row = Dta.NewArtikel_KundenReservierung_Details_BundleRow()

            Row.VorgangNr = VorgangNr
            Row.LfdNr = LfdNr
            Row.EAN = EANText
            Row.MWST = Mwst
            Row.MWSTSatz = MwstSatz
            Row.Anzahl = Anzahl
            Row.VK = VK
            Row.Bezeichnung = Bezeichnung
            Row.Leistungsart = LeistungsArt

            Try
                Dta.Rows.Add(Row)
                da_Bundle.Update(Dta)
                ' Clearing the flag makes ResBundleDaten query again, so the new row appears on
                ' the next read.
                BundleGeladen = False
                Return True
            Catch ex As Exception

            End Try
        End If
        Return False
    End Function

    ''' <summary>
    ''' Nachgelesene ResSonstDaten
    ''' </summary>
    Public ReadOnly Property ResSonstDaten() As tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable
        Get
            If Not SonstDatenGeladen And OK Then
                Try
                    _SonstDaten = da_SonstDaten.GetDataByResNr_LfdNr(VorgangNr, LfdNr)
                Catch ex As Exception
                    _SonstDaten = Nothing
                End Try
                SonstDatenGeladen = True
            End If
            Return _SonstDaten
        End Get
    End Property
    ''' <summary>
    ''' Requires a loaded table with at least one row.
    ''' </summary>
    Function HasSonstDaten() As Boolean
        Return (Not ResSonstDaten Is Nothing AndAlso ResSonstDaten.Rows.Count > 0)
    End Function
    Public Function AddSonstDaten(Art As Short, MaKürzel As String, Bemerkung As String) As Boolean

        If OK Then
            ' The adapter's GetNeueLfdNr supplies the next number for this VorgangNr, LfdNr and
            ' Art. There is no Try, so insert errors reach the caller; the return value below is
            ' False on every path.
            da_SonstDaten.Insert(VorgangNr, LfdNr, Art, da_SonstDaten.GetNeueLfdNr(VorgangNr, LfdNr, Art), Now(), MaKürzel, Bemerkung)
            SonstDatenGeladen = False
        End If
        Return False
    End Function

    ''' <summary>
    ''' Kundennummer des Besteller
    ''' </summary>
    ''' <returns>Die Kundennummer des bestellers</returns>
    ReadOnly Property KundenNummer() As Integer
        Get
            ' Returns 0 instead of throwing when the key is not OK, when no header exists, or when
            ' reading KundenNr fails (a typed row throws on a DBNull column).
            If Not OK Then Return 0

            If KopfDaten Is Nothing Then Return 0
            Try
                Return KopfDaten.KundenNr
            Catch
                Return 0
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Bestellerinfos
    ''' </summary>
    ''' <returns>Die Adresse des Bestellers</returns>
    Public ReadOnly Property KundenAdresse() As Adresse
        Get
            If Not KundenadresseDatenGeladen And OK Then
                Try
                    ' When KopfDaten is Nothing, this line throws and the catch caches Nothing.
                    ' Nachlesen fills the address from the database.
                    _KundenAdresse = New Adresse(KopfDaten.KundenNr, AdrGruppe.Kunde)
                    _KundenAdresse.Nachlesen()
                Catch ex As Exception
                    _KundenAdresse = Nothing
                End Try
                KundenadresseDatenGeladen = True
            End If
            Return _KundenAdresse
        End Get
    End Property

    Public ReadOnly Property Artikeldaten() As ArtikelBase
        Get
            If Not ArtikelDatenGeladen And OK Then
                _Artikeldaten = getArtikel()
                ' Replaces a missing article with an empty ArtikelBase, so callers get a
                ' non-Nothing object once the key is OK.
                If _Artikeldaten Is Nothing Then _Artikeldaten = New ArtikelBase
                ArtikelDatenGeladen = True
            End If
            Return _Artikeldaten
        End Get
    End Property

#End Region

#Region "Kasse"


    ''' <summary>
    ''' Writes back changes made to the cached header row. If the header was never loaded, reading
    ''' KopfDaten loads it first, so the update then has nothing changed to send.
    ''' </summary>
    Public Sub KopfSpeichern()
        If KopfDaten IsNot Nothing Then
            da_Kopf.Update(KopfDaten)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for the single cached position row; changes made through AllePosDaten rows are
    ''' not saved by this call.
    ''' </summary>
    Public Sub PosSpeichern()
        If PosDaten IsNot Nothing Then
            da_Pos.Update(PosDaten)
        End If
    End Sub

    Public Function ReservierungAbbuchen(Optional ByVal Menge As Double = 1, Optional ByVal VKDatumSetzen As Boolean = True, Optional MengeUrsprünglichBestelltÄndern As Boolean = False, Optional Buchungsbemerkung As String = "") As Boolean
        ' Delegates to Buchung using the prefixed reservation number and the article of the
        ' current position, which is 0 when no position is loaded.
        Return Buchung.ReservierungAbbuchen(ReservierungsNummerMitPräfix, Menge, VKDatumSetzen, Artikelident, MengeUrsprünglichBestelltÄndern, Buchungsbemerkung)
    End Function

    Public Function ReservierungZubuchen(Menge As Double, Optional Buchungsbemerkung As String = "", Optional Best_VorgangNr As Long = 0, Optional Best_LfdNr As Integer = 0) As Boolean
        Return Buchung.ReservierungZubuchen(ReservierungsNummerMitPräfix, Menge, Artikelident, Buchungsbemerkung, Best_VorgangNr, Best_LfdNr)
    End Function

    ''' <summary>
    ''' lädt die Postdaten neu (veraltete Reservierungsposdaten versehentlich noch geladen)
    ''' </summary>
    Function Reload()
        ' Only resets flags. The cached fields keep their old values until the matching getter
        ' runs again. The article and down-payment flags are not reset here.
        posDatenGeladen = False
        kopfDatenGeladen = False
        allePosDatenGeladen = False

        AboLinkGeladen = False
        BundleGeladen = False
        SonstDatenGeladen = False

        KundenadresseDatenGeladen = False
    End Function

    ''' <summary>The article of the position; 0 without one.</summary>
    Public ReadOnly Property Artikelident As Long
        Get
            If PosDaten Is Nothing Then Return 0
            Return PosDaten.ArtikelIdent
        End Get
    End Property

    Public ReadOnly Property ReservierungsNummer() As String
        Get
            Return ReservierungsNummerMitPräfix
        End Get
    End Property

#End Region

#Region "Konstruktor"

    ''' <summary>
    ''' An empty key; FillByBestVorgang can later point the instance at a real reservation.
    ''' </summary>
    Sub New()
        MyBase.New("")
    End Sub

    Sub New(ReservierungsNummer As String)
        MyBase.New(ReservierungsNummer)
    End Sub

    Sub New(VorgangNr As String, LfdNr As Integer)
        MyBase.New(VorgangNr, LfdNr)
    End Sub


    ''' <summary>
    ''' Looks up the reservation position linked to an order position. Returns Nothing when Exists
    ''' is False for the resulting key.
    ''' </summary>
    Shared Function GetReservierungViaBestVorgang(BestVorgangNr As Integer, BestLfdNr As Integer) As Reservierung
        Dim t As New Reservierung
        t.FillByBestVorgang(BestVorgangNr, BestLfdNr)
        If t.Exists() Then
            Return t
        Else
            Return Nothing
        End If
    End Function

#End Region

    Public Function FillByBestVorgang(BestVorgangNr As Integer, BestLfdNr As Integer) As Reservierung

        ' If several positions reference the same order position, FirstOrDefault takes the first
        ' one. When none match, init is not called and the key stays as constructed.
        Dim Pos As Datenzugriff.tblArtikel_KundenReservierung_Details.Artikel_KundenReservierung_DetailsRow = da_Pos.GetDataByBestVorgangNr_LfdNr(BestVorgangNr, BestLfdNr).FirstOrDefault()
        If Pos IsNot Nothing Then
            init(Pos.VorgangNr, Pos.LfdNr)
        End If
        Return Me
    End Function
    ''' <summary>
    ''' Mid is 1-based. The first character is skipped, characters 2 to 9 become VorgangNr, and
    ''' everything from character 10 (up to 20 characters) becomes LfdNr. Example: "R12345678003"
    ''' gives VorgangNr "12345678" and LfdNr "003".
    ''' </summary>
    Public Shared Sub SplitReservierungKey(ReservierungNr As String, ByRef VorgangNr As String, ByRef LfdNr As String)
        VorgangNr = Mid(ReservierungNr, 2, 8)
        LfdNr = Mid(ReservierungNr, 10, 20)
    End Sub

    ''' <summary>
    ''' Fragt fals bereits eine Anzahlung geleistet wurde, den Betrag dafür aus der Kasse ab und gibt 0 zurück, ansonsten liefert dter den unveränderten Betrag zurück (Bei erledigten Anzahlungen 0 Betrag)
    ''' </summary>
    Public Overloads Shared Function GetAnzahlungBetrag(VorgangNr As String, LfdNr As String) As Double
        ' Rebuilds a prefixed number by concatenation. Example: "12345678" and "3" give
        ' "R123456783". The string constructor of the base class interprets it.
        Dim res = New Reservierung("R" & VorgangNr & LfdNr)
        Return res.GetAnzahlungBetrag()
    End Function

    ''' <summary>
    ''' Liefert alle Reservierungen eines Kunden mit zugewiesener Menge
    ''' </summary>
    Public Shared Function getZugewieseneReservierungenEinesKunden(Kundennummer As Long) As List(Of Reservierung)
        Dim Liste As New List(Of Reservierung)
        ' Each returned row is one position with an assigned quantity for this customer. Positions
        ' whose instance is not OK, or whose construction throws, are left out of the list.
        Dim dta As DataTable = SQLConnect.GetData("SELECT pos.VorgangNr, pos.LfdNr FROM Artikel_Kundenreservierung as kopf 
                                                             INNER JOIN Artikel_Kundenreservierung_Details as pos on Kopf.VorgangNr = pos.VorgangNr 
                                                             WHERE pos.MengeZugewiesen > 0 and kopf.KundenNr = " & Kundennummer.ToString)
        Dim Res As New Reservierung
        If dta IsNot Nothing AndAlso dta.Rows.Count > 0 Then
            For Each Row As DataRow In dta.Rows
                Try
                    Res = New Reservierung(CStr(Row.Item("VorgangNr")), CInt(Row.Item("LfdNr")))
                    If Res.OK Then Liste.Add(Res)
                    Res = Nothing
                Catch ex As Exception
                    Res = Nothing
                End Try
            Next
        End If
        Return Liste
    End Function

    ''' <summary>
    ''' Fragt fals bereits eine Anzahlung geleistet wurde, den Betrag dafür aus der Kasse ab und gibt 0 zurück, ansonsten liefert dter den unveränderten Betrag zurück (Bei erledigten Anzahlungen 0 Betrag)
    ''' </summary>
    Public Overloads Function GetAnzahlungBetrag() As Double
        ' Returns 0 when no down-payment row exists or the row is marked Erledigt; otherwise
        ' Betrag, with null treated as 0, limited to two decimal places by SetNachkomma.
        If AnzahlungRow Is Nothing Then Return 0
        If UtilBool.NZ(AnzahlungRow.Item("Erledigt"), False) Then Return 0
        Return UtilDouble.SetNachkomma(UtilDouble.NZ(AnzahlungRow.Item("Betrag")), 2)
    End Function

    ''' <summary>
    ''' Liefert die Bemerkung der Anzahlung (leer, wenn keine Anzahlung vorhanden ist)
    ''' </summary>
    Public Function getAnzahlungBezeichnung() As String
        ' These getters default to an empty string or 0 when there is no down-payment row, and NZ
        ' maps null columns the same way.
        If AnzahlungRow Is Nothing Then Return ""
        Return UtilString.NZ(AnzahlungRow.Item("Bemerkung"))
    End Function
    Public Function getAnzahlungMwst() As Int32
        If AnzahlungRow Is Nothing Then Return 0
        Return UtilInt.NZ(AnzahlungRow.Item("MWST"))
    End Function
    Public Function getAnzahlungMwstSatz() As Double
        If AnzahlungRow Is Nothing Then Return 0
        Return UtilDouble.NZ(AnzahlungRow.Item("MWST_Satz"))
    End Function

    ''' <summary>
    ''' gibt den Wert des Anzahlungsbetrages abzügl. Rabatten usw. zurück..
    ''' </summary>
    Public Function GetAnzahlungsbetragOffenePositionen() As Double
        ' Uses no discount.
        Return GetAnzahlungsbetragOffenePositionen(0)
    End Function

    ''' <summary>
    ''' Rabatt is a fraction. Each position uses the article's current VK, read fresh per position,
    ''' not the VK stored on the position. Each product is rounded before it is added. Example: VK
    ''' 10, MengeBestellt 3 and Rabatt 0.1 give 27; adding VK 4.99 × 1 × 0.9 = 4.491 adds 4.49, for
    ''' a total of 31.49.
    ''' </summary>
    Public Function GetAnzahlungsbetragOffenePositionen(Rabatt As Double) As Double

        ' No positions, or a failed load, gives 0.
        If AllePosDaten Is Nothing OrElse AllePosDaten.Count = 0 Then Return 0

        Dim Re As Double = 0

        For Each Pos In AllePosDaten
            Dim Art As New ArtikelBase(Pos.ArtikelIdent)
            Art.Nachlesen()

            Re += UtilDouble.SetNachkomma(CDbl(Art.VK) * Pos.MengeBestellt * (1 - Rabatt), 2)
        Next

        Return Re

    End Function

    ''' <summary>
    ''' Public so that a caller can set it to False and force the down-payment row to be read again;
    ''' Reload leaves it unchanged.
    ''' </summary>
    Public AnzahlungInfosGeladen As Boolean = False
    Private Property AnzahlungRow As DataRow
        Get
            If Not AnzahlungInfosGeladen Then
                Try
                    ' Single quotes in the base-class number are doubled before it is placed into
                    ' the SQL. Rows(0) throws when nothing matches, and the catch turns that into
                    ' Nothing.
                    _AnzahlungRow = SQLConnect.GetData(String.Format("SELECT * FROM Kasse_Anzahlungen WHERE Reservierungsnummer='{0}'", Replace(ReservierungsNummerFürAnzahlungOhnePräfix, "'", "''"))).Rows(0)
                Catch ex As Exception
                    _AnzahlungRow = Nothing
                End Try
            End If
            ' Set after every Get, so a row that is missing or failed to load is not queried
            ' again.
            AnzahlungInfosGeladen = True
            Return _AnzahlungRow
        End Get
        Set(value As DataRow)
            ' Replaces the cached row without touching the flag; if the flag is still False, the
            ' next Get overwrites this value with a database read.
            _AnzahlungRow = value
        End Set
    End Property

    ''' <summary>
    ''' KulturPass-Reservierung?
    ''' </summary>
    ''' <returns>True wenn es sich um eine KulturPass-Reservierung handelt, ansonsten False</returns>
    Public ReadOnly Property IsKulturPassReservierung
        Get
            Try
                ' True when the header has a non-empty KulturPass_OrderID. A missing header, or a
                ' null column that makes the typed row throw, gives False.
                If Not UtilString.IsStringLeer(KopfDaten.KulturPass_OrderID) Then Return True
            Catch
            End Try
            Return False
        End Get
    End Property

    ''' <summary>
    ''' Prüfung ob Kopf- und Detaildaten geladen werden konnten
    ''' </summary>
    ''' <returns>True = vorhanden</returns>
    Public Function Exists() As Boolean
        ' A positive LfdNr means the key names a single position, so existence is checked on that
        ' row; otherwise the key names a whole reservation, and the header is checked.
        If LfdNr > 0 Then
            'From pos
            Return (PosDaten IsNot Nothing)
        Else
            'From Kopf
            Return (KopfDaten IsNot Nothing)
        End If
    End Function

    ''' <summary>
    ''' Nur zugewiesene Artikel, aber noch offene Bestellungen
    ''' </summary>
    Public Shared Function getAnzahlZugewiesenAufKunde(KundenNummer As Long) As Long
        Try
            ' Counts matching position rows, not quantities: two positions with MengeZugewiesen 5
            ' and 1 count as 2. Any query or conversion failure returns 0.
            Return SqlConnect.GetOneValue("SELECT COUNT(pos.VorgangNr) FROM Artikel_Kundenreservierung as kopf 
                                                             INNER JOIN Artikel_Kundenreservierung_Details as pos on Kopf.VorgangNr = pos.VorgangNr 
                                                             WHERE pos.MengeZugewiesen > 0 and kopf.KundenNr = " & KundenNummer.ToString)
        Catch
            Return 0
        End Try
    End Function
    ''' <summary>
    ''' Noch offene Bestellungen des Kunden
    ''' </summary>
    Public Shared Function getAnzahlOffeneAufKunde(KundenNummer As Long) As Long
        Try
            ' Same counting as above, but for positions with MengeBestellt above 0.
            Return SqlConnect.GetOneValue("SELECT COUNT(pos.VorgangNr) FROM Artikel_Kundenreservierung as kopf 
                                                             INNER JOIN Artikel_Kundenreservierung_Details as pos on Kopf.VorgangNr = pos.VorgangNr 
                                                             WHERE pos.MengeBestellt > 0 and kopf.KundenNr = " & KundenNummer.ToString)
        Catch
            Return 0
        End Try
    End Function

    Public Function getMengeZugewiesen() As Integer
        If PosDaten Is Nothing Then Return 0
        Return PosDaten.MengeZugewiesen
    End Function


    Public ReadOnly Property PosRabatt() As Double
        Get
            If Me.PosDaten Is Nothing Then Return 0
            Return PosDaten.Rabatt
        End Get
    End Property

    ''' <summary>
    ''' The stored VK already includes the discount, so dividing by (1 - PosRabatt) gives back the
    ''' list price. Example: VK 18 with Rabatt 0.1 gives 18 / 0.9 = 20. A Rabatt of 0 or less
    ''' returns VK unchanged.
    ''' </summary>
    Public ReadOnly Property VK_Unrabattiert() As Double
        Get
            If Me.PosDaten Is Nothing Then Return 0
            If (PosRabatt > 0) Then
                Return Math.Round(PosDaten.VK / (1 - PosRabatt), 2)
            Else
                Return PosDaten.VK
            End If
        End Get
    End Property


    ''' <summary>
    ''' Noch offene Menge aller Positionen
    ''' </summary>
    Public Function getMengeOffen() As Integer
        If AllePosDaten Is Nothing Then Return 0
        ' Sums MengeBestellt across all positions of the VorgangNr. Example: positions with 2, 1
        ' and 3 give 6.
        Return AllePosDaten.Select(Function(n) n.MengeBestellt).Sum()
    End Function

    ''' <summary>
    ''' Wievieleartikel sind mit genau dem Artikel offen?
    ''' </summary>
    Public Function getMengeOffenArtikel() As Integer
        If PosDaten Is Nothing Then Return 0
        Return CInt(PosDaten.MengeBestellt)
    End Function

    ''' <summary>
    ''' Holt den mit der Pos verknüpften Artikel und eine passende VEAbfüllmenge
    ''' </summary>
    Public Function getArtikel() As ArtikelBase
        ' Builds a new object on every call; Artikeldaten caches the result. When the position has
        ' a VE_EAN, VE_Nachlesen also loads the matching packaging data.
        If Artikelident > 0 Then
            Dim Art As New ArtikelBase(Artikelident)
            Art.Nachlesen()
            If (Not PosDaten Is Nothing) AndAlso (Not UtilString.IsStringLeer(PosDaten.VE_EAN)) Then
                Art.VE_Nachlesen(PosDaten.VE_EAN)
            End If
            Return Art
        End If
        Return Nothing
    End Function


    ''' <summary>
    ''' Builds a text listing, per Abholername, the summed quantity of open supplier-order lines for
    ''' the article in the listed statuses, oldest latest-order date first. Returns an empty string
    ''' when there are none.
    ''' </summary>
    Public Shared Function getKundennamenMitOffenenReservierungen_Blindenmodus(Artikelident As Long)
        Dim cmd As SqlCommand = SQLConnect.CreateSqlCommand
        'filter
        cmd.CommandText = String.Format("SELECT Max(a.Bestelldatum) as BestDat, ad.Abholername as Name, SUM(ad.Menge) as Menge from Artikel_lieferantBestellungen_Details as ad
                       INNER JOIN Artikel_LieferantBestellungen as a on ad.VorgangNr = a.VorgangNr
                       Where (a.Status = 'AO' or a.Status = 'BE' or a.Status = 'LL' or a.Status = 'LT' or a.Status = 'LR' or a.Status = 'XX') 
                       AND ad.Menge > 0 AND ad.Artikelident = {0}
                       GROUP BY ad.Abholername ORDER BY BestDat", Artikelident.ToString)

        Dim dta As DataTable = SQLConnect.GetData(cmd)

        Dim res As String = vbCrLf & "Bestellt oder Geliefert " & vbCrLf
        If dta IsNot Nothing AndAlso dta.Rows.Count > 0 Then
            ' Only the first row turns an empty name into "Lager"; later rows print the name as it
            ' is.
            If UtilString.IsStringLeer(dta.Rows(0).Item("Name")) Then
                res &= dta.Rows(0).Item("Menge").ToString & " mal für Lager"
            Else
                res &= dta.Rows(0).Item("Menge").ToString & " mal für " & dta.Rows(0).Item("Name")
            End If

            For i = 1 To dta.Rows.Count - 1
                res &= ", " & vbCrLf & dta.Rows(i).Item("Menge").ToString & " mal für " & dta.Rows(i).Item("Name")
                If i = 10 Then
                    res &= vbCrLf & "(mehr als 10 Bestellungen gefunden, weitere Auflistung wurde hier abgebrochen)"
                    ' For evaluates its upper bound once. Setting i to Count makes the following
                    ' Next step past Count - 1, so at most 11 entries are listed before the
                    ' notice.
                    i = dta.Rows.Count
                End If
            Next

        Else
            res = ""
        End If

        Return res
    End Function

    ''' <summary>
    ''' Books the full assigned quantity without asking, even when it is above 1.
    ''' </summary>
    Public Overloads Sub ReservierungAlleZugewieseneInLagerBuchen(Optional ByRef GebuchteMenge As Double = 0, Optional FehlerInfo As Boolean = True, Optional MSG_BuchungNichtMöglich As Boolean = True, Optional inInventurbestandBuchen As Boolean = False)
        ReservierungInLagerbuchenImpl(GebuchteMenge, FehlerInfo, MSG_BuchungNichtMöglich, inInventurbestandBuchen, True)
    End Sub
    ''' <summary>
    ''' Asks for the quantity when more than 1 is assigned.
    ''' </summary>
    Public Overloads Sub ReservierungInLagerBuchen(Optional ByRef GebuchteMenge As Double = 0, Optional FehlerInfo As Boolean = True, Optional MSG_BuchungNichtMöglich As Boolean = True, Optional inInventurbestandBuchen As Boolean = False)
        ReservierungInLagerbuchenImpl(GebuchteMenge, FehlerInfo, MSG_BuchungNichtMöglich, inInventurbestandBuchen, False)
    End Sub
    ''compatibility
    Private Overloads Sub ReservierungInLagerbuchenImpl(ByRef GebuchteMenge As Double, FehlerInfo As Boolean, MSG_BuchungNichtMöglich As Boolean, inInventurbestandBuchen As Boolean, OhneBuchungsFrageBeiGroesser1 As Boolean)
        ' Nothing happens, not even Reload, when the key is not OK.
        If OK Then
            If PosDaten Is Nothing Then
                If FehlerInfo Then EvrovanMsgBox.Show("Reservierungsvorgang nicht gefunden!")
            Else
                If PosDaten.MengeZugewiesen > 0 Then
                    'Menge abfragen
                    Dim tMenge As Double
                    ' A single assigned unit is booked without a prompt.
                    If PosDaten.MengeZugewiesen = 1 Then
                        tMenge = PosDaten.MengeZugewiesen
                    Else
                        If OhneBuchungsFrageBeiGroesser1 Then
                            tMenge = PosDaten.MengeZugewiesen
                        Else
                            ' The prompt offers the assigned quantity as default, and the text
                            ' entered is converted to the Double quantity.
                            tMenge = UtilString.NZ(InputBox("Zu buchende Menge", "Reservierung in Lager buchen", PosDaten.MengeZugewiesen), "0")
                        End If

                    End If
                    'LagerBuchen
                    If Basis.Variables.GlobalVar.LiBraSRegistierung.Lagerverwaltung Then


                    Else

                        ' Books tMenge for the position's article and packaging EAN.
                        Buchung.LagerBuchenV2(PosDaten.ArtikelIdent, tMenge, 0, 0, False, False, Nothing, Nothing, True, "Reservierung => Lager", 0, "", PosDaten.VE_EAN)
                        If CBool(UtilBool.NZ(VorgabeBool.GetVorgabewert("InventurAktiv", False), False)) = True Then
                            ' With the InventurAktiv setting on, a second booking passes the
                            ' quantity in the next argument instead and is labelled as made during
                            ' inventory.
                            Buchung.LagerBuchenV2(PosDaten.ArtikelIdent, 0, tMenge, 0, False, False, Nothing, Nothing, True, "Reservierung => Lager während Inventur.", 0, "", PosDaten.VE_EAN)

                            If inInventurbestandBuchen Then
                                Dim da_InventurBestand As New tblArtikel_InventurbestandTableAdapters.Artikel_InventurBestandTableAdapter
                                Dim dta_InventurBestand As New tblArtikel_Inventurbestand.Artikel_InventurBestandDataTable
                                ' Adds one inventory capture entry for the article with the booked
                                ' quantity, and the next line saves it.
                                UtilInventurErfassung.AddEntryToInventurErfassung(getArtikel, 1, tMenge, dta_InventurBestand, "autom. Buchung nach Reservierung => Lager")
                                da_InventurBestand.Update(dta_InventurBestand)
                            End If

                        End If
                    End If
                    'Reservierung auflösen
                    Buchung.ReservierungAbbuchen(ReservierungsNummerMitPräfix, tMenge, False, 0, True)
                    ' Records tMenge as returned on the position and on the customer's address.
                    ReservierungRückgabeVermerken(VorgangNr, LfdNr, tMenge)
                    'Info zurückgeben
                    GebuchteMenge = tMenge
                Else
                    ' The message needs both MSG_BuchungNichtMöglich and FehlerInfo to be True.
                    If MSG_BuchungNichtMöglich Then If FehlerInfo Then EvrovanMsgBox.Show("Die Reservierung ist bereits abgeschlossen, Lagerbuchung nicht möglich.")
                End If
            End If
            ' Runs after every outcome, so cached position and header data reflect the new
            ' quantities on the next read.
            Reload()
        End If

    End Sub

    ''' <summary>
    ''' Reservierung in Lager buchen
    ''' </summary>
    ''' <param name="ReservierungNr">Die zu buchende Reservierung</param>
    ''' <param name="Ident">Artikelidentifikationsnummer</param>
    ''' <param name="FehlerInfo">Rückmeldung bei Fehlern</param>
    ''' <param name="GebuchteMenge">Rückmeldung bei der gebuchten Menge</param>
    ''' <returns>True wenn Buchung erfolgreich</returns>
    Public Overloads Shared Function ReservierungInLagerBuchen(ReservierungNr As String, ByRef Ident As Long, Optional FehlerInfo As Boolean = True, Optional ByRef GebuchteMenge As Double = 0, Optional MSG_BuchungNichtMöglich As Boolean = True) As Boolean
        ' Creates a reservation from the number and runs the prompting booking path; GebuchteMenge
        ' receives the booked quantity.
        Dim Res As New Reservierung(ReservierungNr)
        Res.ReservierungInLagerBuchen(GebuchteMenge, FehlerInfo, MSG_BuchungNichtMöglich)
    End Function


    ''' <summary>
    ''' Reservierung albauen und in Lager einbuchen
    ''' </summary>
    ''' <param name="Reservierungsnummer">FOrmat yyyymmddnnnlll (PräReservierung)</param>
    ''' <param name="Menge">Einzubuchende Menge</param>
    Public Shared Sub ReservierungRückgabeVermerken(Reservierungsnummer As String, Menge As Integer)
        Dim Vorgangnr As String = ""
        Dim lfdNr As String = ""
        ' SplitReservierungKey drops the first character of the number, so a prefixed number is
        ' expected here.
        SplitReservierungKey(Reservierungsnummer, Vorgangnr, lfdNr)
        ReservierungRückgabeVermerken(Vorgangnr, lfdNr, Menge)
    End Sub

    ''' <summary>
    ''' Rückgabemenge auf Kunde setzten
    ''' </summary>
    ''' <param name="Vorgangnr">Vorgangnummer</param>
    ''' <param name="lfdNr">Laufende Nummer</param>
    ''' <param name="Menge">Menge der Rückgabe</param>
    Public Shared Sub ReservierungRückgabeVermerken(Vorgangnr As String, lfdNr As String, Menge As Integer)
        Try 'Gebucht eintragen
            ' A null RückgabeMenge is treated as 0 before Menge is added.
            ArtikelConnect.SqlConnector.RunSql("UPDATE Artikel_Kundenreservierung_Details SET RückgabeMenge=isnull(RückgabeMenge,0)+" & Menge & " WHERE VorgangNr='" & Replace(Vorgangnr, "'", "''") & "' AND LfdNr=" & CInt(lfdNr))

            ''hole kundennummer
            Dim dtaK As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT KundenNr FROM Artikel_KundenReservierung WHERE VorgangNr='" & Replace(Vorgangnr, "'", "''") & "'")
            Dim dtaRes As DataTable = ArtikelConnect.SqlConnector.GetData("SELECT * FROM Artikel_KundenReservierung_details WHERE VorgangNr='" & Replace(Vorgangnr, "'", "''") & "' AND LfdNr=" & CInt(lfdNr))
            If dtaK.Rows.Count > 0 Then
                Dim kunnum As Long = UtilInt.NZ(dtaK.Rows(0).Item("KundenNr"), 0)
                If kunnum > 0 Then
                    ' The amount uses the article's current VK, not the VK stored on the position,
                    ' and is stored in a Long, so it is rounded to a whole number: 2 × 9.99 =
                    ' 19.98 becomes 20.
                    Dim Vk As Long = Menge * UtilDouble.NZ(ArtikelConnect.SqlConnector.DLookUp("VK", "Artikel", "Artikelident=" & dtaRes.Rows(0).Item("Artikelident")), 0)
                    'Count rückgaben
                    ArtikelConnect.SqlConnector.RunSql("UPDATE Adressen SET AnzahlRückgaben=AnzahlRückgaben+" & Menge & ", SummeRückgaben=SummeRÜckgaben+" & Vk.ToString.Replace(",", ".") & " WHERE Nummer=" & kunnum & " AND Gruppe=" & 1)
                End If
            End If
        Catch ex As Exception
            ' Errors are logged and swallowed. There is no transaction, so an UPDATE that already
            ' ran is not undone when a later step fails.
            If Debugger.IsAttached Then Debugger.Break()
            Belletra.Basis.Logging.Anlegen("Fehler beim Eintragen Rückgabemengen beim Kunden.", 1)
        End Try
    End Sub
    Public Sub AddReservierungDetailBemerkung(ReservNr As String, ReservLfdNr As Integer, MAKürzel As String, Bemerkung As String)
        ' Art 1 marks a remark and Art 0 a processing log entry; both go through
        ' AddReservierungDetailSonstDaten.
        AddReservierungDetailSonstDaten(ReservNr, ReservLfdNr, 1, MAKürzel, Bemerkung)
    End Sub


    Public Sub AddReservierungDetailVerarbeitungLog(ReservNr As String, ReservLfdNr As Integer, MAKürzel As String, InfoText As String)
        AddReservierungDetailSonstDaten(ReservNr, ReservLfdNr, 0, MAKürzel, InfoText)
    End Sub


    ''' <summary>
    ''' Uses only its parameters, not this instance's key. It also leaves SonstDatenGeladen
    ''' unchanged, so this instance's ResSonstDaten does not show the new row until Reload.
    ''' </summary>
    Public Sub AddReservierungDetailSonstDaten(ReservNr As String, ReservLfdNr As Integer, Art As Byte, MAKürzel As String, InfoText As String)
        Dim da As New tblArtikel_KundenReservierung_Details_SonstDatenTableAdapters.Artikel_KundenReservierung_Details_SonstDatenTableAdapter
        Dim dta As New tblArtikel_KundenReservierung_Details_SonstDaten.Artikel_KundenReservierung_Details_SonstDatenDataTable

        ' Empty text writes nothing.
        If InfoText <> "" Then
            Dim nextlfdnr As Integer
            Try
                ' The next number is the highest LfdNr for this reservation, position and Art,
                ' plus 1. Example: existing 1 and 2 give 3. No rows, a null result or a lookup
                ' failure gives 1.
                nextlfdnr = UtilInt.NZ(SQLConnect.DMax("LfdNr", "Artikel_KundenReservierung_Details_SonstDaten", "ReservierungVorgangNr='" & Replace(ReservNr, "'", "''") & "' AND ReservierungLfdNr=" & ReservLfdNr & " AND Art=" & Art), 0) + 1
            Catch
                nextlfdnr = 1
            End Try

            Dim row = dta.NewArtikel_KundenReservierung_Details_SonstDatenRow
            row.ReservierungVorgangNr = ReservNr
            row.ReservierungVorgangNr = ReservNr
            row.ReservierungLfdNr = ReservLfdNr
            row.Art = Art
            row.LfdNr = nextlfdnr
            row.Bemerkung = InfoText
            row.Datum = Now
            row.MAKuerzel = MAKürzel
            dta.Rows.Add(row)
            Try
                ' A failed save is ignored, and the caller gets no indication of it.
                da.Update(dta)
            Catch
            End Try
        End If


    End Sub

End Class
