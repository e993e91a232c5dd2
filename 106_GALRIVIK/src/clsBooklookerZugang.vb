''' <summary>
''' Holds one external source's access and price-display settings on top of clsBaseZugang. It
''' mirrors the surcharge fields and fallbacks of clsAmazonZugang, but has no display name, logo
''' switch or region. Values are kept as strings without parsing. Each ÜberSockel getter returns its
''' plain counterpart when its own value is "0", "" or Nothing, and stores that result.
''' </summary>
Public Class clsBooklookerZugang : Inherits clsBaseZugang

    ''' <summary>
    ''' Off by default until propUseDB_Booklooker is set.
    ''' </summary>
    Private UseDB_Booklooker As UseDBArt = UseDBArt.Deaktiviert
    Private blnPreisanzeigeerhoehen As Boolean = False
    Private strPreisProzentsatz As String = "0"
    Private strPreisFix As String = "0"
    Private blnPreisanzeigeErhoehenFix As Boolean = False
    ''' <summary>
    ''' Has no initializer, so it starts as False.
    ''' </summary>
    Private blnPortoAufschlagen As Boolean
    ''' <summary>
    ''' The Integer 0 is converted implicitly to the string "0", the same unset marker the
    ''' ÜberSockel getters test for.
    ''' </summary>
    Private strPortoaufschlag As String = 0
    Private strPortoaufschlagÜberSockel As String = "0"
    Private strPreisProzentsatzÜberSockel As String = "0"
    Private strPreisFixÜberSockel As String = "0"


    Public Property propUseDB_Booklooker As UseDBArt
        Set(ByVal value As UseDBArt)
            UseDB_Booklooker = value
        End Set
        Get
            Return UseDB_Booklooker
        End Get
    End Property

    ''' <summary>
    ''' Stored in the inherited protected strURL without checks.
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
            ' The fallback is written into the field, so after the first read a later change to
            ' Portoaufschlag is not reflected. For example, Portoaufschlag "2.50" gives "2.50"
            ' here and keeps it even if Portoaufschlag changes afterwards.
            If strPortoaufschlagÜberSockel = "0" Or strPortoaufschlagÜberSockel = "" Then strPortoaufschlagÜberSockel = strPortoaufschlag
            Return strPortoaufschlagÜberSockel
        End Get
    End Property
    Public Property PreisProzentsatzÜberSockel As String
        Set(ByVal Value As String)
            strPreisProzentsatzÜberSockel = Value
        End Set
        Get
            ' Uses the same write-back for PreisProzentsatz: "10" there with this field at "0"
            ' makes this return and store "10".
            If strPreisProzentsatzÜberSockel = "0" Or strPreisProzentsatzÜberSockel = "" Then strPreisProzentsatzÜberSockel = strPreisProzentsatz
            Return strPreisProzentsatzÜberSockel
        End Get
    End Property
    Public Property PreisFixÜberSockel As String
        Set(ByVal Value As String)
            strPreisFixÜberSockel = Value
        End Set
        Get
            ' Same for PreisFix; a deliberate "0" here is always replaced by PreisFix.
            If strPreisFixÜberSockel = "0" Or strPreisFixÜberSockel = "" Then strPreisFixÜberSockel = strPreisFix
            Return strPreisFixÜberSockel
        End Get
    End Property

End Class
