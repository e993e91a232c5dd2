''' <summary>
''' Wraps a setting as a Boolean on top of the text storage in Vorgabe. Values are written as
''' CStr(CInt(b)), which stores "-1" for True and "0" for False; reading applies CBool, so "-1",
''' "0", "True" and "False" all convert. An InvalidCastException from CBool yields False, or the
''' given default. The Wert setter saves at once when AutoUpdateDB is on, which the name-based
''' constructors switch on. The constructor with a default routes its value through that setter.
''' Load without an argument falls back to False.
''' </summary>
Public Class VorgabeBool
  Inherits Vorgabe

  Private m_BlnWert As Boolean

#Region " New-Varianten "
  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal Name As String)
    m_Key = Name
    m_BlnWert = GetVorgabewertFromDb(m_Key)
    AutoUpdateDB = True
  End Sub

  Public Sub New(ByVal Name As String, ByVal Wert As Boolean)
    m_Key = Name
    m_BlnWert = Wert
    AutoUpdateDB = True
  End Sub

  Public Sub New(ByVal Name As String, ByVal DefaultWert As Boolean, ByVal AutoUpdateDB As Boolean)
    m_Key = Name
    Wert = GetVorgabewertFromDb(m_Key, DefaultWert)
    Me.AutoUpdateDB = AutoUpdateDB
  End Sub

  Public Sub New(ByVal Connection As SqlClient.SqlConnection)
    MyBase.New(Connection)
  End Sub
#End Region

#Region " Shared-Methods GetVorgabewert/SaveVorgabewert "

  Public Shared Shadows Function GetVorgabewert(ByVal Name As String) As Boolean
    Try
      Return CBool(Vorgabe.GetVorgabewert(Name))
    Catch ICExc As InvalidCastException
      Return False
    End Try
  End Function

  Public Shared Shadows Function GetVorgabewert(ByVal Name As String, ByVal DefaultValue As Boolean) As Boolean
    Try
      Return CBool(Vorgabe.GetVorgabewert(Name, CStr(DefaultValue)))
    Catch ICExc As InvalidCastException
      Return DefaultValue
    End Try
  End Function

  Public Shared Shadows Sub SaveVorgabewert(ByVal Name As String, ByVal Value As Boolean)
    Vorgabe.SaveVorgabewert(Name, CStr(CInt(Value)))
  End Sub

  Public Shared Shadows Sub SaveVorgabewert(ByVal Name As String, ByVal Value As Boolean, ByVal DefaultValue As Boolean)
    Vorgabe.SaveVorgabewert(Name, CStr(CInt(Value)), CStr(CInt(DefaultValue)))
  End Sub

#End Region

#Region " GetVorgabewert/SaveVorgabewert "

  Public Overloads Function GetVorgabewertFromDb(ByVal Name As String) As Boolean
    Try
      Return CBool(MyBase.GetVorgabewertFromDb(Name))
    Catch ICExc As InvalidCastException
      Return False
    End Try
  End Function

  Public Overloads Function GetVorgabewertFromDb(ByVal Name As String, ByVal DefaultValue As Boolean) As Boolean
    Try
      Return CBool(GetVorgabewertFromDb(Name, CStr(DefaultValue)))
    Catch ICExc As InvalidCastException
      Return DefaultValue
    End Try
  End Function

  Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As Boolean)
    SaveVorgabewertInDb(Name, CStr(CInt(Value)))
  End Sub

  Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As Boolean, ByVal DefaultValue As Boolean)
    SaveVorgabewertInDb(Name, CStr(CInt(Value)), CStr(CInt(DefaultValue)))
  End Sub

#End Region

#Region " Value-Methods Load/Save "

  Public Overrides Sub Load()
    Load(False)
  End Sub

  Public Overloads Sub Load(ByVal Defaultwert As Boolean)
    m_BlnWert = GetVorgabewertFromDb(m_Key, Defaultwert)
  End Sub

  Public Overrides Sub [Save]()
    SaveVorgabewertInDb(m_Key, m_BlnWert)
  End Sub

#End Region

#Region "Properties"
  Public Property Wert() As Boolean
    Get
      Return m_BlnWert
    End Get
    Set(ByVal Value As Boolean)
      m_BlnWert = Value
      If AutoUpdateDB Then
        SaveVorgabewertInDb(m_Key, Value)
      End If
    End Set
  End Property
#End Region

End Class
