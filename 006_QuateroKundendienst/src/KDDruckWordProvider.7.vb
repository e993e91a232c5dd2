' Resolves the field names found in a customer service print template into text taken from the
' current data row or from the database. KD_GetFeld inspects each name's prefix and either reads a
' column of the row directly or hands the remainder of the name to a lookup. GetAusstattung reads
' equipment tables and GetMesswert reads the latest measurement; both return an empty string when
' their input cannot be resolved. A "Fuss:" field returns no text and only stores a value in the
' shared _FussDoc field for later use by the class.
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Vorgaben
Imports Quatero.Elo
Imports Quatero.Kundendienst.Allgemein
Imports Quatero.Kundendienst.Allgemein.KDAdressen
Imports Quatero.Kundendienst.Allgemein.KDObjektPositionen
Imports Quatero.Kundendienst.Allgemein.KDRegiePlaner

Partial Public Class KDDruckWordProvider

#Region " Klassenvariablen "


#End Region

#Region " Private Funktionen "


#Region " Abrufen von Daten "

    ''' <summary>
    ''' Every prefix test compares upper-cased text, so field names match regardless of case; the
    ''' first matching branch wins and the remaining branches are skipped.
    ''' </summary>
    Private Function KD_GetFeld(nFeldName As String, nDrDaten As DataRow) As String
        Dim strErg As String = ""

        If Left(nFeldName, 12).ToUpper = "Ausstattung_".ToUpper Then
            ' Example: "aus_Z2_S3" passes "Z2_S3" to GetAusstattung, together with the row's
            ' MakroID and AusstattungsNummer (used there as the AnlageID).
            strErg = GetAusstattung(UtilInt.NZ(nDrDaten("MakroID")), UtilInt.NZ(nDrDaten("AusstattungsNummer")), Mid(nFeldName, 13))
        ElseIf Left(nFeldName, 4).ToUpper = "Aus_".ToUpper Then
            strErg = GetAusstattung(UtilInt.NZ(nDrDaten("MakroID")), UtilInt.NZ(nDrDaten("AusstattungsNummer")), Mid(nFeldName, 5))
        ElseIf Left(nFeldName, 8).ToUpper = "Meßwert_".ToUpper Then
            ' Five spellings lead to a measurement lookup: "Meßwert_", "Messwert_", "Meß_",
            ' "Mess_" and "M_". For example, "M_TA" passes "TA" with the row's BaumID.
            strErg = GetMesswert(UtilInt.NZ(nDrDaten("BaumID")), Mid(nFeldName, 9))
        ElseIf Left(nFeldName, 9).ToUpper = "Messwert_".ToUpper Then
            strErg = GetMesswert(UtilInt.NZ(nDrDaten("BaumID")), Mid(nFeldName, 10))
        ElseIf Left(nFeldName, 4).ToUpper = "Meß_".ToUpper Then
            strErg = GetMesswert(UtilInt.NZ(nDrDaten("BaumID")), Mid(nFeldName, 5))
        ElseIf Left(nFeldName, 5).ToUpper = "Mess_".ToUpper Then
            strErg = GetMesswert(UtilInt.NZ(nDrDaten("BaumID")), Mid(nFeldName, 6))
        ElseIf Left(nFeldName, 2).ToUpper = "M_".ToUpper Then
            strErg = GetMesswert(UtilInt.NZ(nDrDaten("BaumID")), Mid(nFeldName, 3))
        ElseIf Left(nFeldName, 4).ToUpper = "Tel_".ToUpper Then
            strErg = GetKontakt(UtilInt.NZ(nDrDaten("AdrNummer")), Mid(nFeldName, 5))

        ElseIf Left(nFeldName, 5).ToUpper = "Fuss:".ToUpper Then

            ' Stores the trimmed text after "Fuss:" in _FussDoc; strErg stays empty, so the
            ' placeholder itself produces no text.
            _FussDoc = Trim(Mid(nFeldName, 6))

        ElseIf Left(nFeldName, 15).ToUpper = "ErfassungsDatum".ToUpper Then
            ' Only the first 15 characters are passed on, so any suffix after "ErfassungsDatum" is
            ' ignored. The interneBemerkung branch below does the same with 16 characters.
            strErg = GetAdrFeld(UtilInt.NZ(nDrDaten("AdrNummer")), Left(nFeldName, 15))

        ElseIf Left(nFeldName, 14).ToUpper = "UnterGruppeBez".ToUpper Then
            strErg = (UtilString.NZ(nDrDaten("UnterGruppeText")))

        ElseIf Left(nFeldName, 4 * 4).ToUpper = "interneBemerkung".ToUpper Then
            strErg = GetAdrFeld(UtilInt.NZ(nDrDaten("AdrNummer")), Left(nFeldName, 4 * 4))

        ElseIf Left(nFeldName, 8).ToUpper = "Vertrag_".ToUpper Then
            strErg = GetVertrag(UtilInt.NZ(nDrDaten("VertragsID")), Mid(nFeldName, 9))
        ElseIf Left(nFeldName, 9).ToUpper = "Position_".ToUpper Then
            strErg = GetPosition(UtilInt.NZ(nDrDaten("PositionsID")), Mid(nFeldName, 10))

        ElseIf Left(nFeldName, 4 * 3 + 3).ToUpper = "PositionenSumme".ToUpper Then
            ' The 15-character prefix is cut off and the rest is passed on: "PositionenSummeNetto"
            ' passes "Netto".
            strErg = GetPositionenSumme(UtilInt.NZ(nDrDaten("PositionsID")), Mid(nFeldName, 4 * 4))


        ElseIf nFeldName.ToUpper = "Anschrift".ToUpper Then
            ' Matches only the exact name "Anschrift" and builds the address block from the row's
            ' address columns.
            strErg = Quatero.Basis.evrovanProjektauftrag.AdresseAnschriftAufbauen(1, UtilInt.NZ(nDrDaten("AdrNummer")), UtilString.NZ(nDrDaten("Anrede")), UtilString.NZ(nDrDaten("Name1")), _
                                                             UtilString.NZ(nDrDaten("Name2")), UtilString.NZ(nDrDaten("zuHänden")), UtilString.NZ(nDrDaten("Straße")), _
                                                             UtilString.NZ(nDrDaten("PLZ")), UtilString.NZ(nDrDaten("Ort")), UtilString.NZ(nDrDaten("Vertreten")), "", UtilString.NZ(nDrDaten("Land")), UtilString.NZ(nDrDaten("Name3")))

        ElseIf nFeldName.ToUpper = "Rech_Anschrift".ToUpper Then
            ' The invoice address uses the Rech_ columns and passes empty strings where the
            ' "Anschrift" branch passes Vertreten and an empty value.
            strErg = Quatero.Basis.evrovanProjektauftrag.AdresseAnschriftAufbauen(1, UtilInt.NZ(nDrDaten("Rech_AdrNummer")), UtilString.NZ(nDrDaten("Rech_Anrede")), _
                                                             UtilString.NZ(nDrDaten("Rech_Name1")), UtilString.NZ(nDrDaten("Rech_Name2")), _
                                                             UtilString.NZ(nDrDaten("Rech_zuHänden")), UtilString.NZ(nDrDaten("Rech_Straße")), UtilString.NZ(nDrDaten("Rech_PLZ")), _
                                                             UtilString.NZ(nDrDaten("Rech_Ort")), "", "", UtilString.NZ(nDrDaten("Rech_Land")), UtilString.NZ(nDrDaten("Rech_Name3")))

        ElseIf Left(nFeldName, 12).ToUpper = "Rech_Userdef".ToUpper Then
            ' The digits after "Rech_Userdef" select the user-defined field: "Rech_Userdef3"
            ' passes 3 with the invoice address number.
            strErg = GetUserDef(UtilInt.NZ(nDrDaten("Rech_AdrNummer")), UtilInt.NZ(Mid(nFeldName, 13)))

        ElseIf Left(nFeldName, 4 + 5).ToUpper = "KT_Termin".ToUpper Then
            ' Mid(..., 4) strips only "KT_", so "KT_TerminDatum" asks GetRegieFeld for
            ' "TerminDatum".
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))

        ElseIf Left(nFeldName, 4 + 9).ToUpper = "KT_Zeitspanne".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))
        ElseIf Left(nFeldName, 4 + 11).ToUpper = "KT_Beschreibung".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))
        ElseIf Left(nFeldName, 4 + 6).ToUpper = "KT_Vortext".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))
        ElseIf Left(nFeldName, 4 + 7).ToUpper = "KT_Historie".ToUpper Then
            ' These three KT_ names do not pass their own suffix; each is mapped to a fixed column
            ' name ending in "Text".
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), "HistorieText")
        ElseIf Left(nFeldName, 4 + 10).ToUpper = "KT_Ausstattung".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), "AusstattungText")
        ElseIf Left(nFeldName, 4 + 8).ToUpper = "KT_Messwerte".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), "MesswerteText")
        ElseIf Left(nFeldName, 4 * 4).ToUpper = "KT_ProjektNummer".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))

        ElseIf Left(nFeldName, 6 * 3 + 1).ToUpper = "KT_AktuelleTerminNr".ToUpper Then
            strErg = GetRegieFeld(UtilString.NZ(nDrDaten("KT_VorgangsNr")), Mid(nFeldName, 4))

        Else
            ' Template spellings that cannot match a column name directly (underscores for spaces,
            ' hyphens, a shortened name) are translated; every other name is used as the column
            ' name as written.
            Dim nNewFeldName As String = nFeldName
            Select Case nFeldName.ToUpper
                Case "Nummer".ToUpper
                    nNewFeldName = "AdrNummer"
                Case "neue_Fälligkeit".ToUpper
                    nNewFeldName = "neue Fälligkeit"
                Case "Wartungszeitraum_von".ToUpper
                    nNewFeldName = "Wartungszeitraum von"
                Case "Wartungszeitraum_bis".ToUpper
                    nNewFeldName = "Wartungszeitraum bis"
                Case "Vorher_anrufen_Text".ToUpper
                    nNewFeldName = "Vorher anrufen Text"

                Case "KT-VorgangsNr".ToUpper
                    nNewFeldName = "KT_VorgangsNr"
                Case "KT-AuftragsNr".ToUpper
                    nNewFeldName = "KT_AuftragsNr"

                Case "AusstattungsBezeichn".ToUpper
                    nNewFeldName = "AusstattungsBezeichnung"

                Case Else
                    nNewFeldName = nFeldName
            End Select
            Try
                ' If the row has no column of that name, the exception is caught and the field
                ' resolves to an empty string.
                strErg = UtilString.NZ(nDrDaten(nNewFeldName))
            Catch ex As Exception
                If App.IsDebug Then
                End If
            End Try
        End If

        Return strErg
    End Function

    ''' <summary>
    ''' FeldDefinition has the form "&lt;row&gt;_&lt;column&gt;". For example, "Z2_S3" reads column
    ''' 3 of row 2, and "Brenner_Bezeichnung" reads column 0 of the row whose Bezeichnung is
    ''' "Brenner". The result is "" for non-positive IDs, a malformed definition, or an unknown
    ''' table or column.
    ''' </summary>
    Private Function GetAusstattung(MakroID As Integer, AnlageID As Integer, FeldDefinition As String) As String
        If MakroID <= 0 OrElse AnlageID <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) = True Then
            Return ""
        End If
        Dim idx = FeldDefinition.IndexOf("_")
        ' The split is at the first underscore; a definition without one, or one that begins with
        ' "_", cannot be split.
        If idx <= 0 Then Return ""
        Dim strBez = UtilString.Left(FeldDefinition, idx)
        Dim strMoment = FeldDefinition.Substring(idx + 1)
        Dim iZeilenNr As Integer = -1
        Dim iSpaltenNr As Integer = -1
        If UtilString.IsStringLeer(strMoment) Then Return ""
        If UtilString.IsStringLeer(strBez) Then Return ""
        ' "S<n>" gives column n directly and a name beginning with "Bezeichnung" gives column 0. A
        ' non-numeric "S" suffix or any other text is looked up as a column description of the
        ' macro.
        If UtilString.Left(strMoment, 1) = "S" Then
            Dim strNum As String = Mid(strMoment, 2)
            If IsNumeric(strNum) = True Then
                iSpaltenNr = CInt(strNum)
            End If
        ElseIf UtilString.Left(strMoment, 11) = "Bezeichnung" Then
            iSpaltenNr = 0
        End If

        Dim strFeldName As String = ""
        If iSpaltenNr = -1 Then iSpaltenNr = KDMakroSpaltenProvider.GetSpaltenNrZuBezeichnung(MakroID, strMoment)
        strFeldName = KDAusstattungProvider.GetAusstattungsFeldNameMitBezSpalte(iSpaltenNr)

        If UtilString.IsStringLeer(strFeldName) Then Return ""
        ' A description the macro does not know leaves the column number at -1, and the field is
        ' skipped.
        If iSpaltenNr = -1 Then Return ""

        ' "Z<n>" selects row n. Anything else, including "Z" followed by non-digits, leaves
        ' iZeilenNr at -1, so strBez is matched against the Bezeichnung column instead.
        If UtilString.Left(strBez, 1) = "Z" Then
            Dim strNum As String = Mid(strBez, 2)
            If IsNumeric(strNum) = True Then
                iZeilenNr = CInt(strNum)
            End If
        End If


        Dim strTableName As String = KDAusstattungProvider.GetAusstattungsTableName(MakroID)

        If UtilString.IsStringLeer(strTableName) Then Return ""

        Dim sqlCmdBaum As System.Data.SqlClient.SqlCommand
        sqlCmdBaum = KDConnect.SqlConnector.CreateSqlCommand()

        ' With a row number (iZeilenNr >= 0) only ZeilenNr filters and Bezeichnung is ignored.
        ' With -1, any row matches ZeilenNr and Bezeichnung must equal strBez.
        Dim strSQL As String = "SELECT [" & strFeldName & "] FROM [" & strTableName & "] WHERE AnlageID=@AnlageID AND (ZeilenNr=@ZeilenNr OR @ZeilenNr=-1)" & _
                                "  AND (Bezeichnung=@Bezeichnung OR @ZeilenNr>=0)" & _
                                " ORDER BY ID"

        sqlCmdBaum.CommandText = strSQL
        sqlCmdBaum.Parameters.AddWithValue("@AnlageID", AnlageID)
        sqlCmdBaum.Parameters.AddWithValue("@ZeilenNr", iZeilenNr)
        sqlCmdBaum.Parameters.AddWithValue("@Bezeichnung", UtilString.NZ(strBez))

        Dim strAttName As String = ""
        Try
            ' ExecuteScalar returns the first matching row by ID; boolean values come back as
            ' "True"/"False" and are shown in German.
            strAttName = UtilString.NZ(sqlCmdBaum.ExecuteScalar)

            If strAttName.ToLower = "true" Then
                strAttName = "Wahr"
            End If
            If strAttName.ToLower = "false" Then
                strAttName = "Falsch"
            End If

        Catch ex As Exception
            ' A failing query only warns the user; strAttName stays empty and printing continues.
            MsgBox("Der Wert '" & strFeldName & "' ist nicht gülitg für die Ausstattung.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try
        Return strAttName
    End Function

    ''' <summary>
    ''' ParentID is a tree node ID. The plant node above it is located, then its measurement child
    ''' node, and the newest KD_Meßwerte row of that child supplies the value.
    ''' </summary>
    Private Function GetMesswert(ParentID As Integer, FeldDefinition As String) As String
        If ParentID <= 0 OrElse UtilString.IsStringLeer(FeldDefinition) = True Then
            Return ""
        End If
        Dim objAnlage As KDBaum = KDBaumProviderBasis.GetAnlageObjectFromBaumID(ParentID)
        If objAnlage Is Nothing OrElse objAnlage.BaumID <= 0 Then Return ""
        Dim nParentBaumID As Integer = KDBaumProviderBasis.GetChildBaumID(objAnlage.BaumID, KDObjectTyp.MessWerte)
        If nParentBaumID <= 0 Then
            Return ""
        End If


        Dim strFeldName As String = ""
        ' Short codes map to column names, so "TA" reads Abgastemperatur. Any other text, for
        ' example "Feld3", is used as the column name unchanged.
        Select Case FeldDefinition.ToUpper
            Case "DAT" : strFeldName = "Datum"
            Case "TA" : strFeldName = "Abgastemperatur"
            Case "TL" : strFeldName = "Raumtemperatur"
            Case "CO2" : strFeldName = "Kohlendioxyd"
            Case "O2" : strFeldName = "Sauerstoff"
            Case "CO" : strFeldName = "Kohlenmonoxyd"
            Case "NO" : strFeldName = "Stickstoffmonoxyd"
            Case "Q(A)" : strFeldName = "Abgasverlust"
            Case "W" : strFeldName = "Wirkungsgrad"
            Case Else
                strFeldName = FeldDefinition
        End Select

        Dim sqlCmdBaum As System.Data.SqlClient.SqlCommand
        sqlCmdBaum = KDConnect.SqlConnector.CreateSqlCommand()

        ' A closing bracket in the name is doubled so that it stays inside the bracketed column
        ' identifier. TOP 1 with ORDER BY Datum DESC picks the latest measurement.
        Dim strSQL As String = "SELECT TOP 1 [" & strFeldName.Replace("]", "]]") & "] FROM KD_Meßwerte WHERE BaumID=@BaumID ORDER BY Datum DESC"

        sqlCmdBaum.CommandText = strSQL
        sqlCmdBaum.Parameters.AddWithValue("@BaumID", nParentBaumID)

        Dim strMessWert As String = ""
        Try
            strMessWert = UtilString.NZ(sqlCmdBaum.ExecuteScalar)

        Catch ex As Exception
            MsgBox("Feld '" & strFeldName & "' ist kein gültiger Messwert.", MsgBoxStyle.Exclamation, "Kundendienst drucken")
        End Try

        If strFeldName = "Abgasverlust" OrElse strFeldName = "Wirkungsgrad" Then
            ' Loss and efficiency values are rounded to two decimals and formatted as numbers in
            ' the current culture.
            strMessWert = Format(UtilDouble.SetNachkomma(UtilDouble.NZ(strMessWert), 2), "n")
        End If
        If UtilString.Left(strFeldName, 4) = "Feld" Then
            Dim dblWert As Double = UtilDouble.NZ(strMessWert)
            If dblWert <> 0 Then
                ' Non-zero values of Feld columns lose their trailing zeros, so 12.500 prints as
                ' 12.5 with up to nine decimals. A zero value keeps the raw text returned by the
                ' query.
                strMessWert = Format(dblWert, "0.#########")
            End If
        End If
        Return strMessWert
    End Function

#End Region

#End Region


End Class
