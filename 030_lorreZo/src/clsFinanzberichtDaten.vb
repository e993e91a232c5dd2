''' <summary>
''' Holds the figures of one financial report over a date range and a range of registers: register
''' takings and payouts split by the suffixes Voll, Halb and Ohne, invoice sales and credits, card
''' and voucher counts and amounts. Setters store values unchecked, while the read-only properties
''' recompute their totals from the current values on every read. Kasse_Saldo adds the outgoings
''' instead of subtracting them, so payouts and credits are expected as negative numbers, as the
''' demo data stores them. clsKassenFinanzberichtDruck reads every public property by reflection and
''' hands it to the print layout under its exact name, so renaming a property renames the layout
''' variable. getFinanzberichtDemoDaten returns a filled instance for layout design.
''' </summary>
Public Class clsFinanzberichtDaten

#Region "Zeitraum"
    ''' <summary>
    ''' Reporting period; nothing here enforces that VonDatum is not later than BisDatum.
    ''' </summary>
    Private m_VonDatum As Date
    Private m_BisDatum As Date

#End Region

#Region "Kasse Eigenschaften"
    ''' <summary>
    ''' Register range as plain integers with no ordering check; the demo data uses 1 to 99.
    ''' </summary>
    Private m_VonKasse As Integer
    Private m_BisKasse As Integer

    ''' <summary>
    ''' Amounts are Double, so sums carry binary rounding, and each total is rebuilt from these
    ''' fields on every read rather than cached.
    ''' </summary>
    Private m_Kasse_Umsatz_Artikel_Voll As Double
    Private m_Kasse_Umsatz_Artikel_Halb As Double
    Private m_Kasse_Umsatz_Artikel_Ohne As Double
    Private m_Kasse_Einzahlungen As Double
    Private m_Kasse_Gutscheine As Double
    Private m_Kasse_BezahlteRechnungen As Double
    ''' <summary>
    ''' Payouts are stored signed: the demo sets -3.1 and -11.31, and Kasse_Saldo relies on that
    ''' sign because it adds Kasse_Summe_Ausgänge.
    ''' </summary>
    Private m_Kasse_Auszahlungen_Voll As Double
    Private m_Kasse_Auszahlungen_Halb As Double
    Private m_Kasse_Auszahlungen_Ohne As Double
    Private m_Kasse_Gutschriften As Double

    Private m_Kasse_Umsatz_Laden As Double
    ''' <summary>
    ''' The customer count is a Double and is the divisor of Kasse_Umsatz_pro_Kunde, where zero is
    ''' caught explicitly.
    ''' </summary>
    Private m_Kasse_Anzahl_Kunden As Double
    ''' <summary>
    ''' Abschöpfung is only stored and exposed; none of the derived totals below include it.
    ''' </summary>
    Private m_Kasse_Abschöpfung As Double
    Private m_Kasse_Besorgungsumsatz As Double

#End Region

#Region "Rechnungen Eigenschaften"
    Private m_RG_Umsatz_Artikel_Voll As Double
    Private m_RG_Umsatz_Artikel_Halb As Double
    Private m_RG_Umsatz_Artikel_Ohne As Double

    Private m_RG_GUtschriften_Artikel_Voll As Double
    Private m_RG_GUtschriften_Artikel_Halb As Double
    Private m_RG_GUtschriften_Artikel_Ohne As Double
#End Region

#Region "Maestro Eigenschaften"

    ''' <summary>
    ''' The count property that wraps this field is spelled Telecash_Anzahl_Vorgänge, while the
    ''' amount property keeps Teleceash_Umsatz; the layout sees those exact spellings.
    ''' </summary>
    Private m_Teleceash_Anzahl_Vorgänge As Double
    Private m_Teleceash_Umsatz As Double


    Private m_Maestro_Anzahl_Vorgänge As Double
    Private m_Maestro_Umsatz As Double


    Private m_Kreditkarte_Anzahl_Vorgänge As Double
    Private m_Kreditkarte_Umsatz As Double
#End Region

#Region "Bücherscheck"
    ''' <summary>
    ''' The Bücherscheck amount is part of Umsatzsummen_Gesamt_Saldo, but its count is not used by
    ''' any total.
    ''' </summary>
    Private m_BücherScheck_Umsatz As Double
    Private m_BücherScheck_Anzahl_Vorgänge As Double
#End Region

#Region "Kasse Eigenschaften"
    Public Property VonDatum As Date
        Get
            Return m_VonDatum
        End Get
        Set(value As Date)
            m_VonDatum = value
        End Set
    End Property

    Public Property BisDatum As Date
        Get
            Return m_BisDatum
        End Get
        Set(value As Date)
            m_BisDatum = value
        End Set
    End Property

    Public Property VonKasse As Integer
        Get
            Return m_VonKasse
        End Get
        Set(value As Integer)
            m_VonKasse = value
        End Set
    End Property

    Public Property BisKasse As Integer
        Get
            Return m_BisKasse
        End Get
        Set(value As Integer)
            m_BisKasse = value
        End Set
    End Property

    Public Property Kasse_Umsatz_Artikel_Voll As Double
        Get
            Return m_Kasse_Umsatz_Artikel_Voll
        End Get
        Set(value As Double)
            m_Kasse_Umsatz_Artikel_Voll = value
        End Set
    End Property

    Public Property Kasse_Umsatz_Artikel_Halb As Double
        Get
            Return m_Kasse_Umsatz_Artikel_Halb
        End Get
        Set(value As Double)
            m_Kasse_Umsatz_Artikel_Halb = value
        End Set
    End Property

    Public Property Kasse_Umsatz_Artikel_Ohne As Double
        Get
            Return m_Kasse_Umsatz_Artikel_Ohne
        End Get
        Set(value As Double)
            m_Kasse_Umsatz_Artikel_Ohne = value
        End Set
    End Property

    Public Property Kasse_Einzahlungen As Double
        Get
            Return m_Kasse_Einzahlungen
        End Get
        Set(value As Double)
            m_Kasse_Einzahlungen = value
        End Set
    End Property

    Public Property Kasse_Gutscheine As Double
        Get
            Return m_Kasse_Gutscheine
        End Get
        Set(value As Double)
            m_Kasse_Gutscheine = value
        End Set
    End Property

    Public Property Kasse_BezahlteRechnungen As Double
        Get
            Return m_Kasse_BezahlteRechnungen
        End Get
        Set(value As Double)
            m_Kasse_BezahlteRechnungen = value
        End Set
    End Property

    Public Property Kasse_Auszahlungen_Voll As Double
        Get
            Return m_Kasse_Auszahlungen_Voll
        End Get
        Set(value As Double)
            m_Kasse_Auszahlungen_Voll = value
        End Set
    End Property

    Public Property Kasse_Auszahlungen_Halb As Double
        Get
            Return m_Kasse_Auszahlungen_Halb
        End Get
        Set(value As Double)
            m_Kasse_Auszahlungen_Halb = value
        End Set
    End Property

    Public Property Kasse_Auszahlungen_Ohne As Double
        Get
            Return m_Kasse_Auszahlungen_Ohne
        End Get
        Set(value As Double)
            m_Kasse_Auszahlungen_Ohne = value
        End Set
    End Property

    Public Property Kasse_Gutschriften As Double
        Get
            Return m_Kasse_Gutschriften
        End Get
        Set(value As Double)
            m_Kasse_Gutschriften = value
        End Set
    End Property

    ''' <summary>
    ''' Incomings of the register: the three article groups plus deposits, vouchers and paid
    ''' invoices. Demo trace: 2642.07 + (-10.0) + 265.3 + 0 + 3.55 + 18.5 = 2919.42; a negative Ohne
    ''' value lowers the sum rather than being excluded.
    ''' </summary>
    Public ReadOnly Property Kasse_Summe_Eingänge As Double
        Get
            Return Kasse_Umsatz_Artikel_Halb + Kasse_Umsatz_Artikel_Ohne + Kasse_Umsatz_Artikel_Voll _
                  + Kasse_Einzahlungen + Kasse_Gutscheine + Kasse_BezahlteRechnungen
        End Get
    End Property

    ''' <summary>
    ''' Balance as a plain sum, because outgoings arrive negative. Demo trace: Kasse_Summe_Eingänge
    ''' 2919.42 plus Kasse_Summe_Ausgänge -90.98 gives 2828.44; positive payouts would raise the
    ''' balance instead of lowering it.
    ''' </summary>
    Public ReadOnly Property Kasse_Saldo As Double
        Get
            Return Kasse_Summe_Eingänge + Kasse_Summe_Ausgänge
        End Get
    End Property

    Public Property Kasse_Umsatz_Laden As Double
        Get
            Return m_Kasse_Umsatz_Laden
        End Get
        Set(value As Double)
            m_Kasse_Umsatz_Laden = value
        End Set
    End Property

    Public Property Kasse_Anzahl_Kunden As Double
        Get
            Return m_Kasse_Anzahl_Kunden
        End Get
        Set(value As Double)
            m_Kasse_Anzahl_Kunden = value
        End Set
    End Property

    Public Property Kasse_Abschöpfung As Double
        Get
            Return m_Kasse_Abschöpfung
        End Get
        Set(value As Double)
            m_Kasse_Abschöpfung = value
        End Set
    End Property

    ''' <summary>
    ''' Outgoings: the three payout groups plus Kasse_Gutschriften. Demo trace: -3.1 + 0 + -11.31 +
    ''' -76.57 = -90.98. Kasse_Gutschriften also enters Umsatzsummen_Gesamt_Saldo, so a change of
    ''' its sign convention affects both totals.
    ''' </summary>
    Public ReadOnly Property Kasse_Summe_Ausgänge As Double
        Get

            Return Kasse_Auszahlungen_Halb + Kasse_Auszahlungen_Ohne + Kasse_Auszahlungen_Voll _
                  + Kasse_Gutschriften
        End Get
    End Property

    Public Property Kasse_Besorgungsumsatz As Double
        Get
            Return m_Kasse_Besorgungsumsatz
        End Get
        Set(value As Double)
            m_Kasse_Besorgungsumsatz = value
        End Set
    End Property

    ''' <summary>
    ''' Average per customer from shop takings plus Besorgungsumsatz, not from the article groups.
    ''' Demo trace: (959.73 + 1853.32) / 128 = 2813.05 / 128 ≈ 21.98.
    ''' </summary>
    Public ReadOnly Property Kasse_Umsatz_pro_Kunde As Double
        Get
            Try
                ' With Double, dividing by zero yields Infinity or NaN and does not throw, so this
                ' check, not the Catch, is what turns zero customers into 0.
                If Kasse_Anzahl_Kunden = 0 Then Return 0
                Return (Kasse_Umsatz_Laden + Kasse_Besorgungsumsatz) / Kasse_Anzahl_Kunden
            Catch ex As Exception
                Return 0
            End Try

        End Get

    End Property


