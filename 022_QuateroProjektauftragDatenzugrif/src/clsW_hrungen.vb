' Loads the Währungen table once into three keyed collections: factor by ID, factor by code, and
' code by ID, each key prefixed with "K". Umrechnen multiplies a value by the target factor and
' divides by the source factor, unless SetUmrechnungsfaktor has stored a nonzero factor, which
' then replaces both currencies. The rounding overloads round either through the clsRundung table,
' which SetAuftragRundung switches to an order's settings, or to RundenAuf decimals.
Imports Quatero.Basis.Datentypen

Public Class clsWährungen
    Dim objCol As Collection
    Dim objColID As Collection
    Dim objColWKZ As Collection
    Dim objRundung As clsRundung
    ''' <summary>
    ''' Zero means no override; any other value makes every Umrechnen overload ignore both currency
    ''' arguments.
    ''' </summary>
    Dim dblWKZFaktor As Double = 0

    Function GetUmrechnungsfaktor() As Double
        Return dblWKZFaktor
    End Function
    Sub SetUmrechnungsfaktor(dblW As Double)
        dblWKZFaktor = dblW
    End Sub

    Sub SetAuftragRundung(AuftragNr As String)
        objRundung.SetAuftragRundung(AuftragNr)
    End Sub
    Function GetWKZString(Währung As Byte) As String
        ' Unlike the factor lookups, an unknown ID is not caught here, so Collection.Item raises
        ' an error.
        Return CStr(objColWKZ.Item("K" & Währung))
    End Function

    Function Umrechnen(Wert As Double, VonWährung As Byte, NachWährung As Byte) As Double
        If dblWKZFaktor = 0 Then
            ' For example, with a source factor of 1 and a target factor of 2, a value of 10
            ' becomes 10 * 2 / 1 = 20.
            Return Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Return Wert * dblWKZFaktor
        End If
    End Function
    Function Umrechnen(Wert As Double, VonWährung As Byte, NachWährung As Byte, RundenAuf As Integer, Optional RundungsTabelleVerwenden As Boolean = False) As Double
        ' When the table is used, RundenAuf has no effect.
        If RundungsTabelleVerwenden = True Then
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

    Function Umrechnen(Wert As Double, VonWährung As String, NachWährung As String) As Double
        If dblWKZFaktor = 0 Then
            Return Wert * FaktorWKZtoEUR(NachWährung) / FaktorWKZtoEUR(VonWährung)
        Else
            Return Wert * dblWKZFaktor
        End If

    End Function
    Function Umrechnen(Wert As Double, VonWährung As String, NachWährung As String, RundenAuf As Integer, Optional RundungsTabelleVerwenden As Boolean = False) As Double
        If RundungsTabelleVerwenden = True Then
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


    Sub New(myConnSt As SqlClient.SqlConnectionStringBuilder)
        Me.New(myConnSt.ConnectionString)
    End Sub

    Sub New(MyConn As SqlClient.SqlConnection)
        DatenLaden(MyConn)
    End Sub

    ''' <summary>
    ''' An unknown ID falls back to factor 1, so the conversion proceeds as if that currency's
    ''' factor were 1; if both are unknown, the value is returned unchanged.
    ''' </summary>
    Private Function FaktorWKZtoEUR(WKZID As Byte) As Double
        Try
            Return CDbl(objColID.Item("K" & WKZID))
        Catch ex As Exception
            Return 1
        End Try
    End Function

    Private Function FaktorWKZtoEUR(WKZ As String) As Double
        Try
            Return CDbl(objCol.Item("K" & WKZ))
        Catch ex As Exception
            Return 1
        End Try
    End Function

    ''' <summary>
    ''' Both public constructors end in DatenLaden, so the collections and objRundung exist before
    ''' any other member is called.
    ''' </summary>
    Private Sub New(myConnSt As String)
        ' Annahmejedes Währungsblatt pro Auftrag basiert auf EUR
        Dim MyConn As New SqlClient.SqlConnection With {
            .ConnectionString = myConnSt
        }
        DatenLaden(MyConn)
    End Sub

    Private Sub DatenLaden(MyConn As SqlClient.SqlConnection)
        Dim CM As New SqlClient.SqlCommand
        Dim DA As New SqlClient.SqlDataAdapter
        Dim DS As New DataSet
        Dim MyConn2 As New SqlClient.SqlConnection

        objColID = New Collection
        objCol = New Collection
        objColWKZ = New Collection

        MyConn2 = MyConn
        CM.CommandText = "SELECT * FROM Währungen"
        CM.Connection = MyConn2
        DA.SelectCommand = CM
        ' SqlDataAdapter.Fill opens a closed connection itself and closes it again afterwards, so
        ' the caller need not open it.
        DA.Fill(DS)
        For Each row As DataRow In DS.Tables(0).Rows
            ' Collection.Add fails on an existing key, so a duplicate WKZID or WKZ in the table
            ' aborts the load.
            objColID.Add(row("FaktorEUR").ToString, "K" & row("WKZID").ToString)
            objCol.Add(row("FaktorEUR").ToString, "K" & row("WKZ").ToString)
            objColWKZ.Add(row("WKZ").ToString, "K" & row("WKZID").ToString)
        Next
        ' The rounding object is built from the same connection after the currency rows are
        ' stored.
        objRundung = New clsRundung(MyConn)
    End Sub
    Public Class clsWaehrung
        Public Property ID As Byte
        Public Property FaktorEUR As Double
        Public Property WKZ As String
    End Class
End Class
