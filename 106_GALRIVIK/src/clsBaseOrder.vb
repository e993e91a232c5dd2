''' <summary>
''' Holds one order placed with a wholesaler: its article positions, total, dates, document numbers,
''' transaction number and status flags. Most members are plain stored values. Rabatt and
''' Barsortiment convert between the exposed type and the stored type on every access.
''' </summary>
<Serializable()> _
Public Class clsBaseOrder
    Private lstPositionen As List(Of clsBaseArtikel)
    Private strBarsortiment As String
    Private dblGesamtpreis As Double
    ''' <summary>
    ''' Kept as text and starts as "", so no date parsing happens here.
    ''' </summary>
    Private dateBestelldatum As String = ""
    Private strLieferscheinNummer As String
    Private strRechnungsnummer As String
    Private lngVorgangNr As Long
    Private blnBestellungGeschlossen As Boolean
    Private strStatus As String
    Private dblRabatt As Double
    ''' <summary>
    ''' No initializer, so an unset delivery date reads as the default Date value.
    ''' </summary>
    Private datLieferdatum As Date
    Private blnWurdeUmbestellt As Boolean = False
    Private blnMeldedateiVerarbeitet As Boolean = False
    ''' <summary>
    ''' Starts True, while the reorder and report-file flags start False.
    ''' </summary>
    Private blnAllesLieferbar As Boolean = True
    Private strHinweis As String = ""

    Public Property Lieferdatum As Date
        Get
            Return datLieferdatum
        End Get
        Set(ByVal value As Date)
            datLieferdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Exposed as String but stored as Double. The setter converts text using the current culture,
    ''' so "5,5" becomes 5.5 under a German culture, and non-numeric text throws
    ''' InvalidCastException. The getter turns the number back into text.
    ''' </summary>
    Public Property Rabatt As String
        Get
            Return dblRabatt
        End Get
        Set(ByVal value As String)
            dblRabatt = value
        End Set
    End Property

    ''' <summary>
    ''' Nothing until a list is assigned.
    ''' </summary>
    Public Property Positionen As List(Of clsBaseArtikel)
        Get
            Return lstPositionen
        End Get
        Set(ByVal value As List(Of clsBaseArtikel))
            lstPositionen = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum's numeric value in text: a member with value 2 is kept as "2" and
    ''' converted back with CInt. An unset field converts from Nothing to 0.
    ''' </summary>
    Public Property Barsortiment As BestellenBeiBarsortiment
        Get
            Return CInt(strBarsortiment)
        End Get
        Set(ByVal value As BestellenBeiBarsortiment)
            strBarsortiment = CStr(value)
        End Set
    End Property

    ''' <summary>
    ''' Only stored; it is not computed from Positionen.
    ''' </summary>
    Public Property GesmtPreis As Double
        Get
            Return dblGesamtpreis
        End Get
        Set(ByVal value As Double)
            dblGesamtpreis = value
        End Set
    End Property

    Public Property Bestelldatum As String
        Get
            Return dateBestelldatum
        End Get
        Set(ByVal value As String)
            dateBestelldatum = value
        End Set
    End Property

    Public Property Lieferscheinnummer As String
        Get
            Return strLieferscheinNummer
        End Get
        Set(ByVal value As String)
            strLieferscheinNummer = value
        End Set
    End Property

    Public Property Rechnungsnummer As String
        Get
            Return strRechnungsnummer
        End Get
        Set(ByVal value As String)
            strRechnungsnummer = value
        End Set
    End Property

    Public Property VorgangNr As Long
        Get
            Return lngVorgangNr
        End Get
        Set(ByVal value As Long)
            lngVorgangNr = value
        End Set
    End Property

    ''' <summary>
    ''' Only stored; closing an order changes neither its status text nor the other flags.
    ''' </summary>
    Public Property BestellungGeschlossen As Boolean
        Get
            Return blnBestellungGeschlossen
        End Get
        Set(ByVal value As Boolean)
            blnBestellungGeschlossen = value
        End Set
    End Property

    Public Property Status As String
        Get
            Return strStatus
        End Get
        Set(ByVal value As String)
            strStatus = value
        End Set
    End Property

    Public Property isUmbestellt As Boolean
        Get
            Return blnWurdeUmbestellt
        End Get
        Set(ByVal value As Boolean)
            blnWurdeUmbestellt = value
        End Set
    End Property

    Public Property isMeldeDateiVerarbeitet As Boolean
        Get
            Return blnMeldedateiVerarbeitet
        End Get
        Set(ByVal value As Boolean)
            blnMeldedateiVerarbeitet = value
        End Set
    End Property

    Public Property isAllesLieferbar As Boolean
        Get
            Return blnAllesLieferbar
        End Get
        Set(ByVal value As Boolean)
            blnAllesLieferbar = value
        End Set
    End Property

    Public Property Hinweis As String
        Get
            Return strHinweis
        End Get
        Set(ByVal value As String)
            strHinweis = value
        End Set
    End Property

End Class
