' Reads settings from the Vorgaben table, one Wert per Feldname, over the context connection
' available to code running inside SQL Server. The constructor opens that connection and keeps it
' in m_con, every property queries it through LeseFeld, and Close should be called when done. Each
' property access runs a new query, because nothing is cached.
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Microsoft.SqlServer.Server
Imports System.Net

Public Class VorgabenClass

Private m_con As SqlConnection

''' <summary>
''' Returns Nothing when no Proxy value is set. Credentials are attached only when ProxyUser has a
''' value, and the password only when ProxyPassword does.
''' </summary>
Public ReadOnly Property WebProxy() As WebProxy
    Get
        Dim sProxy As String = Proxy
        If String.IsNullOrEmpty(sProxy) Then
            Return Nothing
        End If
        Dim pr As New System.Net.WebProxy(sProxy)

        Dim pu As String = ProxyUser
        If Not String.IsNullOrEmpty(ProxyUser) Then
            Dim nc As New System.Net.NetworkCredential
            nc.UserName = ProxyUser
            Dim pp As String = ProxyPassword
            If Not String.IsNullOrEmpty(ProxyPassword) Then
                nc.Password = ProxyPassword
            End If
            pr.Credentials = nc
        End If


        Return pr

    End Get
End Property

Private ReadOnly Property Proxy() As String
    Get
        Return LeseFeld("Proxy")
    End Get
End Property

Private ReadOnly Property ProxyUser() As String
    Get
        Return LeseFeld("ProxyUser")
    End Get
End Property

Private ReadOnly Property ProxyPassword() As String
    Get
        Return LeseFeld("ProxyPassword")
    End Get
End Property

Public ReadOnly Property SMSVersion2Aktiv() As Boolean
    Get
        Dim s As String
        s = LeseFeld("SMSVersion2Aktiv")
        ' A missing row gives Nothing and therefore False. Otherwise CBool accepts "True"/"False"
        ' or numeric text and throws on anything else.
        If s Is Nothing OrElse String.IsNullOrEmpty(s) Then
            Return False
        Else
            Return CBool(s)
        End If
    End Get
End Property

Public Sub New()

    MyBase.New()
    m_con = New SqlConnection
    m_con.ConnectionString = "context connection=true"
    m_con.Open()

End Sub

Public Sub Close()
    m_con.Close()
End Sub

''' <summary>
''' Returns Nothing if no row matches, and reads only the first matching row.
''' </summary>
Private Function LeseFeld(ByVal FeldName As String) As String

    Dim cmd As SqlCommand
    Dim dr As SqlDataReader

    Dim s As String = Nothing
    Dim SQL As String = "SELECT Wert FROM Vorgaben WHERE Feldname=@Feldname"

    cmd = New SqlCommand
    cmd.Connection = m_con
    cmd.CommandText = SQL
    cmd.Parameters.AddWithValue("@Feldname", FeldName)
    dr = cmd.ExecuteReader()

    If dr.Read Then s = dr.GetString(0)

    dr.Close()

    Return s

End Function

End Class
