''' <summary>
''' Holds one order address as text fields that all start as empty strings, plus a deletion flag.
''' AlleDatenVersorgt is the only logic and reports whether the eight fields needed for a postal
''' address are filled.
''' </summary>
<Serializable()> _
Public Class clsBaseBestellAdresse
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
    Private strUmsatzSteuerID As String = ""
    ''' <summary>
    ''' Only stored here. AlleDatenVersorgt ignores it, so an address marked deleted can still
    ''' report complete data.
    ''' </summary>
    Private blnGeloescht As Boolean = False

    ''' <summary>
    ''' True only if company, first and last name, street, house number, postal code, town and
    ''' country are all non-empty. Phone, fax, email and the VAT ID are optional. A field set to
    ''' Nothing also counts as missing, because Visual Basic treats Nothing as equal to "". A value
    ''' of only spaces counts as filled, since nothing is trimmed. Example: with all eight set and
    ''' Telefon left "", the result is True; clearing Ort makes it False.
    ''' </summary>
    Public ReadOnly Property AlleDatenVersorgt() As Boolean
        Get
            ' The non-short-circuit And evaluates every comparison; each one is only a field read.
            If Firmenname <> "" And Vorname <> "" And Nachname <> "" And Strasse <> "" And Hausnummer <> "" And PLZ <> "" And Ort <> "" And Land <> "" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Setters store values unchanged, with no trimming or validation, and the same holds for every
    ''' property below.
    ''' </summary>
    Public Property Firmenname As String
        Get
            Return strFirmenname
        End Get
        Set(ByVal value As String)
            strFirmenname = value
        End Set
    End Property

    Public Property Vorname As String
        Get
            Return strVorname
        End Get
        Set(ByVal value As String)
            strVorname = value
        End Set
    End Property

    Public Property Nachname As String
        Get
            Return strNachname
        End Get
        Set(ByVal value As String)
            strNachname = value
        End Set
    End Property

    Public Property Strasse As String
        Get
            Return strStrasse
        End Get
        Set(ByVal value As String)
            strStrasse = value
        End Set
    End Property

    Public Property Hausnummer As String
        Get
            Return strHausnummer
        End Get
        Set(ByVal value As String)
            strHausnummer = value
        End Set
    End Property

    Public Property PLZ As String
        Get
            Return strPlZ
        End Get
        Set(ByVal value As String)
            strPlZ = value
        End Set
    End Property

    Public Property Ort As String
        Get
            Return strOrt
        End Get
        Set(ByVal value As String)
            strOrt = value
        End Set
    End Property

    Public Property Land As String
        Get
            Return strLand
        End Get
        Set(ByVal value As String)
            strLand = value
        End Set
    End Property

    Public Property Telefon As String
        Get
            Return strTelefon
        End Get
        Set(ByVal value As String)
            strTelefon = value
        End Set
    End Property

    Public Property Fax As String
        Get
            Return strFax
        End Get
        Set(ByVal value As String)
            strFax = value
        End Set
    End Property

    Public Property Email As String
        Get
            Return strEmail
        End Get
        Set(ByVal value As String)
            strEmail = value
        End Set
    End Property

    Public Property UmsatzSteuerID As String
        Get
            Return strUmsatzSteuerID
        End Get
        Set(ByVal value As String)
            strUmsatzSteuerID = value
        End Set
    End Property

    Public Property WurdeGeloescht As Boolean
        Get
            Return blnGeloescht
        End Get
        Set(ByVal value As Boolean)
            blnGeloescht = value
        End Set
    End Property
End Class