#End Region

#Region "Rechnungen Eigenschaften"
    Public Property RG_Umsatz_Artikel_Voll As Double
        Get
            Return m_RG_Umsatz_Artikel_Voll
        End Get
        Set(value As Double)
            m_RG_Umsatz_Artikel_Voll = value
        End Set
    End Property

    Public Property RG_Umsatz_Artikel_Halb As Double
        Get
            Return m_RG_Umsatz_Artikel_Halb
        End Get
        Set(value As Double)
            m_RG_Umsatz_Artikel_Halb = value
        End Set
    End Property

    Public Property RG_Umsatz_Artikel_Ohne As Double
        Get
            Return m_RG_Umsatz_Artikel_Ohne
        End Get
        Set(value As Double)
            m_RG_Umsatz_Artikel_Ohne = value
        End Set
    End Property

    ''' <summary>
    ''' Invoice total over the three groups; in the demo only Halb is set, so the sum is 169.22.
    ''' </summary>
    Public ReadOnly Property RG_Summe_Rechnungen As Double
        Get
            Return RG_Umsatz_Artikel_Ohne + RG_Umsatz_Artikel_Halb + RG_Umsatz_Artikel_Voll
        End Get
    End Property


    Public Property RG_GUtschriften_Artikel_Voll As Double
        Get
            Return m_RG_GUtschriften_Artikel_Voll
        End Get
        Set(value As Double)
            m_RG_GUtschriften_Artikel_Voll = value
        End Set
    End Property

    Public Property RG_GUtschriften_Artikel_Halb As Double
        Get
            Return m_RG_GUtschriften_Artikel_Halb
        End Get
        Set(value As Double)
            m_RG_GUtschriften_Artikel_Halb = value
        End Set
    End Property

    Public Property RG_GUtschriften_Artikel_Ohne As Double
        Get
            Return m_RG_GUtschriften_Artikel_Ohne
        End Get
        Set(value As Double)
            m_RG_GUtschriften_Artikel_Ohne = value
        End Set
    End Property

    ''' <summary>
    ''' Credit total over the three groups; unlike Kasse_Gutschriften it does not enter
    ''' Umsatzsummen_Gesamt_Saldo.
    ''' </summary>
    Public ReadOnly Property RG_Summe_Gutschriften As Double
        Get
            Return RG_GUtschriften_Artikel_Halb + RG_GUtschriften_Artikel_Ohne + RG_GUtschriften_Artikel_Voll
        End Get
    End Property

#End Region

#Region "Umsatzsummenbetrachtung"
    ''' <summary>
    ''' Per-group turnover combines register and invoice sales; the Halb variant in the demo gives
    ''' 2642.07 + 169.22 = 2811.29.
    ''' </summary>
    Public ReadOnly Property Umsatzsummen_Artikel_Voll As Double
        Get
            Return Kasse_Umsatz_Artikel_Voll + RG_Umsatz_Artikel_Voll
        End Get
    End Property

    Public ReadOnly Property Umsatzsummen_Artikel_Halb As Double
        Get
            Return Kasse_Umsatz_Artikel_Halb + RG_Umsatz_Artikel_Halb
        End Get
    End Property

    Public ReadOnly Property Umsatzsummen_Artikel_Ohne As Double
        Get
            Return Kasse_Umsatz_Artikel_Ohne + RG_Umsatz_Artikel_Ohne
        End Get
    End Property
    ''' <summary>
    ''' Passes Kasse_Gutscheine through unchanged so the layout can show it beside the other
    ''' turnover sums.
    ''' </summary>
    Public ReadOnly Property Umsatzsummen_Gutscheine As Double
        Get
            Return Kasse_Gutscheine
        End Get
    End Property
    ''' <summary>
    ''' Adds the three combined groups, vouchers, register credits and Bücherscheck; deposits, paid
    ''' invoices, payouts and invoice credits stay out. Demo trace: 265.3 + 2811.29 + (-10.0) + 3.55
    ''' + (-76.57) + 0 = 2993.57.
    ''' </summary>
    Public ReadOnly Property Umsatzsummen_Gesamt_Saldo As Double
        Get
            Return Umsatzsummen_Artikel_Voll + Umsatzsummen_Artikel_Halb + Umsatzsummen_Artikel_Ohne + Umsatzsummen_Gutscheine + Kasse_Gutschriften + BücherScheck_Umsatz
        End Get
    End Property
    ''' <summary>
    ''' Passes Kasse_Gutschriften through unchanged, including its negative sign.
    ''' </summary>
    Public ReadOnly Property Umsatzsummen_Gutschriften As Double
        Get
            Return Kasse_Gutschriften
        End Get
    End Property
#End Region

#Region "Maestro Eigenschaften"
    ''' <summary>
    ''' The property name and its backing field are spelled differently; both wrap the same count.
    ''' </summary>
    Public Property Telecash_Anzahl_Vorgänge As Double
        Get
            Return m_Teleceash_Anzahl_Vorgänge
        End Get
        Set(value As Double)
            m_Teleceash_Anzahl_Vorgänge = value
        End Set
    End Property

    Public Property Teleceash_Umsatz As Double
        Get
            Return m_Teleceash_Umsatz
        End Get
        Set(value As Double)
            m_Teleceash_Umsatz = value
        End Set
    End Property


    Public Property Maestro_Anzahl_Vorgänge As Double
        Get
            Return m_Maestro_Anzahl_Vorgänge
        End Get
        Set(value As Double)
            m_Maestro_Anzahl_Vorgänge = value
        End Set
    End Property

    Public Property Maestro_Umsatz As Double
        Get
            Return m_Maestro_Umsatz
        End Get
        Set(value As Double)
            m_Maestro_Umsatz = value
        End Set
    End Property


    Public Property Kreditkarte_Anzahl_Vorgänge As Double
        Get
            Return m_Kreditkarte_Anzahl_Vorgänge
        End Get
        Set(value As Double)
            m_Kreditkarte_Anzahl_Vorgänge = value
        End Set
    End Property

    Public Property Kreditkarte_Umsatz As Double
        Get
            Return m_Kreditkarte_Umsatz
        End Get
        Set(value As Double)
            m_Kreditkarte_Umsatz = value
        End Set
    End Property

