''' <summary>
''' Serializable record of an address with company details such as tax ID, MVB number,
''' Verkehrsnummer, ISBN prefix and delivery information. The constructor sets every text field to
''' an empty string and both flags to False, so a freshly built object returns no Nothing from its
''' getters. DatenGeholt and DatenVorhanden are plain settable values with no logic here; callers
''' set them and decide what they mean. The legal notice is fixed at construction from a constant
''' and can only be read.
''' </summary>
<Serializable> _
Public Class clsBaseAdresse
    ''' <summary>
    ''' The constructor copies this into strRechtlicherHinweis. RechtlicherHinweis has no setter, so
    ''' every instance exposes this same text.
    ''' </summary>
    Private Const strRechtlicherHinweisdefault As String = "DORDEREL hat keinen Einfluss auf die gelieferten Verlagsinformationen und ist somit nicht verantwortlich für die angezeigten Daten. Bei Unstimmigkeiten kontaktieren Sie bitte den jeweiligen Kataloganbieter."
    Private strName1 As String
    Private strName2 As String
    Private strStrasse As String
    Private strPlZ As String
    Private strort As String
    Private strLand As String
    Private strTelefon As String
    Private strFax As String
    Private strEmail As String
    Private strUmsatzSteuerID As String
    Private strMVBNummer As String
    Private strVerlagsKurzbezeichnung As String
    Private strAnsetzungFirma As String
    Private strPostfach As String
    Private strURL As String
    Private strVerkehrsnummer As String
    Private strISBNPrefix As String
    Private strAuslieferung_BS As String
    Private strBAG As String
    Private strAuslieferung As String
    ''' <summary>
    ''' The two flags are independent of each other. DatenGeholt True with DatenVorhanden False is a
    ''' state the class allows, and only their setters change them after the constructor.
    ''' </summary>
    Private blnDatengeholt As Boolean
    Private blnDatenVorhanden As Boolean
    ''' <summary>
    ''' Assigned only in the constructor; no other member writes it.
    ''' </summary>
    Private strRechtlicherHinweis As String

    ''' <summary>
    ''' These assignments matter because the fields have no initializers. Without them, a new object
    ''' would return Nothing from every text property and an empty legal notice.
    ''' </summary>
    Public Sub New()
        strName1 = ""
        strName2 = ""
        strStrasse = ""
        strPlZ = ""
        strort = ""
        strLand = ""
        strTelefon = ""
        strFax = ""
        strEmail = ""
        strUmsatzSteuerID = ""
        strMVBNummer = ""
        strVerlagsKurzbezeichnung = ""
        strAnsetzungFirma = ""
        strPostfach = ""
        strURL = ""
        strVerkehrsnummer = ""
        strISBNPrefix = ""
        strAuslieferung_BS = ""
        strBAG = ""
        strAuslieferung = ""
        blnDatengeholt = False
        blnDatenVorhanden = False
        strRechtlicherHinweis = strRechtlicherHinweisdefault
    End Sub

    Public Property Name1() As String
        Get
            Return strName1
        End Get
        Set(ByVal Value As String)
            strName1 = Value
        End Set
    End Property

    Public Property Name2() As String
        Get
            Return strName2
        End Get
        Set(ByVal Value As String)
            strName2 = Value
        End Set
    End Property

    Public Property Strasse() As String
        Get
            Return strStrasse
        End Get
        Set(ByVal Value As String)
            strStrasse = Value
        End Set
    End Property

    Public Property PLZ() As String
        Get
            Return strPlZ
        End Get
        Set(ByVal Value As String)
            strPlZ = Value
        End Set
    End Property

    ''' <summary>
    ''' Assigning to the property name inside Get sets the return value, the same as Return strort.
    ''' Several getters below use this form.
    ''' </summary>
    Public Property Ort() As String
        Get
            Ort = strort
        End Get
        Set(ByVal Value As String)
            strort = Value
        End Set
    End Property

    Public Property Land() As String
        Get
            Land = strLand
        End Get
        Set(ByVal Value As String)
            strLand = Value
        End Set
    End Property

    Public Property Telefon() As String
        Get
            Telefon = strTelefon
        End Get
        Set(ByVal Value As String)
            strTelefon = Value
        End Set
    End Property

    Public Property Fax() As String
        Get
            Fax = strFax
        End Get
        Set(ByVal Value As String)
            strFax = Value
        End Set
    End Property

    Public Property Email() As String
        Get
            Email = strEmail
        End Get
        Set(ByVal Value As String)
            strEmail = Value
        End Set
    End Property

    Public Property UmsatzSteuerID() As String
        Get
            Return strUmsatzSteuerID
        End Get
        Set(ByVal Value As String)
            strUmsatzSteuerID = Value
        End Set
    End Property

    Public Property MVBNummer() As String
        Get
            Return strMVBNummer
        End Get
        Set(ByVal Value As String)
            strMVBNummer = Value
        End Set
    End Property

    ''' <summary>
    ''' Declared without an access modifier, but properties in a VB class default to Public, so it
    ''' is reachable like the others.
    ''' </summary>
    Property VerlagsKurzbezeichnung() As String
        Get
            Return strVerlagsKurzbezeichnung
        End Get
        Set(ByVal Value As String)
            strVerlagsKurzbezeichnung = Value
        End Set
    End Property

    Public Property AnsetzungFirma() As String
        Get
            AnsetzungFirma = strAnsetzungFirma
        End Get
        Set(ByVal Value As String)
            strAnsetzungFirma = Value
        End Set
    End Property

    Public Property Postfach() As String
        Get
            Postfach = strPostfach
        End Get
        Set(ByVal Value As String)
            strPostfach = Value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return strURL
        End Get
        Set(ByVal Value As String)
            strURL = Value
        End Set
    End Property

    Public Property Verkehrsnummer() As String
        Get
            Verkehrsnummer = strVerkehrsnummer
        End Get
        Set(ByVal Value As String)
            strVerkehrsnummer = Value
        End Set
    End Property

    Public Property ISBNPrefix() As String
        Get
            ISBNPrefix = strISBNPrefix
        End Get
        Set(ByVal Value As String)
            strISBNPrefix = Value
        End Set
    End Property

    Public Property Auslieferung_BS() As String
        Get
            Auslieferung_BS = strAuslieferung_BS
        End Get
        Set(ByVal Value As String)
            strAuslieferung_BS = Value
        End Set
    End Property

    Public Property BAG() As String
        Get
            Return strBAG
        End Get
        Set(ByVal Value As String)
            strBAG = Value
        End Set
    End Property

    ''' <summary>
    ''' Changes only through this setter; nothing in the class sets it True on its own.
    ''' </summary>
    Public Property DatenGeholt() As Boolean
        Get
            Return blnDatengeholt
        End Get
        Set(ByVal Value As Boolean)
            blnDatengeholt = Value
        End Set
    End Property

    Public Property DatenVorhanden() As Boolean
        Get
            Return blnDatenVorhanden
        End Get
        Set(ByVal Value As Boolean)
            blnDatenVorhanden = Value
        End Set
    End Property

    '*** Neu am 26.02.2009 ****************************************************
    Public Property Auslieferung() As String
        Get
            ' Kept separate from Auslieferung_BS. The two are independent fields, and setting one
            ' leaves the other unchanged.
            Auslieferung = strAuslieferung
        End Get
        Set(ByVal Value As String)
            strAuslieferung = Value
        End Set
    End Property
    ''' <summary>
    ''' Read-only: no member writes the backing field after the constructor, so it always holds the
    ''' default text.
    ''' </summary>
    Public ReadOnly Property RechtlicherHinweis() As String
        Get
            Return strRechtlicherHinweis
        End Get
    End Property

End Class
