' Builds a word dictionary for full-text search and writes it, with a record-to-word index, into
' QuateroVolltext tables. Woerterbuch is shared state, and it is filled in a fixed order.
' CreateWoerterbuch or CreateWoerterbuchArtikel first reset it and load the dictionary file with
' negative IDs. They then add database text through AddToWoerterbuch, whose rows GetTeilStrings
' splits into words. IndexAufbauen or IndexAufbauenArtikel then assign IDs, replace the table
' contents and link records to words via CreateIndex. Keys are upper-cased because SortedList
' lookups use their own comparer and ignore Option Compare Text.
Option Compare Text
Imports Quatero.Basis.Datenbank
Public Class clsProjektRegieWoerterbuch
    Private objColResult As New SortedList(Of String, SortedList(Of String, clsWort)) ' Sortiert nach Auftragsnummern
    Private objColAuftragWorte As SortedList(Of String, clsWort) ' Worte eines Auftrags
    ''' <summary>
    ''' Counts rows across all SubAddToWoerterbuch calls for the object's lifetime and is never
    ''' reset, so the progress output every 10,000 rows spans all sources.
    ''' </summary>
    Private intVerarbeitet As Integer

    ''' <summary>
    ''' Must be created by CreateWoerterbuch or CreateWoerterbuchArtikel before any other method
    ''' runs, since they use it without a Nothing check; the key is the upper-cased word with ß as
    ''' ss, and the value keeps the first spelling seen.
    ''' </summary>
    Public Property Woerterbuch As SortedList(Of String, clsWort)

    ''' <summary>
    ''' Tabelle may be a whole join expression, and the WHERE part is added only for a non-empty
    ''' strWhere.
    ''' </summary>
    Private Sub AddToWoerterbuch(ByVal Tabelle As String, ByVal Felder As String, Optional ByVal strWhere As String = "")
        Dim objDT As DataTable = OpenDataset("SELECT " & Felder & " FROM " & Tabelle & IIf(strWhere <> "", " WHERE " & strWhere, "")).Tables(0)
        SubAddToWoerterbuch(objDT)

    End Sub
    ''' <summary>
    ''' Line breaks and each separator character become spaces, and ß becomes ss; the trimmed text
    ''' is then split on single spaces. For example, "Tür-Nr. 12" gives "Tür", "Nr", "" and "12", so
    ''' callers must drop empty entries.
    ''' </summary>
    Private Function GetTeilStrings(ByVal strT As String) As String()

        strT = Replace(strT, vbNewLine, " ")
        Dim strTrenner As String = ".-,;:!§$%&/()[]}{?\+*'""" & Chr(10) & Chr(13)
        For Each TR As Char In strTrenner
            strT = Replace(strT, TR, " ")
        Next
        strT = Replace(strT, "ß", "ss", 1, -1, CompareMethod.Binary)

        Dim TeilStr() As String = Split(Trim(strT), " ")

        Return TeilStr
    End Function
    ''' <summary>
    ''' All columns of a row are joined into one text, so a word counts the same whichever column it
    ''' is in. A new word enters with ID 0, marking it as found in the data, and with Anzahl 1; each
    ''' repeat, including of a file word, adds 1.
    ''' </summary>
    Private Sub SubAddToWoerterbuch(ByVal objDT As DataTable)

        Dim WorteFeld As String
        Dim TeilStr() As String
        Dim objWort As clsWort

        For Each objDR As DataRow In objDT.Rows
            WorteFeld = ""
            For Each objDC As DataColumn In objDT.Columns
                WorteFeld &= " " & objDR(objDC.ColumnName).ToString
            Next

            TeilStr = GetTeilStrings(WorteFeld) ' Vorbereiten der Trennung von Worten

            For Each s As String In TeilStr
                s = Trim(s)
                If s <> "" Then
                    If Woerterbuch.ContainsKey(UCase(s)) Then
                        objWort = Woerterbuch.Item(UCase(s))
                        objWort.Anzahl += 1 ' Worte Zählen
                    Else
                        Woerterbuch.Add(UCase(s), New clsWort(0, s))
                    End If
                End If
            Next
            intVerarbeitet += 1
            If intVerarbeitet Mod 10000 = 0 Then Debug.Print("AddToWoerterbuch: " & intVerarbeitet)
        Next
    End Sub
    ''' <summary>
    ''' Each row of the query is linked to the dictionary words in its text, skipping words that are
    ''' not in the dictionary. The row's Nummer column and the word ID are written through
    ''' objCmdInsertVT, which must be prepared before this is called.
    ''' </summary>
    Private Sub CreateIndex(ByVal Tabelle As String, ByVal Felder As String, ByVal FeldnameAuftragNr As String)

        Dim objDT As DataTable = OpenDataset("SELECT " & Felder & " FROM " & Tabelle).Tables(0)

        ' für alle Datensätze Index aufbauen
        Dim strWortFeld As String
        Dim TeilStr() As String
        Dim i As Integer
        Dim objWort As clsWort
        For Each objDR As DataRow In objDT.Rows 'Worte werden zu Id zugeordnet

            ' A new list for each row, so each word ID is inserted at most once per record.
            objColAuftragWorte = New SortedList(Of String, clsWort)
            strWortFeld = ""
            For Each objDC As DataColumn In objDT.Columns
                strWortFeld &= " " & objDR(objDC.ColumnName).ToString
            Next

            TeilStr = GetTeilStrings(strWortFeld)

            For Each strComp As String In TeilStr
                strComp = Trim(strComp)
                If strComp <> "" Then
                    If Woerterbuch.ContainsKey(UCase(strComp)) Then
                        If Not objColAuftragWorte.ContainsKey(UCase(strComp)) Then
                            objWort = Woerterbuch.Item(UCase(strComp))
                            objColAuftragWorte.Add(UCase(strComp), objWort)
                            objCmdInsertVT.Parameters("@Nummer").Value = objDR("Nummer")
                            objCmdInsertVT.Parameters("@IDWort").Value = objWort.ID
                            objCmdInsertVT.ExecuteNonQuery()

                            ' Teilworte
                            For T1 As Integer = 1 To strComp.Length - 2
                                For T2 As Integer = T1 + 1 To strComp.Length
                                    Dim strPart As String = Mid(strComp, T1, T2 - T1)
                                    If Woerterbuch.ContainsKey(strPart) Then
                                        If Not objColAuftragWorte.ContainsKey(strPart) Then
                                            objWort = Woerterbuch.Item(UCase(strPart))
                                            objColAuftragWorte.Add(strPart, objWort)
                                            objCmdInsertVT.Parameters("@Nummer").Value = objDR("Nummer")
                                            objCmdInsertVT.Parameters("@IDWort").Value = objWort.ID
                                            objCmdInsertVT.ExecuteNonQuery()
                                        End If
                                    End If

                                Next
                            Next

                        End If

                    Else
                        Debug.Print("")
                    End If
                End If

            Next
            i += 1

        Next

    End Sub

    ''' <summary>
    ''' Lines starting with # and blank lines are skipped, and only the text before the first slash
    ''' is kept, e.g. "Haus/ABC" becomes "Haus". New words get IDs -1, -2, and so on, and a
    ''' duplicate after upper-casing keeps its first entry.
    ''' </summary>
    Public Sub WörterbuchEinlesen()

        Dim intFileNo As Integer = FreeFile()
        Dim strLine As String
        Dim intPos As Integer
        Dim intNegID As Integer = 0

        FileOpen(intFileNo, "F:\testen\de_DE_frami.dic", OpenMode.Input)

        Do While Not EOF(intFileNo)
            strLine = LineInput(intFileNo)
            If Left(strLine, 1) <> "#" Then ' Kommentare übergehen
                If strLine.Trim <> "" Then
                    intPos = InStr(strLine, "/")
                    If intPos > 0 Then
                        strLine = Replace(Left(strLine, intPos - 1), "ß", "ss", 1, -1, CompareMethod.Binary)
                    Else
                        strLine = Replace(strLine, "ß", "ss", 1, -1, CompareMethod.Binary)
                    End If
                    If Not Woerterbuch.ContainsKey(UCase(strLine)) Then
                        intNegID -= 1
                        Woerterbuch.Add(UCase(strLine), New clsWort(intNegID, strLine))
                    End If
                End If

            End If

        Loop

        FileClose(intFileNo)

    End Sub
    Private Sub ArtikelToWoerterbuch()
        AddToWoerterbuch("Artikel", "BestellNr,ArtikelNummer,MatchCode,Text1,Text2,Text3")
    End Sub
    ''' <summary>
    ''' The file is loaded first so its words keep negative IDs; article text only raises their
    ''' counts or adds ID-0 words.
    ''' </summary>
    Public Sub CreateWoerterbuchArtikel()

        Woerterbuch = New SortedList(Of String, clsWort)

        WörterbuchEinlesen()
        ArtikelToWoerterbuch()
        IndexAufbauenArtikel()
    End Sub
    ''' <summary>
    ''' Builds no index; IndexAufbauen must follow with this same Woerterbuch.
    ''' </summary>
    Public Sub CreateWoerterbuch()
        Dim intID As Integer = 1
        Woerterbuch = New SortedList(Of String, clsWort)

        WörterbuchEinlesen()
        AddToWoerterbuch("SAuftragSuche", "AuftragNr,Anzeige_AuftragNr,Sachbearbeiter,SachbearbeiterProStatus,Verkäufer,Bauleiter,Datum,AngebotNr,Bemerkung,Gewerk,RechnungNr,Abgabetermin,LVDatum,DruckDatumSchlussrechnung,DruckDatumAngebot,Datum,ZuHänden_Kunde,ZuHänden_Anschrift,VertretenDurch_Anschrift,VertretenDurch_Kunde")
        AddToWoerterbuch("Projekte", "ProjektNr,Bezeichnung,AnlageDatum")
        AddToWoerterbuch("Auftrag_Rechnungen", "Rechnung_AuftragNr,RechnungNr,RechDatum")
        AddToWoerterbuch("SAuftrag_Lieferschein_MitDruckDatum", "Lieferschein_AuftragNr,LieferscheinNr,Druckdatum")
        AddToWoerterbuch("Auftrag_Gutschriften", "Gutschrift_AuftragNr,GutschriftNr,Datum")
        AddToWoerterbuch("Projekte INNER JOIN Adressen AS A ON Projekte.AdrKunde=A.Nummer AND A.Gruppe=1", "Projekte.ProjektNr,A.Suchname,A.zuHänden,A.Anrede,A.Name1,A.Name2,A.Name3,A.Telefon,A.Fax,A.Straße,A.PLZ,A.ORT,A.EMail,A.Nummer,A.Handy,A.Bemerkung")
        AddToWoerterbuch("Projekte INNER JOIN Adressen AS A ON Projekte.AdrAuftragAnschrift=A.Nummer AND A.Gruppe=1", "Projekte.ProjektNr,A.Suchname,A.zuHänden,A.Anrede,A.Name1,A.Name2,A.Name3,A.Telefon,A.Fax,A.Straße,A.PLZ,A.ORT,A.EMail,A.Nummer,A.Handy,A.Bemerkung")


    End Sub

    ''' <summary>
    ''' Empties both target tables, then gives every word a new sequential ID from 1, overwriting
    ''' the negative file IDs. Finally it writes one Auftrag_VT row per objColResult entry. The
    ''' CreateIndex calls at the start need objCmdInsertVT to be set up already.
    ''' </summary>
    Public Sub IndexAufbauen()
        Dim intID As Integer = 1
        Dim objCmd As New Data.SqlClient.SqlCommand

        objColResult = New SortedList(Of String, SortedList(Of String, clsWort))

        CreateIndex("SAuftragSuche", "AuftragNr,Anzeige_AuftragNr,Sachbearbeiter,SachbearbeiterProStatus,Verkäufer,Bauleiter,Datum,AngebotNr,Bemerkung,Gewerk,RechnungNr,Abgabetermin,LVDatum,DruckDatumSchlussrechnung,DruckDatumAngebot,Datum,ZuHänden_Kunde,ZuHänden_Anschrift,VertretenDurch_Anschrift,VertretenDurch_Kunde", "AuftragNr")
        CreateIndex("Projekte", "ProjektNr,Bezeichnung,AnlageDatum", "ProjektNr")
        CreateIndex("Auftrag_Rechnungen", "Rechnung_AuftragNr,RechnungNr,RechDatum", "Rechnung_AuftragNr")
        CreateIndex("SAuftrag_Lieferschein_MitDruckDatum", "Lieferschein_AuftragNr,LieferscheinNr,Druckdatum", "Lieferschein_AuftragNr")
        CreateIndex("Auftrag_Gutschriften", "Gutschrift_AuftragNr,GutschriftNr,Datum", "Gutschrift_AuftragNr")
        CreateIndex("Projekte INNER JOIN Adressen AS A ON Projekte.AdrKunde=A.Nummer AND A.Gruppe=1", "Projekte.ProjektNr,A.Suchname,A.zuHänden,A.Anrede,A.Name1,A.Name2,A.Name3,A.Telefon,A.Fax,A.Straße,A.PLZ,A.ORT,A.EMail,A.Nummer,A.Handy,A.Bemerkung", "ProjektNr")
        CreateIndex("Projekte INNER JOIN Adressen AS A ON Projekte.AdrAuftragAnschrift=A.Nummer AND A.Gruppe=1", "Projekte.ProjektNr,A.Suchname,A.zuHänden,A.Anrede,A.Name1,A.Name2,A.Name3,A.Telefon,A.Fax,A.Straße,A.PLZ,A.ORT,A.EMail,A.Nummer,A.Handy,A.Bemerkung", "ProjektNr")
        ' In Datenbank übertragen

        objCmd.Connection = GetSqlCon()
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = "DELETE FROM QuateroVolltext.dbo.Woerterbuch_Fon"
        objCmd.ExecuteNonQuery()


        objCmd.CommandText = "DELETE FROM QuateroVolltext.dbo.Auftrag_VT"
        objCmd.ExecuteNonQuery()

        ' 1. Wörterbuch füllen

        objCmd.CommandText = "INSERT INTO QuateroVolltext.dbo.Woerterbuch_Fon(ID,Wort) VALUES(@ID,@Wort)"
        objCmd.Parameters.AddWithValue("@ID", intID)
        objCmd.Parameters.AddWithValue("@Wort", "")

        For Each objKVP As KeyValuePair(Of String, clsWort) In Woerterbuch
            objKVP.Value.ID = intID
            objCmd.Parameters("@ID").Value = intID
            objCmd.Parameters("@Wort").Value = objKVP.Value.Value
            Try
                objCmd.ExecuteNonQuery()

                ' intID advances only after a successful insert, so a word whose insert throws
                ' keeps an ID that the next word gets too.
                intID += 1
            Catch ex As Exception

            End Try
        Next
        objCmd.Parameters.Clear()

        ' Index-Tabelle
        objCmd.CommandText = "INSERT INTO QuateroVolltext.dbo.Auftrag_VT(AuftragNr,IDWort) VALUES(@AuftragNr,@IDWort)"
        objCmd.Parameters.AddWithValue("@AuftragNr", "")
        objCmd.Parameters.AddWithValue("@IDWort", intID)
        ' Uses the IDs assigned in step 1, so the dictionary must be written first.
        For Each objKVP As KeyValuePair(Of String, SortedList(Of String, clsWort)) In objColResult
            objCmd.Parameters("@AuftragNr").Value = objKVP.Key
            For Each tmpWort As KeyValuePair(Of String, clsWort) In objKVP.Value
                objCmd.Parameters("@IDWort").Value = tmpWort.Value.ID
                objCmd.ExecuteNonQuery()
            Next

        Next

    End Sub
    Private objCmdInsertVT As Data.SqlClient.SqlCommand
    ''' <summary>
    ''' Only ID-0 data words are numbered 1, 2, and so on in key order, while file words keep their
    ''' negative IDs, and Anzahl is stored too. For example, file word "HAUS" stays -1, and data
    ''' words "ABC" and "XY" become 1 and 2.
    ''' </summary>
    Public Sub IndexAufbauenArtikel()
        Dim intID As Integer = 1
        Dim objCmd As New Data.SqlClient.SqlCommand

        objColResult = New SortedList(Of String, SortedList(Of String, clsWort))

        ' In Datenbank übertragen

        objCmd.Connection = GetSqlCon()
        objCmd.CommandType = CommandType.Text
        objCmd.CommandText = "DELETE FROM QuateroVolltext.dbo.Woerterbuch_Fon"
        objCmd.ExecuteNonQuery()


        objCmd.CommandText = "DELETE FROM QuateroVolltext.dbo.Artikel_VT"
        objCmd.ExecuteNonQuery()

        ' 1. Wörterbuch füllen

        objCmd.CommandText = "INSERT INTO QuateroVolltext.dbo.Woerterbuch_Fon(ID,Wort,Anzahl) VALUES(@ID,@Wort,@Anzahl)"
        objCmd.Parameters.AddWithValue("@ID", intID)
        objCmd.Parameters.AddWithValue("@Wort", "")
        objCmd.Parameters.AddWithValue("@Anzahl", intID)

        For Each objKVP As KeyValuePair(Of String, clsWort) In Woerterbuch
            If objKVP.Value.ID = 0 Then
                objKVP.Value.ID = intID
                intID += 1
            End If

            objCmd.Parameters("@ID").Value = objKVP.Value.ID
            objCmd.Parameters("@Wort").Value = objKVP.Value.Value
            objCmd.Parameters("@Anzahl").Value = objKVP.Value.Anzahl
            Try
                objCmd.ExecuteNonQuery()

            Catch ex As Exception

            End Try
        Next

        ' Prepared after the dictionary insert, so CreateIndex links records to IDs that are
        ' already stored.
        objCmdInsertVT = New Data.SqlClient.SqlCommand

        objCmdInsertVT.Connection = GetSqlCon()
        objCmdInsertVT.CommandType = CommandType.Text
        objCmdInsertVT.CommandText = "INSERT INTO QuateroVolltext.dbo.Artikel_VT(Nummer,IDWort) VALUES(@Nummer,@IDWort)"
        objCmdInsertVT.Parameters.AddWithValue("@Nummer", intID)
        objCmdInsertVT.Parameters.AddWithValue("@IDWort", intID)

        CreateIndex("Artikel", "Nummer, BestellNr, ArtikelNummer, MatchCode, Text1, Text2, Text3", "Nummer")

    End Sub


End Class
