' Represents one article record that either wraps a typed tblArtikel.ArtikelRow or, when no row is
' given, keeps every value in its own private fields. Each property getter and setter checks
' objRow first, so one object can serve as a bound row or as a detached in-memory article, and
' each data setter then calls PropertyChanged with its property name. Stock figures combine
' Bestand with ordered and reserved quantities that are fetched through DBDaten.AppDaten on every
' read. Stock movements are appended to a lazily loaded Artikel_BestandBuchungen table, and new
' article numbers come from the NeueArtikelNummer stored procedure. Option Compare Text makes the
' string comparisons in this file ignore case, which the Matchcode checks depend on.
Option Compare Text

''' <summary>
''' The binding mode is fixed at construction: objRow is assigned only in New(R), so an object built
''' with New() stays detached for its whole lifetime and a bound object never switches back to its
''' private fields.
''' </summary>
Public Class clsArtikel
    Inherits clsBaseDBDaten

    '############
    '# Declare
    '############


    'die an den Artikel gebundene Datarow (kann Nothing sein)
    Private objRow As tblArtikel.ArtikelRow
    '# für den Fall das objRow = Nothing
    Private varArtikelident As Integer
    ''' <summary>
    ''' Each detached backing field starts at its .NET default (0, False, Nothing or
    ''' DateTime.MinValue) until its setter runs. Values are never copied between these fields and a
    ''' row, because the only place objRow is set is the constructor.
    ''' </summary>
    Private varArtikelArt As Byte
    Private varISBN As String
    Private strEigeneArtikelNummer As String
    Private strArtikelnummer As String
    Private strVerlagStammNr As String
    Private strWarengruppe As String
    Private strMatchcode As String
    Private strBezeichnung As String
    Private dblEK As Double
    Private dblLetzter_EK As Double
    Private dblAustausch_EK As Double
    Private blnAktiv As Boolean
    Private blnBestellen As Boolean
    Private strMWST As String
    Private dblVerkauft As Double
    Private dblMIN_Bestand As Double
    Private dblMAX_Bestand As Double
    Private dblOpt_Bestand As Double
    Private dblVK As Double
    Private strPreisinfo As String
    Private dblBestand As Double
    Private dblGesZugang As Double
    Private dblGesAbgang As Double
    Private shtLieferzeit As Short
    Private strEinheitText As String
    Private dblVerpackEinh As Double
    ''' <summary>
    ''' Defaults to DateTime.MinValue, not the DateSerial sentinel that the bound LetztEKDatum
    ''' getter uses for a null column. A detached object whose LetztEKDatum was never set therefore
    ''' gives Verweiltage a day count of several hundred thousand rather than 999999.
    ''' </summary>
    Private datLetztEKDatum As DateTime
    Private datLetztVKDatum As DateTime
    Private strAutor As String
    Private strUntertitel As String
    Private strVerlag As String
    Private strAuflage As String
    Private strReihe As String
    Private strEinband As String
    Private strBemerkung As String
    Private strBandNr As String
    Private strTBA_Kürzel As String
    Private strErschJahr As String
    Private strLagerfach As String
    Private dblGewicht As Double
    Private dblHöhe As Double
    Private dblBreite As Double
    Private dblTiefe As Double
    Private strKonto As String
    Private dblVK_Empfohlen As Double
    Private blnEindeutigeZuweisung As Boolean
    Private blnLohn As Boolean
    Private dblAE As Double
    Private intBauteilIdent As Integer
    Private strBildNr As String
    Private strWarGrIndex As String
    Private strISBN_Text As String
    Private strEAN_Doppelt As String
    Private datLastUpdate As DateTime
    Private shtSeiten As Short
    Private strSeitenText As String
    Private strBarsortiment As String
    Private dblVK_EUR As Double
    Private blnVK_blockieren As Boolean
    Private blnArtikel_blockieren As Boolean
    Private blnVerleihartikel As Boolean
    Private shtVerleihPreisGruppe As Short
    Private blnIm_Verleih_Vorhanden As Boolean
    Private blnSkontoFähig As Boolean
    Private strKatalogArtikelNummer As String
    Private strGroesse As String
    Private blnPreisbindung As Boolean
    Private blnRabattierbar As Boolean
    Private dblAlterPreis As Double
    Private blnWarengruppe_Blockieren As Boolean
    Private blnMatchcode_Blockieren As Boolean
    Private blnArtikel_deaktiv As Boolean
    Private strWarengruppeGeliefert As String
    Private strVerlagGeliefert As String
    Private datArtikel_AutoBest As DateTime
    Private blnAutoBestBestand As Boolean

    '# Markierungen Matchcodes
    Public Const MarkerFilialbestellung As String = "$Filialbestellung$"

    '############
    '# Eigenschaften
    '############

    ' Tabellenclasse
    Public ReadOnly Property Row() As tblArtikel.ArtikelRow
        Get
            ' Returns Nothing for objects created with New() or New(Nothing), so callers must
            ' check it before using row-only members.
            Return objRow
        End Get
    End Property

    ''' <summary>
    ''' Key used by BestellteAOMenge, BestellteBEMenge, ReservierteMenge, BestandBuchung and the
    ''' first load of Bestandbuchungen. Changing it after that load leaves the cached booking table
    ''' holding the rows of the previous ident.
    ''' </summary>
    Public Property Artikelident() As Integer
        Get
            ' The same branch recurs in every data property below: a bound row always wins, and
            ' the matching private field is neither read nor written while objRow is set.
            If objRow Is Nothing Then
                Return varArtikelident
            Else
                Return objRow.Artikelident
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing Then
                varArtikelident = value
            Else
                objRow.Artikelident = value
            End If
            ' PropertyChanged runs after every assignment in both modes, even when the new value
            ' equals the old one, because the setter does no comparison first.
            PropertyChanged("Artikelident")
        End Set
    End Property

    ''' <summary>
    ''' Byte limits the value to 0 through 255; a number outside that range cannot be converted to
    ''' Byte and fails with an OverflowException before reaching the row or field.
    ''' </summary>
    Public Property ArtikelArt() As Byte
        Get
            If objRow Is Nothing Then
                Return varArtikelArt
            Else
                Return objRow.ArtikelArt
            End If
        End Get
        Set(ByVal value As Byte)
            If objRow Is Nothing Then
                varArtikelArt = value
            Else
                objRow.ArtikelArt = value
            End If
            PropertyChanged("ArtikelArt")
        End Set
    End Property

    ''' <summary>
    ''' Held as String, so no check digit or length is verified here; whatever text is assigned is
    ''' stored as given.
    ''' </summary>
    Public Property ISBN() As String
        Get
            If objRow Is Nothing Then
                Return varISBN
            Else
                Return objRow.ISBN
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                varISBN = value
            Else
                objRow.ISBN = value
            End If
            PropertyChanged("ISBN")
        End Set
    End Property

    Public Property EigeneArtikelNummer() As String
        Get
            If objRow Is Nothing Then
                Return strEigeneArtikelNummer
            Else
                Return objRow.EigeneArtikelNummer
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strEigeneArtikelNummer = value
            Else
                objRow.EigeneArtikelNummer = value
            End If
            PropertyChanged("EigeneArtikelNummer")
        End Set
    End Property

    ''' <summary>
    ''' The bound getter passes the column through ToString, so the result is text whatever the
    ''' column type is. The detached branch returns the field unchanged, which is Nothing until the
    ''' setter has run.
    ''' </summary>
    Public Property Artikelnummer() As String
        Get
            If objRow Is Nothing Then
                Return strArtikelnummer
            Else
                Return objRow.Artikelnummer.ToString
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strArtikelnummer = value
            Else
                objRow.Artikelnummer = value
            End If
            PropertyChanged("Artikelnummer")
        End Set
    End Property

    Public Property VerlagStammNr() As String
        Get
            If objRow Is Nothing Then
                Return strVerlagStammNr
            Else
                Return objRow.VerlagStammNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strVerlagStammNr = value
            Else
                objRow.VerlagStammNr = value
            End If
            PropertyChanged("VerlagStammNr")
        End Set
    End Property

    ''' <summary>
    ''' The setter does not consult Warengruppe_Blockieren; the value is written even when that flag
    ''' is True.
    ''' </summary>
    Public Property Warengruppe() As String
        Get
            If objRow Is Nothing Then
                Return strWarengruppe
            Else
                Return objRow.Warengruppe
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strWarengruppe = value
            Else
                objRow.Warengruppe = value
            End If
            PropertyChanged("Warengruppe")
        End Set
    End Property

    ''' <summary>
    ''' Returns True when the Matchcode is blank, equals MarkerFilialbestellung or starts with one
    ''' of the three prefixes tested below. Under Option Compare Text every test ignores case, and
    ''' Left returns the whole string when it is shorter than the requested length. Traced examples:
    ''' "   " gives True; "inv.12" gives True; "Bestellungen 3" gives True because its first ten
    ''' characters are "Bestellung"; "Inventur" without a colon gives False; "Regal A" gives False.
    ''' </summary>
    Public Shared Function MatchcodeLeer(ByRef MatchCode As String) As Boolean
        ' MatchCode must not be Nothing, since Trim is called on it directly and throws
        ' NullReferenceException for Nothing. ByRef is never used to change the caller's variable.
        If MatchCode.Trim = "" Then Return True
        If Left(MatchCode, 9) = "Inventur:" Then Return True
        ' This is an exact comparison, not a prefix test, so text after the marker makes the
        ' Matchcode count as filled; only letter case may differ.
        If MatchCode = MarkerFilialbestellung Then Return True
        ' The dot is required, so "Inventar" does not match; "Inventur:" needs its own test above
        ' because its fourth character is an e, not a dot.
        If Left(MatchCode, 4) = "Inv." Then Return True
        If Left(MatchCode, 10) = "Bestellung" Then Return True
        Return False
    End Function

    ''' <summary>
    ''' Goes through the Matchcode property, so it tests the row value when bound and the field
    ''' otherwise. A detached object needs Matchcode assigned first, since the field starts as
    ''' Nothing and MatchcodeLeer calls Trim on it.
    ''' </summary>
    Public ReadOnly Property IsMatchcodeLeer() As Boolean
        Get
            Return MatchcodeLeer(Me.Matchcode)
        End Get
    End Property

    ''' <summary>
    ''' The setter does not consult Matchcode_Blockieren, and it does not run MatchcodeLeer;
    ''' placeholder texts are stored like any other value.
    ''' </summary>
    Public Property Matchcode() As String
        Get
            If objRow Is Nothing Then
                Return strMatchcode
            Else
                Return objRow.Matchcode
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strMatchcode = value
            Else
                objRow.Matchcode = value
            End If
            PropertyChanged("Matchcode")
        End Set
    End Property

    ''' <summary>
    ''' No length or blank check is applied; an empty Bezeichnung is stored as given.
    ''' </summary>
    Public Property Bezeichnung() As String
        Get
            If objRow Is Nothing Then
                Return strBezeichnung
            Else
                Return objRow.Bezeichnung
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBezeichnung = value
            Else
                objRow.Bezeichnung = value
            End If
            PropertyChanged("Bezeichnung")
        End Set
    End Property

    ''' <summary>
    ''' Stored as Double, so decimal fractions such as 0.1 are held only approximately and sums of
    ''' them can differ in the last digits; no rounding happens in this class.
    ''' </summary>
    Public Property EK() As Double
        Get
            If objRow Is Nothing Then
                Return dblEK
            Else
                Return objRow.EK
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblEK = value
            Else
                objRow.EK = value
            End If
            PropertyChanged("EK")
        End Set
    End Property

    ''' <summary>
    ''' Independent of EK: neither setter copies its value into the other, so callers that want both
    ''' kept in step must assign both.
    ''' </summary>
    Public Property Letzter_EK() As Double
        Get
            If objRow Is Nothing Then
                Return dblLetzter_EK
            Else
                Return objRow.Letzter_EK
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblLetzter_EK = value
            Else
                objRow.Letzter_EK = value
            End If
            PropertyChanged("Letzter_EK")
        End Set
    End Property

    Public Property Austausch_EK() As Double
        Get
            If objRow Is Nothing Then
                Return dblAustausch_EK
            Else
                Return objRow.Austausch_EK
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblAustausch_EK = value
            Else
                objRow.Austausch_EK = value
            End If
            PropertyChanged("Austausch_EK")
        End Set
    End Property

    ''' <summary>
    ''' Independent of Artikel_deaktiv; setting one flag does not change the other, so both can be
    ''' True at the same time.
    ''' </summary>
    Public Property Aktiv() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnAktiv
            Else
                Return objRow.Aktiv
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnAktiv = value
            Else
                objRow.Aktiv = value
            End If
            PropertyChanged("Aktiv")
        End Set
    End Property

    ''' <summary>
    ''' Only stored here; nothing in this class reads the flag when booking stock or computing
    ''' Disponibel.
    ''' </summary>
    Public Property Bestellen() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnBestellen
            Else
                Return objRow.Bestellen
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnBestellen = value
            Else
                objRow.Bestellen = value
            End If
            PropertyChanged("Bestellen")
        End Set
    End Property

    ''' <summary>
    ''' Kept as String rather than a number, so the value is stored as text without any parsing or
    ''' range check.
    ''' </summary>
    Public Property MWST() As String
        Get
            If objRow Is Nothing Then
                Return strMWST
            Else
                Return objRow.MWST
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strMWST = value
            Else
                objRow.MWST = value
            End If
            PropertyChanged("MWST")
        End Set
    End Property

    ''' <summary>
    ''' BestandBuchung does not add to this total for negative movements; it changes only when this
    ''' setter is called.
    ''' </summary>
    Public Property Verkauft() As Double
        Get
            If objRow Is Nothing Then
                Return dblVerkauft
            Else
                Return objRow.Verkauft
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVerkauft = value
            Else
                objRow.Verkauft = value
            End If
            PropertyChanged("Verkauft")
        End Set
    End Property

    ''' <summary>
    ''' No check ties MIN_Bestand, Opt_Bestand and MAX_Bestand together; any order of the three
    ''' values is accepted.
    ''' </summary>
    Public Property MIN_Bestand() As Double
        Get
            If objRow Is Nothing Then
                Return dblMIN_Bestand
            Else
                Return objRow.MIN_Bestand
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblMIN_Bestand = value
            Else
                objRow.MIN_Bestand = value
            End If
            PropertyChanged("MIN_Bestand")
        End Set
    End Property

    Public Property MAX_Bestand() As Double
        Get
            If objRow Is Nothing Then
                Return dblMAX_Bestand
            Else
                ' Max_Bestand and MAX_Bestand name the same member, because Visual Basic
                ' identifiers are not case-sensitive.
                Return objRow.Max_Bestand
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblMAX_Bestand = value
            Else
                objRow.Max_Bestand = value
            End If
            PropertyChanged("MAX_Bestand")
        End Set
    End Property

    Public Property Opt_Bestand() As Double
        Get
            If objRow Is Nothing Then
                Return dblOpt_Bestand
            Else
                Return objRow.Opt_Bestand
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblOpt_Bestand = value
            Else
                objRow.Opt_Bestand = value
            End If
            PropertyChanged("Opt_Bestand")
        End Set
    End Property

    ''' <summary>
    ''' Independent of VK_EUR, VK_Empfohlen and AlterPreis; writing VK does not update any of them
    ''' and does not check VK_blockieren.
    ''' </summary>
    Public Property VK() As Double
        Get
            If objRow Is Nothing Then
                Return dblVK
            Else
                Return objRow.VK
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVK = value
            Else
                objRow.VK = value
            End If
            PropertyChanged("VK")
        End Set
    End Property

    Public Property Preisinfo() As String
        Get
            If objRow Is Nothing Then
                Return strPreisinfo
            Else
                Return objRow.Preisinfo
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strPreisinfo = value
            Else
                objRow.Preisinfo = value
            End If
            PropertyChanged("Preisinfo")
        End Set
    End Property

    ''' <summary>
    ''' Read by Disponibel and by BestandBuchung for the old and new values of a booking.
    ''' BestandBuchung does not write the new value back, so Bestand changes only through this
    ''' setter.
    ''' </summary>
    Public Property Bestand() As Double
        Get
            If objRow Is Nothing Then
                Return dblBestand
            Else
                Return objRow.Bestand
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblBestand = value
            Else
                objRow.Bestand = value
            End If
            PropertyChanged("Bestand")
        End Set
    End Property

    ''' <summary>
    ''' Not updated by BestandBuchung; GesZugang and GesAbgang change only when their setters are
    ''' called.
    ''' </summary>
    Public Property GesZugang() As Double
        Get
            If objRow Is Nothing Then
                Return dblGesZugang
            Else
                Return objRow.GesZugang
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblGesZugang = value
            Else
                objRow.GesZugang = value
            End If
            PropertyChanged("GesZugang")
        End Set
    End Property

    Public Property GesAbgang() As Double
        Get
            If objRow Is Nothing Then
                Return dblGesAbgang
            Else
                Return objRow.GesAbgang
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblGesAbgang = value
            Else
                objRow.GesAbgang = value
            End If
            PropertyChanged("GesAbgang")
        End Set
    End Property

    ''' <summary>
    ''' Short limits the value to -32768 through 32767; larger numbers fail with an
    ''' OverflowException at the conversion.
    ''' </summary>
    Public Property Lieferzeit() As Short
        Get
            If objRow Is Nothing Then
                Return shtLieferzeit
            Else
                Return objRow.Lieferzeit
            End If
        End Get
        Set(ByVal value As Short)
            If objRow Is Nothing Then
                shtLieferzeit = value
            Else
                objRow.Lieferzeit = value
            End If
            PropertyChanged("Lieferzeit")
        End Set
    End Property

    Public Property EinheitText() As String
        Get
            If objRow Is Nothing Then
                Return strEinheitText
            Else
                Return objRow.EinheitText
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strEinheitText = value
            Else
                objRow.EinheitText = value
            End If
            PropertyChanged("EinheitText")
        End Set
    End Property

    ''' <summary>
    ''' A value of 0 is accepted; nothing in this class divides by it or checks it.
    ''' </summary>
    Public Property VerpackEinh() As Double
        Get
            If objRow Is Nothing Then
                Return dblVerpackEinh
            Else
                Return objRow.VerpackEinh
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVerpackEinh = value
            Else
                objRow.VerpackEinh = value
            End If
            PropertyChanged("VerpackEinh")
        End Set
    End Property

    ''' <summary>
    ''' The bound getter asks IsLetztEKDatumNull first, so a null column is never read through the
    ''' typed accessor and comes back as the DateSerial sentinel. Verweiltage compares against
    ''' exactly that sentinel.
    ''' </summary>
    Public Property LetztEKDatum() As DateTime
        Get
            If objRow Is Nothing Then
                Return datLetztEKDatum
            Else
                If objRow.IsLetztEKDatumNull Then
                    Return DateSerial(1899, 12, 31)
                Else
                    Return objRow.LetztEKDatum
                End If
            End If
        End Get
        Set(ByVal value As DateTime)
            ' Assigning the sentinel stores it as a real value rather than clearing the column,
            ' but the getter and Verweiltage then treat it the same as a null column.
            If objRow Is Nothing Then
                datLetztEKDatum = value
            Else
                objRow.LetztEKDatum = value
            End If
            PropertyChanged("LetztEKDatum")
            ' Verweiltage is derived from LetztEKDatum and has no setter of its own, so its change
            ' notification has to be raised here.
            PropertyChanged("Verweiltage")
        End Set
    End Property

    ''' <summary>
    ''' Counts calendar days from LetztEKDatum to Today; DateDiff with "d" looks only at the date
    ''' parts. Example: LetztEKDatum three days before Today gives 3, a LetztEKDatum after Today
    ''' gives a negative count, and the sentinel gives 999999.
    ''' </summary>
    Public ReadOnly Property Verweiltage() As Integer
        Get
            If LetztEKDatum = DateSerial(1899, 12, 31) Then
                ' Returned both for a null column, which the getter maps to the sentinel, and for
                ' the sentinel assigned explicitly.
                Return 999999
            Else
                ' DateDiff returns a Long; even the detached default DateTime.MinValue yields a
                ' day count well inside Integer range, so CInt does not overflow for any DateTime.
                Return CInt(DateDiff("d", LetztEKDatum, Today))
            End If
        End Get
    End Property

    ''' <summary>
    ''' BestandBuchung sets this to Today for negative quantities when asked to stamp dates.
    ''' </summary>
    Public Property LetztVKDatum() As DateTime
        Get
            If objRow Is Nothing Then
                Return datLetztVKDatum
            Else
                Return objRow.LetztVKDatum
            End If
        End Get
        Set(ByVal value As DateTime)
            If objRow Is Nothing Then
                datLetztVKDatum = value
            Else
                objRow.LetztVKDatum = value
            End If
            PropertyChanged("LetztVKDatum")
        End Set
    End Property

    ''' <summary>
    ''' Autor, Untertitel, Verlag, Auflage, Reihe and Einband below are plain text pass-throughs
    ''' with no trimming or length check.
    ''' </summary>
    Public Property Autor() As String
        Get
            If objRow Is Nothing Then
                Return strAutor
            Else
                Return objRow.Autor
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strAutor = value
            Else
                objRow.Autor = value
            End If
            PropertyChanged("Autor")
        End Set
    End Property

    Public Property Untertitel() As String
        Get
            If objRow Is Nothing Then
                Return strUntertitel
            Else
                Return objRow.Untertitel
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strUntertitel = value
            Else
                objRow.Untertitel = value
            End If
            PropertyChanged("Untertitel")
        End Set
    End Property

    Public Property Verlag() As String
        Get
            If objRow Is Nothing Then
                Return strVerlag
            Else
                Return objRow.Verlag
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strVerlag = value
            Else
                objRow.Verlag = value
            End If
            PropertyChanged("Verlag")
        End Set
    End Property

    Public Property Auflage() As String
        Get
            If objRow Is Nothing Then
                Return strAuflage
            Else
                Return objRow.Auflage
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strAuflage = value
            Else
                objRow.Auflage = value
            End If
            PropertyChanged("Auflage")
        End Set
    End Property

    Public Property Reihe() As String
        Get
            If objRow Is Nothing Then
                Return strReihe
            Else
                Return objRow.Reihe
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strReihe = value
            Else
                objRow.Reihe = value
            End If
            PropertyChanged("Reihe")
        End Set
    End Property

    Public Property Einband() As String
        Get
            If objRow Is Nothing Then
                Return strEinband
            Else
                Return objRow.Einband
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strEinband = value
            Else
                objRow.Einband = value
            End If
            PropertyChanged("Einband")
        End Set
    End Property

    ''' <summary>
    ''' Separate from the Bemerkung passed to BestandBuchung; that text goes into the booking row,
    ''' not into this property.
    ''' </summary>
    Public Property Bemerkung() As String
        Get
            If objRow Is Nothing Then
                Return strBemerkung
            Else
                Return objRow.Bemerkung
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBemerkung = value
            Else
                objRow.Bemerkung = value
            End If
            PropertyChanged("Bemerkung")
        End Set
    End Property

    Public Property BandNr() As String
        Get
            If objRow Is Nothing Then
                Return strBandNr
            Else
                Return objRow.BandNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBandNr = value
            Else
                objRow.BandNr = value
            End If
            PropertyChanged("BandNr")
        End Set
    End Property

    Public Property TBA_Kürzel() As String
        Get
            If objRow Is Nothing Then
                Return strTBA_Kürzel
            Else
                Return objRow.TBA_Kürzel
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strTBA_Kürzel = value
            Else
                objRow.TBA_Kürzel = value
            End If
            PropertyChanged("TBA_Kürzel")
        End Set
    End Property

    ''' <summary>
    ''' Held as String, so a year is stored as text and no numeric range applies.
    ''' </summary>
    Public Property ErschJahr() As String
        Get
            If objRow Is Nothing Then
                Return strErschJahr
            Else
                Return objRow.ErschJahr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strErschJahr = value
            Else
                objRow.ErschJahr = value
            End If
            PropertyChanged("ErschJahr")
        End Set
    End Property

    ''' <summary>
    ''' LagerFach on the row and Lagerfach here resolve to matching names because Visual Basic
    ''' ignores identifier case.
    ''' </summary>
    Public Property Lagerfach() As String
        Get
            If objRow Is Nothing Then
                Return strLagerfach
            Else
                Return objRow.LagerFach
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strLagerfach = value
            Else
                objRow.LagerFach = value
            End If
            PropertyChanged("Lagerfach")
        End Set
    End Property

    ''' <summary>
    ''' Gewicht, Höhe, Breite and Tiefe are independent Doubles; no unit conversion or plausibility
    ''' check is applied.
    ''' </summary>
    Public Property Gewicht() As Double
        Get
            If objRow Is Nothing Then
                Return dblGewicht
            Else
                Return objRow.Gewicht
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblGewicht = value
            Else
                objRow.Gewicht = value
            End If
            PropertyChanged("Gewicht")
        End Set
    End Property

    Public Property Höhe() As Double
        Get
            If objRow Is Nothing Then
                Return dblHöhe
            Else
                Return objRow.Höhe
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblHöhe = value
            Else
                objRow.Höhe = value
            End If
            PropertyChanged("Höhe")
        End Set
    End Property

    Public Property Breite() As Double
        Get
            If objRow Is Nothing Then
                Return dblBreite
            Else
                ' The row member is spelled breite; case does not matter to Visual Basic, so this
                ' is the same column name.
                Return objRow.breite
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblBreite = value
            Else
                objRow.breite = value
            End If
            PropertyChanged("Breite")
        End Set
    End Property

    Public Property Tiefe() As Double
        Get
            If objRow Is Nothing Then
                Return dblTiefe
            Else
                Return objRow.Tiefe
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblTiefe = value
            Else
                objRow.Tiefe = value
            End If
            PropertyChanged("Tiefe")
        End Set
    End Property

    Public Property Konto() As String
        Get
            If objRow Is Nothing Then
                Return strKonto
            Else
                Return objRow.Konto
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strKonto = value
            Else
                objRow.Konto = value
            End If
            PropertyChanged("Konto")
        End Set
    End Property

    ''' <summary>
    ''' Independent of VK; setting one does not change the other.
    ''' </summary>
    Public Property VK_Empfohlen() As Double
        Get
            If objRow Is Nothing Then
                Return dblVK_Empfohlen
            Else
                Return objRow.VK_Empfohlen
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVK_Empfohlen = value
            Else
                objRow.VK_Empfohlen = value
            End If
            PropertyChanged("VK_Empfohlen")
        End Set
    End Property

    ''' <summary>
    ''' Stored only; no code in this class reads the flag.
    ''' </summary>
    Public Property EindeutigeZuweisung() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnEindeutigeZuweisung
            Else
                Return objRow.EindeutigeZuweisung
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnEindeutigeZuweisung = value
            Else
                objRow.EindeutigeZuweisung = value
            End If
            PropertyChanged("EindeutigeZuweisung")
        End Set
    End Property

    Public Property Lohn() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnLohn
            Else
                Return objRow.Lohn
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnLohn = value
            Else
                objRow.Lohn = value
            End If
            PropertyChanged("Lohn")
        End Set
    End Property

    Public Property AE() As Double
        Get
            If objRow Is Nothing Then
                Return dblAE
            Else
                Return objRow.AE
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblAE = value
            Else
                objRow.AE = value
            End If
            PropertyChanged("AE")
        End Set
    End Property

    ''' <summary>
    ''' An Integer ident held like any other value; this class does not look it up.
    ''' </summary>
    Public Property BauteilIdent() As Integer
        Get
            If objRow Is Nothing Then
                Return intBauteilIdent
            Else
                Return objRow.BauteilIdent
            End If
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing Then
                intBauteilIdent = value
            Else
                objRow.BauteilIdent = value
            End If
            PropertyChanged("BauteilIdent")
        End Set
    End Property

    Public Property BildNr() As String
        Get
            If objRow Is Nothing Then
                Return strBildNr
            Else
                Return objRow.BildNr
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBildNr = value
            Else
                objRow.BildNr = value
            End If
            PropertyChanged("BildNr")
        End Set
    End Property

    Public Property WarGrIndex() As String
        Get
            If objRow Is Nothing Then
                Return strWarGrIndex
            Else
                Return objRow.WarGrIndex
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strWarGrIndex = value
            Else
                objRow.WarGrIndex = value
            End If
            PropertyChanged("WarGrIndex")
        End Set
    End Property

    Public Property ISBN_Text() As String
        Get
            If objRow Is Nothing Then
                Return strISBN_Text
            Else
                Return objRow.ISBN_Text
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strISBN_Text = value
            Else
                objRow.ISBN_Text = value
            End If
            PropertyChanged("ISBN_Text")
        End Set
    End Property

    ''' <summary>
    ''' Kept as text; no check against ISBN or ISBN_Text is made.
    ''' </summary>
    Public Property EAN_Doppelt() As String
        Get
            If objRow Is Nothing Then
                Return strEAN_Doppelt
            Else
                Return objRow.EAN_Doppelt
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strEAN_Doppelt = value
            Else
                objRow.EAN_Doppelt = value
            End If
            PropertyChanged("EAN_Doppelt")
        End Set
    End Property

    ''' <summary>
    ''' Changes only when assigned; neither the other setters nor BestandBuchung stamp it
    ''' automatically.
    ''' </summary>
    Public Property LastUpdate() As DateTime
        Get
            If objRow Is Nothing Then
                Return datLastUpdate
            Else
                Return objRow.LastUpdate
            End If
        End Get
        Set(ByVal value As DateTime)
            If objRow Is Nothing Then
                datLastUpdate = value
            Else
                objRow.LastUpdate = value
            End If
            PropertyChanged("LastUpdate")
        End Set
    End Property

    ''' <summary>
    ''' Independent of SeitenText; setting the Short does not update the text or the reverse.
    ''' </summary>
    Public Property Seiten() As Short
        Get
            If objRow Is Nothing Then
                Return shtSeiten
            Else
                Return objRow.Seiten
            End If
        End Get
        Set(ByVal value As Short)
            If objRow Is Nothing Then
                shtSeiten = value
            Else
                objRow.Seiten = value
            End If
            PropertyChanged("Seiten")
        End Set
    End Property

    Public Property SeitenText() As String
        Get
            If objRow Is Nothing Then
                Return strSeitenText
            Else
                Return objRow.SeitenText
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strSeitenText = value
            Else
                objRow.SeitenText = value
            End If
            PropertyChanged("SeitenText")
        End Set
    End Property

    Public Property Barsortiment() As String
        Get
            If objRow Is Nothing Then
                Return strBarsortiment
            Else
                Return objRow.Barsortiment
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strBarsortiment = value
            Else
                objRow.Barsortiment = value
            End If
            PropertyChanged("Barsortiment")
        End Set
    End Property

    ''' <summary>
    ''' Separate from VK; neither setter converts or copies into the other.
    ''' </summary>
    Public Property VK_EUR() As Double
        Get
            If objRow Is Nothing Then
                Return dblVK_EUR
            Else
                Return objRow.VK_EUR
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblVK_EUR = value
            Else
                objRow.VK_EUR = value
            End If
            PropertyChanged("VK_EUR")
        End Set
    End Property

    ''' <summary>
    ''' Only stored; the VK setter writes regardless of this flag.
    ''' </summary>
    Public Property VK_blockieren() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnVK_blockieren
            Else
                Return objRow.VK_blockieren
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnVK_blockieren = value
            Else
                objRow.VK_blockieren = value
            End If
            PropertyChanged("VK_blockieren")
        End Set
    End Property

    Public Property Artikel_blockieren() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnArtikel_blockieren
            Else
                Return objRow.Artikel_blockieren
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnArtikel_blockieren = value
            Else
                objRow.Artikel_blockieren = value
            End If
            PropertyChanged("Artikel_blockieren")
        End Set
    End Property

    ''' <summary>
    ''' Verleihartikel, VerleihPreisGruppe and Im_Verleih_Vorhanden are separate columns; changing
    ''' one does not adjust the others.
    ''' </summary>
    Public Property Verleihartikel() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnVerleihartikel
            Else
                Return objRow.Verleihartikel
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnVerleihartikel = value
            Else
                objRow.Verleihartikel = value
            End If
            PropertyChanged("Verleihartikel")
        End Set
    End Property

    Public Property VerleihPreisGruppe() As Short
        Get
            If objRow Is Nothing Then
                Return shtVerleihPreisGruppe
            Else
                Return objRow.VerleihPreisGruppe
            End If
        End Get
        Set(ByVal value As Short)
            If objRow Is Nothing Then
                shtVerleihPreisGruppe = value
            Else
                objRow.VerleihPreisGruppe = value
            End If
            PropertyChanged("VerleihPreisGruppe")
        End Set
    End Property

    Public Property Im_Verleih_Vorhanden() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnIm_Verleih_Vorhanden
            Else
                Return objRow.Im_Verleih_Vorhanden
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnIm_Verleih_Vorhanden = value
            Else
                objRow.Im_Verleih_Vorhanden = value
            End If
            PropertyChanged("Im_Verleih_Vorhanden")
        End Set
    End Property

    Public Property SkontoFähig() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnSkontoFähig
            Else
                Return objRow.SkontoFähig
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnSkontoFähig = value
            Else
                objRow.SkontoFähig = value
            End If
            PropertyChanged("SkontoFähig")
        End Set
    End Property

    Public Property KatalogArtikelNummer() As String
        Get
            If objRow Is Nothing Then
                Return strKatalogArtikelNummer
            Else
                Return objRow.KatalogArtikelNummer
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strKatalogArtikelNummer = value
            Else
                objRow.KatalogArtikelNummer = value
            End If
            PropertyChanged("KatalogArtikelNummer")
        End Set
    End Property

    Public Property Groesse() As String
        Get
            If objRow Is Nothing Then
                Return strGroesse
            Else
                Return objRow.Groesse
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strGroesse = value
            Else
                objRow.Groesse = value
            End If
            PropertyChanged("Groesse")
        End Set
    End Property

    ''' <summary>
    ''' Independent of Rabattierbar; both flags can hold any combination.
    ''' </summary>
    Public Property Preisbindung() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnPreisbindung
            Else
                Return objRow.Preisbindung
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnPreisbindung = value
            Else
                objRow.Preisbindung = value
            End If
            PropertyChanged("Preisbindung")
        End Set
    End Property

    Public Property Rabattierbar() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnRabattierbar
            Else
                Return objRow.Rabattierbar
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnRabattierbar = value
            Else
                objRow.Rabattierbar = value
            End If
            PropertyChanged("Rabattierbar")
        End Set
    End Property

    ''' <summary>
    ''' The VK setter does not copy its previous value here; AlterPreis changes only when set
    ''' directly.
    ''' </summary>
    Public Property AlterPreis() As Double
        Get
            If objRow Is Nothing Then
                Return dblAlterPreis
            Else
                Return objRow.AlterPreis
            End If
        End Get
        Set(ByVal value As Double)
            If objRow Is Nothing Then
                dblAlterPreis = value
            Else
                objRow.AlterPreis = value
            End If
            PropertyChanged("AlterPreis")
        End Set
    End Property

    ''' <summary>
    ''' Only stored; the Warengruppe setter does not read it.
    ''' </summary>
    Public Property Warengruppe_Blockieren() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnWarengruppe_Blockieren
            Else
                Return objRow.Warengruppe_Blockieren
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnWarengruppe_Blockieren = value
            Else
                objRow.Warengruppe_Blockieren = value
            End If
            PropertyChanged("Warengruppe_Blockieren")
        End Set
    End Property

    ''' <summary>
    ''' Only stored; the Matchcode setter does not read it.
    ''' </summary>
    Public Property Matchcode_Blockieren() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnMatchcode_Blockieren
            Else
                Return objRow.Matchcode_Blockieren
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnMatchcode_Blockieren = value
            Else
                objRow.Matchcode_Blockieren = value
            End If
            PropertyChanged("Matchcode_Blockieren")
        End Set
    End Property

    Public Property Artikel_deaktiv() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnArtikel_deaktiv
            Else
                Return objRow.Artikel_deaktiv
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnArtikel_deaktiv = value
            Else
                objRow.Artikel_deaktiv = value
            End If
            PropertyChanged("Artikel_deaktiv")
        End Set
    End Property

    Public Property WarengruppeGeliefert() As String
        Get
            If objRow Is Nothing Then
                Return strWarengruppeGeliefert
            Else
                ' Passed through ToString like Artikelnummer, so the bound getter always yields
                ' text.
                Return objRow.WarengruppeGeliefert.ToString
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strWarengruppeGeliefert = value
            Else
                objRow.WarengruppeGeliefert = value
            End If
            PropertyChanged("WarengruppeGeliefert")
        End Set
    End Property

    Public Property VerlagGeliefert() As String
        Get
            If objRow Is Nothing Then
                Return strVerlagGeliefert
            Else
                Return objRow.VerlagGeliefert.ToString
            End If
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing Then
                strVerlagGeliefert = value
            Else
                objRow.VerlagGeliefert = value
            End If
            PropertyChanged("VerlagGeliefert")
        End Set
    End Property

    ''' <summary>
    ''' The bound getter reads the column directly and returns it as a DateTime.
    ''' </summary>
    Public Property Artikel_AutoBest() As DateTime
        Get
            If objRow Is Nothing Then
                Return datArtikel_AutoBest
            Else
                Return objRow.Artikel_AutoBest
            End If
        End Get
        Set(ByVal value As DateTime)
            If objRow Is Nothing Then
                datArtikel_AutoBest = value
            Else
                objRow.Artikel_AutoBest = value
            End If
            PropertyChanged("Artikel_AutoBest")
        End Set
    End Property

    Public Property AutoBestBestand() As Boolean
        Get
            If objRow Is Nothing Then
                Return blnAutoBestBestand
            Else
                Return objRow.AutoBestBestand
            End If
        End Get
        Set(ByVal value As Boolean)
            If objRow Is Nothing Then
                blnAutoBestBestand = value
            Else
                objRow.AutoBestBestand = value
            End If
            PropertyChanged("AutoBestBestand")
        End Set
    End Property

    ''' <summary>
    ''' Not cached: each read calls GetBestellteMenge again with the current Artikelident and the
    ''' code "AO", so repeated reads run the lookup again and follow any change to Artikelident.
    ''' </summary>
    Public ReadOnly Property BestellteAOMenge() As Double
        Get
            Return DBDaten.AppDaten.GetBestellteMenge(Artikelident, "AO")
        End Get
    End Property

    ''' <summary>
    ''' Same lookup as BestellteAOMenge with the code "BE", also repeated on every read.
    ''' </summary>
    Public ReadOnly Property BestellteBEMenge() As Double
        Get
            Return DBDaten.AppDaten.GetBestellteMenge(Artikelident, "BE")
        End Get
    End Property

    ''' <summary>
    ''' Fetched on every read for the current Artikelident; nothing is stored in this object.
    ''' </summary>
    Public ReadOnly Property ReservierteMenge() As Double
        Get
            Return DBDaten.AppDaten.GetReservierteMenge(Artikelident)
        End Get
    End Property

    ''' <summary>
    ''' Each read triggers the three lookups above. Example: Bestand 5, BestellteAOMenge 2,
    ''' BestellteBEMenge 3 and ReservierteMenge 4 give 5 + 2 + 3 - 4 = 6; the result can be negative
    ''' when reservations exceed stock plus orders.
    ''' </summary>
    Public ReadOnly Property Disponibel() As Double
        Get
            Return Bestand + BestellteAOMenge + BestellteBEMenge - ReservierteMenge
        End Get
    End Property

    ''' <summary>
    ''' Cache behind Bestandbuchungen; Nothing until the first read, then kept for the lifetime of
    ''' this object and never reloaded.
    ''' </summary>
    Private objBestandbuchungen As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
    ''' <summary>
    ''' Loads only on first access, using the Artikelident current at that moment; later reads
    ''' return the same table, including any rows BestandBuchung has added in memory.
    ''' </summary>
    Public ReadOnly Property Bestandbuchungen() As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenDataTable
        Get
            If objBestandbuchungen Is Nothing Then
                ' A table adapter is created just for this load; setting it to Nothing afterwards
                ' only drops the local reference.
                Dim objTA As New Datenzugriff.tblArtikel_BestandBuchungenTableAdapters.Artikel_BestandBuchungenTableAdapter
                objBestandbuchungen = objTA.GetDataByArtikelident(Artikelident)
                objTA = Nothing
            End If
            Return objBestandbuchungen
        End Get
    End Property

    ''' <summary>
    ''' Adds one booking row for ZuAbgangMenge to the cached table and, if LetztEKVKDatumSetzen is
    ''' True, stamps LetztVKDatum or LetztEKDatum with Today depending on the sign of the quantity.
    ''' </summary>
    Public Function BestandBuchung(ByVal ZuAbgangMenge As Double, ByVal Buchungsbemerkung As String, ByVal LetztEKVKDatumSetzen As Boolean) As Boolean
        Dim objBestandBuchung As tblArtikel_BestandBuchungen.Artikel_BestandBuchungenRow
        ' Reading Bestandbuchungen here loads the cache when needed; the following lines use the
        ' objBestandbuchungen field directly and would meet Nothing if this access were moved
        ' after them.
        objBestandBuchung = Bestandbuchungen.NewArtikel_BestandBuchungenRow
        If objBestandbuchungen.Rows.Count > 0 Then
            ' The new ID is the ID of the last row in table order plus one, not the largest ID:
            ' rows ordered 3, 9, 5 give 6. The + on the Object column value is resolved at runtime
            ' before CInt converts it.
            objBestandBuchung.ID = CInt(objBestandbuchungen.Rows(objBestandbuchungen.Rows.Count - 1)("ID") + 1)
        Else
            ' An empty table, meaning no bookings loaded or added yet for this ident, starts
            ' numbering at 1.
            objBestandBuchung.ID = 1
        End If
        objBestandBuchung.ArtikelIdent = Artikelident
        ' Both values come from the current Bestand, which this method leaves unchanged: Bestand
        ' 10 with ZuAbgangMenge -3 gives 10 and 7. Two calls without updating Bestand in between
        ' both start from 10.
        objBestandBuchung.BestandAlt = Bestand
        objBestandBuchung.BestandNeu = Bestand + ZuAbgangMenge
        ' Today carries no time of day, so bookings on the same day share the same Datum value.
        objBestandBuchung.Datum = Today
        objBestandBuchung.Bemerkung = Buchungsbemerkung
        Dim objTa As New Datenzugriff.tblArtikel_BestandBuchungenTableAdapters.Artikel_BestandBuchungenTableAdapter
        ' The row goes only into the in-memory table held in objBestandbuchungen.
        objBestandbuchungen.AddArtikel_BestandBuchungenRow(objBestandBuchung)
        objTa = Nothing
        If LetztEKVKDatumSetzen Then
            ' Zero counts as non-negative and therefore stamps LetztEKDatum; only strictly
            ' negative quantities set LetztVKDatum. Going through the properties raises their
            ' notifications, and for LetztEKDatum also the one for Verweiltage.
            If ZuAbgangMenge < 0 Then
                LetztVKDatum = Today
            Else
                LetztEKDatum = Today
            End If
        End If
        ' Every path ends here, so the result is True whenever no exception is thrown.
        Return True
    End Function

    ''' <summary>
    ''' Obtains the next article number from the NeueArtikelNummer stored procedure. It borrows the
    ''' ArtikelTableAdapter's connection so the call uses the same connection settings as the
    ''' article table, and being Shared it needs no article instance.
    ''' </summary>
    Public Shared Function NeueArtikelnummer() As String
        Dim objSticmd As New SqlClient.SqlCommand
        Dim objTA As New Datenzugriff.tblArtikelTableAdapters.ArtikelTableAdapter
        objSticmd.Connection = objTA.Connection
        objSticmd.Connection.Open()
        objSticmd.CommandType = CommandType.StoredProcedure
        objSticmd.CommandText = "NeueArtikelNummer"
        ' @Result is InputOutput with Size 10: it is sent as an empty string, the procedure's
        ' value comes back in the same parameter, and the returned text is limited to 10
        ' characters.
        objSticmd.Parameters.Add("@Result", SqlDbType.NVarChar, 10).Direction = ParameterDirection.InputOutput
        objSticmd.Parameters("@Result").Value = ""
        objSticmd.ExecuteNonQuery()
        ' The value of an output parameter stays on the SqlParameter after ExecuteNonQuery, so
        ' closing the connection before reading it is fine.
        objSticmd.Connection.Close()
        ' CStr turns the parameter's Object value into the returned String.
        Return CStr(objSticmd.Parameters("@Result").Value)
    End Function

    '############
    '# Methoden
    '############

    Public Sub New(ByVal R As tblArtikel.ArtikelRow)
        ' R may be Nothing, which gives the same detached behaviour as the parameterless
        ' constructor.
        objRow = R
    End Sub

    ''' <summary>
    ''' Leaves objRow as Nothing, so every property works on the private fields with their default
    ''' values.
    ''' </summary>
    Public Sub New()
    End Sub

End Class