#End Region

#Region "Bücherscheck Eigenschaft"
    Public Property BücherScheck_Umsatz As Double
        Get
            Return m_BücherScheck_Umsatz
        End Get
        Set(value As Double)
            m_BücherScheck_Umsatz = value
        End Set
    End Property

    Public Property BücherScheck_Anzahl_Vorgänge As Double
        Get
            Return m_BücherScheck_Anzahl_Vorgänge
        End Get
        Set(value As Double)
            m_BücherScheck_Anzahl_Vorgänge = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Funktion zum Abrufen der Finanzberichtsdaten (Demodaten)
    ''' </summary>
    Public Shared Function getFinanzberichtDemoDaten() As clsFinanzberichtDaten
        ' Both dates are set to the same current instant, so the demo period has no length; fields
        ' not set below keep their default 0, e.g. Kreditkarte, Bücherscheck and all Voll/Ohne
        ' invoice figures.
        Dim objFinanzberichtDemoDaten As New clsFinanzberichtDaten
        objFinanzberichtDemoDaten.VonDatum = Now()
        objFinanzberichtDemoDaten.BisDatum = Now()
        objFinanzberichtDemoDaten.VonKasse = 1
        objFinanzberichtDemoDaten.BisKasse = 99

        ' This value appears only as its own variable and in no derived total.
        objFinanzberichtDemoDaten.Kasse_Abschöpfung = 1850.0
        objFinanzberichtDemoDaten.Kasse_Anzahl_Kunden = 128.0
        ' Payouts and credits are given negative, matching the sign convention Kasse_Saldo depends
        ' on.
        objFinanzberichtDemoDaten.Kasse_Auszahlungen_Halb = CDbl(-3.1)
        objFinanzberichtDemoDaten.Kasse_Auszahlungen_Ohne = CDbl(0.0)
        objFinanzberichtDemoDaten.Kasse_Auszahlungen_Voll = CDbl(-11.31)
        objFinanzberichtDemoDaten.Kasse_Besorgungsumsatz = CDbl(1853.32)
        objFinanzberichtDemoDaten.Kasse_BezahlteRechnungen = CDbl(18.5)
        objFinanzberichtDemoDaten.Kasse_Einzahlungen = CDbl(0.0)
        objFinanzberichtDemoDaten.Kasse_Gutscheine = CDbl(3.55)
        objFinanzberichtDemoDaten.Kasse_Gutschriften = CDbl(-76.57)
        objFinanzberichtDemoDaten.Kasse_Umsatz_Artikel_Halb = CDbl(2642.07)
        ' A negative Ohne turnover shows that the groups may net out returns; it reduces both the
        ' incomings and the combined Ohne sum.
        objFinanzberichtDemoDaten.Kasse_Umsatz_Artikel_Ohne = CDbl(-10.0)
        objFinanzberichtDemoDaten.Kasse_Umsatz_Artikel_Voll = CDbl(265.3)
        objFinanzberichtDemoDaten.Kasse_Umsatz_Laden = CDbl(959.73)
        objFinanzberichtDemoDaten.RG_Umsatz_Artikel_Halb = CDbl(169.22)

        ' Counts are stored as Double like the amounts, e.g. 27 and 3 transactions.
        objFinanzberichtDemoDaten.Teleceash_Umsatz = CDbl(1054.74)
        objFinanzberichtDemoDaten.Telecash_Anzahl_Vorgänge = CDbl(27)
        objFinanzberichtDemoDaten.Maestro_Anzahl_Vorgänge = CDbl(3)
        objFinanzberichtDemoDaten.Maestro_Umsatz = CDbl(140.2)


        Return objFinanzberichtDemoDaten
    End Function


End Class
