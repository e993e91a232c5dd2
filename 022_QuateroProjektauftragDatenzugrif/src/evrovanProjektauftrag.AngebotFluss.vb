' Renumbers delivery note, invoice and credit note keys in an order's temporary copy tables, moves
' offer positions into order positions through a stored procedure, and edits single columns of an
' invoice row or an order row. TempTabellenSonstKeyAnpassen walks the document rows of one temp
' table. For each row it rewrites the key there first and then in up to fifteen dependent temp
' tables, filtered by the document's status code 50, 60 or 80.
' Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen reads two flags from the procedure's
' result, reports them to the user and then calls AngebotSperrenChecken. AB_RechnungÄndern works
' through typed table adapters and writes only listed column names. Option Compare Text makes the
' string comparisons and Select Case statements in the file ignore case.
Option Compare Text
Imports System.Linq
Imports Quatero.Projektauftrag.Datenzugriff.evrovanProjektauftragSystem
Imports Quatero.Strings
Imports Quatero.Regieauftrag.Datenzugriff.evrovanRegieauftrag
Imports System.Data.SqlClient
Imports Quatero.Projektauftrag.Datenzugriff.DAL
Imports Quatero.Projektauftrag.Datenzugriff.BLL
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis


Partial Public Class evrovanProjektauftrag

