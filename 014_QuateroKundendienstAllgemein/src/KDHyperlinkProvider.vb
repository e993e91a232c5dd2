''' <summary>
''' Loads, copies, counts and deletes the link rows in KD_Hyperlinks that belong to one tree node.
''' It fills KDHyperlink objects from query rows and calls their Anlegen to write new ones.
''' </summary>
Public Class KDHyperlinkProvider
    Public Shared Function GetHyperlinks(ByVal nBaumID As Integer) As KDHyperlinkCollection
        Dim nColl As New KDHyperlinkCollection
        Dim dtb As DataTable = KDConnect.SqlConnector.GetData("SELECT * FROM [KD_Hyperlinks] WHERE BaumID=" & nBaumID)
        ' A Nothing result from GetData yields an empty collection instead of an error.
        If Not dtb Is Nothing Then
            Dim nHyperlink As KDHyperlink
            Dim row As DataRow
            For Each row In dtb.Rows
                nHyperlink = New KDHyperlink
                nHyperlink.LinkID = Quatero.Basis.Datentypen.UtilInt.NZ(row("LinkID"))
                nHyperlink.BaumID = Quatero.Basis.Datentypen.UtilInt.NZ(row("BaumID"))
                nHyperlink.Bezeichnung = Quatero.Basis.Datentypen.UtilString.NZ(row("Bezeichnung"))
                nHyperlink.Hyperlink = Quatero.Basis.Datentypen.UtilString.NZ(row("Hyperlink"))
                nColl.Add(nHyperlink)
            Next
        End If
        Return nColl
    End Function

    ''' <summary>
    ''' Overwrites BaumID on the caller's objects before each insert, and returns True whenever the
    ''' loop completes.
    ''' </summary>
    Public Shared Function HyperlinksAnlegenFürBaumID(ByVal nBaumID As Integer, ByVal nkdHypLinks As KDHyperlinkCollection) As Boolean
        Dim nkdHyp As KDHyperlink
        For Each nkdHyp In nkdHypLinks
            nkdHyp.BaumID = nBaumID
            nkdHyp.Anlegen()
        Next
        Return True
    End Function

    Public Shared Function GetAnzahlHyperlinks(ByVal nBaumID As Integer) As Integer
        Return KDConnect.SqlConnector.DCount("LinkID", "KD_Hyperlinks", "BaumID=" & nBaumID)
    End Function

    Public Shared Sub HyperlinksLöschen(ByVal nBaumID As Integer)
        ' Non-positive IDs are ignored; otherwise all links of the node are removed in one
        ' parameterized statement.
        If nBaumID <= 0 Then Exit Sub
        Dim sqlCmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        sqlCmd.CommandText = "DELETE FROM KD_Hyperlinks " & _
                            "WHERE BaumID=@BaumID"
        sqlCmd.Parameters.AddWithValue("@BaumID", nBaumID)
        sqlCmd.ExecuteNonQuery()
    End Sub

End Class
