' Writes imported article data into the database: the parts of a bundle article, the publisher's
' supplier address, ISBN prefix assignments, delivery agents, keywords and the mapping of product
' groups. InsertBundleArtikel rebuilds the Artikel_Bundle rows of a head article after
' InsertBundleIdentNr has given each part its ident. LieferantenZuweisung derives a publisher
' prefix from the EAN and searches Adressen in group 3 by several criteria in a fixed priority. It
' then fills in a matched address, or creates a new one, through UpdateLieferantAdresse, which in
' turn calls getAuslieferung and Verlagszusammenschlusseintragen. Most database errors are caught
' and ignored, so a failed step ends only its own block and the method carries on.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datenbank

Partial Public Module modArtikel
    'Setzt in einer gefüllten BundleCollection die IdentNr der Bundleartikel
    Private Function InsertBundleIdentNr(ByRef colBundle As clsBundleCollection, artikelident As Long) As Long
        ' Each part gets the negated head article ident followed by its zero-based index, padded
        ' to at least two digits, so the parts of one head article get distinct idents that are
        ' all negative. For example, head 1234 with part index 5 gives "-123405". A null
        ' collection or a null entry is skipped.
        If Not (colBundle Is Nothing) Then
            For i As Integer = 0 To colBundle.Count - 1
                If Not (colBundle(i) Is Nothing) Then
                    With colBundle(i)
                        ' BUG 462 : Wir benötigen eine individuelle unique IdentNr, bei Deadlocks gab es sonst eine doppelte Zuordnung von IdentNr
                        .BundleArtikelIdent = CStr(artikelident * -1) & i.ToString.PadLeft(2, "0"c)
                    End With
                End If
            Next i
        End If
    End Function

    'Setzt den Bundle-Datensatz
    Private Sub InsertBundleArtikel(artikel As clsBaseLiBraSArtikel)

        ' There are three outcomes. With bundle processing off, the whole table is emptied. A
        ' qualifying bundle article has its rows rebuilt unless it is blocked. Any other article
        ' has its rows deleted.
        If GlobalVar.BundleVerarbeitungAktiv Then

            ' A qualifying article needs a positive ident, must be flagged as a bundle and must
            ' have a part collection.
            If artikel.Artikelident > 0 AndAlso artikel.isBundleArtikel AndAlso artikel.ContainedBundleArtikel IsNot Nothing Then

                Try
                    'überschreiben?

                    Dim blnBlock = DLookupBool("BundleBlockieren", "Artikel", "Artikelident=" & artikel.Artikelident, False)
                    ' When the head article's BundleBlockieren flag is set, its stored rows are
                    ' left as they are. The lookup's fallback is False, so a missing value does
                    ' not block.
                    If Not blnBlock Then

                        'Getting each unique BundleArtikel in Libras.Bundle
                        With artikel
                            ' The idents have to exist before the loop, because @Internalident
                            ' reads BundleArtikelIdent for each part.
                            InsertBundleIdentNr(.ContainedBundleArtikel, artikel.Artikelident)
                        End With

                        Dim cmd As New SqlCommand

                        cmd.Connection = SQLConnect.GetSqlCon
                        cmd.CommandType = CommandType.Text

                        ' The old rows are deleted first, so that rewriting a bundle replaces its
                        ' parts instead of adding to them.
                        cmd.CommandText = "DELETE FROM Artikel_Bundle WHERE KopfArtikelident=@Artikelident"
                        cmd.Parameters.Add("@Artikelident", SqlDbType.Int).Value = artikel.Artikelident
                        ' A failed delete is ignored and the inserts still run.
                        Try
                            cmd.ExecuteNonQuery()
                        Catch objException As Exception
                        End Try

                        cmd.CommandText = ""
                        ' The command is reused for the inserts, and their parameter names repeat
                        ' @Artikelident, so the delete's parameters must be cleared first.
                        cmd.Parameters.Clear()
                        cmd.CommandText = "INSERT INTO Artikel_Bundle (KopfArtikelident, EAN, MWST, VK, Anzahl, Bezeichnung, ZollWarennummer, Leistungsart, Internalident) VALUES (@Artikelident, @EAN, @MWST, @VK, @Anzahl, @Bezeichnung, @ZollWarennummer, @Leistungsart, @Internalident)"

                        For i As Integer = 0 To artikel.ContainedBundleArtikel.Count - 1
                            If Not (artikel.ContainedBundleArtikel(i) Is Nothing) Then
                                With artikel.ContainedBundleArtikel(i)
                                    ' All parameters are added again for each part and cleared
                                    ' after each execute. Adding a name twice to one command would
                                    ' otherwise fail.
                                    cmd.Parameters.Add("@Artikelident", SqlDbType.Int).Value = artikel.Artikelident
                                    ' Hyphens are removed from the article number before it is
                                    ' stored as the EAN.
                                    cmd.Parameters.Add("@EAN", SqlDbType.NVarChar, cLenBarsortiment).Value = nz(.Artikelnummer, "").Replace("-", "")
                                    ' VAT type and gross price come from the first price entry. If
                                    ' reading it throws, the outer handler catches it and no later
                                    ' parts are written.
                                    cmd.Parameters.Add("@MWST", SqlDbType.TinyInt).Value = CInt(.Preise(0).MWSTArt)
                                    cmd.Parameters.Add("@VK", SqlDbType.Float).Value = .Preise(0).VKBrutto
                                    cmd.Parameters.Add("@Anzahl", SqlDbType.Float).Value = .Anzahl
                                    ' A part with no title gets a generic label: "Anteil Print" at
                                    ' index 0 and "Anteil Digital" at every later index.
                                    If nz(.Titel, "") = "" Then
                                        If i > 0 Then
                                            cmd.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 200).Value = "Anteil Digital"
                                        Else
                                            cmd.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 200).Value = "Anteil Print"
                                        End If
                                    Else
                                        cmd.Parameters.Add("@Bezeichnung", SqlDbType.NVarChar, 200).Value = nz(.Titel, "")
                                    End If
                                    cmd.Parameters.Add("@ZollWarennummer", SqlDbType.NVarChar, 80).Value = nz(.Zolltarifnummer, "")
                                    cmd.Parameters.Add("@Leistungsart", SqlDbType.TinyInt).Value = CInt(.Leistungsart)
                                    ' The string ident, for example "-123405", is converted to the
                                    ' int parameter type when the command runs.
                                    cmd.Parameters.Add("@Internalident", SqlDbType.Int).Value = .BundleArtikelIdent
                                    ' Each insert has its own handler, so one failing part does
                                    ' not stop the rest.
                                    Try
                                        cmd.ExecuteNonQuery()
                                    Catch objException As Exception
                                    End Try
                                    cmd.Parameters.Clear()
                                End With
                            End If
                        Next i

                        cmd = Nothing

                    End If
                Catch objException As Exception
                End Try

            Else

                ' When the article does not qualify, any rows stored earlier under its ident are
                ' deleted, so no stale parts remain.
                Dim cmd As New SqlCommand

                cmd.Connection = SQLConnect.GetSqlCon
                cmd.CommandType = CommandType.Text

                cmd.CommandText = "DELETE FROM Artikel_Bundle WHERE KopfArtikelident=@Artikelident"
                cmd.Parameters.Add("@Artikelident", SqlDbType.Int).Value = artikel.Artikelident
                Try
                    cmd.ExecuteNonQuery()
                Catch objException As Exception
                End Try

                cmd = Nothing

            End If

        Else

            ' With bundle processing switched off, every row of every article is removed.
            SQLConnect.RunSql("TRUNCATE TABLE Artikel_Bundle")

        End If

    End Sub

    ''' <summary>
    '''   Automatische Suche und ggf. Anlegen eines Lieferanteneintrags auf Basis
    '''   des im Artikeldatensatz erkannten Verlages.
    ''' 
    '''	 25.10.2018
    ''' </summary>
    Private Sub LieferantenZuweisung(Artikel As clsBaseLiBraSArtikel)
        Dim strSqlSelect As String = ""
        Dim strSqlSelect1 As String = ""
        Dim strSqlSelect2 As String = ""
        Dim strSqlSelect_ZuDef As String = ""
        Dim lngNummer As String = ""
        Dim strNPNeuerVerlag As String = ""
        Dim blnFound As Boolean = False
        Dim strVerlagsStammNr As String = ""

        Try
            ' An empty address object is created when none is set, so the prefix accesses below do
            ' not hit Nothing.
            If (Artikel.VerlagAdresse Is Nothing) Then Artikel.VerlagAdresse = New clsBaseLiBraSAdresse

            ' Alle ISBN-Präfixe des Verlags zu suche und Anlage eines neuen Verlags verwenden, nicht nur die erste
            If (Artikel.VerlagAdresse.ISBNPrefix.Count > 0) Then
                ' A stem number is derived only when the prefix list is empty or its first entry
                ' is empty. A prefix that is already present is kept unchanged.
                If (Artikel.VerlagAdresse.ISBNPrefix(0) = "") Then
                    ' Get_StammNr receives a hyphenated number, so an EAN without hyphens is
                    ' formatted with FormatISBN first.
                    If Artikel.EAN.Value.Contains("-") Then
                        strVerlagsStammNr = Get_StammNr(Artikel.EAN.Value)
                    Else
                        strVerlagsStammNr = Get_StammNr(FormatISBN(Artikel.EAN.Value))
                    End If
                End If
            Else
                If Artikel.EAN.Value.Contains("-") Then
                    strVerlagsStammNr = Get_StammNr(Artikel.EAN.Value)
                Else
                    strVerlagsStammNr = Get_StammNr(FormatISBN(Artikel.EAN.Value))
                End If
            End If

            ' Wenn die Stammnummer mit 978-Bindestrich beginnt muss dies in der Datenbank auch so hinterlegt werden damit
            '  wir LiBraS Datensätze später zuordnen können. Dies muss auch für den Fall sein, das der Verlag noch nicht
            '  hinterlegt ist und jetzt angelegt wird.
            If Not UtilStrings.StringLeer(strVerlagsStammNr) Then
                ' The stem is stored with a "978-" lead. A stem that already contains "978-" is
                ' added as it is. "-3-16" becomes "978-3-16", and "3-16" also becomes "978-3-16".
                If InStr(strVerlagsStammNr, "978-") > 0 THen
                    Artikel.VerlagAdresse.ISBNPrefix.Add(strVerlagsStammNr)
                else
                    If Left(strVerlagsStammNr, 1) = "-" Then
                        Artikel.VerlagAdresse.ISBNPrefix.Add("978" & strVerlagsStammNr)
                    Else
                        Artikel.VerlagAdresse.ISBNPrefix.Add("978-" & strVerlagsStammNr)
                    End If
                End If
            End If

        Catch objException As Exception
        End Try

        Try
            ' Up to three searches are built, by trade number (VKN), by name with LIKE, and by
            ' stem number. Apostrophes are doubled inside the literals.
            If (Artikel.VerlagsVKN <> "") Then
                strSqlSelect = "SELECT * from Adressen WHERE GRUPPE=3 AND VerkehrsNr='" & Replace(Artikel.VerlagsVKN, "'", "''") & "'"
            End If

            If (Artikel.Verlag <> "") Then
                strSqlSelect1 = "SELECT * FROM Adressen WHERE Gruppe=3 AND Suchname LIKE '%" & Replace(Artikel.Verlag, "'", "''") & "%'"
            End If

            ' Only the first prefix drives the stem search and the value written to the address.
            ' If this access throws, the handler keeps the queries built up to that point.
            If (Artikel.VerlagAdresse.ISBNPrefix(0) <> "") Then
                strNPNeuerVerlag = Artikel.VerlagAdresse.ISBNPrefix(0)
                strSqlSelect2 = "SELECT * FROM Adressen WHERE Gruppe=3 AND VerlagsStammNr LIKE '%" & Replace(strNPNeuerVerlag, "'", "''") & "%'"

                ' The assignment table is searched for all prefixes, joined with OR, comparing
                ' values with hyphens removed on both sides. For example, "978-3-16" matches a
                ' stored "9783-16".
                strSqlSelect_ZuDef = "SELECT AdressGruppe, AdressNummer, Bezeichnung, VerlagzusammenschlussBezeichnung FROM Artikel_VerlagsZuweisung WHERE "
                If Trim(Artikel.VerlagAdresse.ISBNPrefix(0).Replace("-", "")) <> "" Then
                    strSqlSelect_ZuDef &= "REPLACE(Artikel_VerlagsZuweisung.ISBNPräfix,'-','') = '" & Artikel.VerlagAdresse.ISBNPrefix(0).Replace("-", "").Replace("'", "''") & "' "
                End If
                For i As Integer = 1 To Artikel.VerlagAdresse.ISBNPrefix.Count - 1
                    If Trim(Artikel.VerlagAdresse.ISBNPrefix(i).Replace("-", "")) <> "" Then
                        strSqlSelect_ZuDef &= " OR REPLACE(Artikel_VerlagsZuweisung.ISBNPräfix,'-','') = '" & Artikel.VerlagAdresse.ISBNPrefix(i).Replace("-", "").Replace("'", "''") & "'"
                    End If

                Next
            End If

        Catch objException As Exception
        End Try

        ' Without a trade number, a name or a prefix, there is nothing to search for.
        If strSqlSelect2 = "" And strSqlSelect1 = "" And strSqlSelect = "" Then
            Exit Sub
        End If

        ' The online supplier search runs only when this setting is "1". Its default is "0".
        If VorgabeStr.GetVorgabewert("OnlineSucheLieferantZuweisen", "0") = "1" Then

            Dim sqlCmd As New SqlCommand
            sqlCmd.Connection = SQLConnect.GetSqlCon
            Dim ds As DataSet

            Try

                sqlCmd.CommandType = CommandType.Text

                ' Abgleich nach ISBN-Präfix und Verarbeitung
                If (strSqlSelect_ZuDef <> "") Then

                    ds = OpenRecordset(strSqlSelect_ZuDef)
                    ' blnFound records whether any search returned at least one row. Only when
                    ' none did can a new publisher be created below.
                    blnFound = ds.Tables(0).Rows.Count > 0
                    ' Exactly one assignment row registers the article's prefixes under that row's
                    ' AdressNummer and Bezeichnung. The searches below still run.
                    If ds.Tables(0).Rows.Count = 1 Then

                        lngNummer = ds.Tables(0).Rows(0).Item("AdressNummer")

                        Dim strBezeichnung As String = nz(ds.Tables(0).Rows(0).Item("Bezeichnung").ToString(), "")
                        Verlagszusammenschlusseintragen(Artikel, lngNummer, strBezeichnung)

                    End If

                End If

                ' 1. Prio: Nach VKN gelieferten Verlagsdaten prüfen und Anpassen
                If (strSqlSelect <> "") Then

                    ' Datensatz öffnen, der die VKN hat
                    ds = OpenRecordset(strSqlSelect)
                    blnFound = ds.Tables(0).Rows.Count > 0 Or blnFound
                    ' First priority is the trade number. With exactly one match and a known
                    ' prefix, the stored stem is replaced by the prefix when it is empty or
                    ' already contains the prefix. Then the address is filled in and the method
                    ' ends.
                    If ds.Tables(0).Rows.Count = 1 Then

                        If strNPNeuerVerlag <> "" Then

                            lngNummer = ds.Tables(0).Rows(0).Item("AdressID").ToString

                            ' Wenn VerlagsStammNr leer?
                            If (ds.Tables(0).Rows(0).Item("VerlagsStammNr").ToString = "") Then

                                'ISBNPrefix setzen
                                sqlCmd.CommandText = "UPDATE ADRESSEN SET VerlagsStammNr='" & Replace(strNPNeuerVerlag, "'", "''") & "' WHERE AdressID=" & lngNummer
                                sqlCmd.ExecuteNonQuery
                                UpdateLieferantAdresse(ds, Artikel, strSqlSelect)
                                Exit Sub

                            Else

                                ' For example, a stored "978-3-161" contains "978-3-16" and is
                                ' overwritten with "978-3-16". A stored value that does not
                                ' contain the prefix changes nothing, and the next search runs.
                                If ds.Tables(0).Rows(0).Item("VerlagsStammNr").ToString.Contains(strNPNeuerVerlag) Then

                                    'ISBNPrefix in Liste?
                                    sqlCmd.CommandText = "UPDATE ADRESSEN SET VerlagsStammNr='" & Replace(strNPNeuerVerlag, "'", "''") & "' WHERE AdressID=" & lngNummer
                                    sqlCmd.ExecuteNonQuery
                                    UpdateLieferantAdresse(ds, Artikel, strSqlSelect)
                                    Exit Sub

                                End If

                            End If

                        End If

                    End If

                End If

                ' 2. Prio: Nach ISBN_Präfix gelieferten Verlagsdaten prüfen und Anpassen
                If (strSqlSelect2 <> "") Then

                    ' Datensatz öffnen, der die VKN hat
                    ds = OpenRecordset(strSqlSelect2)
                    blnFound = ds.Tables(0).Rows.Count > 0 Or blnFound
                    ' Second priority is the stem number. With exactly one match and a known trade
                    ' number, the number is written only when the address has none. Then the
                    ' method ends.
                    If ds.Tables(0).Rows.Count = 1 Then
                        If (Artikel.VerlagsVKN <> "") Then
                            lngNummer = ds.Tables(0).Rows(0).Item("AdressID").ToString

                            ' Wenn VerlagsStammNr leer?
                            If (ds.Tables(0).Rows(0).Item("VerkehrsNr").ToString = "") Then

                                'VKN setzen
                                sqlCmd.CommandText = "UPDATE ADRESSEN SET VerkehrsNr='" & Replace(Artikel.VerlagsVKN, "'", "''") & "' WHERE AdressID=" & lngNummer
                                sqlCmd.ExecuteNonQuery
                                UpdateLieferantAdresse(ds, Artikel, strSqlSelect2)
                                blnFound = True
                                Exit Sub

                            End If
                        End If
                    End If
                End If

                ' 3. Prio: Verlagsdaten nach Suchname prüfen und Anpassen
                If (strSqlSelect1 <> "") Then

                    ' Datensatz öffnen, der die VKN hat
                    ds = OpenRecordset(strSqlSelect1)
                    blnFound = ds.Tables(0).Rows.Count > 0 Or blnFound
                    ' Third priority is the name. With exactly one match and a prefix or trade
                    ' number at hand, empty fields are filled and the stem is set. The address
                    ' update always runs here, and the method ends.
                    If ds.Tables(0).Rows.Count = 1 Then
                        If strNPNeuerVerlag <> "" Or Artikel.VerlagsVKN <> "" Then
                            lngNummer = ds.Tables(0).Rows(0).Item("AdressID").ToString

                            ' Wenn VKN leer und VKN vorhanden -> immer übernehmen, da die Suche auf der VKN beruht
                            If (Artikel.VerlagsVKN <> "") Then

                                If (ds.Tables(0).Rows(0).Item("VerkehrsNr").ToString = "") Then

                                    'VKN setzen
                                    sqlCmd.CommandText = "UPDATE ADRESSEN SET VerkehrsNr='" & Replace(Artikel.VerlagsVKN, "'", "''") & "' WHERE AdressID=" & lngNummer
                                    sqlCmd.ExecuteNonQuery

                                End If

                            End If

                            If strNPNeuerVerlag <> "" Then

                                ' Präfix in Verlagsdaten übernehmen, wenn die VerlagStammNr leer ist
                                If (ds.Tables(0).Rows(0).Item("VerlagsStammNr").ToString = "") Then

                                    'Präfix Setzen
                                    sqlCmd.CommandText = "UPDATE ADRESSEN SET VerlagsStammNr='" & Replace(strNPNeuerVerlag, "'", "''") & "' WHERE AdressID=" & lngNummer
                                    sqlCmd.ExecuteNonQuery

                                Else

                                    ' The stem is overwritten only when the stored value is empty
                                    ' or contains the prefix. Otherwise the stored stem stays.
                                    If (ds.Tables(0).Rows(0).Item("VerlagsStammNr").ToString.Contains(strNPNeuerVerlag)) Then

                                        'Präfix Setzen
                                        sqlCmd.CommandText = "UPDATE ADRESSEN SET VerlagsStammNr='" & Replace(strNPNeuerVerlag, "'", "''") & "' WHERE AdressID=" & lngNummer
                                        sqlCmd.ExecuteNonQuery

                                    End If

                                End If

                            End If

                            UpdateLieferantAdresse(ds, Artikel, strSqlSelect1)

                            Exit Sub
                        End If
                    End If


                End If

            Catch objException As Exception
            End Try

            ' A new publisher is created only when no search returned any row. Several matches in
            ' any search also prevent creation.
            Try

                ' Kein Verlag gefunden -> anlegen? wenn Suchname benutzt und Verlagsstammnummer ermittelt wurde und nicht ganz leer ist Artikel.VerlagsVKN <> "" 
                If blnFound = False Then
                    ' Creation needs a name, a trade number and at least one prefix. The first
                    ' prefix becomes VerlagsStammNr.
                    If Artikel.Verlag <> "" And Artikel.VerlagsVKN <> "" And (Artikel.VerlagAdresse IsNot Nothing AndAlso Artikel.VerlagAdresse.ISBNPrefix.Count > 0) Then
                        ' The number comes from Adr_FreieNummerSuchen for group 3. A result of
                        ' zero or less means no address is created.
                        Dim lFreieNummer As Long = Adr_FreieNummerSuchen(3)
                        If lFreieNummer > 0 Then
                            Try
                                sqlCmd.CommandText = _
                                    "INSERT INTO ADRESSEN (Gruppe, Nummer, Suchname, VerkehrsNr, VerlagsStammNr) " & _
                                    "Values(3, " & lFreieNummer & ", '" & Replace(Artikel.Verlag, "'", "''") & "', '" & Replace(Artikel.VerlagsVKN, "'", "''") & "', '" & Replace(Artikel.VerlagAdresse.ISBNPrefix(0), "'", "''") & "')"
                                sqlCmd.ExecuteNonQuery()

                                ' The new row is read back so that UpdateLieferantAdresse can fill
                                ' its contact fields and register its prefixes.
                                ds = OpenRecordset("SELECT * FROM Adressen WHERE Gruppe=3 AND Nummer=" & CStr(lFreieNummer))

                                If ds.Tables(0).Rows.Count = 1 Then
                                    UpdateLieferantAdresse(ds, Artikel, "SELECT * FROM Adressen WHERE Gruppe=3 AND Nummer=" & CStr(lFreieNummer))
                                End If

                            Catch objException As Exception
                            End Try

                        End If

                    End If
                End If

            Catch objException As Exception
            End Try

        End If

    End Sub

    'Backend automatisch aktualisieren
    Private Sub UpdateLieferantAdresse(objDataSet As DataSet, artikel As clsBaseLiBraSArtikel, strSelect As String)

        ' A column is filled only when it is DBNull and the article has a non-empty value, so
        ' existing address data is never overwritten. AuslieferungID is the exception.
        Dim blnUpdate = False

        If artikel.VerlagAdresse.Telefon <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("Telefon")) Then
                objDataSet.Tables(0).Rows(0).Item("Telefon") = artikel.VerlagAdresse.Telefon
                blnUpdate = True
            End If
        End If
        If artikel.VerlagAdresse.Fax <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("Fax")) Then
                objDataSet.Tables(0).Rows(0).Item("Fax") = artikel.VerlagAdresse.Fax
                blnUpdate = True
            End If
        End If
        If artikel.VerlagAdresse.Straße <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("Strasse")) Then
                objDataSet.Tables(0).Rows(0).Item("Strasse") = artikel.VerlagAdresse.Straße
                blnUpdate = True
            End If
        End If
        If artikel.VerlagAdresse.PLZ <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("PLZ")) Then
                objDataSet.Tables(0).Rows(0).Item("PLZ") = artikel.VerlagAdresse.PLZ
                blnUpdate = True
            End If
        End If
        If artikel.VerlagAdresse.Ort <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("Ort")) Then
                objDataSet.Tables(0).Rows(0).Item("Ort") = artikel.VerlagAdresse.Ort
                blnUpdate = True
            End If
        End If
        If artikel.VerlagAdresse.Email <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("eMail")) Then
                objDataSet.Tables(0).Rows(0).Item("eMail") = artikel.VerlagAdresse.Email
                blnUpdate = True
            End If
        End If

        'Auslieferung einfügen
        If artikel.VerlagAdresse.Auslieferung <> "" Then
            ' A delivery agent name always replaces AuslieferungID. getAuslieferung creates the
            ' agent if it does not exist yet.
            objDataSet.Tables(0).Rows(0).Item("AuslieferungID") = getAuslieferung(artikel.VerlagAdresse.Auslieferung)
            blnUpdate = True
        End If

        If artikel.VerlagAdresse.Auslieferung <> "" Then
            ' The name is also copied to Verlagsauslieferung, but only when it is shorter than
            ' cLenErschJahr. The flag is set either way.
            If artikel.VerlagAdresse.Auslieferung.Length < cLenErschJahr Then
                objDataSet.Tables(0).Rows(0).Item("Verlagsauslieferung") = artikel.VerlagAdresse.Auslieferung
            End If
            blnUpdate = True
        End If

        'Steuernummer einfügen
        If artikel.VerlagAdresse.UmsatzSteuerID <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("UmsatzSteuerID")) Then
                objDataSet.Tables(0).Rows(0).Item("UmsatzSteuerID") = artikel.VerlagAdresse.UmsatzSteuerID
                blnUpdate = True
            End If
        End If

        'URL einfügen
        If artikel.VerlagAdresse.URL <> "" Then
            If IsDBNull(objDataSet.Tables(0).Rows(0).Item("Website")) Then
                objDataSet.Tables(0).Rows(0).Item("Website") = artikel.VerlagAdresse.URL
                blnUpdate = True
            End If
        End If

        ' The data set is written back through the same select that loaded it, and only after a
        ' change. Prefix registration under the row's Nummer follows in every case.
        If blnUpdate Then
            UpdateRecordset(strSelect, objDataSet)
        End If

        'ISBN-Prefix eintragen
        Verlagszusammenschlusseintragen(artikel, objDataSet.Tables(0).Rows(0).Item("Nummer"))

    End Sub

    ''' <summary>
    ''' Inserts an assignment row in group 3 for each non-blank prefix that the table does not yet
    ''' hold. This runs only when VerlagsPräfixeEintragen is set.
    ''' </summary>
    Private Sub Verlagszusammenschlusseintragen(artikel As clsBaseLiBraSArtikel, AdrNummer As Long, Optional Bezeichnung As String = "")
        If GlobalVar.VerlagsPräfixeEintragen Then
            If artikel.VerlagAdresse IsNot Nothing AndAlso artikel.VerlagAdresse.ISBNPrefix IsNot Nothing Then
                ' A single handler covers the whole loop, so an error on one prefix skips all that
                ' follow it.
                Try
                    Dim rs As DataSet
                    For i = 0 To artikel.VerlagAdresse.ISBNPrefix.Count - 1
                        If Trim(artikel.VerlagAdresse.ISBNPrefix(i)) <> "" Then
                            ' The lookup uses the prefix without hyphens. A prefix inserted
                            ' earlier in the loop is therefore found again, and a repeated prefix
                            ' is not inserted twice.
                            rs = OpenRecordset("SELECT * FROM Artikel_VerlagsZuweisung WHERE ISBNPräfix = '" & Trim(artikel.VerlagAdresse.ISBNPrefix(i)).Replace("-", "").Replace("'", "''") & "'")
                            If rs.Tables(0).Rows.Count = 0 Then
                                Dim cmd = SQLConnect.GetSqlCon.CreateCommand
                                cmd.CommandText = "INSERT INTO Artikel_VerlagsZuweisung (AdressNummer, AdressGruppe, ISBNPräfix, Bezeichnung, Rabatt) VALUES(@AdrNummer, @AdrGruppe, @ISBNPräfix, @Bezeichnung, 0)"
                                cmd.Parameters.Add("@AdrNummer", System.Data.SqlDbType.Int).Value = AdrNummer
                                cmd.Parameters.Add("@AdrGruppe", System.Data.SqlDbType.Int).Value = 3
                                ' The hyphen-free string, for example "978316" from "978-3-16", is
                                ' converted to the Int parameter type when the command runs.
                                cmd.Parameters.Add("@ISBNPräfix", System.Data.SqlDbType.Int).Value = Trim(artikel.VerlagAdresse.ISBNPrefix(i)).Replace("-", "")
                                cmd.Parameters.Add("@Bezeichnung", System.Data.SqlDbType.NVarChar, 100).Value = Bezeichnung
                                cmd.ExecuteNonQuery()
                                cmd = Nothing
                            End If
                            rs = Nothing
                        End If
                    Next
                Catch objException As Exception
                End Try

            End If
        End If
    End Sub

    'aktualisiert oder erzeugt eine Auslieferung
    Private Function getAuslieferung(Name As String, Optional withCreate As Boolean = True) As Long
        Dim cmd As SqlCommand = SQLConnect.GetSqlCon.CreateCommand
        Dim rs As DataSet
        Dim id As Long

        ' The lookup takes an id only when exactly one agent has this name. No match, several
        ' matches or a failing query all leave 0.
        Try
            'überprüfen ob Auslieferung vorhanden
            rs = OpenRecordset("SELECT AuslieferungID FROM Adressen_Auslieferungen WHERE Bezeichnung = '" & Replace(Name, "'", "''") & "'")
            If rs.Tables(0).Rows.Count = 1 Then
                id = rs.Tables(0).Rows(0).Item("AuslieferungID")
            End If
        Catch objException As Exception
            id = 0
        End Try

        'wenn Auslieferung nicht vorhanden -> eintragen
        If id = 0 AndAlso withCreate Then
            cmd.CommandText = "INSERT INTO Adressen_Auslieferungen (Bezeichnung) VALUES('" & Replace(Name, "'", "''") & "')"
            cmd.ExecuteNonQuery()
            ' After an insert, the method calls itself once with creation switched off, so at most
            ' one row is added. If the name now occurs twice, the result is 0.
            Return getAuslieferung(Name, False)
        Else
            Return id
        End If

    End Function

    Private Sub insertSchlagworte(lngArtikelident As Integer, artikel As clsBaseLiBraSArtikel)
        Dim cmd As New SqlCommand
        cmd.Connection = SQLConnect.GetSqlCon
        Dim er As DataSet
        Dim strSelect As String

        'Schlagworte eintragen
        For i As Integer = 0 To artikel.Schlagworte.Count - 1
            Try
                cmd.CommandType = CommandType.Text

                'Schlagrote speichern
                If Not (artikel.Schlagworte(i) Is Nothing) Then

                    ' Apostrophes become backticks in both the lookup and the insert, so a stored
                    ' keyword is found again under the same form.
                    strSelect = "SELECT * FROM Artikel_Schlagworte WHERE Artikelident=" & lngArtikelident & " AND Schlagwort = '" & Replace(artikel.Schlagworte(i).ToString, "'", "`") & "'"

                    'nicht 2. mal suchen wenn schon vorhanden
                    er = OpenRecordset(strSelect)
                    ' A keyword already stored for the article is skipped. Each keyword has its
                    ' own handler, so one failure does not stop the others.
                    If er.Tables(0).Rows.Count = 0 Then
                        cmd.CommandText = "INSERT INTO Artikel_Schlagworte (Artikelident, Schlagwort) VALUES(" & lngArtikelident & ", '" & Replace(artikel.Schlagworte(i).ToString, "'", "`") & "')"
                        cmd.ExecuteNonQuery()
                    End If
                End If

            Catch objException As Exception
            End Try
        Next
        ' The connection from GetSqlCon is closed once all keywords are processed.
        cmd.Connection.Close()
    End Sub

    Public Function GetWarengruppeLautSystematik(ByVal WarGrVonKNO As String) As String
        Dim cmd As New SqlCommand
        Dim rc As DataRow = Nothing

        cmd.Connection = SQLConnect.GetSqlCon

        GetWarengruppeLautSystematik = ""
        ' With the mapping active, the start value is the default group or the input. A row in
        ' WarGrZuordnung_Libras_KNO overrides it with WarGr_LiBraS. When that column is null, the
        ' input is used instead.
        If GlobalVar.KNO_Bratavan_WarenGruppen_3stellig_zugeordnet Then
            ' zwischen den BuCH DER HERSTELLER WarenGruppen unterscheiden
            Dim objDataSet = OpenRecordset("SELECT * FROM WarGrZuordnung_Libras_KNO WHERE WarGr_KNO='" & Replace(WarGrVonKNO, "'", "''") & "'")
            If objDataSet.Tables(0).Rows.Count > 0 Then
                rc = objDataSet.Tables(0).Rows(0)
            End If

            If GlobalVar.GetDefaultWarenGruppeVerwenden Then
                GetWarengruppeLautSystematik = GlobalVar.GetDefaultWarenGruppe
            Else
                GetWarengruppeLautSystematik = WarGrVonKNO
            End If

            If objDataSet.Tables(0).Rows.Count > 0 Then
                ' Only the first mapping row is used when several exist. For example, input "123"
                ' mapped to "45" returns "45".
                GetWarengruppeLautSystematik = EZString.Nz(rc("WarGr_LiBraS"), WarGrVonKNO)
            End If
        Else
            ' Without the mapping, the input is passed through unless own product groups are
            ' active. In that case the result stays empty and falls to the default below.
            If Not (GlobalVar.Eigen_WarenGruppen) Then GetWarengruppeLautSystematik = WarGrVonKNO
        End If

        ' An empty result always ends as the default product group.
        If UtilStrings.StringLeer(GetWarengruppeLautSystematik) Then GetWarengruppeLautSystematik = GlobalVar.GetDefaultWarenGruppe

    End Function


End Module