#Region " Statusklassen "
#End Region

    ''' <summary>
    ''' Thin wrapper that passes every argument unchanged to
    ''' clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement, so the three ByRef field lists
    ''' come back exactly as that method fills them.
    ''' </summary>
    Private Shared Sub GetFelderFürUpdateStatement2(ByVal Con As SqlClient.SqlConnection, ByVal SourceTabelle As evrovanProjektauftragTabelle, ByVal IgnoreColumns() As String, ByVal PrefixQuellFields As String, ByRef ResultFieldsZiel As String, ByRef ResultFieldsQuelle As String, ByRef ResultFieldsUpdate As String)
        clsBaseProjektRegieCopyTabelle.GetFelderFürUpdateStatement(Con, SourceTabelle, IgnoreColumns, PrefixQuellFields, ResultFieldsZiel, ResultFieldsQuelle, ResultFieldsUpdate)
    End Sub

    ''' <summary>
    ''' Gives each document row of objT's temp table a new key and carries that key into the related
    ''' temp tables. objT.ReinerTabellenName is expected to be Auftrag_Lieferschein,
    ''' Auftrag_Rechnungen or Auftrag_Gutschriften, and it selects the key column, the Nummernkreise
    ''' column, the setting with manual prefixes and the status code. With SonstKeyÄnderung = 2
    ''' every key becomes a copy label. Any other value keeps keys that have a manual prefix and
    ''' draws the rest from the number range. objCon must be open, because every command runs on it
    ''' directly.
    ''' </summary>
    Private Shared Sub TempTabellenSonstKeyAnpassen(ByVal objCon As SqlConnection, ByVal objT As evrovanProjektauftragTabelle, ByVal AuftragNr As String, ByVal SonstKeyÄnderung As Integer, ByVal objVorgaben As clsVorgaben, ByVal objTabellen As ObjectModel.Collection(Of evrovanProjektauftragTabelle), ByVal RALDERELKopieren As Boolean)
        ' The rows are read once into memory, ordered by LfdNr, so numbers drawn from the number
        ' range are handed out in LfdNr order and each row's old key is still available in objR
        ' after the temp table has been changed.
        Dim objDs As DataSet = OpenDataset(objCon, "SELECT * FROM " & objT.GetTempName & " ORDER BY LfdNr")
        Dim objDs2 As DataSet
        Dim objCmdUp As New SqlClient.SqlCommand
        Dim objCmds() As SqlClient.SqlCommand
        Dim objCmd As New SqlClient.SqlCommand
        Dim objCmdUpNr As New SqlClient.SqlCommand
        Dim lngStatusNeu As Integer
        ' Semicolon-terminated list of key prefixes that mark a key as chosen by hand; each case
        ' below replaces it with the matching setting.
        Dim strManuell As String = "Manuell;Kopie;"
        Dim strPrefix As String = "", strKey As String = ""

        If RALDERELKopieren Then
            ' Both branches build 15 commands. Slot 0 is the document's position table and slot 14
            ' is Auftrag_Positionen_SonstDaten. Slots 1 to 7 are set after the Select Case for
            ' every type. With RALDERELKopieren, slots 8 to 13 get the two RALDEREL position tables plus
            ' Adr, Druckdatum, MWSTSaetze and SonstDaten. Without it those four sit in slots 9 to
            ' 12, and slots 8 and 13 get no text.
            objCmds = New SqlClient.SqlCommand() {New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand}
        Else
            objCmds = New SqlClient.SqlCommand() {New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand, New SqlClient.SqlCommand}
        End If

        ' Every slot gets the same two VarChar(10) parameters, so the row loop can fill them
        ' without knowing which table a slot targets: the old key goes into @strSonstKey and the
        ' new one into @strSonstKeyNeu.
        For Each objCmd In objCmds
            objCmd.CommandType = CommandType.Text
            objCmd.Connection = objCon
            objCmd.Parameters.Add("@strSonstKey", SqlDbType.VarChar, 10)
            objCmd.Parameters.Add("@strSonstKeyNeu", SqlDbType.VarChar, 10)
        Next
        ' The three branches differ only in table names, key column and status code: 50 for
        ' delivery notes, 60 for invoices, 80 for credit notes. The status condition keeps the
        ' shared tables such as Auftrag_Adr from renaming rows of another document type that carry
        ' the same key value.
        Select Case objT.ReinerTabellenName
            Case "Auftrag_Lieferschein"
                ' The setting supplies the prefix list for the renumbering loop; for example a
                ' value of "M;H;" keeps every key that starts with M or H.
                strManuell = objVorgaben.GetAuftragSetting("LSNrManuell")
                strPrefix = "LieferscheinNr"
                strKey = "LieferscheinNummer"
                lngStatusNeu = 50
                Dim objTV As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_Lieferscheine")
                objCmds(0).CommandText = "UPDATE " & objTV.GetTempName & " SET LieferscheinNummer=@strSonstKeyNeu WHERE LieferscheinNummer=@strSonstKey"
                objTV = Nothing
                ' Only this branch tolerates a failed lookup of the SonstDaten position table: if
                ' it throws, slot 14 keeps no text and its execution later fails inside the row
                ' loop's Try.
                Try
                    Dim objTS As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, cAuftrag_Positionen_SonstDaten)
                    objCmds(14).CommandText = "UPDATE " & objTS.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=50 AND SonstKey=@strSonstKey"
                    objTS = Nothing
                Catch ex As Exception
                End Try
                If RALDERELKopieren Then
                    Dim objTVPosL As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Lieferscheine")
                    objCmds(8).CommandText = "UPDATE " & objTVPosL.GetTempName & " SET LieferscheinNummer=@strSonstKeyNeu WHERE LieferscheinNummer=@strSonstKey"
                    objTVPosL = Nothing
                    Dim objTVPosU2 As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_UPos_2")
                    objCmds(9).CommandText = "UPDATE " & objTVPosU2.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=50"
                    objTVPosU2 = Nothing
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(10).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=50 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    ' Auftrag_Druckdatum holds the key in its Nummer column, so this slot renames
                    ' Nummer rather than SonstKey.
                    objCmds(11).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=50 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(12).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=50 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(13).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=50 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                Else
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(9).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=50 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    objCmds(10).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=50 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(11).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=50 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(12).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=50 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                End If
            ' Same slot layout as the delivery note branch with status 60 and the RechnungNummer
            ' column; here a failing lookup of the SonstDaten table is not caught and ends the
            ' method.
            Case "Auftrag_Rechnungen"
                strManuell = objVorgaben.GetAuftragSetting("ABRechNrManuell")
                strPrefix = "RechnungNr"
                strKey = "RechnungsNummer"
                lngStatusNeu = 60
                Dim objTV As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_Rechnungen")
                objCmds(0).CommandText = "UPDATE " & objTV.GetTempName & " SET RechnungNummer=@strSonstKeyNeu WHERE RechnungNummer=@strSonstKey"
                objTV = Nothing
                objTV = GetTabellenItem(objTabellen, cAuftrag_Positionen_SonstDaten)
                objCmds(14).CommandText = "UPDATE " & objTV.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=60 AND SonstKey=@strSonstKey"
                objTV = Nothing
                If RALDERELKopieren Then
                    Dim objTVPosL As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Rechnungen")
                    objCmds(8).CommandText = "UPDATE " & objTVPosL.GetTempName & " SET RechnungNummer=@strSonstKeyNeu WHERE RechnungNummer=@strSonstKey"
                    objTVPosL = Nothing
                    Dim objTVPosU2 As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_UPos_2")
                    objCmds(9).CommandText = "UPDATE " & objTVPosU2.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=60"
                    objTVPosU2 = Nothing
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(10).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=60 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    objCmds(11).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=60 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(12).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=60 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(13).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=60 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                Else
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(9).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=60 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    objCmds(10).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=60 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(11).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=60 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(12).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=60 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                End If
            ' Credit notes use status 80 and the GutschriftNummer column, with the slots laid out
            ' as in the other two branches.
            Case "Auftrag_Gutschriften"
                strManuell = objVorgaben.GetAuftragSetting("GutschriftManuell")
                strPrefix = "GutschriftNr"
                strKey = "GutschriftsNummer"
                lngStatusNeu = 80
                Dim objTV As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_Gutschriften")
                objCmds(0).CommandText = "UPDATE " & objTV.GetTempName & " SET GutschriftNummer=@strSonstKeyNeu WHERE GutschriftNummer=@strSonstKey"
                objTV = Nothing
                objTV = GetTabellenItem(objTabellen, cAuftrag_Positionen_SonstDaten)
                objCmds(14).CommandText = "UPDATE " & objTV.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=80 AND SonstKey=@strSonstKey"
                objTV = Nothing
                If RALDERELKopieren Then
                    Dim objTVPosL As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_Gutschriften")
                    objCmds(8).CommandText = "UPDATE " & objTVPosL.GetTempName & " SET GutschriftNummer=@strSonstKeyNeu WHERE GutschriftNummer=@strSonstKey"
                    objTVPosL = Nothing
                    Dim objTVPosU2 As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_RALDERELPos_UPos_2")
                    objCmds(9).CommandText = "UPDATE " & objTVPosU2.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=80"
                    objTVPosU2 = Nothing
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(10).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=80 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    objCmds(11).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=80 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(12).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=80 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(13).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=80 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                Else
                    Dim objTA As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Adr")
                    objCmds(9).CommandText = "UPDATE " & objTA.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE AuftragStatus=80 AND SonstKey=@strSonstKey"
                    objTA = Nothing
                    Dim objTD As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Druckdatum")
                    objCmds(10).CommandText = "UPDATE " & objTD.GetTempName & " SET Nummer=@strSonstKeyNeu WHERE Status=80 AND Nummer=@strSonstKey"
                    objTD = Nothing
                    Dim objTM As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_MWSTSaetze")
                    objCmds(11).CommandText = "UPDATE " & objTM.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=80 AND SonstKey=@strSonstKey"
                    objTM = Nothing
                    Dim objTSond As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_SonstDaten")
                    objCmds(12).CommandText = "UPDATE " & objTSond.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE Status=80 AND SonstKey=@strSonstKey"
                    objTSond = Nothing
                End If
        End Select
        'Gemeinsame Anpassungen:
        Dim objTU As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_UnterPos_2")
        ' The status is concatenated into the SQL text from the Integer lngStatusNeu instead of
        ' being passed as a parameter; for invoices the filter reads Status=60.
        objCmds(1).CommandText = "UPDATE " & objTU.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=" & lngStatusNeu
        objTU = Nothing
        Dim objTB As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Pos_Bemerkung_2")
        objCmds(2).CommandText = "UPDATE " & objTB.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=" & lngStatusNeu
        objTB = Nothing
        Dim objTSW As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Statuswechsel")
        objCmds(3).CommandText = "UPDATE " & objTSW.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND Status=" & lngStatusNeu
        objTSW = Nothing
        Dim objTPHL As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_HL")
        ' Slots 4 to 7 filter on AuftragStatus, while slots 1 to 3 above filter on Status.
        objCmds(4).CommandText = "UPDATE " & objTPHL.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND AuftragStatus=" & lngStatusNeu
        objTPHL = Nothing
        Dim objTPCU As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_CU")
        objCmds(5).CommandText = "UPDATE " & objTPCU.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND AuftragStatus=" & lngStatusNeu
        objTPCU = Nothing
        Dim objTPVPHL As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_UPos_HL")
        objCmds(6).CommandText = "UPDATE " & objTPVPHL.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND AuftragStatus=" & lngStatusNeu
        objTPVPHL = Nothing
        Dim objTPVPCU As evrovanProjektauftragTabelle = GetTabellenItem(objTabellen, "Auftrag_Positionen_UPos_CU")
        objCmds(7).CommandText = "UPDATE " & objTPVPCU.GetTempName & " SET SonstKey=@strSonstKeyNeu WHERE SonstKey=@strSonstKey AND AuftragStatus=" & lngStatusNeu
        objTPVPCU = Nothing
        objCmdUpNr.Connection = objCon
        objCmdUpNr.CommandType = CommandType.Text
        objCmd.Connection = objCon
        objCmd.CommandType = CommandType.Text
        objCmdUp.Connection = objCon
        objCmdUp.CommandType = CommandType.Text
        ' objCmdUp renames the key in the document temp table itself; the column is strPrefix, so
        ' for invoices it reads SET RechnungNr=@NeuerSonstKey WHERE RechnungNr=@AlterSonstKey.
        objCmdUp.CommandText = "UPDATE " & objT.GetTempName & " SET " & strPrefix & "=@NeuerSonstKey WHERE " & strPrefix & "=@AlterSonstKey"
        objCmdUp.Parameters.Add("@NeuerSonstKey", SqlDbType.VarChar, 10)
        objCmdUp.Parameters.Add("@AlterSonstKey", SqlDbType.VarChar, 10)
        ' For each row the new key is settled first, then objCmdUp writes it and the fifteen slots
        ' carry it over, each matching on the row's old key from the in-memory snapshot. If two
        ' rows hold the same old key, the first pass already renames both in the temp table, so
        ' the second pass matches nothing there but still computes a new key.
        For Each objR As DataRow In objDs.Tables(0).Rows
            objCmdUp.Parameters("@AlterSonstKey").Value = objR(strPrefix)
            ' Copy mode: the new key is "Kopie " plus the row's LfdNr, so LfdNr 7 gives "Kopie 7".
            ' LfdNr values with more than four digits give labels longer than the 10-character
            ' parameter size.
            If SonstKeyÄnderung = 2 Then
                objCmdUp.Parameters("@NeuerSonstKey").Value = "Kopie " & objR("LfdNr")
                objCmdUp.ExecuteNonQuery()
                For Each objCmd In objCmds
                    objCmd.Parameters("@strSonstKey").Value = objR(strPrefix)
                    ' The new key is read back from objCmdUp's parameter, so the dependent tables
                    ' receive exactly the value written to the document table.
                    objCmd.Parameters("@strSonstKeyNeu").Value = objCmdUp.Parameters("@NeuerSonstKey").Value
                    ' Each dependent update runs on its own: a failure, such as a slot left
                    ' without command text, is only printed to the debug output, and the remaining
                    ' slots and rows still run.
                    Try
                        objCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Debug.Print("Fehler SonstKey int TempTabelle Anpassen (1): " & ex.Message)
                    End Try
                Next
            Else
                ' Non-copy mode: a key that starts with any prefix from the manual list is kept
                ' unchanged, and every other key gets the next number from Nummernkreise.
                Dim blnNeuBeantragt As Boolean = False
                Dim strManuellTemp As String = strManuell
                ' The loop ends on a match or once strManuellTemp is empty, and the CutBeforeChar
                ' call is the only statement in it that can change strManuellTemp.
                While strManuellTemp <> ""
                    Dim strHauptKey As String = evrovanString.CutBeforeChar(strManuellTemp, ";", "l")
                    ' Because of Option Compare Text the prefix test ignores case, so with the
                    ' default list a key "kopie 3" counts as manual, just like "Kopie 3".
                    If Left(objR(strPrefix), strHauptKey.Length) = strHauptKey Then
                        blnNeuBeantragt = True
                        ' A manual key is written back as it is, so objCmdUp and the slots then
                        ' run with the old and the new key equal.
                        objCmdUp.Parameters("@NeuerSonstKey").Value = objR(strPrefix)
                        Exit While
                    End If
                End While
                If blnNeuBeantragt = False Then
                    ' The counter for this document type is advanced in place through
                    ' dbo.IncString for the current client and then read back by a separate query;
                    ' the value read becomes the new key. The client number from
                    ' ZugriffRecht.GetCurrentMandant is concatenated into both statements.
                    objCmdUpNr.CommandText = "UPDATE Nummernkreise SET " & strKey & "=dbo.IncString(" & strKey & ") WHERE Mandant=" & ZugriffRecht.GetCurrentMandant()
                    objCmdUpNr.ExecuteNonQuery()
                    objDs2 = OpenDataset(objCon, "SELECT " & strKey & " AS SonstKey FROM Nummernkreise WHERE Mandant=" & ZugriffRecht.GetCurrentMandant())
                    ' Rows(0) needs a Nummernkreise row for the current client; without one it
                    ' throws and the method stops for the remaining rows.
                    objCmdUp.Parameters("@NeuerSonstKey").Value = objDs2.Tables(0).Rows(0)("SonstKey")
                End If
                objCmdUp.ExecuteNonQuery()
                For Each objCmd In objCmds
                    objCmd.Parameters("@strSonstKey").Value = objR(strPrefix)
                    objCmd.Parameters("@strSonstKeyNeu").Value = objCmdUp.Parameters("@NeuerSonstKey").Value
                    Try
                        objCmd.ExecuteNonQuery()
                    Catch ex As Exception
                        Debug.Print("Fehler SonstKey int TempTabelle Anpassen (2): " & ex.Message)
                    End Try
                Next
            End If

        Next
    End Sub

    Public Shared Sub Copy_AngebotPosition_InSchlussrechnung(ByVal AProjektauftrag As clsProjektauftrag, ByVal RechnungNr As String)
    End Sub


    Public Shared Sub Move_Auftrag_Positionen_Angebot_In_Auftrag_Positionen(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, Optional ByVal SonstKey As String = "")
        Dim cmdV As New SqlClient.SqlCommand
        ' Errors jump to L1, which counts them in i. The first two resume at L0, so a failure
        ' before the flags are read continues with both False and ends without a message. A
        ' failure inside the L0 block repeats that block, including its message box. The third
        ' error resumes at the statement after the failing one.
        On Error GoTo L1
        cmdV.Connection = Con
        cmdV.CommandType = CommandType.StoredProcedure
        If SonstKey = "" Then
            cmdV.CommandText = "AB_AngebotPos_In_Auftrag"
        Else
            cmdV.CommandText = "AB_AngebotPos_In_Auftrag_WPF"
            cmdV.Parameters.Add("@NACHTRKZ", SqlDbType.VarChar, 10)
            cmdV.Parameters("@NACHTRKZ").Value = SonstKey
        End If
        cmdV.Parameters.Add("@AuftragNr", SqlDbType.VarChar, 10)
        cmdV.Parameters("@AuftragNr").Value = AuftragNr
        Dim rdrV As System.Data.SqlClient.SqlDataReader

        Dim i As Integer
        Dim blnGeändert As Boolean
        Dim blnPosVorhanden As Boolean
        rdrV = cmdV.ExecuteReader()
        If rdrV.Read Then
            ' Both values are converted implicitly to Boolean; a DBNull in either column raises an
            ' error that goes to L1.
            blnGeändert = rdrV("Geändert")
            blnPosVorhanden = rdrV("PosVorhanden")
        End If
        rdrV.Close()
        rdrV = Nothing
        cmdV = Nothing
