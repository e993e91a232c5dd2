''' <summary>
''' Holds settings for the Libras database link: the connection string, an enable flag, a hit limit
''' and supplier numbers per source, plus a standard supplier. It does not inherit clsBaseZugang.
''' AlleDatenVerorgtUndAktiv combines the connection string and the enable flag into one readiness
''' check. getMaxHits lets a global setting override the locally stored limit. The supplier numbers
''' are plain strings with no fallback, so empty means not assigned.
''' </summary>
Public Class clsLibrasZugang
    Private blnLibrasBenutzen As Boolean = False
    Private strLiBrasConnectionString As String = ""
    Private blnIstStandardSuche As Boolean = False
    Private strMaxHits As String = "1000"
    Private strLieferantNr_Bratavan As String = ""
    Private strLieferantNr_KNV As String = ""
    Private strLieferantNr_VLB As String = ""
    Private strLieferantNr_Umbreit As String = ""
    Private strLieferantNr_KOE As String = ""
    Private strLieferantNr_ZVAB As String = ""
    Private strLieferantNr_Standard As String = ""
    Private blnImmerStandardLieferant As Boolean = False
    ''' <summary>
    ''' The Libras source starts deactivated, independently of blnLibrasBenutzen.
    ''' </summary>
    Private UseDB_Libras As UseDBArt = UseDBArt.Deaktiviert
    Public Property propUseDB_LiBras() As UseDBArt
        Get
            Return UseDB_Libras
        End Get
        Set(ByVal value As UseDBArt)
            UseDB_Libras = value
        End Set
    End Property

    Property LiBrasConnectionString() As String
        Get
            Return strLiBrasConnectionString
        End Get
        Set(ByVal value As String)
            strLiBrasConnectionString = value
        End Set
    End Property
    Property LiBrasBenutzen() As Boolean
        Get
            Return blnLibrasBenutzen
        End Get
        Set(ByVal value As Boolean)
            blnLibrasBenutzen = value
        End Set
    End Property
    ''' <summary>
    ''' True only when the connection string is non-empty and LiBrasBenutzen is set. For example,
    ''' connection string "" with the flag True gives False. Under VB string comparison, Nothing
    ''' compares equal to String.Empty, so it also yields False.
    ''' </summary>
    Public ReadOnly Property AlleDatenVerorgtUndAktiv() As Boolean
        Get
            If LiBrasConnectionString <> String.Empty Then
                If blnLibrasBenutzen Then Return True
                Return False
            End If
            Return False
        End Get
    End Property
    Property IstStandardSuche() As Boolean
        Get
            Return blnIstStandardSuche
        End Get
        Set(ByVal value As Boolean)
            blnIstStandardSuche = value
        End Set
    End Property
    Property propMaxHits() As String
        Get
            Return strMaxHits
        End Get
        Set(ByVal value As String)
            strMaxHits = value
        End Set
    End Property
    ''' <summary>
    ''' When the global DisableMaxHits setting is True, this returns "1000" whatever propMaxHits
    ''' holds. For example, propMaxHits "200" with DisableMaxHits True gives "1000". Otherwise it
    ''' returns propMaxHits unchanged. The global settings object must exist when this is read.
    ''' </summary>
    Public ReadOnly Property getMaxHits() As String
        Get
            If ObjectHandler.Grunddaten.Allgemein.DisableMaxHits = True Then Return "1000"
            Return propMaxHits
        End Get
    End Property


    ''' <summary>
    ''' Each supplier number starts empty and has no fallback, so callers must handle "" as not
    ''' assigned.
    ''' </summary>
    Property LieferatNr_KNV() As String
        Get
            Return strLieferantNr_KNV
        End Get
        Set(ByVal value As String)
            strLieferantNr_KNV = value
        End Set
    End Property

    Property LieferatNr_Bratavan() As String
        Get
            Return strLieferantNr_Bratavan
        End Get
        Set(ByVal value As String)
            strLieferantNr_Bratavan = value
        End Set
    End Property
    Property LieferatNr_VLB() As String
        Get
            Return strLieferantNr_VLB
        End Get
        Set(ByVal value As String)
            strLieferantNr_VLB = value
        End Set
    End Property
    Property LieferatNr_Umbreit() As String
        Get
            Return strLieferantNr_Umbreit
        End Get
        Set(ByVal value As String)
            strLieferantNr_Umbreit = value
        End Set
    End Property
    Property LieferatNr_ZVAB() As String
        Get
            Return strLieferantNr_ZVAB
        End Get
        Set(ByVal value As String)
            strLieferantNr_ZVAB = value
        End Set
    End Property


    Property LieferatNr_KOE() As String
        Get
            Return strLieferantNr_KOE
        End Get
        Set(ByVal value As String)
            strLieferantNr_KOE = value
        End Set
    End Property
    ''' <summary>
    ''' The supplier number used when ImmerBeiStandardLieferantBestellen is set. Like the others, it
    ''' is empty by default.
    ''' </summary>
    Property LieferatNr_StandardLieferant() As String
        Get
            Return strLieferantNr_Standard
        End Get
        Set(ByVal value As String)
            strLieferantNr_Standard = value
        End Set
    End Property

    Property ImmerBeiStandardLieferantBestellen() As Boolean
        Get
            Return blnImmerStandardLieferant
        End Get
        Set(ByVal value As Boolean)
            blnImmerStandardLieferant = value
        End Set
    End Property


End Class
