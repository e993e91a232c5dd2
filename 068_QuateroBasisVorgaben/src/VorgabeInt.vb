Imports Quatero.Basis.Datentypen

''' <summary>
''' Klasse zur Speicherung von Integer-Vorgaben.
''' </summary>
Public Class VorgabeInt
  Inherits Vorgabe

  Private m_IntWert As Integer

#Region "Konstruktoren"

  Sub New()
  End Sub

  ''' <summary>
  ''' Lädt den Vorgabe-Wert aus der Datenbank.
  ''' </summary>
  Sub New(ByVal Name As String)
    m_Key = Name
    ' The field is assigned directly, so the loaded value is not written back. Non-numeric stored
    ' text gives -1 here.
    m_IntWert = GetVorgabewertFromDb(m_Key)
    AutoUpdateDB = True ' automatisch in der Datenbank ablegen.
  End Sub

  ''' <summary>
  ''' m_Key must be set first, because the Wert setter saves under m_Key. AutoUpdateDB is only
  ''' switched on afterwards, so this first assignment is written to the database only if
  ''' AutoUpdateDB was already true.
  ''' </summary>
  Sub New(ByVal Name As String, ByVal Wert As Integer)
    m_Key = Name
    Me.Wert = Wert
    AutoUpdateDB = True ' automatisch in der Datenbank ablegen.
  End Sub

  Sub New(ByVal Name As String, ByVal DefaultWert As Integer, ByVal AutoUpdateDB As Boolean)
    m_Key = Name
    ' The loaded value goes through the setter while AutoUpdateDB still has its earlier value, so
    ' it is written back only if that value was already true.
    Me.Wert = GetVorgabewertFromDb(m_Key, DefaultWert)
    Me.AutoUpdateDB = AutoUpdateDB
  End Sub

  Sub New(ByVal Connection As SqlClient.SqlConnection)
    MyBase.New(Connection)
  End Sub

#End Region

#Region "Shared methods"

  ''' <summary>
  ''' Liefert den Wert zu einer Eigenschaft (Vorgabe) aus der Registry.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  Public Shared Function GetVorgabewert(ByVal Name As String) As Integer
    Try
      ' CInt rounds decimal text (2.5 gives 2, 3.5 gives 4). Non-numeric text gives -1, which
      ' cannot be told apart from a stored -1. Text beyond the Integer range raises
      ' OverflowException, which is not caught.
      Return CInt(Vorgabe.GetVorgabewert(Name))
    Catch ex As System.InvalidCastException
      Return -1
    End Try
  End Function

  ''' <summary>
  ''' Liefert den Wert zu einer Eigenschaft (Vorgabe) aus der Registry.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="DefaultValue">Rückgabe, falls in in der REgistry noch kein Wert gespeichert ist.</param>
  Public Shared Function GetVorgabewert(ByVal Name As String, _
                                        ByVal DefaultValue As Integer) As Integer
    Try
      ' The default is passed on as text so that it comes back when nothing is stored. The catch
      ' covers a stored value that is not a number.
      Return CInt(Vorgabe.GetVorgabewert(Name, CStr(DefaultValue)))
    Catch ex As System.InvalidCastException
      Return DefaultValue
    End Try
  End Function

  ''' <summary>
  ''' Speichert einen Vorgabe-Wert in der Registry.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="Value">Wert der Eigenschaft, der gespeichert werden soll.</param>
  Public Shared Sub SaveVorgabewert(ByVal Name As String, _
                                    ByVal Value As Integer)
    Vorgabe.SaveVorgabewert(Name, CStr(Value))
  End Sub

  ''' <summary>
  ''' Speichert einen Vorgabe-Wert aus der Registry, sofern ein Wert übergeben wurde.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="Value">Wert der Eigenschaft, der gespeichert werden soll.</param>
  ''' <param name="DefaultValue">Rückgabe, falls in in der Registry noch kein Wert gespeichert ist.</param>
  Public Shared Sub SaveVorgabewert(ByVal Name As String, _
                                    ByVal Value As Integer, _
                                    ByVal DefaultValue As Integer)
    Vorgabe.SaveVorgabewert(Name, CStr(Value), CStr(DefaultValue))
  End Sub

