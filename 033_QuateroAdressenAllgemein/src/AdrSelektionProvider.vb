' Loads user-defined labels from the AdressenUserdefBezeichnung table and groups them by Gruppe,
' giving one AdrSelektionBez per group with up to twelve numbered label slots.
' AdrSelektionBezCollection keys these entries by Gruppe so callers can look a group up directly.
' The grouping relies on the query's ORDER BY to deliver each group's rows together.
Imports Quatero.Basis.Datentypen
Imports System.Collections.ObjectModel
Imports System.Data.SqlClient


Public Class AdrSelektionBez
    Public Property Gruppe As Integer
    Public Property Bezeichnung1 As String
    Public Property Bezeichnung2 As String
    Public Property Bezeichnung3 As String
    Public Property Bezeichnung4 As String
    Public Property Bezeichnung5 As String
    Public Property Bezeichnung6 As String
    Public Property Bezeichnung7 As String
    Public Property Bezeichnung8 As String
    Public Property Bezeichnung9 As String
    Public Property Bezeichnung10 As String
    Public Property Bezeichnung11 As String
    Public Property Bezeichnung12 As String
End Class


''' <summary>
''' Keyed by Gruppe, so adding a second entry with the same Gruppe throws an ArgumentException; the
''' provider avoids this only because sorted rows keep each group together.
''' </summary>
Public Class AdrSelektionBezCollection
    Inherits KeyedCollection(Of Integer, AdrSelektionBez)

    Protected Overrides Function GetKeyForItem(item As AdrSelektionBez) As Integer
        Return item.Gruppe
    End Function

End Class


Public Class AdrSelektionProvider

    Public Shared Function GetUserDefBezeichnungen() As AdrSelektionBezCollection
        Return GetUserDefBezeichnungen(AdrConnect.SqlConnector.GetSqlCon())
    End Function

    ''' <summary>
    ''' Fill opens and closes the connection itself when it is closed, so callers may pass a closed
    ''' connection.
    ''' </summary>
    Public Shared Function GetUserDefBezeichnungen(ByVal conn As SqlConnection) As AdrSelektionBezCollection
        Dim Col As AdrSelektionBezCollection = New AdrSelektionBezCollection
        Dim SqlCmd As SqlCommand = New SqlCommand
        SqlCmd.Connection = conn
        SqlCmd.CommandText = "SELECT [Gruppe], [Nummer], [Bezeichnung] FROM [AdressenUserdefBezeichnung] ORDER BY [Gruppe], [Nummer]"
        Dim Ds As DataSet
        Using Da As SqlDataAdapter = New SqlDataAdapter(SqlCmd)
            Ds = New DataSet
            Da.Fill(Ds)
        End Using
        ' If there is no result table, the collection is returned empty.
        If Ds.Tables.Count > 0 Then
            Dim GruppeAkt As Integer = -9999
            Dim EntryAkt As AdrSelektionBez = Nothing
            For Each Row As DataRow In Ds.Tables(0).Rows
                Dim Gruppe As Integer = UtilInt.NZ(Row("Gruppe"))
                Dim Nummer As Integer = UtilInt.NZ(Row("Nummer"))
                ' A new entry starts whenever Gruppe changes: rows (1,1,"A"), (1,2,"B"), (2,1,"C")
                ' give group 1 with labels 1 and 2 set, and group 2 with label 1 set.
                If (Gruppe <> GruppeAkt) Then
                    GruppeAkt = Gruppe
                    EntryAkt = New AdrSelektionBez
                    EntryAkt.Gruppe = Gruppe
                    Col.Add(EntryAkt)
                End If
                Dim Bezeichnung As String = UtilString.NZ(Row("Bezeichnung"))
                ' Nummer values outside 1 to 12 are ignored, and a label slot with no row stays
                ' Nothing.
                Select Case Nummer
                    Case 1 : EntryAkt.Bezeichnung1 = Bezeichnung
                    Case 2 : EntryAkt.Bezeichnung2 = Bezeichnung
                    Case 3 : EntryAkt.Bezeichnung3 = Bezeichnung
                    Case 4 : EntryAkt.Bezeichnung4 = Bezeichnung
                    Case 5 : EntryAkt.Bezeichnung5 = Bezeichnung
                    Case 6 : EntryAkt.Bezeichnung6 = Bezeichnung
                    Case 7 : EntryAkt.Bezeichnung7 = Bezeichnung
                    Case 8 : EntryAkt.Bezeichnung8 = Bezeichnung
                    Case 9 : EntryAkt.Bezeichnung9 = Bezeichnung
                    Case 10 : EntryAkt.Bezeichnung10 = Bezeichnung
                    Case 11 : EntryAkt.Bezeichnung11 = Bezeichnung
                    Case 12 : EntryAkt.Bezeichnung12 = Bezeichnung
                End Select
            Next
        End If
        Return Col
    End Function

End Class
