''' <summary>
''' Shared base for the access settings of each external source: credentials, two Verkehrsnummer
''' fields, source selection flags and a hit limit. Derived classes must supply propURL and keep it
''' in the protected strURL. alleDatenVersorgt and getMaxHits are derived read-only views the rest
''' of the program can query; the other members are plain storage.
''' </summary>
Public MustInherit Class clsBaseZugang
    MustOverride Property propURL As String

    Private strBenutzer As String = ""
    Private strPassword As String = ""
    Private strVerkehrsnummer As String = ""
    Private strVerkehrsnummerLager As String = ""
    Protected strURL As String = ""
    ''' <summary>
    ''' Despite its prefix, this holds a UseDBArt. With no initializer it starts at the enum's zero
    ''' value.
    ''' </summary>
    Private strDB As UseDBArt
    Private blnCDBenutzen As Boolean = False
    Private blnOnlineBenutzen As Boolean = False
    Private blnIstStandardSuche As Boolean = False
    ''' <summary>
    ''' Kept as a string, not a number; getMaxHits passes it through unparsed.
    ''' </summary>
    Private strMaxHits As String = "100"

    Public Property propBenutzer As String
        Set(ByVal value As String)
            strBenutzer = value
        End Set
        Get
            Return strBenutzer
        End Get
    End Property

    Public Property propPassword As String
        Set(ByVal value As String)
            strPassword = value
        End Set
        Get
            Return strPassword
        End Get
    End Property

    Public Property propVerkehrsnummer As String
        Set(ByVal value As String)
            strVerkehrsnummer = value
        End Set
        Get
            Return strVerkehrsnummer
        End Get
    End Property

    Public Property propVerkehrsnummerLager As String
        Set(ByVal value As String)
            strVerkehrsnummerLager = value
        End Set
        Get
            Return strVerkehrsnummerLager
        End Get
    End Property

    Public Property propCDBenutzen As Boolean
        Set(ByVal value As Boolean)
            blnCDBenutzen = value
        End Set
        Get
            Return blnCDBenutzen
        End Get
    End Property

    Public Property propOnlineBenutzen As Boolean
        Set(ByVal value As Boolean)
            blnOnlineBenutzen = value
        End Set
        Get
            Return blnOnlineBenutzen
        End Get
    End Property


    Public Property propUseDB As UseDBArt
        Set(ByVal value As UseDBArt)
            strDB = value
        End Set
        Get
            Return strDB
        End Get
    End Property

    Public ReadOnly Property alleDatenVersorgt As Boolean
        Get
            Try
                ' True only when user, password and Verkehrsnummer are all non-empty;
                ' propVerkehrsnummerLager is not checked. A Nothing value makes Equals throw, and
                ' the Catch turns that into False.
                If Not propBenutzer.Equals(String.Empty) And Not propPassword.Equals(String.Empty) And Not propVerkehrsnummer.Equals(String.Empty) Then
                    Return True
                Else : Return False
                End If
            Catch ex As Exception
                Return False
            End Try
        End Get
    End Property

    Public Property propIstStandardSuche As Boolean
        Set(ByVal Value As Boolean)
            blnIstStandardSuche = Value
        End Set
        Get
            Return blnIstStandardSuche
        End Get
    End Property

    Public Property propMaxHits As String
        Get
            Return strMaxHits
        End Get
        Set(ByVal value As String)
            strMaxHits = value
        End Set
    End Property
    Public ReadOnly Property getMaxHits As String
        Get
            ' The global DisableMaxHits switch replaces every source's own limit with "1000". For
            ' example, a propMaxHits of "100" is then ignored.
            If ObjectHandler.Grunddaten.Allgemein.DisableMaxHits Then
                Return "1000"
            Else : Return Me.propMaxHits
            End If
        End Get
    End Property
End Class
