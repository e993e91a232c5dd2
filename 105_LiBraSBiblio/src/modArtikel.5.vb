' Maps supplier product groups to local ones, records imported articles and their supplier data in
' SQL Server tables, and formats ISBN codes with hyphens. Reads go through OpenRecordset with
' quotes doubled in the query text, and writes run as SqlCommands on the connection from
' SqlConnect.GetSqlCon. The group mapping depends on GlobalVar switches. LieferantEintragen makes
' sure an [Artikel Einkauf] row exists before it updates it. FormatISBN strips hyphens and then
' hands the plain code to helpers.
Imports Quatero.Basis
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports Quatero.Basis.Datenbank

Partial Public Module modArtikel


    Public Function GetWarengruppeLautSystematikMitIndex(WarGrVonKNO As String, WarGrIndexKNO As String, ByRef WarGrIndexLibras As String) As String
        Dim Com As New SqlCommand
        Dim rs As DataRow = Nothing
        Dim rst As DataSet


        Com.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon

        GetWarengruppeLautSystematikMitIndex = ""
        If GlobalVar.KNO_Bratavan_WarenGruppen_3stellig_zugeordnet Then
            ' The index is compared with VonWarGrIndexCD and BisWarGrIndexCD as text, so the index
            ' range check follows string order.
            rst = OpenRecordset("SELECT * FROM WarGrZuordnung_Libras_KNO WHERE WarGr_KNO='" & Replace(WarGrVonKNO, "'", "''") & "' AND '" & Replace(WarGrIndexKNO, "'", "''") & "'>=VonWarGrIndexCD AND '" & Replace(WarGrIndexKNO, "'", "''") & "'<=BisWarGrIndexCD")
            If rst.Tables(0).Rows.Count > 0 Then
                rs = rst.Tables(0).Rows(0)
            End If


            ' This sets the fallback result before the lookup, so an unmatched group still gets
            ' the default group or the KNO group.
            If GlobalVar.GetDefaultWarenGruppeVerwenden Then
                GetWarengruppeLautSystematikMitIndex = GlobalVar.GetDefaultWarenGruppe
            Else
                GetWarengruppeLautSystematikMitIndex = WarGrVonKNO
            End If

            ' On a match, a NULL column falls back to the KNO value. The ByRef index is written
            ' only here, so the caller's value is kept when no row matches.
            If rst.Tables(0).Rows.Count > 0 Then
                GetWarengruppeLautSystematikMitIndex = EZString.Nz(rs("WarGr_LiBraS"), WarGrVonKNO)
                WarGrIndexLibras = EZString.Nz(rs("WarGrIndex_LiBraS"), WarGrIndexKNO)
            End If

        ElseIf Not GlobalVar.Eigen_WarenGruppen Then
            GetWarengruppeLautSystematikMitIndex = WarGrVonKNO
        End If

        ' This catches the case where Eigen_WarenGruppen leaves the result empty, and any empty
        ' result from the lookup, so the caller gets the default group instead of "".
        If StringLeer(GetWarengruppeLautSystematikMitIndex) Then
            GetWarengruppeLautSystematikMitIndex = GlobalVar.GetDefaultWarenGruppe
        End If


    End Function

    ''' <summary>
    ''' Nothing happens when ProgID is empty. Otherwise the article is added to both the per-ProgID
    ''' import list and the search result table.
    ''' </summary>
    Public Sub AddToLetztImportierte(ByRef ProgID As String, ByVal ArtikelIdent As Integer)
        Dim Com As New SqlCommand
        If ProgID <> "" Then
            Dim LfdNr As Integer
            ' LfdNr counts per ProgID. No rows or a NULL maximum gives 1, and a maximum of 7 gives
            ' 8.
            Dim rst As DataSet = OpenRecordset("SELECT MAX(LfdNr) as MNr FROM TMP_Artikel_LetztImportierte_verarbeiten WHERE ProgID='" & Replace(ProgID, "'", "''") & "'")

            If rst.Tables(0).Rows.Count = 0 Then
                LfdNr = 1
            Else
                If rst.Tables(0).Rows(0)("MNr").ToString = "" Then
                    LfdNr = 1
                Else
                    LfdNr = rst.Tables(0).Rows(0)("MNr") + 1
                End If
            End If
            rst = Nothing


            Com.CommandText = "INSERT INTO TMP_Artikel_LetztImportierte_verarbeiten(ProgID,LfdNr,Artikelident,LieferantNr)" & _
                           " VALUES(@ProgID," & CStr(LfdNr) & "," & CStr(ArtikelIdent) & ",0)"
            Com.Parameters.AddWithValue("@ProgID", ProgID)
            Com.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
            Com.ExecuteNonQuery()

            ' The second INSERT reuses the @ProgID parameter that is still attached to Com from
            ' the first one.
            Com.CommandText = "INSERT INTO TMP_Artikel_SucheErgebnis(ProgID,Artikelident)" & _
                           " VALUES(@ProgID," & CStr(ArtikelIdent) & ")"
            Com.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon
            Com.ExecuteNonQuery()

            Com = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Creates the [Artikel Einkauf] row for this article and supplier if it is missing, then
    ''' updates only the fields the article object supplies.
    ''' </summary>
    Public Sub LieferantEintragen(ArtikelIdent As Integer, LieferantNr As Integer, Artikel As clsBaseLiBraSArtikel, Optional ByVal IstHauptlieferant As Boolean = False)
        Dim rs As DataSet
        Dim rb As DataRow
        Dim Com As New SqlCommand
        Dim RegNew As Boolean
        Dim SQL As String


        'Holt der Nr des Lieferant aus dem Eigenen des Artikels, falls sie dort definiert sind

        If Not Artikel.LibrasLieferantNr = 0 Then
            ' A supplier number set on the article overrides the argument. If both are 0, no write
            ' happens.
            LieferantNr = CInt(Artikel.LibrasLieferantNr)
        End If

        If LieferantNr <> 0 Then
            'Prüfen ob für den Artikel schon ein Hauptlieferant verzeichnet ist
            rs = OpenRecordset("SELECT * FROM [Artikel Einkauf] WHERE Hauptlieferant<>0 AND Artikelident=" & ArtikelIdent)

            ' This is True only when no supplier of this article is marked as main supplier yet.
            Dim isHauptLief As Boolean
            If rs.Tables(0).Rows.Count > 0 Then
                isHauptLief = False
            Else
                isHauptLief = True
            End If
            'Sind irgendwelche Infos für das Lieferantenregister vorbanden
            rs = OpenRecordset("SELECT * FROM [Artikel Einkauf] WHERE LieferantNr=" & LieferantNr & " AND Artikelident=" & ArtikelIdent)
            Com.Connection = Quatero.Basis.Datenbank.SqlConnect.GetSqlCon

            Com.CommandType = CommandType.Text
            Dim Hauptlieferant As Boolean
            If rs.Tables(0).Rows.Count = 0 Then
                RegNew = True
                'zunächst neuen Satz erzeugen
                Com.CommandText = "INSERT INTO [Artikel Einkauf](Artikelident,LieferantNr)" & _
                            " VALUES(" & ArtikelIdent & "," & LieferantNr & ")"
                Com.ExecuteNonQuery()

                Hauptlieferant = IstHauptlieferant

            Else
                rb = rs.Tables(0).Rows(0)

                ' An existing main-supplier flag is kept: True from either the row or the argument
                ' stays True.
                Hauptlieferant = IstHauptlieferant Or rb("Hauptlieferant")
            End If

            SQL = "UPDATE [Artikel Einkauf] SET "
            If Not StringLeer(Artikel.TitelNr) Then
                ' Spaces are also removed from the article object itself, not only from the stored
                ' value.
                Artikel.TitelNr = Replace(Artikel.TitelNr, " ", "")
                SQL = SQL & "TitelNr=@TitelNr,"
                Com.Parameters.AddWithValue("@TitelNr", Left(Artikel.TitelNr, 50))
            End If

            If Not StringLeer(Artikel.Meldeschlüssel) Then
                SQL = SQL & "Meldeschlüssel=@Meldeschluessel,"
                Com.Parameters.AddWithValue("@Meldeschluessel", Artikel.Meldeschlüssel)
            End If

            If Not StringLeer(Artikel.BestellNr) Then
                SQL = SQL & "BestellNr=@BestellNr,"
                Com.Parameters.AddWithValue("@BestellNr", Artikel.BestellNr)
            End If

            If Artikel.Rabatt <> 0 Then
                ' A decimal comma is turned into a point so the SQL literal parses the same way in
                ' any locale.
                SQL = SQL & "Rabatt=" & Artikel.Rabatt.ToString.Replace(",", ".") & ","
            End If

            ' This assignment always runs, so at least one SET item exists and every item ends
            ' with a comma.
            SQL = SQL & "LetzterEintrag=GetDate(),"

            If Artikel.EKNetto > 0 Then 'nur wenn EK eingegeben wurde, kann es geupdated werden. Anderer Hersteller kann auch EK zugewiesen sein
                SQL = SQL & "EK=" & Replace(Str(modDouble.SetNachkomma(Artikel.EKNetto, 2)), ",", ".") & ","
            End If

            ' Hauptlieferant=1 is written only when isHauptLief is False, that is, when some row
            ' of this article already had the flag set before this call.
            If Not isHauptLief And Hauptlieferant Then
                SQL = SQL & "Hauptlieferant=1,"
            End If
            ' Left(...) removes the trailing comma of the last SET item.
            Com.CommandText = Left(SQL, Len(SQL) - 1) & " WHERE Artikelident=" & ArtikelIdent & " AND LieferantNr=" & LieferantNr
            Com.ExecuteNonQuery()

        End If
        Com = Nothing


    End Sub


    ''' <summary>Fügt den übergebenen ISBN-Codes die üblichen Trennstrichen ein.</summary>
    Public Function FormatISBN(S As String) As String
        Try
            If StringLeer(S) Then
                FormatISBN = ""
                Exit Function
            End If

            S = Replace(S, "-", "") 'DEF_ISBN

            Dim NewKey As String
            Dim ISBNKey As Long = WhichKey(S, False)

            ' For key 4 the first three characters stay as a prefix and the rest is formatted
            ' recursively. The hyphen after the prefix is added only if the recursion changed the
            ' rest, otherwise the hyphen-free code is returned.
            If ISBNKey = 4 Then
                NewKey = FormatISBN(Mid(S, 4, 13))

                If NewKey <> Mid(S, 4, 13) Then
                    FormatISBN = Left(S, 3) & "-" & NewKey
                Else
                    FormatISBN = S
                End If
            Else
                NewKey = S
                NewKey = FormatISBN_GO(NewKey)
                FormatISBN = NewKey

            End If

        Catch ex As Exception
            ' On any exception the input comes back unformatted, already without hyphens if the
            ' Replace had run.
            FormatISBN = S

        End Try
    End Function

    ''' <summary>Setzt alle Bindestriche gemäß "format" in den Code ein.</summary>
    ''' <param name="format">Z. B. "---- --"</param>
    Private Function FormatISBNAdvanced(ISBN As String, format As String) As String
        Dim res As String = ISBN

        ' Each insert shifts later characters, so positions in format refer to the finished
        ' string. For example, "978316" with format "xxx-xxx" becomes "978-316".
        For i = 0 To format.Length - 1
            If format(i) = "-" Then
                res = res.Insert(i, format(i))
            End If
        Next

        Return res
    End Function


End Module