L0:
        ' Geändert together with PosVorhanden means positions already existed, so the message
        ' warns that only added offer positions were appended at the end and that quantity or
        ' similar changes were not applied. Without existing positions it reports that the offer
        ' positions were taken over. In both cases AngebotSperrenChecken runs afterwards with
        ' False and True.
        If blnGeändert Then
            If blnPosVorhanden Then
                MsgBox("Im Angebot wurden Veränderungen vorgenommen!" & vbCrLf & "Beachten Sie, dass nur hinzugefügte Positionen ans Ende angefügt wurden." & vbCrLf & "Mengenänderungen o.ä. wurden nicht berücksichtigt!", , "Angebot wurde verändert")
            Else
                MsgBox("Die Positionen aus dem Datenbestand 'Angebot/Blankett' wurden in den Datenbestand 'Materialbedarf/Auftragsbestätigung/Schlussrechnung' übernommen.", , "Angebot")
            End If
            AngebotSperrenChecken(Con, AuftragNr, False, True)
        End If
        Exit Sub
L1:
        i += 1
        If i < 3 Then
            Resume L0
        End If
        Resume Next
    End Sub


    ''' <summary>
    ''' Changes one column of either an invoice row (AbschlagRechnungÄndern True, the default) or
    ''' the order row itself (False). ÄndereWert names the column, and NeuerWert is assigned as it
    ''' is, so it must convert to that column's type. Only a single matching row is changed; with
    ''' zero or several matching rows the call does nothing.
    ''' </summary>
    Public Shared Sub AB_RechnungÄndern(ByVal Con As SqlClient.SqlConnection, ByVal AuftragNr As String, ByVal RechnungNr As String, ByVal ÄndereWert As String, ByVal NeuerWert As Object, Optional ByVal AbschlagRechnungÄndern As Boolean = True)
        If AbschlagRechnungÄndern Then
            ' This adapter is built on the passed connection, while the order adapter in the other
            ' branch is created without one.
            Dim taRechnungen As New tblAuftrag_RechnungenTableAdapters.Auftrag_RechnungenTableAdapter(Con)
            Dim dtTemp As tblAuftrag_Rechnungen.Auftrag_RechnungenDataTable = taRechnungen.GetRechnung(AuftragNr, RechnungNr)
            If dtTemp.Rows.Count = 1 Then
                Dim drTemp As tblAuftrag_Rechnungen.Auftrag_RechnungenRow = dtTemp.Rows(0)
                Select Case ÄndereWert
                    ' Changing the rate recomputes the amounts, and MwSt_Satz is used as a
                    ' fraction. A net amount of 100 with rate 0.19 gives 100 * 1.19 = 119 as gross
                    ' before SetNachkomma with 2, and MwSt then becomes 119 - 100 = 19. A net
                    ' amount of 0 leaves the old gross in place, so MwSt equals that gross.
                    Case "MwSt"
                        drTemp.MwSt_Satz = NeuerWert
                        If Not IsDBNull(drTemp._RechBetrag_Netto_) Then
                            If drTemp._RechBetrag_Netto_ <> 0 Then
                                drTemp._RechBetrag_Brutto_ = evrovanProjektauftrag.SetNachkomma(drTemp._RechBetrag_Netto_ * (1 + drTemp.MwSt_Satz), 2)
                            End If
                        End If
                        drTemp._RechBetrag_Netto_ = SetNachkomma(drTemp._RechBetrag_Netto_, 2)
                        drTemp.MwSt = drTemp._RechBetrag_Brutto_ - drTemp._RechBetrag_Netto_
                        taRechnungen.Update(drTemp)
                    ' These columns take NeuerWert directly through the column name; under Option
                    ' Compare Text a name written as "mwstart" matches as well.
                    Case "MwStArt", "Gegenkonto", "RechnungGedruckt"
                        drTemp(ÄndereWert) = NeuerWert
                        taRechnungen.Update(drTemp)
                    Case Else
                        ' Any other column name is refused with an exception, whereas the order
                        ' branch below ignores unknown names without an error.
                        Throw New ApplicationException("Ungültiger Spaltenname für Abschlagsrechnungsänderung angegeben")
                End Select
            End If
        Else
            ' The order row is loaded by AuftragNr alone, so RechnungNr has no effect in this
            ' branch.
            Dim taProjektauftrag As New tblAuftragTableAdapters.AuftragTableAdapter()
            Dim dtTemp As tblAuftrag.AuftragDataTable = taProjektauftrag.GetDataByAuftragNr(AuftragNr)
            If dtTemp.Rows.Count = 1 Then
                Dim drTemp As tblAuftrag.AuftragRow = dtTemp.Rows(0)
                Select Case ÄndereWert
                    ' The order branch also accepts AngebotGesperrt and BearbeitungsStatus but not
                    ' MwSt, so no amounts are recomputed here.
                    Case "MwStArt", "Gegenkonto", "RechnungGedruckt", "AngebotGesperrt", "BearbeitungsStatus"
                        drTemp(ÄndereWert) = NeuerWert
                        taProjektauftrag.Update(drTemp)
                End Select
            End If
        End If
    End Sub

End Class
