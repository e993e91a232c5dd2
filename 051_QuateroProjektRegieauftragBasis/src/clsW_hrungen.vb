' Converts amounts between currencies using per-currency EUR factors read once from the Währungen
' table, optionally rounding the result. DatenLaden fills three lookups keyed by "K" plus the
' currency ID or code. It also creates the clsRundung instance that the rounding overloads use, so
' a constructor must have run before any conversion. A non-zero factor set through
' SetUmrechnungsfaktor overrides the table and applies to every conversion until it is set back to
' 0.
Imports Quatero.Basis.Datentypen

Public Class clsWährungen

    Public Class clsWaehrung
        Public Property ID As Byte
        Public Property FaktorEUR As Double
        Public Property WKZ As String
    End Class

#Region "Members"

    Private objCol As Collection
    Private objColID As Collection
    Private objColWKZ As Collection
    Private objRundung As clsRundung

    Private dblWKZFaktor As Double = 0 'Eingabewährung als Faktor
    Private bytHauswährung As Byte = 1
    Private bytDruckwährung As Byte = 1

#End Region

#Region "Methods"

    Public Function GetUmrechnungsfaktor() As Double
        Return dblWKZFaktor
    End Function

    Public Sub SetUmrechnungsfaktor(dblW As Double)
        dblWKZFaktor = dblW
    End Sub

    ' Auftrag wird gesetzt, deshalb dieser Auftrag entscheidend für die Runden. 
    ' Damit kann für die Ausgabe gerundet werden. Die Eigenschaft bleibt beim Auftrag bis Auftragswechsel
    Public Sub SetAuftragRundung(AuftragNr As String)
        objRundung.SetAuftragRundung(AuftragNr)
    End Sub

    Public Sub SetRegieauftragRundung(AuftragNr As String)
        objRundung.SetRegieauftragRundung(AuftragNr)
    End Sub

    Public Function GetWKZString(Währung As Byte) As String
        ' Unlike the factor lookups, an unknown ID is not caught here, so the Collection indexer
        ' throws.
        Return objColWKZ("K" & Währung)
    End Function

    Public Function Umrechnen(Wert As Double, VonWährung As Byte, NachWährung As Byte) As Double
        'Umrechnen vorne an Ausgabe
        If dblWKZFaktor = 0 Then
            ' Example: Wert 100, with FaktorEUR 1 for VonWährung and 2 for NachWährung, gives 100
            ' * 2 / 1 = 200. With a fixed factor, both currencies are ignored.
            Return Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Return Wert * dblWKZFaktor
        End If
    End Function

    Public Function Umrechnen(Wert As Double, VonWährung As Byte, NachWährung As Byte, RundenAuf As Integer, Optional RundungsTabelleVerwenden As Boolean = False) As Double
        'Umrechnen vorne an Ausgabe

        If RundungsTabelleVerwenden Then
            If dblWKZFaktor = 0 Then
                Return objRundung.Runde(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung))
            Else
                Return objRundung.Runde(Wert * dblWKZFaktor)
            End If
        Else
            If dblWKZFaktor = 0 Then
                Return UtilDouble.SetNachkomma(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung), RundenAuf)
            Else
                Return UtilDouble.SetNachkomma(Wert * dblWKZFaktor, RundenAuf)
            End If
        End If
    End Function

    ''' <summary>
    ''' This is the same conversion, but the currencies are looked up by code in objCol instead of
    ''' by ID.
    ''' </summary>
    Public Function Umrechnen(Wert As Double, VonWährung As String, NachWährung As String) As Double
        'Umrechnen vorne an Ausgabe
        If dblWKZFaktor = 0 Then
            Return Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Return Wert * dblWKZFaktor
        End If
    End Function

    Public Function Umrechnen(Wert As Double, VonWährung As String, NachWährung As String, RundenAuf As Integer, Optional RundungsTabelleVerwenden As Boolean = False) As Double
        'Umrechnen vorne an Ausgabe

        If RundungsTabelleVerwenden Then
            If dblWKZFaktor = 0 Then
                Return objRundung.Runde(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung))
            Else
                Return objRundung.Runde(Wert * dblWKZFaktor)
            End If
        Else
            If dblWKZFaktor = 0 Then
                Return UtilDouble.SetNachkomma(Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung), RundenAuf)
            Else
                Return UtilDouble.SetNachkomma(Wert * dblWKZFaktor, RundenAuf)
            End If
        End If
    End Function

    Private Function FaktorWKZtoEUR(WKZID As Byte) As Double
        ' A currency missing from the table falls back to factor 1, so conversions with unknown
        ' currencies do not fail. The stored text is converted back to Double on return.
        Try
            Return objColID("K" & WKZID)
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Private Function FaktorWKZtoEUR(WKZ As String) As Double
        Try
            Return objCol("K" & WKZ)
        Catch ex As Exception
            Return 1
        End Try
    End Function

#End Region

#Region "Constructors"

    Public Sub New(myConnSt As SqlClient.SqlConnectionStringBuilder)
        ' Builds a new SqlConnection from the builder's string and loads the data through it.
        Me.New(myConnSt.ConnectionString)
    End Sub

    Public Sub New(MyConn As SqlClient.SqlConnection)
        DatenLaden(MyConn)
    End Sub

    Private Sub New(myConnSt As String)
        Dim MyConn As New SqlClient.SqlConnection

        MyConn.ConnectionString = myConnSt
        DatenLaden(MyConn)
    End Sub

    Private Sub DatenLaden(MyConn As SqlClient.SqlConnection)
        Dim strSQL As String
        Dim cmd As New SqlClient.SqlCommand
        Dim da As New SqlClient.SqlDataAdapter
        Dim objDS As New DataSet
        Dim tmpRow As DataRow

        objColID = New Collection
        objCol = New Collection
        objColWKZ = New Collection

        Dim objConn As New SqlClient.SqlConnection
        objConn = MyConn

        strSQL = "SELECT * FROM Währungen"
        cmd.CommandText = strSQL
        cmd.Connection = objConn
        da.SelectCommand = cmd
        ' Fill opens and closes the connection itself when it is closed, so the caller need not
        ' open it.
        da.Fill(objDS)
        For Each tmpRow In objDS.Tables(0).Rows
            ' Each WKZID and each WKZ must be unique, because Collection.Add throws on a key that
            ' already exists. The factor is stored in its text form.
            objColID.Add(tmpRow("FaktorEUR").ToString, "K" & tmpRow("WKZID").ToString)
            objCol.Add(tmpRow("FaktorEUR").ToString, "K" & tmpRow("WKZ").ToString)
            objColWKZ.Add(tmpRow("WKZ").ToString, "K" & tmpRow("WKZID").ToString)
        Next
        ' The rounding helper uses the same connection.
        objRundung = New clsRundung(MyConn)
    End Sub

#End Region

End Class
