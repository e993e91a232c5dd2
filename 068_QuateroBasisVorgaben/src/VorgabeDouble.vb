' Wraps one named setting as a Double on top of the string-based Vorgabe base class. Every read
' converts the stored text with CDbl and falls back to -1 or to a caller default when that
' conversion throws InvalidCastException. Every write turns the Double into text with CStr. The
' value is cached in m_DblWert: the Wert setter writes it straight to the database whenever
' AutoUpdateDB is on, while Load and Save move it explicitly under the key in m_Key.
Imports Quatero.Basis.Registry

''' <summary>
''' Vorgabewert mit den primitiven Datentypen nicht als Parameter der Methoden,
''' weil dann der Read only Ussue entsteht... :-)
''' Deshalb Wert als Property mit Backingfield
''' </summary>
''' <remarks></remarks>
Public Class VorgabeDouble
    Inherits Vorgabe

    ''' <summary>
    ''' Cached value for the key in m_Key; only the constructors, Load and the Wert setter change
    ''' it.
    ''' </summary>
    Private m_DblWert As Double

    Public Sub New()
    End Sub
    ''' <summary>
    ''' automatisch mit der Datenbank verbinden und aus Vorgabetabelle laden
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Name As String)
        m_Key = Name
        ' The read goes into the field directly, not through Wert, so loading never writes back.
        ' AutoUpdateDB is switched on only afterwards, so later assignments are persisted.
        m_DblWert = GetVorgabewertFromDb(m_Key)
        AutoUpdateDB = True
    End Sub
    ''' <summary>
    ''' automatisch mit der Datenbank verbinden und optional in die Vorgabetabelle schreiben
    ''' </summary>
    ''' <param name="Name"></param>
    ''' <param name="Wert"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Name As String, ByVal Wert As Double)
        m_Key = Name
        ' Assigned through the Wert setter, which saves only if AutoUpdateDB is already on at this
        ' point; turning it on afterwards makes every later assignment save.
        Me.Wert = Wert
        AutoUpdateDB = True
    End Sub
    Public Sub New(ByVal Name As String, ByVal DefaultWert As Double, ByVal AutoUpdateDB As Boolean)
        m_Key = Name
        ' Goes through the Wert setter, so if AutoUpdateDB is already on, the loaded or default
        ' value is written straight back under the same key.
        Wert = GetVorgabewertFromDb(m_Key, DefaultWert)
        Me.AutoUpdateDB = AutoUpdateDB
    End Sub
    ''' <summary>
    ''' benutzt die existierende Datenbankverbindung und Transaktion (rudimentär)
    ''' </summary>
    ''' <param name="Connection"></param>
    ''' <remarks></remarks>
    Public Sub New(ByVal Connection As SqlClient.SqlConnection)
        MyBase.New(Connection)
    End Sub

#Region " global "

    Public Overloads Shared Function GetVorgabewert(ByVal Name As String) As Double
        Try
            Return CDbl(Vorgabe.GetVorgabewert(Name))
        Catch ex As InvalidCastException
            ' Stored text that CDbl cannot read, such as letters, ends up as -1, which cannot be
            ' told apart from a genuinely stored -1.
            Return -1
        End Try
    End Function

    Public Overloads Shared Function GetVorgabewert(ByVal Name As String, ByVal DefaultValue As Double) As Double
        Try
            ' The default is handed to the base as text; if the text that comes back still does
            ' not convert, the Double default itself is returned.
            Return CDbl(Vorgabe.GetVorgabewert(Name, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Overloads Shared Sub SaveVorgabewert(ByVal Name As String, ByVal Value As Double)
        Vorgabe.SaveVorgabewert(Name, CStr(Value))
    End Sub

    Public Overloads Shared Sub SaveVorgabewert(ByVal Name As String, ByVal Value As Double, ByVal DefaultValue As Double)
        Vorgabe.SaveVorgabewert(Name, CStr(Value), CStr(DefaultValue))
    End Sub

#End Region

#Region " Datenbank "

    Public Overloads Function GetVorgabewertFromDb(ByVal Name As String) As Double
        Try
            Return CDbl(MyBase.GetVorgabewertFromDb(Name))
        Catch ex As InvalidCastException
            Return -1
        End Try
    End Function

    Public Overloads Function GetVorgabewertFromDb(ByVal Name As String, ByVal DefaultValue As Double) As Double
        Try
            ' Resolves to the base overload that takes the default as text. A default of 2.5
            ' becomes "2.5" through CStr, which follows the current culture, and CDbl reads the
            ' result back with that same culture.
            Return CDbl(GetVorgabewertFromDb(Name, CStr(DefaultValue)))
        Catch ex As InvalidCastException
            Return DefaultValue
        End Try
    End Function

    Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As Double)
        SaveVorgabewertInDb(Name, CStr(Value))
    End Sub

    Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As Double, ByVal DefaultValue As Double)
        SaveVorgabewertInDb(Name, CStr(Value), CStr(DefaultValue))
    End Sub

#End Region

#Region " Wert "

    Public Overrides Sub Load()
        ' Unlike the one-argument reader, which yields -1, a value that cannot be converted loads
        ' as 0.0 here.
        m_DblWert = GetVorgabewertFromDb(m_Key, 0.0)
    End Sub

    Public Overloads Sub Load(ByVal Defaultwert As Double)
        m_DblWert = GetVorgabewertFromDb(m_Key, Defaultwert)
    End Sub

    Public Overrides Sub Save()
        SaveVorgabewertInDb(m_Key, m_DblWert)
    End Sub

    Public Property Wert() As Double
        Get
            Return m_DblWert
        End Get
        Set(ByVal Value As Double)
            m_DblWert = Value
            ' The field is updated before the write, so it already holds the new value even if
            ' saving throws.
            If AutoUpdateDB Then SaveVorgabewertInDb(m_Key, Value)
        End Set
    End Property

#End Region

End Class
