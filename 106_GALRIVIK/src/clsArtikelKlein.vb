' Bundles what is needed to show one article order line in compact form: title data, price text,
' cover image, order flags and a snapshot of the customer's address. The single constructor takes
' all values at once. It copies the address fields only when the supplied address reports data,
' and it turns the chosen wholesaler enum into a display name. Price, quantity, dates and numbers
' are kept as text, and nothing is parsed or validated. The properties are plain get/set pairs
' over private fields.
Imports Quatero.Basis
Imports Quatero.Artikel

Public Class clsArtikelKlein
    '*** Deklaration ********************************************************

    Private strTitel As String = ""
    Private strUntertitel As String = ""
    Private strAutor As String = ""
    ''' <summary>
    ''' The price is kept as the string handed in, next to its currency code in strWKZ; no
    ''' arithmetic happens here.
    ''' </summary>
    Private strPreis As String = ""
    Private strWKZ As String = ""
    Private strISBN As String = ""
    Private strEAN As String = ""
    ''' <summary>
    ''' Backing field of Klappentext, filled from the constructor's Langtext argument.
    ''' </summary>
    Private strZusatztext As String = ""
    ''' <summary>
    ''' The constructor fills this field directly, bypassing the Kundenname property. That property
    ''' only writes this field, so the effect is the same.
    ''' </summary>
    Private strKundenname As String = ""
    Private strBestellmenge As String = ""
    ''' <summary>
    ''' Backing field of Kundennotiz, the order note. It is distinct from m_ADR_Notiz, which holds
    ''' the address record's note.
    ''' </summary>
    Private strNotiz As String = ""
    ''' <summary>
    ''' The address fields from here down to m_ADR_Notiz start as empty strings. They keep those
    ''' values unless the constructor receives an address that reports data.
    ''' </summary>
    Private strFirmenname As String = ""
    Private strVorname As String = ""
    Private strNachname As String = ""
    Private strStrasse As String = ""
    Private strHausnummer As String = ""
    Private strPlZ As String = ""
    Private strOrt As String = ""
    Private strLand As String = ""
    Private strTelefon As String = ""
    Private strFax As String = ""
    Private strEmail As String = ""
    ''' <summary>
    ''' Holds the Image reference passed in, not a copy. Disposing that image elsewhere also
    ''' disposes the one returned by Cover.
    ''' </summary>
    Private objImage As Image = Nothing
    Private m_Kundennummer As String = ""
    Private m_Suchname As String = ""
    Private m_Handynummer As String = ""
    Private m_ADR_Notiz As String = ""
    Private strAbteilungskennzeichen As String = ""
    Private strBestellkennzeichen As String = ""
    Private blnLagerbestellung As Boolean = False
    Private blnVerlagsbestellung As Boolean = False
    Private blnVormerken As Boolean = False
    Private strErscheinungsdatum As String = ""
    Private strSchulbuchnummer As String = ""
    Private strAltersempfehlung As String = ""
    Private strSprache As String = ""
    Private strVerlag As String = ""
    Private strAuflage As String = ""
    ''' <summary>
    ''' Unlike the other text fields it has no initializer. It stays Nothing if the constructor's
    ''' Select Case matches no branch.
    ''' </summary>
    Private strBestellenBei As String
    '**************************************************************************
    '*** Properties ***********************************************************
    '**************************************************************************
    '********************************************************************
    '** 27.02.2009 für Springgbrett                                    **
    '********************************************************************
    Property Bestellmenge() As String
        Get
            Return strBestellmenge
        End Get
        Set(ByVal Value As String)
            strBestellmenge = Value
        End Set
    End Property
    Property Titel() As String
        Get
            Return strTitel
        End Get
        Set(ByVal Value As String)
            strTitel = Value
        End Set
    End Property
    Property Untertitel() As String
        Get
            Return strUntertitel
        End Get
        Set(ByVal Value As String)
            strUntertitel = Value
        End Set
    End Property

    Property Autor() As String
        Get
            Return strAutor
        End Get
        Set(ByVal Value As String)
            strAutor = Value
        End Set
    End Property
    Property Preis() As String
        Get
            Return strPreis
        End Get
        Set(ByVal Value As String)
            strPreis = Value
        End Set
    End Property
    ''' <summary>
    ''' Currency code paired with Preis. Both come straight from the constructor and are not checked
    ''' against each other.
    ''' </summary>
    Property WKZ() As String
        Get
            Return strWKZ
        End Get
        Set(ByVal Value As String)
            strWKZ = Value
        End Set
    End Property
    Property ISBN() As String
        Get
            Return strISBN
        End Get
        Set(ByVal Value As String)
            strISBN = Value
        End Set
    End Property
    Property EAN() As String
        Get
            Return strEAN
        End Get
        Set(ByVal Value As String)
            strEAN = Value
        End Set
    End Property
    ''' <summary>
    ''' Exposes strZusatztext under a different name, so Klappentext and the constructor's Langtext
    ''' refer to the same value.
    ''' </summary>
    Property Klappentext() As String
        Get
            Return strZusatztext
        End Get
        Set(ByVal Value As String)
            strZusatztext = Value
        End Set
    End Property
    Property Kundenname() As String
        Get
            Return strKundenname
        End Get
        Set(ByVal Value As String)
            strKundenname = Value
        End Set
    End Property
    Property Cover() As Image
        Get
            Return objImage
        End Get
        Set(ByVal Value As Image)
            objImage = Value
        End Set
    End Property
    ''' <summary>
    ''' Order note for this line, separate from ADR_Notiz, which comes from the customer address.
    ''' </summary>
    Property Kundennotiz() As String
        Get
            Return strNotiz
        End Get
        Set(ByVal Value As String)
            strNotiz = Value
        End Set
    End Property
    ''' <summary>
    ''' The ADR_ properties hold values copied in the constructor. Strings are immutable, so later
    ''' changes to the clsKundenAdresse object are not reflected here.
    ''' </summary>
    Public Property ADR_Kundennummer() As String
        Get
            Return m_Kundennummer
        End Get
        Set(ByVal value As String)
            m_Kundennummer = value
        End Set
    End Property
    Public Property ADR_Suchname() As String
        Get
            Return m_Suchname
        End Get
        Set(ByVal value As String)
            m_Suchname = value
        End Set
    End Property
    Public Property ADR_Handynummer() As String
        Get
            Return m_Handynummer
        End Get
        Set(ByVal value As String)
            m_Handynummer = value
        End Set
    End Property
    Public Property ADR_Firmenname() As String
        Get
            Return strFirmenname
        End Get
        Set(ByVal value As String)
            strFirmenname = value
        End Set
    End Property
    Public Property ADR_Vorname() As String
        Get
            Return strVorname
        End Get
        Set(ByVal value As String)
            strVorname = value
        End Set
    End Property
    Public Property ADR_Nachname() As String
        Get
            Return strNachname
        End Get
        Set(ByVal value As String)
            strNachname = value
        End Set
    End Property

    Public Property ADR_Strasse() As String
        Get
            Return strStrasse
        End Get
        Set(ByVal value As String)
            strStrasse = value
        End Set
    End Property

    Public Property ADR_Hausnummer() As String
        Get
            Return strHausnummer
        End Get
        Set(ByVal value As String)
            strHausnummer = value
        End Set
    End Property

    Public Property ADR_PLZ() As String
        Get
            Return strPlZ
        End Get
        Set(ByVal value As String)
            strPlZ = value
        End Set
    End Property

    Public Property ADR_Ort() As String
        Get
            Return strOrt
        End Get
        Set(ByVal value As String)
            strOrt = value
        End Set
    End Property
    Public Property ADR_Land() As String
        Get
            Return strLand
        End Get
        Set(ByVal value As String)
            strLand = value
        End Set
    End Property
    Public Property ADR_Telefon() As String
        Get
            Return strTelefon
        End Get
        Set(ByVal value As String)
            strTelefon = value
        End Set
    End Property

    Public Property ADR_Fax() As String
        Get
            Return strFax
        End Get
        Set(ByVal value As String)
            strFax = value
        End Set
    End Property

    Public Property ADR_Email() As String
        Get
            Return strEmail
        End Get
        Set(ByVal value As String)
            strEmail = value
        End Set
    End Property

    Public Property ADR_Notiz() As String
        Get
            Return m_ADR_Notiz
        End Get
        Set(ByVal value As String)
            m_ADR_Notiz = value
        End Set
    End Property

    '*** Konstruktor ********************************************************
    Sub New(ByVal Titel As String, _
            ByVal Autor As String, _
            ByVal ISBN As String, _
            ByVal EAN As String, _
            ByVal Preis As String, _
            ByVal WKZ As String, _
            ByVal cover As Image, _
            ByVal Langtext As String, _
            ByVal Kundenname As String, _
            ByVal Bestellmenge As String, _
            ByVal Sprache As String, _
            ByVal Altersempfehlung As String, _
            ByVal Schulbuchnummer As String, _
            ByVal Erscheinungsdatum As String, _
            ByVal Vormerken As Boolean, _
            ByVal Verlagsbestellung As Boolean, _
            ByVal Lagerbestellung As Boolean, _
            ByVal Bestellkennzeichzen As String, _
            ByVal Abteilungskennzeichen As String, _
            ByVal Verlag As String, _
            ByVal Notiz As String, _
            ByVal Auflage As String, _
            ByVal Untertitel As String, _
            ByVal Kundenadresse As clsKundenAdresse, _
            ByVal BestelltBei As BestellenBeiBarsortiment)
        ' Calls the Object constructor. In VB the field initializers run right after this call,
        ' before the assignments below, so any argument left empty simply stays empty.
        MyBase.New()
        ' Each argument goes through its property, which only writes the backing field, so the
        ' order of these assignments does not matter.
        Me.Titel = Titel
        Me.Untertitel = Untertitel
        Me.Autor = Autor
        Me.Preis = Preis
        Me.ISBN = ISBN
        Me.EAN = EAN
        Me.Cover = cover
        Me.WKZ = WKZ
        Me.Klappentext = Langtext
        Me.strKundenname = Kundenname
        Me.Bestellmenge = Bestellmenge
        ' SPrache is the property's declared casing. VB names are case-insensitive, so any
        ' spelling resolves to the same member.
        Me.SPrache = Sprache
        Me.Altersempfehlung = Altersempfehlung
        Me.Schulbuchnummer = Schulbuchnummer
        Me.Erscheinungsdatum = Erscheinungsdatum
        Me.Vormerken = Vormerken
        Me.Verlagsbestellung = Verlagsbestellung
        Me.Lagerbestellung = Lagerbestellung
        ' The parameter spelled Bestellkennzeichzen maps onto the Bestellkennzeichen property.
        Me.Bestellkennzeichen = Bestellkennzeichzen
        Me.Abteilungskennzeichen = Abteilungskennzeichen
        Me.Verlag = Verlag
        Me.Kundennotiz = Notiz
        Me.Auflage = Auflage
        ' AndAlso short-circuits, so DatenVorhanden is never read on a Nothing address. When the
        ' address is missing or reports no data, every ADR_ property keeps its empty-string
        ' default.
        If Kundenadresse IsNot Nothing AndAlso Kundenadresse.DatenVorhanden Then
            Me.ADR_Firmenname = Kundenadresse.Firmenname
            Me.ADR_Vorname = Kundenadresse.Vorname
            Me.ADR_Nachname = Kundenadresse.Nachname
            Me.ADR_Strasse = Kundenadresse.Strasse
            Me.ADR_Hausnummer = Kundenadresse.Hausnummer
            Me.ADR_PLZ = Kundenadresse.PLZ
            Me.ADR_Ort = Kundenadresse.Ort
            Me.ADR_Land = Kundenadresse.Land
            Me.ADR_Telefon = Kundenadresse.Telefon
            Me.ADR_Fax = Kundenadresse.Fax
            Me.ADR_Email = Kundenadresse.Email
            Me.ADR_Handynummer = Kundenadresse.Handynummer
            Me.ADR_Suchname = Kundenadresse.Suchname
            Me.ADR_Kundennummer = Kundenadresse.Kundennummer
            Me.ADR_Notiz = Kundenadresse.Notiz
        End If
        ' Maps the wholesaler enum to the display text kept in BestellenBei. Könemann and Bratavan
        ' each have a second variant with "(Verlag)" appended. Example:
        ' BestellenBeiBarsortiment.KNV yields "KNV".
        Select Case BestelltBei
            Case BestellenBeiBarsortiment.Buchfreund
                strBestellenBei = "Buchfreund"
            Case BestellenBeiBarsortiment.IBU
                strBestellenBei = "IBU"
            Case BestellenBeiBarsortiment.KNV
                strBestellenBei = "KNV"
            Case BestellenBeiBarsortiment.Könemann
                strBestellenBei = "Könemann"
            Case BestellenBeiBarsortiment.Könemann_Verlag
                strBestellenBei = "Könemann (Verlag)"
            Case BestellenBeiBarsortiment.Bratavan
                strBestellenBei = "Bratavan"
            Case BestellenBeiBarsortiment.Bratavan_Verlag
                strBestellenBei = "Bratavan (Verlag)"
            ' NOTDEFINED gets the visible text "Nicht definiert" rather than an empty string, so
            ' BestellenBei only stays Nothing for a value with no Case.
            Case BestellenBeiBarsortiment.NOTDEFINED
                strBestellenBei = "Nicht definiert"
            Case BestellenBeiBarsortiment.Umbreit
                strBestellenBei = "Umbreit"
        End Select
    End Sub
    Public Property Abteilungskennzeichen() As String
        Get
            Return strAbteilungskennzeichen
        End Get
        Set(ByVal value As String)
            strAbteilungskennzeichen = value
        End Set
    End Property

    Public Property Bestellkennzeichen() As String
        Get
            Return strBestellkennzeichen
        End Get
        Set(ByVal value As String)
            strBestellkennzeichen = value
        End Set
    End Property

    ''' <summary>
    ''' Lagerbestellung, Verlagsbestellung and Vormerken are independent flags. Nothing here stops
    ''' more than one of them from being True at once.
    ''' </summary>
    Public Property Lagerbestellung() As Boolean
        Get
            Return blnLagerbestellung
        End Get
        Set(ByVal value As Boolean)
            blnLagerbestellung = value
        End Set
    End Property

    Public Property Verlagsbestellung() As Boolean
        Get
            Return blnVerlagsbestellung
        End Get
        Set(ByVal value As Boolean)
            blnVerlagsbestellung = value
        End Set
    End Property

    Public Property Vormerken() As Boolean
        Get
            Return blnVormerken
        End Get
        Set(ByVal value As Boolean)
            blnVormerken = value
        End Set
    End Property

    ''' <summary>
    ''' The publication date is free text, so whatever format the caller supplies passes through
    ''' unchanged.
    ''' </summary>
    Public Property Erscheinungsdatum() As String
        Get
            Return strErscheinungsdatum
        End Get
        Set(ByVal value As String)
            strErscheinungsdatum = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as text, like Altersempfehlung, SPrache, Verlag and Auflage below. A number-like
    ''' value is not checked or converted.
    ''' </summary>
    Public Property Schulbuchnummer() As String
        Get
            Return strSchulbuchnummer
        End Get
        Set(ByVal value As String)
            strSchulbuchnummer = value
        End Set
    End Property

    Public Property Altersempfehlung() As String
        Get
            Return strAltersempfehlung
        End Get
        Set(ByVal value As String)
            strAltersempfehlung = value
        End Set
    End Property

    Public Property SPrache() As String
        Get
            Return strSprache
        End Get
        Set(ByVal value As String)
            strSprache = value
        End Set
    End Property

    Public Property Verlag() As String
        Get
            Return strVerlag
        End Get
        Set(ByVal value As String)
            strVerlag = value
        End Set
    End Property

    Public Property Auflage() As String
        Get
            Return strAuflage
        End Get
        Set(ByVal value As String)
            strAuflage = value
        End Set
    End Property

    ''' <summary>
    ''' Settable after construction, which overwrites the text chosen in the constructor. No check
    ''' ties a new value back to the enum.
    ''' </summary>
    Public Property BestellenBei() As String
        Get
            Return strBestellenBei
        End Get
        Set(ByVal value As String)
            strBestellenBei = value
        End Set
    End Property
End Class
