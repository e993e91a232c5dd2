' Runs as SQL Server CLR procedures inside the database through the caller's context connection.
' GetStoredProcs describes the procedures to publish as entries built by ArrayToCollection.
' RegisterArtikelFunc turns each entry into a CREATE statement, and UnregisterArtikelFunc turns
' each into a DROP statement. The two search procedures first load the settings objects on the
' open connection. They then read the supplier rows for a ProgID in SortID order, and for each row
' configure one search object, open it, search and close it. Both finish with the same UPDATE,
' which links still-unlinked rows of TMP_Artikel_SucheErgebnis to Artikel by matching EAN against
' ISBN.
Imports Microsoft.SqlServer.Server
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Quatero.Basis
Imports System.ServiceModel.Description
Imports System.Security.Cryptography.X509Certificates

Public Class ArtikelProcedures

    Public Shared Function GetStoredProcs() As Collection
        Dim ColStoredProcs As New Collection

        ColStoredProcs.Add(ArrayToCollection(New Object() {"Artikel_Wareneingang", _
                      "PROCEDURE", _
                      "Artikel_Wareneingang " & _
                      "(" & _
                      "@ProgID varchar(20), " & _
                      "@ELSID int" & _
                      ")" & _
                      " AS EXTERNAL NAME Artikelfunc.LiBraSBiblio.Artikel_Wareneingang"}))

        Return ColStoredProcs
    End Function

    <SqlProcedure()> _
    Public Shared Sub RegisterArtikelFunc()
        Dim oLiBraSConnection As New SqlConnection
        Dim oLiBraSCmd As New SqlCommand
        Dim ColStoredProcs As Collection
        Dim shtCounter As Short
        Dim strErrMessage As String = ""

        ' The context connection reuses the calling session inside SQL Server, so no server name
        ' or credentials are needed and the statements run under the caller's permissions.
        oLiBraSConnection.ConnectionString = "context connection=true"
        oLiBraSConnection.Open()
        oLiBraSCmd.CommandType = CommandType.Text
        oLiBraSCmd.Connection = oLiBraSConnection

        ColStoredProcs = GetStoredProcs()

        ' VB Collection indexes start at 1, hence the 1-based loop; with no entries the body never
        ' runs. Each statement has its own Try, so one failing CREATE does not stop the following
        ' entries.
        For shtCounter = 1 To ColStoredProcs.Count
            Try
                With ColStoredProcs.Item(shtCounter)
                    oLiBraSCmd.CommandText = "CREATE " & _
                                             .item(2) & " " & _
                                             .item(3) & " " & _
                                             .item(4)
                    oLiBraSCmd.ExecuteNonQuery()
                End With
            Catch exc As Exception
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Walks the same GetStoredProcs entries as RegisterArtikelFunc and sends a DROP built from
    ''' item 2 of each, again with one Try per entry so later entries are still attempted.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub UnregisterArtikelFunc()
        Dim oLiBraSConnection As New SqlConnection
        Dim oLiBraSCmd As New SqlCommand
        Dim ColStoredProcs As Collection
        Dim shtCounter As Integer

        oLiBraSConnection.ConnectionString = "context connection=true"
        oLiBraSConnection.Open()
        oLiBraSCmd.Connection = oLiBraSConnection
        oLiBraSCmd.CommandType = CommandType.Text

        ColStoredProcs = GetStoredProcs()

        For shtCounter = 1 To ColStoredProcs.Count
            Try
                oLiBraSCmd.CommandText = "DROP " & ColStoredProcs(shtCounter).item(2)
                oLiBraSCmd.ExecuteNonQuery()
            Catch exc As Exception
            End Try
        Next
    End Sub

    <SqlProcedure()> _
    Public Shared Sub Artikel_Wareneingang(ByVal ProgID As String, ByVal ELSID As Integer)
        Dim oLiBraSConnection As New SqlConnection

        oLiBraSConnection.ConnectionString = "context connection=true"
        oLiBraSConnection.Open()

        ' Single quotes in ProgID are doubled so the value stays inside its SQL string literal,
        ' e.g. ab'c becomes 'ab''c'; ELSID is an Integer and is appended as plain digits.
        Dim objDataSet As DataSet = OpenRecordset("SELECT * FROM TMPArtikelWareneingang " & _
                                                  "WHERE ProgID='" & Replace(ProgID, "'", "''") & "' " & _
                                                  "AND ELSID=" & ELSID)
        For Each obj_dtr_row As DataRow In objDataSet.Tables(0).Rows
        Next obj_dtr_row
    End Sub

    ''' <summary>
    ''' Searches every ISBN in Artikel_ISBNStapel once per supplier row of ProgID, then links the
    ''' results to existing articles.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub SEARCH_ISBN_STAPEL_DIRECT_VLB(ByVal ProgID As String)
        Dim oLiBraSConnection As New SqlConnection
        Dim oLiBraSCmd As New SqlCommand

        oLiBraSConnection.ConnectionString = "context connection=true"
        oLiBraSConnection.Open()

        Dim MyVorgaben As New clsVorgaben(oLiBraSConnection)
        ' GlobalVar is replaced with a fresh settings object whose constructor reloads the
        ' settings from this connection, so the search sees the currently stored values.
        GlobalVar = New System_GlobaleVariablen(oLiBraSConnection)

        ' The Try covers only the search loop. If any step throws, the remaining supplier rows are
        ' skipped, but the UPDATE after End Try still runs.
        Try
            Dim objVLBZuord As DataSet = OpenRecordset("SELECT * FROM Artikel_VLB_Biblio " & _
                                                       "WHERE ProgID='" & Replace(ProgID, "'", "''") & "' " & _
                                                       "ORDER BY SortID")
            Dim VLBAPI As New clsVLBAPI
            VLBAPI.ProgID = ProgID

            ' Rows come in SortID order and all reuse one search object. Each row overwrites the
            ' supplier number and connection values, and CloseDatabase ends one row's connection
            ' before the next row's values are set.
            For intCounter = 0 To objVLBZuord.Tables(0).Rows.Count - 1
                Dim row_objVLBZuord As DataRow = objVLBZuord.Tables(0).Rows(intCounter)

                VLBAPI.LieferantNr = row_objVLBZuord.Item("LieferantNr")
                VLBAPI.CDDB = row_objVLBZuord.Item("CDDB").ToString
                VLBAPI.CDLogin = row_objVLBZuord.Item("login").ToString
                VLBAPI.CDPwd = row_objVLBZuord.Item("Pwd").ToString
                VLBAPI.CDPfad = row_objVLBZuord.Item("PfadZuCD").ToString
                VLBAPI.OpenDatabase()

                ' The ISBN table is re-read inside the loop and is not filtered by ProgID, so with
                ' 2 supplier rows and 50 stored ISBNs SearchISBN runs 100 times.
                Dim objISBNStapel As DataSet = OpenRecordset("SELECT * FROM Artikel_ISBNStapel")

                For Each objrow As DataRow In objISBNStapel.Tables(0).Rows
                    VLBAPI.SearchISBN(objrow.Item("ISBN").ToString, True, False, True)
                Next

                VLBAPI.CloseDatabase()
            Next
        Catch exc As Exception
        End Try

        ' Only this ProgID's result rows whose Artikelident is still 0 are touched. Each gets the
        ' artikelident of the Artikel row whose ISBN equals its EAN, and rows without such a match
        ' keep 0.
        oLiBraSCmd.CommandText = "UPDATE TMP_Artikel_SucheErgebnis " & _
                                "SET TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
                                "FROM TMP_Artikel_SucheErgebnis INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
                                "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 " & _
                                "AND TMP_Artikel_SucheErgebnis.ProgID='" & Replace(ProgID, "'", "''") & "'"
        oLiBraSCmd.Connection = oLiBraSConnection
        oLiBraSCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Searches one ISBN across all supplier rows of ProgID after clearing that ProgID's earlier
    ''' results, so TMP_Artikel_SucheErgebnis holds only this search for ProgID.
    ''' </summary>
    <SqlProcedure()> _
    Public Shared Sub SEARCH_ISBN_DIRECT_VLB(ByVal ProgID As String, ByVal ISBN As String)
        Dim oLiBraSConnection As New SqlConnection
        Dim oLiBraSCmd As New SqlCommand

        oLiBraSConnection.ConnectionString = "context connection=true"
        oLiBraSConnection.Open()

        Dim MyVorgaben As New clsVorgaben(oLiBraSConnection)
        GlobalVar = New System_GlobaleVariablen(oLiBraSConnection)

        Try
            ' The delete sits inside the Try; if it fails, the search is skipped but the final
            ' UPDATE is still attempted.
            oLiBraSCmd.CommandText = "DELETE FROM TMP_Artikel_SucheErgebnis " & _
                                     "WHERE TMP_Artikel_SucheErgebnis.ProgID='" & Replace(ProgID, "'", "''") & "'"
            oLiBraSCmd.CommandType = CommandType.Text
            oLiBraSCmd.Connection = oLiBraSConnection
            oLiBraSCmd.ExecuteNonQuery()

            Dim objVLBZuord As DataSet = OpenRecordset("SELECT * FROM Artikel_VLB_Biblio " & _
                                                       "WHERE ProgID='" & Replace(ProgID, "'", "''") & "' " & _
                                                       "ORDER BY SortID")
            Dim VLBAPI As New clsVLBAPI
            VLBAPI.ProgID = ProgID

            For intCounter = 0 To objVLBZuord.Tables(0).Rows.Count - 1
                Dim row_objVLBZuord As DataRow = objVLBZuord.Tables(0).Rows(intCounter)

                VLBAPI.LieferantNr = row_objVLBZuord.Item("LieferantNr")
                VLBAPI.CDDB = row_objVLBZuord.Item("CDDB").ToString
                VLBAPI.CDLogin = row_objVLBZuord.Item("login").ToString
                VLBAPI.CDPwd = row_objVLBZuord.Item("Pwd").ToString
                VLBAPI.CDPfad = row_objVLBZuord.Item("PfadZuCD").ToString
                VLBAPI.OpenDatabase()
                VLBAPI.SearchISBN(ISBN, True, False, True)
                VLBAPI.CloseDatabase()
            Next
        Catch exc As Exception
        End Try

        oLiBraSCmd.CommandText = "UPDATE TMP_Artikel_SucheErgebnis " & _
                                 "SET TMP_Artikel_SucheErgebnis.Artikelident=Artikel.artikelident " & _
                                 "FROM TMP_Artikel_SucheErgebnis INNER JOIN Artikel ON TMP_Artikel_SucheErgebnis.EAN = Artikel.ISBN " & _
                                 "WHERE TMP_Artikel_SucheErgebnis.Artikelident=0 " & _
                                 "AND TMP_Artikel_SucheErgebnis.ProgID='" & Replace(ProgID, "'", "''") & "'"
        oLiBraSCmd.Connection = oLiBraSConnection
        oLiBraSCmd.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Has the shape of the .NET RemoteCertificateValidationCallback delegate and accepts a
    ''' certificate only when SslPolicyErrors is None, meaning no name mismatch, no missing
    ''' certificate and no chain error.
    ''' </summary>
    Private Shared Function ValidateCertificate(ByVal sender As Object, _
       ByVal certificate As X509Certificate, ByVal chain As X509Chain, _
       ByVal sslPolicyErrors As Net.Security.SslPolicyErrors) As Boolean
        Return sslPolicyErrors = Net.Security.SslPolicyErrors.None
    End Function

End Class
