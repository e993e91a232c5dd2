' Holds one position of an individual checklist, linked to its head through KopfID, and inserts it
' into KD_IndiChecklistenPositionen. The collection is a plain list without a key, so duplicate
' positions are allowed.
Imports Quatero.Basis.Datentypen
Public Class KDIndiChecklistePosition
    Public Property KopfID As Integer
    Public Property ZeilenNr As Integer
    Public Property ArtikelIdent As Integer
    Public Property HKZ As String
    Public Property BestellNummer As String
    Public Property Menge As Double

    Public Sub New()
    End Sub

    Public Function Anlegen() As Integer
        Dim objInsert As New Quatero.Basis.Datenbank.SqlShortInsert("KD_IndiChecklistenPositionen")
        ' Without a positive ZeilenNr, the next number is the highest ZeilenNr under the same
        ' KopfID plus 10, e.g. 30 becomes 40, so KopfID must be set before calling Anlegen.
        If Not ZeilenNr > 0 Then
            ZeilenNr = GetNeueZeilenNr()
        End If

        objInsert.AddFeldWithValue("KopfID", KopfID)
        objInsert.AddFeldWithValue("ZeilenNr", ZeilenNr)
        objInsert.AddFeldWithValue("ArtikelIdent", ArtikelIdent)
        ' HKZ is limited to 4 characters and BestellNummer to 15.
        objInsert.AddFeldWithValue("HKZ", Quatero.Basis.Datentypen.UtilString.NZLeft(HKZ, 4))
        objInsert.AddFeldWithValue("BestellNummer", Quatero.Basis.Datentypen.UtilString.NZLeft(BestellNummer, 15))
        objInsert.AddFeldWithValue("Menge", Quatero.Basis.Datentypen.UtilDouble.NZ(Menge))
        objInsert.Execute()
        Return ZeilenNr
    End Function

    Private Function GetNeueZeilenNr() As Integer
        Return Quatero.Basis.Datentypen.UtilInt.NZ(KDConnect.SqlConnector.DMax("ZeilenNr", "KD_IndiChecklistenPositionen", "KopfID=" & KopfID)) + 10
    End Function
End Class

Public Class KDIndiChecklistePositionCollection
    Inherits System.Collections.Generic.List(Of KDIndiChecklistePosition)
End Class
