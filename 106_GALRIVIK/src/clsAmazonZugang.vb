''' <summary>
''' Holds one source's access and price-display settings on top of the shared credentials and URL
''' kept by clsBaseZugang. Each value is stored exactly as given. Prices and surcharges stay strings
''' here and are not parsed or checked. The three ÜberSockel properties fall back to their plain
''' counterparts (Portoaufschlag, PreisProzentsatz, PreisFix) while unset, so callers can always
''' read them. The setters have no side effects, so the properties can be filled in any order before
''' they are read.
''' </summary>
Public Class clsAmazonZugang : Inherits clsBaseZugang

    ''' <summary>
    ''' Default Deaktiviert, so this source stays off until a caller sets propUseDB_Amazon.
    ''' </summary>
    Private UseDB_Amazon As UseDBArt = UseDBArt.Deaktiviert
    Private strAnzeigename As String = "Amazon"
    Private blnReplaceAmazonLogo As Boolean = False
    Private blnPreisanzeigeerhoehen As Boolean = False
    Private strPreisProzentsatz As String = "0"
    Private strPreisFix As String = "0"
    Private blnPreisanzeigeErhoehenFix As Boolean = False

    Private intRegion As Integer = 0

    ''' <summary>
    ''' Has no initializer, so it starts as False.
    ''' </summary>
    Private blnPortoAufschlagen As Boolean
    Private strPortoaufschlag As String = "0"

    Private strPortoaufschlagÜberSockel As String = "0"
    Private strPreisProzentsatzÜberSockel As String = "0"
    Private strPreisFixÜberSockel As String = "0"


    Public Property propUseDB_Amazon As UseDBArt
        Set(ByVal value As UseDBArt)
            UseDB_Amazon = value
        End Set
        Get
            Return UseDB_Amazon
        End Get
    End Property



    Public Property Anzeigename() As String
        Get
            Return strAnzeigename
        End Get
        Set(ByVal value As String)
            strAnzeigename = value
        End Set
    End Property

    Public Property ReplaceAmazonLogo() As Boolean
        Get
            Return blnReplaceAmazonLogo
        End Get
        Set(ByVal value As Boolean)
            blnReplaceAmazonLogo = value
        End Set
    End Property

    ''' <summary>
    ''' Stores the address in the protected strURL field inherited from clsBaseZugang, without
    ''' checking or normalising it.
    ''' </summary>
    Public Overrides Property propURL As String
        Set(ByVal Value As String)
            strURL = Value
        End Set
        Get
            Return strURL
        End Get
    End Property

    Public Property PreisanzeigeErhoehen As Boolean
        Set(ByVal value As Boolean)
            blnPreisanzeigeerhoehen = value
        End Set
        Get
            Return blnPreisanzeigeerhoehen
        End Get
    End Property

    Public Property PreisProzentsatz As String
        Set(ByVal Value As String)
            strPreisProzentsatz = Value
        End Set
        Get
            Return strPreisProzentsatz
        End Get
    End Property

    Public Property PreisFix As String
        Set(ByVal Value As String)
            strPreisFix = Value
        End Set
        Get
            Return strPreisFix
        End Get
    End Property

    Public Property PreisanzeigeErhoehenFix As Boolean
        Set(ByVal value As Boolean)
            blnPreisanzeigeErhoehenFix = value
        End Set
        Get
            Return blnPreisanzeigeErhoehenFix
        End Get
    End Property

    Public Property Region As Integer
        Set(ByVal Value As Integer)
            intRegion = Value
        End Set
        Get
            Return intRegion
        End Get
    End Property


    Public Property PortoAufschlagen As Boolean
        Set(ByVal Value As Boolean)
            blnPortoAufschlagen = Value
        End Set
        Get
            Return blnPortoAufschlagen
        End Get
    End Property
    Public Property Portoaufschlag As String
        Set(ByVal Value As String)
            strPortoaufschlag = Value
        End Set
        Get
            Return strPortoaufschlag
        End Get
    End Property
    Public Property PortoaufschlagÜberSockel As String
        Set(ByVal Value As String)
            strPortoaufschlagÜberSockel = Value
        End Set
        Get
            ' Both "0" and "" mean unset, and under VB string comparison a Nothing value also
            ' equals "" and falls back. The getter writes the fallback into the field, so the
            ' value freezes at the first read. With Portoaufschlag "3", a read returns "3"; if
            ' Portoaufschlag later changes to "4", this property still returns "3". A fallback of
            ' "0" stays "0" and is checked again on the next read.
            If strPortoaufschlagÜberSockel = "0" Or strPortoaufschlagÜberSockel = "" Then strPortoaufschlagÜberSockel = strPortoaufschlag
            Return strPortoaufschlagÜberSockel
        End Get
    End Property
    Public Property PreisProzentsatzÜberSockel As String
        Set(ByVal Value As String)
            strPreisProzentsatzÜberSockel = Value
        End Set
        Get
            ' Uses the same fallback and write-back as PortoaufschlagÜberSockel. With
            ' PreisProzentsatz "10" and this field at "0", a read yields "10" and stores it.
            If strPreisProzentsatzÜberSockel = "0" Or strPreisProzentsatzÜberSockel = "" Then strPreisProzentsatzÜberSockel = strPreisProzentsatz
            Return strPreisProzentsatzÜberSockel
        End Get
    End Property
    Public Property PreisFixÜberSockel As String
        Set(ByVal Value As String)
            strPreisFixÜberSockel = Value
        End Set
        Get
            ' Uses the same pattern for PreisFix. An explicit "0" cannot be kept as a value of its
            ' own, because "0" always means take PreisFix.
            If strPreisFixÜberSockel = "0" Or strPreisFixÜberSockel = "" Then strPreisFixÜberSockel = strPreisFix
            Return strPreisFixÜberSockel
        End Get
    End Property
End Class
