' Represents one purchase order, identified by the number passed to the constructor, and reads its
' data through the shared KISConnect.SqlConnector. Nachlesen fills two header fields from
' BestellKopf, while GetPositionen and GetGesamtBetrag query the order's lines in BestellElemente
' by KopfNummer. ShowBestellung hands the number to an Access application. Only Nummer is set
' here; the other properties stay unset until a caller or Nachlesen fills them.
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop


Public Class KISBestellung

    Public Property Nummer As String
    Public Property Bezeichnung As String
    Public Property BestellDatum As Date
    Public Property BestellStatus_Bezeichnung As String
    Public Property BestellInfo As String
    Public Property KommissionsNr As String
    Public Property BestellArt As String

    Public Sub New(ByVal Nummer As String)
        MyClass.Nummer = Nummer
    End Sub

    ''' <summary>
    ''' Only BestellInfo and KommissionsNr are refreshed, from the first matching row; if the query
    ''' yields Nothing or no rows, both keep their previous values.
    ''' </summary>
    Public Sub Nachlesen()
        Dim cmd As SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = "SELECT * FROM BestellKopf WHERE Nummer=@Nummer"
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        Dim dat As DataTable = KISConnect.SqlConnector.GetData(cmd)
        If Not dat Is Nothing Then
            If dat.Rows.Count > 0 Then
                Dim row As DataRow
                row = dat.Rows(0)
                Me.BestellInfo = UtilString.NZ(row("BestellInfo"))
                Me.KommissionsNr = UtilString.NZ(row("KommissionsNr"))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rest is computed per row as planned minus ordered quantity, e.g. Stueck 10 and
    ''' Stueck_Bestellt 4 give Rest 6; rows come back ordered by LaufendeNummer.
    ''' </summary>
    Public Function GetPositionen() As DataTable
        Dim cmd As SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = " SELECT e.[PositionsNummer] As [Nr.], e.[HKZ],[Bestellnummer], e.[Text1] As [Kurztext1],   " & _
            vbTab & "e.[Text2] As [Kurztext2], e.[Text3] As [Kurztext3], e.Langtext, e.[Multi],   " & _
            vbTab & "e.[Artikel_Ek] AS Artikel_EK, e.[EK], e.[Rabatt], e.Stueck_Bestellt AS Bestellt, e.Stueck AS Geplant,   " & _
            vbTab & "e.[Stueck]-e.[Stueck_Bestellt] AS Rest, e.Vk1 AS VK1, e.Vk2 AS VK2,    " & _
            vbTab & "e.[MengenEinheit] As [Einheit], e.[Artikelident], e.[Artikelnummer]  FROM [BestellElemente] As e    " & _
            "WHERE KopfNummer=@Nummer ORDER BY e.[LaufendeNummer] "
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        Return KISConnect.SqlConnector.GetData(cmd)
    End Function

    Public Function GetGesamtBetrag() As Double
        Dim cmd As SqlCommand = KISConnect.SqlConnector.CreateSqlCommand
        cmd.CommandText = " SELECT SUM(e.[EK] * e.Stueck) AS Gesamt  " & _
            "FROM [BestellElemente] As e    " & _
            "WHERE KopfNummer=@Nummer "
        cmd.Parameters.AddWithValue("@Nummer", Nummer)
        Return UtilDouble.NZ(KISConnect.SqlConnector.GetOneValue(cmd))
    End Function

    ''' <summary>
    ''' Does nothing for an empty Nummer or when App.CheckIsTest is true; otherwise runs the Access
    ''' procedure OpenBestellung with the number.
    ''' </summary>
    Public Sub ShowBestellung()
        If Not UtilString.IsStringLeer(Nummer) Then
            If (Not App.CheckIsTest) Then
                Dim acc As Access.Application = App.AccessApplication
                acc.Run("OpenBestellung", Nummer)
            End If
        End If
    End Sub

End Class
