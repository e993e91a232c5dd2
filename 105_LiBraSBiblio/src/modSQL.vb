' Database helpers that run SQL text on a shared connection: a stored-procedure lookup of a free
' address number, a single boolean column lookup built on executeQuery, and the reader factory
' itself. Each helper swallows errors and returns 0, False or Nothing instead.
Imports System.Data.SqlClient
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Vorgaben

Module modSQL

    Public Enum SQLGruppe
        sqlgruppe_adressen = 1
        SQLGruppe_Rechnung = 2
        SQLGruppe_Kasse = 3
        SQLGruppe_Artikel = 4
        sqlgruppe_Abo = 5
        sqlgruppe_vorgaben = 6
        SQLGruppe_Sonstige = 7
        SQLGruppe_Statistik = 8


        ''' <summary>
        ''' Shares the value 8 with SQLGruppe_Statistik, marking the highest group.
        ''' </summary>
        SQLGruppe_MaxGruppe = SQLGruppe_Statistik
    End Enum

    Public Function Adr_FreieNummerSuchen(ByVal AdrGruppe As Byte) As Long

        Try
            Dim MinNo As Long
            ' The setting key includes the group number, e.g. group 3 reads AdrNummer_GR_3, with 1
            ' as the second argument.
            MinNo = VorgabeInt.GetVorgabewert("AdrNummer_GR_" & AdrGruppe, 1)

            Dim Query As String = "EXECUTE Adr_FreieNummerSuchen " & AdrGruppe & ", " & MinNo

            Dim rs As DataSet = OpenRecordset(Query)

            If rs.Tables(0).Rows.Count >= 1 Then
                ' The first column of the first row becomes the result; no rows or any error give
                ' 0.
                Adr_FreieNummerSuchen = rs.Tables(0).Rows(0).Item(0).ToString()
            Else
                Adr_FreieNummerSuchen = 0
            End If
        Catch ex As Exception
            Adr_FreieNummerSuchen = 0
        End Try

    End Function

    Public Function DLookupBool(ByVal Columnname As String, ByVal Table As String, ByVal Crit As String, ByVal MultipleRowsAllowed As Boolean) As Boolean


        Dim dt As New DataTable

        Try
            Dim Query As String = "SELECT " & Columnname & " FROM " & Table

            If Crit <> "" Then Query += " WHERE " & Crit

            ' If executeQuery returns Nothing, Load throws and the catch leaves an empty table, so
            ' the result is False.
            dt.Load(executeQuery(Query))
        Catch ex As Exception
            dt = New DataTable
        End Try

        If dt.Rows.Count > 0 Then
            Dim dr As DataRow

            ' Falls mehrere Zeilen vorhanden sind, aber nur 1 verlangt wird, dann Fehler liefern.
            If Not MultipleRowsAllowed Then
                ' Too many rows give False, which callers cannot tell apart from a stored False.
                If dt.Rows.Count > 1 Then
                    DLookupBool = False
                    Exit Function
                End If

                dr = dt.Rows(0)
            Else
                dr = dt.Rows(0)
            End If

            Try
                ' A DBNull or non-boolean value fails the conversion and yields False.
                DLookupBool = dr(Columnname)
            Catch ex As Exception
                DLookupBool = False
            End Try
        Else
            DLookupBool = False
        End If

    End Function

    Public Function executeQuery(ByVal Query As String) As System.Data.SqlClient.SqlDataReader

        Dim cmd As New SqlCommand

        Try
            cmd = SQLConnect.CreateSqlCommand
            cmd.CommandText = Query
            Dim dr As System.Data.SqlClient.SqlDataReader = cmd.ExecuteReader
            cmd = Nothing
            ' The reader stays open on the shared connection, and the caller must close it.
            executeQuery = dr
        Catch ex As Exception
            executeQuery = Nothing
        End Try

    End Function

End Module
