' Holds a set of selection criteria for debtor records as plain state. The criteria are mostly
' paired Von/Bis bounds for customer number, name, invoice and process numbers, three kinds of
' date, accounts, cost centre and tax rate, plus several enum options and a sort number. Each
' field starts at a value that leaves its criterion open: the widest numeric and date bounds, the
' string "%", and for most enums an Alle member. A fresh instance therefore only narrows what
' callers explicitly set. The properties read and write their fields directly with no checks or
' cross-field logic, so the order in which they are set does not matter and nothing here applies
' the criteria.
Imports Quatero.Debitoren.Allgemein

Public Class DebiFilter

    ''' <summary>
    ''' The customer number bounds default to 0 and Integer.MaxValue, so every non-negative number
    ''' lies inside them. A negative customer number falls below the default lower bound.
    ''' </summary>
    Private m_VonKdNr As Integer = 0
    Private m_BisKdNr As Integer = Integer.MaxValue
    ''' <summary>
    ''' Every string bound starts as "%" on both its Von and Bis side. The class stores it as an
    ''' ordinary string, so to restore the default a caller must assign "%" again, not Nothing or an
    ''' empty string.
    ''' </summary>
    Private m_VonKdName As String = "%"
    Private m_BisKdName As String = "%"
    Private m_VonRechNr As String = "%"
    Private m_BisRechNr As String = "%"
    Private m_VonVorgNr As String = "%"
    Private m_BisVorgNr As String = "%"
    ''' <summary>
    ''' The invoice, payment and due-on date ranges run from the first day of 1900 to the last day
    ''' of 2999. Any realistic date lies inside them until a caller narrows one end.
    ''' </summary>
    Private m_VonRechDatum As DateTime = New DateTime(1900, 1, 1)
    Private m_BisRechDatum As DateTime = New DateTime(2999, 12, 31)
    Private m_VonZahlDatum As DateTime = New DateTime(1900, 1, 1)
    Private m_BisZahlDatum As DateTime = New DateTime(2999, 12, 31)
    Private m_VonFälligAmDatum As DateTime = New DateTime(1900, 1, 1)
    Private m_BisFälligAmDatum As DateTime = New DateTime(2999, 12, 31)
    Private m_VonKonto As String = "%"
    Private m_BisKonto As String = "%"
    Private m_VonGegenKonto As String = "%"
    Private m_BisGegenKonto As String = "%"
    Private m_VonKST As String = "%"
    Private m_BisKST As String = "%"
    ''' <summary>
    ''' The tax-rate bounds are Doubles defaulting to -999.0 and 999.0, so a rate such as 7.0 or
    ''' 19.0 lies inside. Nothing here rounds or clamps a value that is set.
    ''' </summary>
    Private m_VonUST As Double = -999.0
    Private m_BisUST As Double = 999.0
    Private m_Bankeinzug As DebiFilterBankeinzug = DebiFilterBankeinzug.Alle
    Private m_Mahnfägig As DebiFilterMahnfähig = DebiFilterMahnfähig.Alle
    Private m_Mahnstufe As String = "%"
    ''' <summary>
    ''' m_Fällig and m_BisFälligDatum form their own pair, separate from the
    ''' VonFälligAmDatum/BisFälligAmDatum range. Changing one pair leaves the other unchanged.
    ''' </summary>
    Private m_Fällig As Boolean = False
    Private m_BisFälligDatum As DateTime = New DateTime(2999, 12, 31)
    Private m_RechnungsArt As DebiRechArt = (DebiRechArt.Alle)
    ''' <summary>
    ''' The sort selector defaults to 1, and its Byte type limits it to 0 through 255. This class
    ''' does not define what each number selects.
    ''' </summary>
    Private m_Sortierung As Byte = 1
    Private m_Sachbearbeiter As String = "%"
    Private m_FiBuExportiert As DebiFilterFiBuExportiert = DebiFilterFiBuExportiert.Alle
    ''' <summary>
    ''' Unlike most option fields, the credit-note option defaults to NurRechnungen and the
    ''' Sicherheit option to SicherheitNichtBeachten rather than to an Alle member. A new filter is
    ''' therefore not fully open on these two.
    ''' </summary>
    Private m_Gutschrift As DebiFilterGutschriften = DebiFilterGutschriften.NurRechnungen
    Private m_Sicherheit As DebiFilterSicherheit = DebiFilterSicherheit.SicherheitNichtBeachten
    Private m_Detailbuchungen As Boolean = False
    Private m_MwStOption As DebiFilterMwStOption = DebiFilterMwStOption.Alle
    Private m_MahnstufeOption As DebiFilterMahnstufeOption = DebiFilterMahnstufeOption.Alle

    Public Property VonKdNr() As Integer
        Get
            Return m_VonKdNr
        End Get
        Set(ByVal Value As Integer)
            m_VonKdNr = Value
        End Set
    End Property

    Public Property BisKdNr() As Integer
        Get
            Return m_BisKdNr
        End Get
        Set(ByVal Value As Integer)
            m_BisKdNr = Value
        End Set
    End Property

    Public Property VonKdName() As String
        Get
            Return m_VonKdName
        End Get
        Set(ByVal Value As String)
            m_VonKdName = Value
        End Set
    End Property

    Public Property BisKdName() As String
        Get
            Return m_BisKdName
        End Get
        Set(ByVal Value As String)
            m_BisKdName = Value
        End Set
    End Property

    Public Property VonRechNr() As String
        Get
            Return m_VonRechNr
        End Get
        Set(ByVal Value As String)
            m_VonRechNr = Value
        End Set
    End Property

    Public Property BisRechNr() As String
        Get
            Return m_BisRechNr
        End Get
        Set(ByVal Value As String)
            m_BisRechNr = Value
        End Set
    End Property

    Public Property VonVorgNr() As String
        Get
            Return m_VonVorgNr
        End Get
        Set(ByVal Value As String)
            m_VonVorgNr = Value
        End Set
    End Property

    Public Property BisVorgNr() As String
        Get
            Return m_BisVorgNr
        End Get
        Set(ByVal Value As String)
            m_BisVorgNr = Value
        End Set
    End Property

    ''' <summary>
    ''' Each DateTime is stored with its time part as passed. A Bis date carrying a time of day is
    ''' kept with that time, not widened to the end of the day.
    ''' </summary>
    Public Property VonRechDatum() As DateTime
        Get
            Return m_VonRechDatum
        End Get
        Set(ByVal Value As DateTime)
            m_VonRechDatum = Value
        End Set
    End Property

    Public Property BisRechDatum() As DateTime
        Get
            Return m_BisRechDatum
        End Get
        Set(ByVal Value As DateTime)
            m_BisRechDatum = Value
        End Set
    End Property

    Public Property VonZahlDatum() As DateTime
        Get
            Return m_VonZahlDatum
        End Get
        Set(ByVal Value As DateTime)
            m_VonZahlDatum = Value
        End Set
    End Property

    Public Property BisZahlDatum() As DateTime
        Get
            Return m_BisZahlDatum
        End Get
        Set(ByVal Value As DateTime)
            m_BisZahlDatum = Value
        End Set
    End Property

    Public Property VonFälligAmDatum() As DateTime
        Get
            Return m_VonFälligAmDatum
        End Get
        Set(ByVal Value As DateTime)
            m_VonFälligAmDatum = Value
        End Set
    End Property

    Public Property BisFälligAmDatum() As DateTime
        Get
            Return m_BisFälligAmDatum
        End Get
        Set(ByVal Value As DateTime)
            m_BisFälligAmDatum = Value
        End Set
    End Property

    Public Property VonKonto() As String
        Get
            Return m_VonKonto
        End Get
        Set(ByVal Value As String)
            m_VonKonto = Value
        End Set
    End Property

    Public Property BisKonto() As String
        Get
            Return m_BisKonto
        End Get
        Set(ByVal Value As String)
            m_BisKonto = Value
        End Set
    End Property

    Public Property VonGegenKonto() As String
        Get
            Return m_VonGegenKonto
        End Get
        Set(ByVal Value As String)
            m_VonGegenKonto = Value
        End Set
    End Property

    Public Property BisGegenKonto() As String
        Get
            Return m_BisGegenKonto
        End Get
        Set(ByVal Value As String)
            m_BisGegenKonto = Value
        End Set
    End Property

    Public Property VonKST() As String
        Get
            Return m_VonKST
        End Get
        Set(ByVal Value As String)
            m_VonKST = Value
        End Set
    End Property

    Public Property BisKST() As String
        Get
            Return m_BisKST
        End Get
        Set(ByVal Value As String)
            m_BisKST = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter returns the stored Double unchanged, so the default -999.0 is what a reader sees
    ''' until a caller replaces it.
    ''' </summary>
    Public Property VonUST() As Double
        Get
            Return m_VonUST
        End Get
        Set(ByVal Value As Double)
            m_VonUST = Value
        End Set
    End Property

    Public Property BisUST() As Double
        Get
            Return m_BisUST
        End Get
        Set(ByVal Value As Double)
            m_BisUST = Value
        End Set
    End Property

    Public Property Bankeinzug() As DebiFilterBankeinzug
        Get
            Return m_Bankeinzug
        End Get
        Set(ByVal Value As DebiFilterBankeinzug)
            m_Bankeinzug = Value
        End Set
    End Property

    Public Property Mahnfägig() As DebiFilterMahnfähig
        Get
            Return m_Mahnfägig
        End Get
        Set(ByVal Value As DebiFilterMahnfähig)
            m_Mahnfägig = Value
        End Set
    End Property

    ''' <summary>
    ''' Mahnstufe is a string defaulting to "%" and is stored apart from the MahnstufenOption enum.
    ''' Setting either one leaves the other unchanged.
    ''' </summary>
    Public Property Mahnstufe() As String
        Get
            Return m_Mahnstufe
        End Get
        Set(ByVal Value As String)
            m_Mahnstufe = Value
        End Set
    End Property

    Public Property Fällig() As Boolean
        Get
            Return m_Fällig
        End Get
        Set(ByVal Value As Boolean)
            m_Fällig = Value
        End Set
    End Property

    ''' <summary>
    ''' This defaults to the same last day of 2999 as the other Bis dates, so leaving it unset does
    ''' not shorten the due window.
    ''' </summary>
    Public Property BisFälligDatum() As DateTime
        Get
            Return m_BisFälligDatum
        End Get
        Set(ByVal Value As DateTime)
            m_BisFälligDatum = Value
        End Set
    End Property

    Public Property RechnungsArt() As DebiRechArt
        Get
            Return m_RechnungsArt
        End Get
        Set(ByVal Value As DebiRechArt)
            m_RechnungsArt = Value
        End Set
    End Property

    ''' <summary>
    ''' Any Byte value is accepted here; the class keeps no list of valid sort numbers.
    ''' </summary>
    Public Property Sortierung() As Byte
        Get
            Return m_Sortierung
        End Get
        Set(ByVal Value As Byte)
            m_Sortierung = Value
        End Set
    End Property

    Public Property Sachbearbeiter() As String
        Get
            Return m_Sachbearbeiter
        End Get
        Set(ByVal Value As String)
            m_Sachbearbeiter = Value
        End Set
    End Property

    Public Property FiBuExportiert() As DebiFilterFiBuExportiert
        Get
            Return m_FiBuExportiert
        End Get
        Set(ByVal Value As DebiFilterFiBuExportiert)
            m_FiBuExportiert = Value
        End Set
    End Property

    ''' <summary>
    ''' Gutschrfiten reads and writes m_Gutschrift, so a new instance returns NurRechnungen here
    ''' until it is set.
    ''' </summary>
    Public Property Gutschrfiten() As DebiFilterGutschriften
        Get
            Return m_Gutschrift
        End Get
        Set(ByVal Value As DebiFilterGutschriften)
            m_Gutschrift = Value
        End Set
    End Property

    Public Property Sicherheit() As DebiFilterSicherheit
        Get
            Return m_Sicherheit
        End Get
        Set(ByVal Value As DebiFilterSicherheit)
            m_Sicherheit = Value
        End Set
    End Property

    ''' <summary>
    ''' Detailbuchungen is a plain flag defaulting to False, and no other member of this class reads
    ''' it.
    ''' </summary>
    Public Property Detailbuchungen() As Boolean
        Get
            Return m_Detailbuchungen
        End Get
        Set(ByVal Value As Boolean)
            m_Detailbuchungen = Value
        End Set
    End Property

    Public Property MwStOption() As DebiFilterMwStOption
        Get
            Return m_MwStOption
        End Get
        Set(ByVal Value As DebiFilterMwStOption)
            m_MwStOption = Value
        End Set
    End Property

    ''' <summary>
    ''' MahnstufenOption wraps m_MahnstufeOption, which starts at Alle. Like every other property
    ''' here, it has no effect on any other field.
    ''' </summary>
    Public Property MahnstufenOption() As DebiFilterMahnstufeOption
        Get
            Return m_MahnstufeOption
        End Get
        Set(ByVal Value As DebiFilterMahnstufeOption)
            m_MahnstufeOption = Value
        End Set
    End Property

End Class
