Imports System.Data.SqlClient
''' <summary>
''' Basis der Assemblies Auftrag, Lieferschein, Rechnung
''' </summary>
Public Class clsBaseSQLAssembly
    Friend objCon As SqlConnection
    Friend objSQL As SqlDataAdapter
    ''' <summary>
    ''' Die Ado.net Haupt Verbindung
    ''' </summary>
    Property Connection() As SqlConnection
        Get
            Return Me.objCon
        End Get
        Set(ByVal Value As SqlConnection)
            Me.objCon = Value
        End Set
    End Property
    ''' <summary>
    ''' The connection is only stored; this class neither opens nor closes it.
    ''' </summary>
    Public Sub New(ByVal MyConn As SqlConnection)
        objCon = MyConn
    End Sub
    ''' <summary>
    ''' Connection stays Nothing until it is assigned.
    ''' </summary>
    Public Sub New()

    End Sub
End Class
