' Exposes shared entry points for the customer-service module: address search results as tree
' objects, batch ("Stapel") work on the temporary table KD_Temp_AdressenArbeitsaufträge, article
' lookups, and opening the main and batch windows. Batch rows belong to one work station through
' their RechnerID and to the current choice through Selektiert=1. A batch must therefore be filled
' by KD_Arbeitsaufträge_StapelErzeugen before the count, export, update and print methods find
' anything. Some batch methods only create a new KDStapelProvider and forward to it; the others
' build SQL directly and take the RechnerID from KD_StapelGetRechnerID or from SqlConnector.
' Windows open through two shared FormManager fields, one per window kind, which are created on
' first use and cleared when their message loop ends.
Imports Quatero.Adressen.Allgemein
Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.App
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Registry
Imports Quatero.Basis.Vorgaben
Imports Quatero.Kundendienst.Allgemein

''' <summary>
''' Adds the module's shared members on top of the base KDConnect from Kundendienst.Allgemein; every
''' method here is Shared, so nothing is called on an instance.
''' </summary>
Public Class KDConnect
    Inherits Quatero.Kundendienst.Allgemein.KDConnect

    ''' <summary>
    ''' Runs the extended address search and turns each hit into a KDBaumAdresse. Only Gruppe and
    ''' Nummer are taken from the row, and Nachlesen is called on each object to fill the rest, so
    ''' it runs once per hit. The result is never Nothing: a Nothing table or zero rows gives an
    ''' empty collection.
    ''' </summary>
    Public Shared Function DatenSucheNeuResultKDBaumAdressObjects( _
     ByVal SuchBegriff As String, ByVal UnterGruppe As Integer, _
     ByVal Gruppe As AdrGruppe, ByVal ErweitertFilter As AdrEingrenzFilterErweitert, _
     ByVal SuchFelderOption As AdrConnect.AdrSuchFelderOption, ByVal UngenaueSuche As Boolean) _
         As KDBaumAdresseCollection
        Dim retKDBaumAdresseColl As New KDBaumAdresseCollection
        Dim retKDAdresse As KDBaumAdresse

        Dim retTab As DataTable = AdrConnect.DatenSucheNeu(SuchBegriff, UnterGruppe, Gruppe, _
                                                ErweitertFilter, SuchFelderOption, UngenaueSuche)

        If Not retTab Is Nothing AndAlso retTab.Rows.Count > 0 Then
            For Each r As DataRow In retTab.Rows
                retKDAdresse = New KDBaumAdresse
                retKDAdresse.Gruppe = NZ(r!Gruppe)
                retKDAdresse.Nummer = NZ(r!Nummer)
                retKDAdresse.Nachlesen()
                retKDBaumAdresseColl.Add(retKDAdresse)
            Next
        End If

        Return retKDBaumAdresseColl
    End Function

    ''' <summary>
    ''' Shorter overload for callers without a subgroup or extended filter. It passes -1 as
    ''' UnterGruppe and Nothing as ErweitertFilter to the full version, which hands both unchanged
    ''' to AdrConnect.DatenSucheNeu.
    ''' </summary>
    Public Shared Function DatenSucheNeuResultKDBaumAdressObjects( _
     ByVal SuchBegriff As String, ByVal Gruppe As AdrGruppe, _
     ByVal SuchFelderOption As AdrConnect.AdrSuchFelderOption, ByVal UngenaueSuche As Boolean) _
         As KDBaumAdresseCollection

        Return DatenSucheNeuResultKDBaumAdressObjects(SuchBegriff, -1, Gruppe, _
                                                      Nothing, SuchFelderOption, UngenaueSuche)
    End Function

#Region "Stapelbearbeitungen"
    Public Shared Overloads Function KD_StapelGetRechnerID(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption) As String
        Dim RechnerID As String

        Dim prov As New KDStapelProvider
        RechnerID = prov.KD_StapelGetRechnerID(StapelErstellOption)

        Return RechnerID
    End Function

    ''' <summary>
    ''' Raises due dates for the batch, optionally after asking the user. With RückFrage set, the
    ''' selected rows flagged [Fälligkeit hochzählen] are counted first. A count of zero returns
    ''' False without showing anything, and a dialog result of FälligkeitNichtHochsetzen also
    ''' returns False; in both cases the provider is never called. Otherwise the count is logged and
    ''' the provider runs. Without RückFrage there is no count, dialog or log entry. Example: 7
    ''' matching rows and the user confirms, so the log says 7 and the provider's Boolean is
    ''' returned.
    ''' </summary>
    Public Shared Overloads Function KD_StapelFälligkeitenHochsetzen(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                                     ByVal RückFrage As Boolean) As Boolean
        If RückFrage Then
            Dim Anzahl As Integer = KD_GetArbeitsaufträgeStapelAnzahl(StapelErstellOption, True, True)

            If Anzahl > 0 Then
                Dim frm As New KDStapelFälligkeitenHochsetzen(StapelErstellOption)

                frm.ShowDialog()

                If frm.Result = KDStapelFälligkeitenHochsetzen.ResultOption.FälligkeitNichtHochsetzen Then
                    Return False
                Else
                    ' The logged number is the count taken before the dialog, not what the
                    ' provider later changes.
                    ProgLog.Anlegen(ProgLog.EvrovanModul.Kundendienst, String.Format("{0} Fälligkeiten wurden im Stapel hochgesetzt.", Anzahl), ProgLog.Wichtigkeit.unkritisch)
                End If

            Else
                Return False
            End If

        End If

        Dim prov As New KDStapelProvider
        Return prov.KD_StapelFälligkeitenHochsetzen(StapelErstellOption)
    End Function

    Public Shared Overloads Function KD_StapelSetWartungRechnung(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                              ByVal WartungRechnungOptionen As KDStapelFälligkeitenWartung.FälligkeitenWartungRechnungEintragenOption, _
                                                              ByRef BetroffeneZeilen As Integer) As Boolean
        Dim Cmd As SqlClient.SqlCommand = KDConnect.SqlConnector.CreateSqlCommand
        Dim SetStr As String

        If WartungRechnungOptionen.WartungEintragen AndAlso WartungRechnungOptionen.RechnungEintragen Then
            SetStr = " KD_Fälligkeiten.Wartung=@Wartung, KD_Fälligkeiten.Rechnung=@Rechnung "
            Cmd.Parameters.AddWithValue("@Wartung", WartungRechnungOptionen.WartungWert)
            Cmd.Parameters.AddWithValue("@Rechnung", WartungRechnungOptionen.RechnungWert)
        ElseIf WartungRechnungOptionen.WartungEintragen Then
            SetStr = " KD_Fälligkeiten.Wartung=@Wartung "
            Cmd.Parameters.AddWithValue("@Wartung", WartungRechnungOptionen.WartungWert)
        ElseIf WartungRechnungOptionen.RechnungEintragen Then
            SetStr = " KD_Fälligkeiten.Rechnung=@Rechnung "
            Cmd.Parameters.AddWithValue("@Rechnung", WartungRechnungOptionen.RechnungWert)
        Else
            Return False
        End If

        ' The subquery limits the update to Fälligkeiten referenced by selected temp rows. Rows
        ' with a NULL FällID are filtered out there, so address rows without a due date can't
        ' match anything.
        Cmd.CommandText = _
            " UPDATE KD_Fälligkeiten SET " & SetStr & _
            " FROM KD_Fälligkeiten As kf " & _
            " INNER JOIN " & _
            "   (SELECT FällID FROM KD_Temp_AdressenArbeitsaufträge As tmp " & _
            "    WHERE tmp.Selektiert=1 AND tmp.RechnerID=@RechnerID " & _
            "   AND tmp.FällID IS NOT NULL) AS tmpFälligkeiten " & _
            " ON tmpFälligkeiten.FällID=kf.FälligkeitsID "
        ' The temp rows are matched here by the work station's SQL computer id from SqlConnector,
        ' not by KD_StapelGetRechnerID as in the read methods.
        Cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)

        BetroffeneZeilen = Cmd.ExecuteNonQuery

        Return True
    End Function

    ''' <summary>
    ''' Forwards to the provider together with a fixed date literal as the fourth argument, so
    ''' callers of this overload can't choose that date.
    ''' </summary>
    Public Shared Overloads Function KD_StapelSetRegie(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                       ByVal RegieArt As KDRegieÜbergabeParameter.RegieArt, _
                                                       ByVal FälligkeitHochzählen As Boolean) As Boolean
        Dim prov As New KDStapelProvider
        Return prov.KD_StapelSetRegie(StapelErstellOption, RegieArt, FälligkeitHochzählen, #12/31/1899#)
    End Function

    Public Shared Overloads Function KD_StapelInWordTabelleLaden(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                                 ByVal DruckSort As Allgemein.KDDruckProviderBasis.DruckSortierung) As Boolean

        ' Alte Tabelleninhalte löschen
        Dim Cmd As Data.SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        ' Removing this station's previous rows keeps rows from an earlier run from mixing with
        ' the new ones.
        Cmd.CommandText = " DELETE FROM AdressenWord WHERE RechnerId=@RechnerId "
        Cmd.Parameters.AddWithValue("@RechnerID", SqlConnector.GetSqlComputerId)
        Cmd.ExecuteNonQuery()

        ' The INNER JOIN on Adressen drops temp rows whose AdrNummer/AdrGruppe have no address
        ' row; Mandatsnummer and MandatsDatum come from that table. The LEFT JOIN on KleinteilKopf
        ' keeps rows without a matching Vorgang and leaves KT_ProjektNr NULL for them. ORDER BY
        ' uses the column named by DruckSort.SortFeldName, or [Sort] when it is empty, followed by
        ' the SortRichtung enum name. For example, SortFeldName "PLZ" yields "ORDER BY tmp.[PLZ] "
        ' plus that name. DruckSort must not be Nothing here because both of its members are read.
        Cmd.CommandText = " INSERT INTO AdressenWord (RechnerId, Nummer, SuchName, UnterGruppe, Anrede, " & _
                          "  Name1, Name2, Straße, Land, PLZ, Ort, Telefon, Fax, eMail,  " & _
                          "  SMS, Briefanrede, zuHänden, BankName, BLZ, BankKontoNummer, KontoInhaber, " & _
                          "  BankeinzugText, Userdef1, Userdef2, Userdef3, Userdef4, Userdef5, Userdef6,  " & _
                          "  Userdef7, Userdef8, Userdef9, Userdef10, Userdef11, Userdef12, AdrGruppe,  " & _
                          "  AdrNummer, AusstattungsNummer, AusstattungsBezeichnung, Fälligkeit, [neue Fälligkeit],  " & _
                          "  FälligkeitsBezeichnung, [Wartungszeitraum von], [Wartungszeitraum bis], Wunschtermin,  " & _
                          "  [Vorher anrufen Text], Erteilt_Am, Erteilt_Durch, Erteilt_Wie, ABA_Status,  " & _
                          "  Bemerkung, SonderBemerkung, Rech_AdrGruppe, Rech_AdrNummer, Rech_Suchname,  " & _
                          "  Rech_Anrede, Rech_Name1, Rech_Name2, Rech_Straße, Rech_Land, Rech_PLZ,  " & _
                          "  Rech_Ort, Rech_Telefon, Rech_Fax, Rech_eMail, Rech_SMS, KT_VorgangsNr, " & _
                          " KT_AuftragsNr, Monteur, Sachbearbeiter, Vertreten, Gewerk, Name3, IBAN, " & _
                          " BIC, Mandatsnummer, MandatsDatum, KT_ProjektNr) " & _
                          " SELECT @RechnerID, tmp.AdrNummer, tmp.Suchname, tmp.UnterGruppe, tmp.Anrede, " & _
                          " tmp.Name1, tmp.Name2, tmp.Straße, tmp.Land, tmp.PLZ, tmp.Ort, tmp.Telefon, tmp.Fax, tmp.eMail,  " & _
                          " tmp.SMS, tmp.Briefanrede, tmp.zuHänden, tmp.BankName, tmp.BLZ, tmp.BankKontoNummer, tmp.KontoInhaber,  " & _
                          " tmp.BankeinzugText, tmp.Userdef1, tmp.Userdef2, tmp.Userdef3, tmp.Userdef4, tmp.Userdef5, tmp.Userdef6,  " & _
                          " tmp.Userdef7, tmp.Userdef8, tmp.Userdef9, tmp.Userdef10, tmp.Userdef11, tmp.Userdef12, tmp.AdrGruppe,  " & _
                          " tmp.AdrNummer, tmp.AusstattungsNummer, tmp.AusstattungsBezeichnung, tmp.Fälligkeit, tmp.[neue Fälligkeit],  " & _
                          " tmp.FälligkeitsBezeichnung, tmp.[Wartungszeitraum von], tmp.[Wartungszeitraum bis], tmp.Wunschtermin,  " & _
                          " tmp.[Vorher anrufen Text], tmp.Erteilt_Am, tmp.Erteilt_Durch, tmp.Erteilt_Wie, tmp.ABA_Status,  " & _
                          " tmp.Bemerkung, tmp.SonderBemerkung, tmp.Rech_AdrGruppe, tmp.Rech_AdrNummer, tmp.Rech_Suchname,  " & _
                          " tmp.Rech_Anrede, tmp.Rech_Name1, tmp.Rech_Name2, tmp.Rech_Straße, tmp.Rech_Land, tmp.Rech_PLZ,  " & _
                          " tmp.Rech_Ort, tmp.Rech_Telefon, tmp.Rech_Fax, tmp.Rech_eMail, tmp.Rech_SMS, tmp.KT_VorgangsNr,  " & _
                          " tmp.KT_AuftragsNr, tmp.Monteur, tmp.Sachbearbeiter, tmp.Vertreten, tmp.Gewerk, tmp.Name3, tmp.IBAN, " & _
                          " tmp.BIC, a.Mandatsnummer, a.MandatsDatum, RegieKopf.ProjektNummer " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge As tmp " & _
                          " INNER JOIN Adressen As a ON a.Nummer=tmp.AdrNummer AND a.Gruppe=tmp.AdrGruppe " & _
                          " LEFT JOIN KleinteilKopf As RegieKopf ON tmp.KT_VorgangsNr = RegieKopf.Nummer " & _
                          " WHERE tmp.Selektiert=1 AND tmp.RechnerID=@StapelRechnerID " & _
                          " ORDER BY tmp.[" & IIf(IsStringLeer(DruckSort.SortFeldName), "Sort", DruckSort.SortFeldName) & "] " & _
                          DruckSort.SortRichtung.ToString
        Cmd.Parameters.AddWithValue("@StapelRechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Cmd.ExecuteNonQuery()

        Return True
    End Function

    ''' <summary>
    ''' Forwards to the provider. The defaults pass NurSelektiert False, DruckSort Nothing and
    ''' ÜbergebenOpt Egal.
    ''' </summary>
    Public Shared Overloads Function KD_GetArbeitsaufträgeStapel(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                                 Optional ByVal NurSelektiert As Boolean = False, _
                                                                 Optional ByVal DruckSort As KDDruckProviderBasis.DruckSortierung = Nothing, _
                                                                 Optional ByVal ÜbergebenOpt As KDStapelProvider.KDStapelÜbergebenOption = KDStapelProvider.KDStapelÜbergebenOption.Egal) As SqlConnectResult
        Dim prov As New KDStapelProvider
        Return prov.KD_GetArbeitsaufträgeStapel(StapelErstellOption, NurSelektiert, DruckSort, ÜbergebenOpt)
    End Function

    ''' <summary>
    ''' Reads the batch rows with all temp columns plus joined data: project number and first cost
    ''' centre from KleinteilKopf, the cost-centre text from Kostenstellen, and zuHänden and Name3
    ''' of the billing address. All joins are LEFT JOINs, so no batch row is dropped when a join
    ''' finds nothing; those columns are then NULL. The Selektiert filter and the ORDER BY are only
    ''' appended when requested, and a Nothing DruckSort sends no ORDER BY at all.
    ''' </summary>
    Public Shared Overloads Function KD_GetArbeitsaufträgeStapelErweitert(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                                  ByVal DruckSort As KDDruckProviderBasis.DruckSortierung, _
                                                                  Optional ByVal NurSelektiert As Boolean = False) As DataTable
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandText = " SELECT tmp.*, RegieKopf.Kostenstelle_1 As KT_Kostenstelle, Kostenstellen.Bezeichnung As KT_Kostenstelle_Text, RegieKopf.ProjektNummer As KT_ProjektNr,  " & _
                          " RechAdr.zuHänden As Rech_zuHänden, RechAdr.Name3 As Rech_Name3 " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge As tmp " & _
                          " LEFT JOIN KleinteilKopf As RegieKopf ON tmp.KT_VorgangsNr = RegieKopf.Nummer " & _
                          " LEFT JOIN Kostenstellen ON RegieKopf.Kostenstelle_1 = Kostenstellen.KostenStelle  " & _
                          " LEFT JOIN Adressen As RechAdr ON (tmp.Rech_AdrNummer=RechAdr.Nummer AND tmp.Rech_AdrGruppe=RechAdr.Gruppe)  " & _
                          " WHERE tmp.RechnerID=@RechnerID "
        If NurSelektiert Then
            Cmd.CommandText &= " AND tmp.Selektiert=1 "
        End If

        If Not DruckSort Is Nothing Then
            ' Same sort rule as in KD_StapelInWordTabelleLaden: an empty SortFeldName falls back
            ' to the Sort column.
            Cmd.CommandText &= " ORDER BY tmp.[" & IIf(IsStringLeer(DruckSort.SortFeldName), "Sort", DruckSort.SortFeldName) & "] " & _
                DruckSort.SortRichtung.ToString
        End If

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Return SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>
    ''' Supplies the rows whose due date is to be advanced. These are selected rows flagged
    ''' [Fälligkeit hochzählen] whose FällID, Fälligkeit, Intervall and [neue Fälligkeit] are all
    ''' present, with columns renamed for display (Sort as ID, AdrNummer as KdNr). MaxNeueFälligkeit
    ''' comes from a subquery over all selected rows of the station, without the flag and NULL
    ''' checks, and it has the same value on each row. For example, if the latest selected [neue
    ''' Fälligkeit] sits on a row with the flag at 0, that row is missing from the result but its
    ''' date still appears as MaxNeueFälligkeit.
    ''' </summary>
    Public Shared Function KD_GetArbeitsaufträgeStapelFälligkeitenContainer(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption) As SqlConnectResult
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        Cmd.CommandText = " SELECT tmp.Sort AS ID, tmp.AdrNummer As KdNr, tmp.Name1, tmp.AusstattungsBezeichnung As Ausstattung,  " & _
                          " tmp.FälligkeitsBezeichnung, tmp.Fälligkeit, tmp.IntervallText AS Intervall, tmp.[neue Fälligkeit] AS [Neue_Fälligkeit], " & _
                          " tmp.Suchname, tmp.Name2, tmp.Ort,  " & _
                          " tmp.Rech_AdrNummer, tmp.Rech_Suchname, tmp.Rech_Name1, tmp.Rech_Ort,  " & _
                          " tmp.Post_AdrNummer, tmp.Post_Suchname, tmp.Post_Name1, tmp.Post_Ort, " & _
                          " tmp.WoBau_AdrNummer, tmp.WoBau_Suchname, tmp.WoBau_Name1, tmp.WoBau_Ort, " & _
                          " (SELECT MAX(tmp2.[neue Fälligkeit]) FROM KD_Temp_AdressenArbeitsaufträge As tmp2  " & _
                          "  WHERE tmp2.RechnerID=@RechnerID AND tmp2.Selektiert=1) AS MaxNeueFälligkeit " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge As tmp  " & _
                          " WHERE tmp.RechnerID=@RechnerID AND tmp.Selektiert=1 AND [Fälligkeit hochzählen]=1 " & _
                          " AND tmp.FällID IS NOT NULL AND tmp.Fälligkeit IS NOT NULL  " & _
                          " AND tmp.Intervall IS NOT NULL AND tmp.[neue Fälligkeit] IS NOT NULL "

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        ' Fetched with GetDataEdit, unlike the other readers here, which use GetData.
        Return SqlConnector.GetDataEdit(Cmd)
    End Function

    ''' <summary>
    ''' Totals the position quantities of the batch per HKZ and BestellNummer, linking temp rows to
    ''' KD_Positionen through PositionsID = KopfID. Temp rows without positions drop out through the
    ''' INNER JOIN. Example: two linked positions with equal HKZ and BestellNummer and Menge 2 and 3
    ''' give one row with SummevonMenge 5. Output is ordered by the same two columns.
    ''' </summary>
    Public Shared Overloads Function KD_GetArbeitsaufträgeStapelUGSExport(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                           ByVal NurSelektiert As Boolean) As DataTable
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandText = " SELECT KD_Positionen.HKZ, KD_Positionen.BestellNummer, SUM(KD_Positionen.Menge) As SummevonMenge " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge As tmp" & _
                          " INNER JOIN KD_Positionen ON tmp.PositionsID = KD_Positionen.KopfID " & _
                          " WHERE tmp.RechnerID=@RechnerID "
        If NurSelektiert Then
            Cmd.CommandText &= " AND tmp.Selektiert=1 "
        End If
        Cmd.CommandText &= " GROUP BY KD_Positionen.HKZ, KD_Positionen.BestellNummer " & _
                           " ORDER BY KD_Positionen.HKZ, KD_Positionen.BestellNummer "

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Return SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>
    ''' Returns position lines per batch row without totals, and only for positions with DBKalk=1.
    ''' Each line carries AdrGruppe, AdrNummer and AusstattungsNummer so it can be traced to its
    ''' address and equipment.
    ''' </summary>
    Public Shared Overloads Function KD_GetArbeitsaufträgeStapelPositionen(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                               ByVal NurSelektiert As Boolean) As DataTable
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        Cmd.CommandText = " SELECT tmp.AdrGruppe, tmp.AdrNummer, tmp.AusstattungsNummer, " & _
                          "  KD_Positionen.VK, KD_Positionen.Menge, KD_Positionen.HKZ, KD_Positionen.BestellNummer " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge As tmp" & _
                          " INNER JOIN KD_Positionen ON tmp.PositionsID = KD_Positionen.KopfID " & _
                          " WHERE KD_Positionen.DBKalk=1 AND tmp.RechnerID=@RechnerID "
        If NurSelektiert Then
            Cmd.CommandText &= " AND tmp.Selektiert=1 "
        End If

        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Return SqlConnector.GetData(Cmd)
    End Function

    ''' <summary>
    ''' Counts the station's batch rows. Each flag adds an AND condition, so passing both counts
    ''' only rows that are selected and flagged [Fälligkeit hochzählen].
    ''' KD_StapelFälligkeitenHochsetzen calls it with both flags to decide whether to ask at all.
    ''' </summary>
    Public Shared Overloads Function KD_GetArbeitsaufträgeStapelAnzahl(ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption, _
                                                                       Optional ByVal NurSelektiert As Boolean = False, _
                                                                       Optional ByVal NurMitFälligkeitHochzählen As Boolean = False) As Integer
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        Cmd.CommandText = "SELECT COUNT(*) As Anzahl " & _
                          " FROM KD_Temp_AdressenArbeitsaufträge " & _
                          "WHERE RechnerID=@RechnerID"
        If NurSelektiert Then
            Cmd.CommandText &= " AND Selektiert=1 "
        End If
        If NurMitFälligkeitHochzählen Then
            Cmd.CommandText &= " AND [Fälligkeit hochzählen]=1 "
        End If
        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(StapelErstellOption))

        Return NZ(Cmd.ExecuteScalar)
    End Function

    ''' <summary>
    ''' Short overload that passes 0 as FilterFälligTyp and Anhängen False to the full version.
    ''' </summary>
    Public Shared Overloads Function KD_Arbeitsaufträge_StapelErzeugen(ByVal StapelVerwendung As KDStapelProvider.KDStapelVerwendung, _
                                                         ByVal FilterTyp As KDStapelProvider.KDStapelFilterTyp, _
                                                         ByVal Filter As KDStapelProvider.KDEingrFilter, _
                                                         ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption) As Boolean
        Return KD_Arbeitsaufträge_StapelErzeugen(StapelVerwendung, FilterTyp, 0, Filter, False, StapelErstellOption)
    End Function

    ''' <summary>
    ''' Forwards all arguments unchanged to a new KDStapelProvider.
    ''' </summary>
    Public Shared Overloads Function KD_Arbeitsaufträge_StapelErzeugen(ByVal StapelVerwendung As KDStapelProvider.KDStapelVerwendung, _
                                                         ByVal FilterTyp As KDStapelProvider.KDStapelFilterTyp, _
                                                         ByVal FilterFälligTyp As KDStapelProvider.KDStapelFilterFälligTyp, _
                                                         ByVal Filter As KDStapelProvider.KDEingrFilter, _
                                                         ByVal Anhängen As Boolean, _
                                                         ByVal StapelErstellOption As KDStapelProvider.KDStapelErstellenOption) As Boolean
        Dim prov As New KDStapelProvider
        Return prov.KD_Arbeitsaufträge_StapelErzeugen(StapelVerwendung, FilterTyp, FilterFälligTyp, Filter, Anhängen, StapelErstellOption)
    End Function

    ''' <summary>
    ''' Fills the batch for a Regie hand-over through the stored procedure
    ''' KD_Arbeitsaufträge_StapelErzeugenRegie. It always uses the RechnerID for the TabelleÜbergabe
    ''' option. VorgangsNr passes through NZLeft with 20 before being sent. The timeout is raised to
    ''' 300 seconds for the procedure, and the method returns True whenever ExecuteNonQuery does not
    ''' throw.
    ''' </summary>
    Public Shared Function KD_Arbeitsaufträge_StapelErzeugenRegieÜbergabe(ByVal VorgangsNr As String) As Boolean
        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "KD_Arbeitsaufträge_StapelErzeugenRegie"
        Cmd.Parameters.AddWithValue("@RechnerID", KD_StapelGetRechnerID(KDStapelProvider.KDStapelErstellenOption.TabelleÜbergabe))
        Cmd.Parameters.AddWithValue("@VorgangsNr", NZLeft(VorgangsNr, 20))
        Cmd.CommandTimeout = 300

        Cmd.ExecuteNonQuery()

        Return True
    End Function


    Public Overloads Shared Function KD_SucheDetail(ByVal SuchBegriff As String, _
                                                ByVal SuchBaumTyp As KDSucheDetailBaumTyp, _
                                                ByVal FilterMakroID As Integer) As DataTable

        Dim suchbe() As String = Quatero.Adressen.Allgemein.AdrConnect.SplittSuchbegriff(SuchBegriff, False)

        Dim Cmd As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand

        Cmd.CommandType = CommandType.StoredProcedure
        Cmd.CommandText = "KD_SucheDetail"

        Cmd.Parameters.AddWithValue("@SuchBegriff", suchbe(0))
        Cmd.Parameters.AddWithValue("@SuchBegriff2", suchbe(1))
        Cmd.Parameters.AddWithValue("@SuchBegriff3", suchbe(2))
        Cmd.Parameters.AddWithValue("@BaumTyp", SuchBaumTyp)
        Cmd.Parameters.AddWithValue("@FilterMakroID", FilterMakroID)

        ' Max. datenbank timeout der zu bearbeitenden Daten anpassen
        Cmd.CommandTimeout = 600

        Return SqlConnector.GetData(Cmd)
    End Function

    Public Enum KDSucheDetailBaumTyp As Integer
        Alle = -1
        Adresse = 1
        Anlage = 2
        Fälligkeit = 4
        Vertrag = 5
        Positionen = 6
    End Enum

#End Region

#Region "Main Fenster (Kundendienst) Öffnen"
    ''' <summary>
    ''' Opens an extra main window beside existing ones. Before the form is created, the saved
    ''' KDMain_Top and KDMain_Left are each raised by 15 and KDMain_WindowState is set to 0. Any
    ''' position read from these keys during creation therefore already includes the shift: Top 100
    ''' becomes 115, and the next call makes it 130. An AdrNummer above 0 shows that address in the
    ''' Kunde group; 0 or less shows no address. Returns the shown form.
    ''' </summary>
    Public Shared Overloads Function KundendienstNeuÖffnen(ByVal AdrNummer As Integer) As KDMain
        RegistryInt.SaveSetting(RegistrySection.KDMain, "KDMain_Top", RegistryInt.GetSetting(RegistrySection.KDMain, "KDMain_Top") + 15)
        RegistryInt.SaveSetting(RegistrySection.KDMain, "KDMain_Left", RegistryInt.GetSetting(RegistrySection.KDMain, "KDMain_Left") + 15)
        RegistryInt.SaveSetting(RegistrySection.KDMain, "KDMain_WindowState", 0)

        Dim KDMainForm As KDMain
        KDMainForm = KDMain.CreateKundendienstNeuÖffnen
        Dim ret As KDMain = KDMainForm

        KDMainForm.Show()
        If AdrNummer > 0 Then KDMainForm.ShowAdresse(New Adresse(AdrNummer, AdrGruppe.Kunde))

        Return ret
    End Function

    ''' <summary>
    ''' Plain holder for one chosen article, filled from an ArtikelUGS row.
    ''' </summary>
    Public Class KDArtikel
        Public Property HKZ() As String

        Public Property BestellNr() As String

        Public Property Menge() As Double

        Public Property Text1() As String
    End Class

    ''' <summary>
    ''' Typed collection returned by the multiple-choice article dialog.
    ''' </summary>
    Public Class KDArtikelCollection
        Inherits System.Collections.ObjectModel.Collection(Of KDArtikel)

    End Class

    ''' <summary>
    ''' Looks up one article without a dialog. It runs an exact search on the order-number index,
    ''' restricted to HKZ, with the order number wrapped in literal double quotes. The record is
    ''' read from ArtikelSatz after StartSatzSuche; what it holds when nothing matches is left to
    ''' the search class.
    ''' </summary>
    Public Shared Overloads Function ArtikelSuchen(ByVal HKZ As String, ByVal BestellNr As String) As Artikel.Daten.Sätze.ArtikelSuchSatz
        Dim pArtikel As New Artikel.Suchen.Suche

        With pArtikel
            .HKZ = HKZ
            .Suchbegriff = """" & NZ(BestellNr) & """"
            .Suchart = ArtikelSuchenStored.enumSuchRichtung.Exakt
            .SuchIndex = ArtikelSuche.SuchIndexe.cnstBestellNrSuche

            .LangTextLesen = False
            .StartSatzSuche(False)
        End With
        ArtikelSuchen = pArtikel.ArtikelSatz
    End Function

    ''' <summary>
    ''' Shows the article search dialog preset with HKZ and BestellNr. After it closes, the choice
    ''' is read back from the ArtikelUGS rows stored under this program's ProgID. Only the first row
    ''' is used, and no rows gives Nothing. The query has no ORDER BY, so with several rows the
    ''' server decides which one comes first.
    ''' </summary>
    Public Shared Overloads Function ArtikelSuchenDialog(ByVal HKZ As String, ByVal BestellNr As String) As KDArtikel

        Dim Art_Suchen As New Artikel.Artikel_Suchen(True, ArtikelSuche.AufrufModul.Regie, BestellNr, "", True, False, HKZ)
        Art_Suchen.ShowDialog()
        Dim CmdArtikel As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        CmdArtikel.CommandText = "SELECT * FROM ArtikelUGS WHERE PROGID=@ProgID"
        CmdArtikel.Parameters.AddWithValue("@ProgID", Basis.App.Globals.ProgID)
        Dim dtArtikel As DataTable = SqlConnector.GetData(CmdArtikel)

        If Not dtArtikel Is Nothing AndAlso dtArtikel.Rows.Count > 0 Then
            Dim ArtikelUGS As New KDArtikel
            ArtikelUGS.BestellNr = NZ(dtArtikel.Rows(0)!BestellNr)
            ArtikelUGS.HKZ = NZ(dtArtikel.Rows(0)!HKZ)
            ArtikelUGS.Menge = NZ(dtArtikel.Rows(0)!Menge)
            ArtikelUGS.Text1 = NZ(dtArtikel.Rows(0)!Text1)
            Return ArtikelUGS
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Multiple-choice variant: the dialog starts without an order number, and every ArtikelUGS row
    ''' for the ProgID becomes one KDArtikel. No rows gives an empty collection, never Nothing.
    ''' </summary>
    Public Overloads Shared Function ArtikelSuchenDialogMehrfachAuswahl(ByVal HKZ As String) As KDArtikelCollection
        Dim retKDArtikelColl As New KDArtikelCollection
        Dim Art_Suchen As New Artikel.Artikel_Suchen(True, ArtikelSuche.AufrufModul.Regie, "", "", False, False, HKZ)
        Art_Suchen.ShowDialog()
        Dim CmdArtikel As SqlClient.SqlCommand = SqlConnector.CreateSqlCommand
        CmdArtikel.CommandText = "SELECT * FROM ArtikelUGS WHERE PROGID=@ProgID"
        CmdArtikel.Parameters.AddWithValue("@ProgID", Basis.App.Globals.ProgID)
        Dim dtArtikel As DataTable = SqlConnector.GetData(CmdArtikel)

        If Not dtArtikel Is Nothing AndAlso dtArtikel.Rows.Count > 0 Then
            For Each r As DataRow In dtArtikel.Rows
                Dim ArtikelUGS As New KDArtikel
                ArtikelUGS.BestellNr = NZ(r!BestellNr)
                ArtikelUGS.HKZ = NZ(r!HKZ)
                ArtikelUGS.Menge = NZ(r!Menge)
                ArtikelUGS.Text1 = NZ(r!Text1)
                retKDArtikelColl.Add(ArtikelUGS)
            Next
        End If

        Return retKDArtikelColl
    End Function
#End Region

#Region "ShowForm over MessageLoop (Kundendienst)"
    ''' <summary>
    ''' Manager for the main customer-service windows; Nothing means none is running. OpenKDMainForm
    ''' creates it on first use and afterwards hands further forms to ShowForm. The MessageLoopExit
    ''' handler sets it back to Nothing, so the next call starts a new manager.
    ''' </summary>
    Private Shared WithEvents frmManagerKDMain As FormManager

    Private Shared Sub OpenKDMainForm(ByVal frm As Form)
        If frmManagerKDMain Is Nothing Then
            frmManagerKDMain = New FormManager(frm)
        Else
            frmManagerKDMain.ShowForm(frm)
        End If
    End Sub

    Private Shared Sub frmManagerKDMain_MessageLoopExit() Handles frmManagerKDMain.MessageLoopExit
        frmManagerKDMain = Nothing
    End Sub

    Public Shared Sub OpenKundendienst()
        OpenKDMainForm(KDMain.Create)
    End Sub

    ''' <summary>
    ''' Opens a main window and then shows the customer address. The ShowAdresse call is passed with
    ''' the form and number to FormManagerInvoke.RunInFormThread instead of being made directly, so
    ''' it runs through the form manager rather than on the caller's thread.
    ''' </summary>
    Public Overloads Shared Sub ShowKundendienst(ByVal AdrNummer As Integer)

        Dim frm As KDMain = KDMain.Create
        OpenKDMainForm(frm)

        Dim Inv As New FormManagerInvoke(frm)
        Inv.RunInFormThread(New KD_ShowAdresseDelegate(AddressOf ShowKundendienstOnAdr_MessageLoop), frm, AdrNummer)
    End Sub

    ''' <summary>
    ''' Same order for a piece of equipment: the window is opened first, then
    ''' ShowKundendienstOnAusstatt_MessageLoop runs through RunInFormThread with both numbers.
    ''' </summary>
    Public Overloads Shared Sub ShowKundendienst(ByVal AdrNummer As Integer, ByVal AusstattungsNr As Integer)

        Dim frm As KDMain = KDMain.Create
        OpenKDMainForm(frm)

        Dim Inv As New FormManagerInvoke(frm)
        Inv.RunInFormThread(New KD_ShowAusstattungDelegate(AddressOf ShowKundendienstOnAusstatt_MessageLoop), frm, AdrNummer, AusstattungsNr)
    End Sub

    ''' <summary>
    ''' The delegate signatures must match the target subs, because RunInFormThread receives the
    ''' arguments separately from the delegate.
    ''' </summary>
    Private Delegate Sub KD_ShowAdresseDelegate(ByVal frmKDMain As KDMain, ByVal AdrNummer As Integer)
    Private Delegate Sub KD_ShowAusstattungDelegate(ByVal frmKDMain As KDMain, ByVal AdrNummer As Integer, ByVal AusstattungsNr As Integer)

    Private Shared Sub ShowKundendienstOnAdr_MessageLoop(ByVal frmKDMain As KDMain, ByVal AdrNummer As Integer)
        frmKDMain.ShowAdresse(New Adresse(AdrNummer, AdrGruppe.Kunde))
    End Sub

    ''' <summary>
    ''' Translates the equipment number into its tree node ID with GetBaumIDFromObjectID for
    ''' KDObjectTyp.Beschreibung, then shows that node under the customer address.
    ''' </summary>
    Private Shared Sub ShowKundendienstOnAusstatt_MessageLoop(ByVal frmKDMain As KDMain, ByVal AdrNummer As Integer, ByVal AusstattungsNr As Integer)
        Dim BaumID As Integer = Allgemein.KDBaumProviderBasis.GetBaumIDFromObjectID(KDObjectTyp.Beschreibung, AusstattungsNr)
        frmKDMain.ShowBaumElement(New Adresse(AdrNummer, AdrGruppe.Kunde), BaumID)
    End Sub

    ''' <summary>
    ''' Public alias of KundendienstNeuÖffnen with the same behaviour.
    ''' </summary>
    Public Shared Function ShowKundendienstNeuÖffnen(ByVal AdrNummer As Integer) As KDMain
        Return KDConnect.KundendienstNeuÖffnen(AdrNummer)
    End Function

    ''' <summary>
    ''' Separate manager for batch windows, kept apart from frmManagerKDMain so each window kind has
    ''' its own manager and its own reset on MessageLoopExit.
    ''' </summary>
    Private Shared WithEvents frmManagerKDStapel As FormManager

    Private Shared Sub OpenKDStapelForm(ByVal frm As Form)
        If frmManagerKDStapel Is Nothing Then
            frmManagerKDStapel = New FormManager(frm)
        Else
            frmManagerKDStapel.ShowForm(frm)
        End If
    End Sub

    Private Shared Sub frmManagerKDStapel_MessageLoopExit() Handles frmManagerKDStapel.MessageLoopExit
        frmManagerKDStapel = Nothing
    End Sub

    Private Delegate Sub DelKDStapel(ByVal frmKDStapel As KDStapel, ByVal StapelOption As KDStapelOption)
    Private Shared Sub ShowKDStapel_MessageLoop(ByVal frmKDStapel As KDStapel, ByVal StapelOption As KDStapelOption)
        frmKDStapel.ShowForm(StapelOption)
    End Sub

    ''' <summary>
    ''' Creates the batch form for the options and opens it through the batch manager. ShowForm with
    ''' the options is sent through RunInFormThread only when IsStapelNeuGeladen is False; when it
    ''' is True, that call is skipped.
    ''' </summary>
    Private Shared Sub OpenKDStapel(ByVal StapelOption As KDStapelOption)
        Dim frm As KDStapel = KDStapel.Create(StapelOption)
        OpenKDStapelForm(frm)

        If Not frm.IsStapelNeuGeladen Then
            Dim Inv As New FormManagerInvoke(frm)
            Inv.RunInFormThread(New DelKDStapel(AddressOf ShowKDStapel_MessageLoop), frm, StapelOption)
        End If
    End Sub

    ''' <summary>
    ''' Opens a batch window for a Regie hand-over. The function choice comes from the setting
    ''' KDStapelStandardAuswahlRegie, read as text with default "2" and converted by CInt; a stored
    ''' value that is not a number makes CInt throw. The view is set to Stapel, the use to
    ''' RegieÜbergabe and the filter to the given Vorgang number.
    ''' </summary>
    Public Shared Overloads Sub OpenKDStapelRegieÜbergabe(ByVal RegieVorgangsNr As String)

        Dim FunkAuswahl As KDStapelListeFunkAuswahl = CInt(Vorgabe.GetVorgabewert("KDStapelStandardAuswahlRegie", CStr(2)))
        Dim StapelOption As New KDStapelOption(FunkAuswahl)
        StapelOption.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel
        StapelOption.KDStapelVerwendungAuswahl = Allgemein.KDStapelProvider.KDStapelVerwendung.RegieÜbergabe
        StapelOption.KDStapelFilter.RegieVorgangsNr = RegieVorgangsNr
        OpenKDStapel(StapelOption)

    End Sub

    ''' <summary>
    ''' Opens a batch window listing open due dates: function Listen, view Stapel, use
    ''' OffeneFälligkeiten, with KDStapelÜberschreibenMeldung switched off.
    ''' </summary>
    Public Shared Sub OpenKDStapelOffeneFälligkeiten()

        Dim StapelOption As New KDStapelOption(KDStapelListeFunkAuswahl.Listen)
        StapelOption.KDStapelAnsichtAuswahl = KDStapelAnsichtOption.Stapel
        StapelOption.KDStapelVerwendungAuswahl = Allgemein.KDStapelProvider.KDStapelVerwendung.OffeneFälligkeiten
        StapelOption.KDStapelÜberschreibenMeldung = False
        OpenKDStapel(StapelOption)

    End Sub

#End Region

End Class
