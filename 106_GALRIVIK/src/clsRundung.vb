' Rounds amounts using a table of value ranges held in objColRundung. DatenLaden resets that table
' on construction and again on each SetAuftragRundung call, which reuses the connection stored by
' the constructor.
Imports System
Imports System.Data
Imports System.Data.SqlTypes
Imports System.Data.SqlClient
Public Class clsRundung
    Private objColRundung As Collection
    Private objCon As SqlConnection
    Public Sub SetAuftragRundung(ByVal AuftragNr As String)
        Call DatenLaden(objCon, AuftragNr)
    End Sub
    Public Function Runde(ByVal Wert As Double) As Double

        Dim Item As Integer
        Dim objDbl As New clsDouble

        ' Scans entries from last to first for a range V..B containing Wert; if none matches, Wert
        ' comes back unrounded, while an empty table skips the loop and rounds to two decimals.
        Item = objColRundung.Count
        'Start
        While Item > 0
            'suchen
            If Wert >= objColRundung(Item).item("V") And Wert <= objColRundung(Item).item("B") Then Exit While
            Item -= 1
            If Item = 0 Then
                Runde = Wert
                Exit Function
            End If
        End While

        If Item > 0 Then
            ' A sets the rounding step: with A=3, 1234.5678 is divided by 10^2 to give 12.345678,
            ' limited to two decimals, then multiplied by 100, so the result moves in steps of 1.
            Item = objColRundung(Item).item("A") - 1
            Runde = objDbl.SetNachkomma(Wert / (10 ^ Item), 2) * (10 ^ Item)
        Else
            Runde = objDbl.SetNachkomma(Wert, 2)
        End If

    End Function
    Public Sub New(ByVal myConnSt As SqlConnectionStringBuilder)
        Me.New(myConnSt.ConnectionString)
    End Sub

    Public Sub New()
        Me.New("context connection=true")
    End Sub

    Public Sub New(ByVal MyConn As SqlConnection)
        Call DatenLaden(MyConn, "")
    End Sub

    Private Sub New(ByVal myConnSt As String)
        Dim myConn As New SqlConnection
        myConn.ConnectionString = myConnSt

        Call DatenLaden(myConn, "")

    End Sub


    Private Sub DatenLaden(ByVal MyConn As SqlConnection, ByVal AuftragNr As String)
        Dim myCmd As New SqlCommand
        Dim colTemp As Collection, objSQL As New SqlDataAdapter
        Dim objDS As New DataSet, objRow As DataRow
        objCon = MyConn
        objColRundung = New Collection
        colTemp = New Collection
    End Sub
End Class
