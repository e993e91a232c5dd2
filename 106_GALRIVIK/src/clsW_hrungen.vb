' Converts amounts between currency codes using per-code factors loaded from the Umrechnungskurse
' table, optionally rounding through a clsRundung built on the same connection. All constructors
' lead to DatenLaden, which fills the factor cache, keyed "K" plus the code, and creates the
' rounding object. A factor set through SetUmrechnungsfaktor overrides the table for every pair
' until it is set back to 0.
Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Public Class clsWährungen
    Private objCol As Collection, objColID As Collection, objColWKZ As Collection
    Private objRundung As clsRundung
    Private dblWKZFaktor As Double = 0

    Public Sub SetUmrechnungsfaktor(ByVal dblW As Double)
        dblWKZFaktor = dblW
    End Sub
    Public Sub SetAuftragRundung(ByVal AuftragNr As String)
        objRundung.SetAuftragRundung(AuftragNr)
    End Sub
    Public Function Umrechnen(ByVal Wert As Double, ByVal VonWährung As Byte, ByVal NachWährung As Byte) As Double
        If dblWKZFaktor = 0 Then
            ' Multiplies by the target factor and divides by the source factor: with a source
            ' factor of 2 and a target factor of 1, 100 becomes 50. The Byte codes become text for
            ' the lookup, so 3 searches key K3.
            Umrechnen = Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Umrechnen = Wert * dblWKZFaktor
        End If
    End Function
    Public Function Umrechnen(ByVal Wert As Double, ByVal VonWährung As String, ByVal NachWährung As String) As Double
        If dblWKZFaktor = 0 Then
            Umrechnen = Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Umrechnen = Wert * dblWKZFaktor
        End If
    End Function
    Public Function Umrechnen(ByVal Wert As Double, ByVal VonWährung As String, ByVal NachWährung As String, ByVal RundenAuf As Integer, Optional ByVal RundungsTabelleVerwenden As Boolean = False) As Double
        Dim dblVal As Double, objDbl As New clsDouble
        ' With the table, RundenAuf is ignored and clsRundung sets the precision; otherwise
        ' SetNachkomma limits the result to RundenAuf decimals.
        If RundungsTabelleVerwenden Then
            If dblWKZFaktor = 0 Then
                dblVal = objRundung.Runde(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung))
            Else
                dblVal = objRundung.Runde(Wert * dblWKZFaktor)
            End If
        Else
            If dblWKZFaktor = 0 Then
                dblVal = objDbl.SetNachkomma(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung), RundenAuf)
            Else
                dblVal = objDbl.SetNachkomma(Wert * dblWKZFaktor, RundenAuf)
            End If
        End If
        Umrechnen = dblVal
    End Function
    Public Sub New(ByVal myConnSt As SqlConnectionStringBuilder)
        Me.New(myConnSt.ConnectionString)
    End Sub

    Public Sub New()
        Me.New("context connection=true")
    End Sub

    Public Sub New(ByVal MyConn As SqlConnection)
        Call DatenLaden(MyConn)
    End Sub
#Disable Warning BC42105 ' Funktion erzeugt nicht auf allen Pfaden einen Wert
    ''' <summary>
    ''' A code missing from the collection makes Item throw, which is caught and yields factor 1.
    ''' </summary>
    Private Function FaktorWKZtoEUR(ByVal WKZ As String) As Double
        Try
            FaktorWKZtoEUR = objCol.Item("K" & WKZ)
        Catch ex As Exception
            FaktorWKZtoEUR = 1
        End Try
    End Function
#Enable Warning BC42105 ' Funktion erzeugt nicht auf allen Pfaden einen Wert
    Private Sub New(ByVal myConnSt As String)
        Dim myConn As New SqlConnection

        myConn.ConnectionString = myConnSt

        Call DatenLaden(myConn)

    End Sub

    Private Sub DatenLaden(ByVal MyConn As SqlConnection)
        Dim myCmd As New SqlCommand
        Dim objConn As New SqlConnection
        Dim objSQL As New SqlDataAdapter, objDS As New DataSet
        Dim objRow As DataRow

        objColID = New Collection
        objCol = New Collection
        objColWKZ = New Collection

        objConn = MyConn

        myCmd.CommandText = "SELECT * FROM Umrechnungskurse"
        myCmd.Connection = objConn
        objSQL.SelectCommand = myCmd
        objSQL.Fill(objDS)
        For Each objRow In objDS.Tables(0).Rows
            ' Collection.Add raises an error on a duplicate key, so two rows with the same WKZ
            ' abort loading; factors are stored as text and converted back to Double on lookup.
            objCol.Add(objRow.Item("FaktorNachEUR").ToString, "K" & objRow.Item("WKZ").ToString)
        Next

        'Cache Rundungstabelle
        objRundung = New clsRundung(MyConn)
    End Sub
End Class
