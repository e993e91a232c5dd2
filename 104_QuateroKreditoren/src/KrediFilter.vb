' Holds the selection criteria for creditor invoices as one mutable object that callers fill
' through properties and then pass on as a whole. Each criterion is a private field behind a
' property that simply reads and writes it. No setter checks, clamps or relates values, so a From
' value above its To value, or a Nothing string, is stored as given. Field initializers set wide
' defaults, so a new filter leaves each range as broad as its type or a distant date allows until
' a caller narrows it. The Imports line brings the members of KrediRechArt into scope unqualified.
Imports Quatero.Kreditoren.Allgemein.KrediRechArt


''' <summary>
''' Klasse enthält alle möglichen FilterVorgaben bei der Selektion von Kreditorrechnungen
''' </summary>
Public Class KrediFilter
    ''' <summary>
    ''' The lower supplier number defaults to 0, so negative numbers fall outside the default range.
    ''' The upper bound on the next line defaults to Integer.MaxValue (2147483647), the largest
    ''' value the field can hold.
    ''' </summary>
    Private m_VonLiefNr As Integer = 0
    Private m_BisLiefNr As Integer = Integer.MaxValue
    ''' <summary>
    ''' Every text bound from supplier name to commission defaults to a single percent sign rather
    ''' than Nothing or an empty string. A caller resetting a bound must assign that same value to
    ''' restore the default state.
    ''' </summary>
    Private m_VonLiefName As String = "%"
    Private m_BisLiefName As String = "%"
    Private m_VonRechNr As String = "%"
    Private m_BisRechNr As String = "%"
    Private m_VonBelegNr As String = "%"
    Private m_BisBelegNr As String = "%"
    ''' <summary>
    ''' Unlike the other text criteria, the clerk filter is a single value, not a From/To pair.
    ''' </summary>
    Private m_Sachbearbeiter As String = "%"
    ''' <summary>
    ''' VB date literals are always month/day/year, whatever the current culture, so these read as 1
    ''' January 1900 and 31 December 2999. The invoice, value and payment date ranges all share
    ''' these bounds.
    ''' </summary>
    Private m_VonRechDatum As Date = #1/1/1900#
    Private m_BisRechDatum As Date = #12/31/2999#
    Private m_VonValutaDatum As Date = #1/1/1900#
    Private m_BisValutaDatum As Date = #12/31/2999#
    Private m_VonZahlDatum As Date = #1/1/1900#
    Private m_BisZahlDatum As Date = #12/31/2999#
    Private m_VonKonto As String = "%"
    Private m_BisKonto As String = "%"
    Private m_VonGegenKonto As String = "%"
    Private m_BisGegenKonto As String = "%"
    Private m_VonKST As String = "%"
    Private m_BisKST As String = "%"
    Private m_VonKommission As String = "%"
    Private m_BisKommission As String = "%"
    ''' <summary>
    ''' The tax rate bounds default to -999 and 999. Both are Double, so fractional rates such as
    ''' 7.7 can be stored.
    ''' </summary>
    Private m_VonUST As Double = -999
    Private m_BisUST As Double = 999
    ''' <summary>
    ''' The direct-debit criterion, like the payment-block criterion in the last field, is an enum
    ''' defaulting to Alle rather than a Boolean, so "all" is a value of its own.
    ''' </summary>
    Private m_Bankeinzug As KrediFilterBankeinzug = KrediFilterBankeinzug.Alle
    ''' <summary>
    ''' Skontoabzugfähig and Fällig are Booleans defaulting to False, with no separate value for
    ''' "not set".
    ''' </summary>
    Private m_Skontoabzugfähig As Boolean = False
    Private m_Fällig As Boolean = False
    ''' <summary>
    ''' Date.Today in a field initializer is evaluated when each instance is constructed, so a
    ''' filter created just before midnight keeps the earlier day; m_ZahlDatum behaves the same. The
    ''' lower discount date and the upper due date are separate fields, not a From/To pair.
    ''' </summary>
    Private m_VonSkontoDatum As Date = Date.Today
    Private m_BisFälligDatum As Date = #12/31/2999#
    ''' <summary>
    ''' This is zero converted to the enum, whichever member, if any, has that value. The field and
    ''' property name the type with its Allgemein prefix even though it is imported.
    ''' </summary>
    Private m_RechnungsArt As Allgemein.KrediRechArt = 0
    ''' <summary>
    ''' Sortierung is a Byte, so only 0 to 255 can be stored, with 1 as the default. A caller
    ''' converting a larger integer to Byte gets an OverflowException at the conversion.
    ''' </summary>
    Private m_Sortierung As Byte = 1
    Private m_Detailbuchungen As Boolean = False
    Private m_ZahlDatum As Date = Date.Today
    Private m_ZahlungGesperrt As KrediFilterZahlungGesperrt = KrediFilterZahlungGesperrt.Alle

    ''' <summary>
    ''' Like every property here, Get and Set pass straight through to the backing field, so a read
    ''' returns exactly what was last written or the initializer's default.
    ''' </summary>
    Public Property VonLiefNr() As Integer
        Get
            return m_VonLiefNr
        End Get
        Set(ByVal value As Integer)
            m_VonLiefNr = value
        End Set
    End Property

    Public Property BisLiefNr() As Integer
        Get
            return m_BisLiefNr
        End Get
        Set(ByVal value As Integer)
            m_BisLiefNr = value
        End Set
    End Property

    ''' <summary>
    ''' The setter stores Nothing as given, which replaces the percent default.
    ''' </summary>
    Public Property VonLiefName() As string
        Get
            return m_VonLiefName
        End Get
        Set(ByVal value As string)
            m_VonLiefName = value
        End Set
    End Property

    Public Property BisLiefName() As string
        Get
            return m_BisLiefName
        End Get
        Set(ByVal value As string)
            m_BisLiefName = value
        End Set
    End Property

    Public Property VonRechNr() As string
        Get
            return m_VonRechNr
        End Get
        Set(ByVal value As string)
            m_VonRechNr = value
        End Set
    End Property

    Public Property BisRechNr() As string
        Get
            return m_BisRechNr
        End Get
        Set(ByVal value As string)
            m_BisRechNr = value
        End Set
    End Property

    Public Property VonBelegNr() As string
        Get
            return m_VonBelegNr
        End Get
        Set(ByVal value As string)
            m_VonBelegNr = value
        End Set
    End Property

    Public Property BisBelegNr() As string
        Get
            return m_BisBelegNr
        End Get
        Set(ByVal value As string)
            m_BisBelegNr = value
        End Set
    End Property

    Public Property Sachbearbeiter() As string
        Get
            return m_Sachbearbeiter
        End Get
        Set(ByVal value As string)
            m_Sachbearbeiter = value
        End Set
    End Property

    ''' <summary>
    ''' Dates keep whatever time of day they carry. A bound taken from Date.Now therefore differs
    ''' from the same day taken from Date.Today, which is midnight.
    ''' </summary>
    Public Property VonRechDatum() As Date
        Get
            return m_VonRechDatum
        End Get
        Set(ByVal value As Date)
            m_VonRechDatum = value
        End Set
    End Property

    Public Property BisRechDatum() As Date
        Get
            return m_BisRechDatum
        End Get
        Set(ByVal value As Date)
            m_BisRechDatum = value
        End Set
    End Property

    Public Property VonZahlDatum() As Date
        Get
            return m_VonZahlDatum
        End Get
        Set(ByVal value As Date)
            m_VonZahlDatum = value
        End Set
    End Property

    Public Property BisZahlDatum() As Date
        Get
            return m_BisZahlDatum
        End Get
        Set(ByVal value As Date)
            m_BisZahlDatum = value
        End Set
    End Property

    Public Property VonValutaDatum() As Date
        Get
            return m_VonValutaDatum
        End Get
        Set(ByVal value As Date)
            m_VonValutaDatum = value
        End Set
    End Property

    Public Property BisValutaDatum() As Date
        Get
            return m_BisValutaDatum
        End Get
        Set(ByVal value As Date)
            m_BisValutaDatum = value
        End Set
    End Property

    Public Property VonKonto() As string
        Get
            return m_VonKonto
        End Get
        Set(ByVal value As string)
            m_VonKonto = value
        End Set
    End Property

    Public Property BisKonto() As string
        Get
            return m_BisKonto
        End Get
        Set(ByVal value As string)
            m_BisKonto = value
        End Set
    End Property

    Public Property VonGegenKonto() As string
        Get
            return m_VonGegenKonto
        End Get
        Set(ByVal value As string)
            m_VonGegenKonto = value
        End Set
    End Property

    Public Property BisGegenKonto() As string
        Get
            return m_BisGegenKonto
        End Get
        Set(ByVal value As string)
            m_BisGegenKonto = value
        End Set
    End Property

    Public Property VonKST() As string
        Get
            return m_VonKST
        End Get
        Set(ByVal value As string)
            m_VonKST = value
        End Set
    End Property

    Public Property BisKST() As string
        Get
            return m_BisKST
        End Get
        Set(ByVal value As string)
            m_BisKST = value
        End Set
    End Property

    Public Property VonKommission() As string
        Get
            return m_VonKommission
        End Get
        Set(ByVal value As string)
            m_VonKommission = value
        End Set
    End Property

    Public Property BisKommission() As string
        Get
            return m_BisKommission
        End Get
        Set(ByVal value As string)
            m_BisKommission = value
        End Set
    End Property

    ''' <summary>
    ''' There is no check that VonUST is at most BisUST; an inverted pair is stored unchanged.
    ''' </summary>
    Public Property VonUST() As Double
        Get
            return m_VonUST
        End Get
        Set(ByVal value As Double)
            m_VonUST = value
        End Set
    End Property

    Public Property BisUST() As Double
        Get
            return m_BisUST
        End Get
        Set(ByVal value As Double)
            m_BisUST = value
        End Set
    End Property

    Public Property Bankeinzug() As KrediFilterBankeinzug
        Get
            return m_Bankeinzug
        End Get
        Set(ByVal value As KrediFilterBankeinzug)
            m_Bankeinzug = value
        End Set
    End Property

    Public Property Skontoabzugfähig() As Boolean
        Get
            return m_Skontoabzugfähig
        End Get
        Set(ByVal value As Boolean)
            m_Skontoabzugfähig = value
        End Set
    End Property

    Public Property Fällig() As Boolean
        Get
            return m_Fällig
        End Get
        Set(ByVal value As Boolean)
            m_Fällig = value
        End Set
    End Property

    Public Property VonSkontoDatum() As Date
        Get
            return m_VonSkontoDatum
        End Get
        Set(ByVal value As Date)
            m_VonSkontoDatum = value
        End Set
    End Property

    Public Property BisFälligDatum() As Date
        Get
            return m_BisFälligDatum
        End Get
        Set(ByVal value As Date)
            m_BisFälligDatum = value
        End Set
    End Property

    ''' <summary>
    ''' The value is returned as stored. An integer outside the declared members can be held too,
    ''' because converting to an enum does not validate.
    ''' </summary>
    Public Property RechnungsArt() As Allgemein.KrediRechArt
        Get
            return m_RechnungsArt
        End Get
        Set(ByVal value As Allgemein.KrediRechArt)
            m_RechnungsArt = value
        End Set
    End Property

    Public Property Sortierung() As Byte
        Get
            return m_Sortierung
        End Get
        Set(ByVal value As Byte)
            m_Sortierung = value
        End Set
    End Property

    Public Property Detailbuchungen() As Boolean
        Get
            return m_Detailbuchungen
        End Get
        Set(ByVal value As Boolean)
            m_Detailbuchungen = value
        End Set
    End Property

    ''' <summary>
    ''' ZahlDatum is a single date, distinct from the VonZahlDatum/BisZahlDatum range above. It
    ''' defaults to the construction day rather than a distant bound.
    ''' </summary>
    Public Property ZahlDatum() As Date
        Get
            return m_ZahlDatum
        End Get
        Set(ByVal value As Date)
            m_ZahlDatum = value
        End Set
    End Property

    Public Property ZahlungGesperrt() As KrediFilterZahlungGesperrt
        Get
            return m_ZahlungGesperrt
        End Get
        Set(ByVal value As KrediFilterZahlungGesperrt)
            m_ZahlungGesperrt = value
        End Set
    End Property
End Class