#End Region

#Region "Methoden"

  ''' <summary>
  ''' Liefert den Wert zu einer Eigenschaft (Vorgabe) aus der Datenbank.
  ''' </summary>
  Public Overloads Function GetVorgabewertFromDb(ByVal Name As String) As Integer
    Try
      Return CInt(MyBase.GetVorgabewertFromDb(Name))
    Catch ex As System.InvalidCastException
      Return -1
    End Try
  End Function

  ''' <summary>
  ''' Liefert den Wert zu einer Eigenschaft (Vorgabe) aus der Datenbank.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="DefaultValue">Rückgabe, falls noch kein Wert gespeichert ist.</param>
  Public Overloads Function GetVorgabewertFromDb(ByVal Name As String, _
                                                 ByVal DefaultValue As Integer) As Integer
    Try
      ' CStr makes this call the String overload of the base class rather than this method again.
      Return CInt(Me.GetVorgabewertFromDb(Name, CStr(DefaultValue)))
    Catch ex As System.InvalidCastException
      Return DefaultValue
    End Try
  End Function

  ''' <summary>
  ''' Speichert einen Vorgabe-Wert in der Datenbank.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="Value">Wert der Eigenschaft, der gespeichert werden soll.</param>
  Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, _
                                           ByVal Value As Integer)
    SaveVorgabewertInDb(Name, CStr(Value))
  End Sub

  ''' <summary>
  ''' Speichert einen Vorgabe-Wert in der Datenbank, sofern ein Wert übergeben wurde.
  ''' </summary>
  ''' <param name="Name">Name der Eigenschaft des aufrufenden Programms.</param>
  ''' <param name="Value">Wert der Eigenschaft, der gespeichert werden soll.</param>
  ''' <param name="DefaultValue">Rückgabe, falls noch kein Wert gespeichert ist.</param>
  Public Overloads Sub SaveVorgabewertInDb(ByVal Name As String, _
                                           ByVal Value As Integer, _
                                           ByVal DefaultValue As Integer)
    SaveVorgabewertInDb(Name, CStr(Value), CStr(DefaultValue))
  End Sub

#End Region

#Region "Property procedures"

  ''' <summary>
  ''' Lädt den Vorgabe-Wert aus der Datenbank.
  ''' </summary>
  ''' <remarks>Soll eine andere Methode als in der Datenbank verwendet werden,
  ''' muss diese Methode überschrieben werden.
  ''' Es soll in der Datenbank nur genau ein Datansatz pro Name vorhanden sein.</remarks>
  Public Overrides Sub Load()
    ' Unlike the one-argument constructor, which yields -1, this falls back to 0.
    m_IntWert = GetVorgabewertFromDb(m_Key, 0)
  End Sub

  ''' <summary>
  ''' Lädt den Vorgabe-Wert aus der Datenbank.
  ''' </summary>
  ''' <remarks>Soll eine andere Methode als in der Datenbank verwendet werden,
  ''' muss diese Methode überschrieben werden.
  ''' Es soll in der Datenbank nur genau ein Datansatz pro Name vorhanden sein.</remarks>
  Public Overloads Sub Load(ByVal Defaultwert As Integer)
    m_IntWert = GetVorgabewertFromDb(m_Key, Defaultwert)
  End Sub

  ''' <summary>
  ''' Speichert eine Vorgabe mit einem Datentyp von Integer als String
  ''' in der Datenbank.
  ''' </summary>
  Public Overrides Sub Save()
    SaveVorgabewertInDb(m_Key, m_IntWert)
  End Sub

  ''' <summary>
  ''' Liefert den Wert des Integerfeldes.
  ''' </summary>
  Public Property Wert() As Integer
    Get
      Return m_IntWert
    End Get
    Set(ByVal Neuer_Wert As Integer)
      m_IntWert = Neuer_Wert
      ' The field is updated even if the database write fails.
      If (AutoUpdateDB = True) Then SaveVorgabewertInDb(m_Key, Neuer_Wert)
    End Set
  End Property

#End Region

End Class
