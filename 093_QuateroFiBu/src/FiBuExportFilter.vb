''' <summary>
''' Holds the from/to limits and choices for one FiBu export, as a private field plus a plain
''' get/set property for each value. Each bound starts at a value that leaves its range wide open: 0
''' to Integer.MaxValue for address numbers, "%" for text bounds, -999 to 999 for USt, and 1900 to
''' 2999 for booking dates. FelderAusgefüllt compares the fields with those starting values so
''' callers can tell whether any limit was narrowed. No setter checks its input or whether a Von
''' bound is below its Bis bound, so the fields hold exactly what callers assigned.
''' </summary>
Public Class FiBuExportFilter
    ''' <summary>
    ''' The 0 and Integer.MaxValue pair is the widest Integer range FelderAusgefüllt treats as
    ''' untouched. Explicitly assigning 0 here therefore cannot be told apart from never setting it.
    ''' </summary>
    Private m_VonAdrNummer As Integer = 0
    Private m_BisAdrNummer As Integer = Integer.MaxValue
    ''' <summary>
    ''' Every text bound starts at "%", and FelderAusgefüllt checks that exact string. VB string
    ''' comparison treats Nothing like an empty string, so assigning Nothing or "" counts as a
    ''' change.
    ''' </summary>
    Private m_VonAdrName As String = "%"
    Private m_BisAdrName As String = "%"
    Private m_VonRechNr As String = "%"
    Private m_BisRechNr As String = "%"
    Private m_VonVorgNr As String = "%"
    Private m_BisVorgNr As String = "%"
    ''' <summary>
    ''' The BelegNr bounds also start at "%", but FelderAusgefüllt does not look at them. Setting
    ''' only these leaves its result False.
    ''' </summary>
    Private m_VonBelegNr As String = "%"
    Private m_BisBelegNr As String = "%"


    Private m_VonKonto As String = "%"
    Private m_BisKonto As String = "%"
    Private m_VonGegenKonto As String = "%"
    Private m_BisGegenKonto As String = "%"
    ''' <summary>
    ''' These are exact Double limits. FelderAusgefüllt compares them with = against -999 and 999,
    ''' so any other value, however close, counts as set.
    ''' </summary>
    Private m_VonUST As Double = -999
    Private m_BisUST As Double = 999
    ''' <summary>
    ''' There is no initializer, so this stays Nothing until assigned. FelderAusgefüllt ignores it.
    ''' </summary>
    Private m_Sachbearbeiter As String
    ''' <summary>
    ''' VB date literals read month/day/year, so the defaults are 1 January 1900 and 31 December
    ''' 2999. Both are midnight values, and a time part on an assigned date also counts as a change.
    ''' </summary>
    Private m_VonBuchDatum As Date = #1/1/1900#
    Private m_BisBuchDatum As Date = #12/31/2999#
    ''' <summary>
    ''' The members have the implicit values 0, 1 and 2. Field m_FiBuExportiert starts at
    ''' AlleNichtExportierte.
    ''' </summary>
    Public Enum FiBuExportiertOption
        AlleNichtExportierte
        AlleExportierte
        Alle
    End Enum
    ''' <summary>
    ''' Debitoren is 0 and Kreditoren is 1. These numbers match the Modul=0 and Modul=1 literals
    ''' used by the FiBuKonten lookups.
    ''' </summary>
    Public Enum ModulOption
        Debitoren
        Kreditoren
    End Enum
    ''' <summary>
    ''' Neither this choice nor m_Modul takes part in FelderAusgefüllt. Switching either one still
    ''' reports no filled fields.
    ''' </summary>
    Private m_FiBuExportiert As FiBuExportiertOption = FiBuExportiertOption.AlleNichtExportierte
    Private m_Modul As ModulOption = ModulOption.Debitoren

    ''' <summary>
    ''' Returns False only while all sixteen compared fields still hold their initial values, and
    ''' True as soon as one differs. For example, VonKonto = "4000" with everything else untouched
    ''' gives True. Setting VonUST to -999 again gives False.
    ''' </summary>
    Public Function FelderAusgefüllt() As Boolean
        'Vergleich mit Standard-Initialwerten:
        If m_VonAdrNummer = 0 AndAlso m_BisAdrNummer = Integer.MaxValue AndAlso
            m_VonAdrName = "%" AndAlso m_BisAdrName = "%" AndAlso
            m_VonRechNr = "%" AndAlso m_BisRechNr = "%" AndAlso
            m_VonVorgNr = "%" AndAlso m_BisVorgNr = "%" AndAlso
            m_VonKonto = "%" AndAlso m_BisKonto = "%" AndAlso
            m_VonGegenKonto = "%" AndAlso m_BisGegenKonto = "%" AndAlso
            m_VonUST = -999 AndAlso m_BisUST = 999 AndAlso
            m_VonBuchDatum = #1/1/1900# AndAlso
            m_BisBuchDatum = #12/31/2999# Then
            ' Reaching this line means every compared range is still at its open default.
            Return False
        Else
            Return True
        End If
    End Function

    '---------------------------------------------------------
    ' Adressnummer ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonAdrNummer() As Integer
        Get
            Return m_VonAdrNummer
        End Get
        Set(ByVal value As Integer)
            ' The value is stored as given, so VonAdrNummer 500 with BisAdrNummer 100 is kept
            ' without complaint.
            m_VonAdrNummer = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Adressnummer ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisAdrNummer() As Integer
        Get
            Return m_BisAdrNummer
        End Get
        Set(ByVal value As Integer)
            m_BisAdrNummer = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Adressname =============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonAdrName() As String
        Get
            Return m_VonAdrName
        End Get
        Set(ByVal value As String)
            ' Nothing or "" is stored as is, and either makes FelderAusgefüllt return True.
            m_VonAdrName = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Adressname ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisAdrName() As String
        Get
            Return m_BisAdrName
        End Get
        Set(ByVal value As String)
            m_BisAdrName = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Von RechNr =========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonRechNr() As String
        Get
            Return m_VonRechNr
        End Get
        Set(ByVal value As String)
            m_VonRechNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Bis RechNr =========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisRechNr() As String
        Get
            Return m_BisRechNr
        End Get
        Set(ByVal value As String)
            m_BisRechNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Von AuftrNr ============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonVorgNr() As String
        Get
            Return m_VonVorgNr
        End Get
        Set(ByVal value As String)
            m_VonVorgNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Bis AuftrNr ========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisVorgNr() As String
        Get
            Return m_BisVorgNr
        End Get
        Set(ByVal value As String)
            m_BisVorgNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Von BelegNr ============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonBelegNr() As String
        Get
            Return m_VonBelegNr
        End Get
        Set(ByVal value As String)
            ' Changes here never affect FelderAusgefüllt, because the BelegNr bounds are left out
            ' of that comparison.
            m_VonBelegNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Bis BelegrNr ========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisBelegNr() As String
        Get
            Return m_BisBelegNr
        End Get
        Set(ByVal value As String)
            m_BisBelegNr = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Von Konto ==============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonKonto() As String
        Get
            Return m_VonKonto
        End Get
        Set(ByVal value As String)
            m_VonKonto = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Bis Konto ==============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisKonto() As String
        Get
            Return m_BisKonto
        End Get
        Set(ByVal value As String)
            m_BisKonto = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Von GegenKonto ==============================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonGegenKonto() As String
        Get
            Return m_VonGegenKonto
        End Get
        Set(ByVal value As String)
            m_VonGegenKonto = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Bis GegenKonto ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisGegenKonto() As String
        Get
            Return m_BisGegenKonto
        End Get
        Set(ByVal value As String)
            m_BisGegenKonto = value
        End Set
    End Property

    '---------------------------------------------------------
    ' VonUST =================================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonUST() As Double
        Get
            Return m_VonUST
        End Get
        Set(ByVal value As Double)
            ' The value is not clamped to the -999 to 999 default span.
            m_VonUST = value
        End Set
    End Property

    '---------------------------------------------------------
    ' BisUST =================================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisUST() As Double
        Get
            Return m_BisUST
        End Get
        Set(ByVal value As Double)
            m_BisUST = value
        End Set
    End Property
    '---------------------------------------------------------
    ' Sachbearbeiter =========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property Sachbearbeiter() As String
        Get
            Return m_Sachbearbeiter
        End Get
        Set(ByVal value As String)
            ' Whatever is stored here has no effect on FelderAusgefüllt.
            m_Sachbearbeiter = value
        End Set
    End Property

    '---------------------------------------------------------
    ' VonBuchDatum ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property VonBuchDatum() As Date
        Get
            Return m_VonBuchDatum
        End Get
        Set(ByVal value As Date)
            ' The full Date value is kept, including any time of day.
            m_VonBuchDatum = value
        End Set
    End Property

    '---------------------------------------------------------
    ' BisBuchDatum ===========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property BisBuchDatum() As Date
        Get
            Return m_BisBuchDatum
        End Get
        Set(ByVal value As Date)
            m_BisBuchDatum = value
        End Set
    End Property

    '---------------------------------------------------------
    ' FiBuExportiert =========================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property FiBuExportiert() As FiBuExportiertOption
        Get
            Return m_FiBuExportiert
        End Get
        Set(ByVal value As FiBuExportiertOption)
            ' Callers read this separately, because FelderAusgefüllt does not include it.
            m_FiBuExportiert = value
        End Set
    End Property

    '---------------------------------------------------------
    ' Modul ==================================================
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++
    Public Property Modul() As ModulOption
        Get
            Return m_Modul
        End Get
        Set(ByVal value As ModulOption)
            ' Like FiBuExportiert, this value is outside the FelderAusgefüllt check.
            m_Modul = value
        End Set
    End Property
End Class
