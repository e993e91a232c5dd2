' Reads and writes named settings as text in the Vorgaben table, where each row holds a Feldname
' and a Wert. The shared helpers build a throwaway instance so they use the connector's default
' connection, while an instance can carry its own Key, Value and connection for Load and Save.
' Reads return Nothing when no row exists, and the default-value overloads turn that into their
' fallback. Saves read first, then update only a changed value or insert a missing row. Failures
' raise a message box instead of propagating.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.DbConnect

Public Class Vorgabe
  Protected m_Key As String
  Protected m_Value As String
  ''' <summary>
  ''' Left Nothing, every query falls back to SqlConnector.GetSqlCon(); once set, all reads and
  ''' saves of this instance use this connection.
  ''' </summary>
  Protected m_Connection As SqlConnection = Nothing
  'Bei Ja wird sofort bei Setzen des Values die Datenbank aktualisiert
  Protected AutoUpdateDB As Boolean

  Public Sub New()
  End Sub

  Public Sub New(ByVal Connection As SqlConnection)
    m_Connection = Connection
  End Sub

  Public Sub New(ByVal Key As String, ByVal Value As String)
    ' This two-argument form turns auto-update on by default.
    Me.New(Key, Value, True)
  End Sub

  Public Sub New(ByVal Key As String, ByVal Value As String, ByVal AutoUpdateDatenbank As Boolean)
    m_Key = Key
    m_Value = Value
    AutoUpdateDB = AutoUpdateDatenbank
  End Sub

#Region "Shared-Methoden"
  Public Shared Function GetVorgabewert(ByVal Name As String) As String
    Dim Vorgabe As New Vorgabe
    ' The instance has no connection of its own, so the query runs on SqlConnector's default
    ' connection.
    Return Vorgabe.GetVorgabewertFromDb(Name)
  End Function

  Public Shared Function GetVorgabewert(ByVal Name As String, ByVal DefaultValue As String) As String
    Dim Vorgabe As New Vorgabe
    Return Vorgabe.GetVorgabewertFromDb(Name, DefaultValue)
  End Function

  Public Shared Sub SaveVorgabewert(ByVal Name As String, ByVal Value As String)
    Dim Vorgabe As New Vorgabe
    Vorgabe.SaveVorgabewertInDb(Name, Value)
  End Sub

  Public Shared Sub SaveVorgabewert(ByVal Name As String, ByVal Value As String, ByVal DefaultValue As String)
    Dim Vorgabe As New Vorgabe
    Vorgabe.SaveVorgabewertInDb(Name, Value, DefaultValue)
  End Sub
#End Region

#Region " Value-Methoden "
  Protected Function GetVorgabewertFromDb(ByVal Name As String) As String
    Try
      Dim Command As New SqlCommand
      ' If(a, b) takes the instance connection when it is set, otherwise the connector's.
      Command.Connection = If(m_Connection, SqlConnector.GetSqlCon())
      ' Only reads get the 240-second limit; the save path leaves the SqlCommand default of 30
      ' seconds.
      Command.CommandTimeout = 240
      Command.CommandText = "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname=@Feldname"
      Command.Parameters.AddWithValue("@Feldname", Name)
      Dim MyTable As DataTable = SqlConnector.GetData(Command)

      ' Only the first row is used if a Feldname occurs more than once.
      If MyTable.Rows.Count > 0 Then
        Return NZ(MyTable.Rows(0).Item("Wert"))
      Else
        ' Nothing means "no row", and the default-value overload relies on this to tell a missing
        ' setting from a stored one.
        Return Nothing
      End If
    Catch Exc As Exception
      ' After the message box the caller gets Nothing, exactly as for a missing row, so any
      ' default is then used.
      MsgBox("#Vorgabe:GetVorgabewert# Feldname:" & Name & " " & vbCrLf & Exc.Message, MsgBoxStyle.Critical)
      Return Nothing
    End Try
  End Function

  Protected Function GetVorgabewertFromDb(ByVal Name As String, ByVal DefaultValue As String) As String
    Dim Value As String = GetVorgabewertFromDb(Name)
    ' Only Nothing triggers the default; any stored value, even an empty one, is passed back.
    If Value Is Nothing Then
      Return DefaultValue
    Else
      'Return this value
      Return Value
    End If
  End Function

  Protected Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As String)
    Try
      Dim Command As New SqlCommand
      Command.Connection = If(m_Connection, SqlConnector.GetSqlCon())
      Command.CommandText = "SELECT Feldname, Wert FROM Vorgaben WHERE Feldname=@Feldname"
      Command.Parameters.AddWithValue("@Feldname", Name)
      ' @Wert is added before the SELECT because the same command object is reused for the UPDATE
      ' or INSERT below.
      Command.Parameters.AddWithValue("@Wert", NZ(Value, ""))
      Dim MyTable As DataTable = SqlConnector.GetData(Command)

      If MyTable.Rows.Count > 0 Then
        'Ist ein Eintrag vorhanden, wird er geändert
        If NZ(MyTable.Rows(0).Item("Wert")) <> Value Then
          Command.CommandText = "UPDATE Vorgaben SET Wert=@Wert WHERE Feldname=@Feldname"
          Command.ExecuteNonQuery()
        End If
      Else
        'Gibt es den Eintrag noch nicht, wird er angelegt
        Command.CommandText = "INSERT INTO Vorgaben (Feldname, Wert) VALUES(@Feldname, @Wert)"
        Command.ExecuteNonQuery()
      End If
    Catch Exc As Exception
      ' The exception goes no further, so callers cannot tell a failed save from a successful one.
      MsgBox("#Vorgabe:SetVorgabewert# " & vbCrLf & Exc.Message, MsgBoxStyle.Critical)
    End Try
  End Sub

  ''' <summary>
  ''' Speichert den Wert in der Datenbank. Ist der Wert empty oder ""
  ''' wird der Defaultwert gespeichert.
  ''' </summary>
  Protected Sub SaveVorgabewertInDb(ByVal Name As String, ByVal Value As String, ByVal DefaultValue As String)
    If IsStringLeer(Value) Then
      SaveVorgabewertInDb(Name, DefaultValue)
    Else
      SaveVorgabewertInDb(Name, Value)
    End If
  End Sub

  ''' <summary>
  ''' Speichert den eigenen Vorgabewert
  ''' </summary>
  Public Overridable Sub [Save]()
    'Speichern
    SaveVorgabewertInDb(m_Key, m_Value)
  End Sub

  ''' <summary>
  ''' Ladet den eigene Vorgabewert in m_Value
  ''' </summary>
  Public Overridable Sub Load()
    'Laden
    m_Value = GetVorgabewertFromDb(m_Key)
  End Sub

#End Region

#Region " Properties "
  Public Property Key() As String
    Get
      Return m_Key
    End Get
    Set(ByVal Value As String)
      m_Key = Value
    End Set
  End Property

  ''' <summary>
  ''' Setting Value only changes the field; Save must be called to persist it.
  ''' </summary>
  Public Property Value() As String
    Get
      Return m_Value
    End Get
    Set(ByVal Value As String)
      m_Value = Value
    End Set
  End Property

  ''' <summary>
  ''' Changing this redirects all later reads and saves of this instance.
  ''' </summary>
  Public Property Connection() As SqlConnection
    Get
      Return m_Connection
    End Get
    Set(ByVal value As SqlConnection)
      m_Connection = value
    End Set
  End Property
#End Region

End Class
