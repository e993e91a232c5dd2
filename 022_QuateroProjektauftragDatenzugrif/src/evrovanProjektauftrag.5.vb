' Creates a new project order across several tables and serves cached status labels.
' ProjektauftragAnlegen inserts a project row, then builds one order row from the customer address
' (Adressen, Gruppe=1), order settings and registry values. When the address is missing or a field
' is null, it falls back to the settings. It then copies the template print-form columns, saves
' the row, and writes side data, surcharge groups, print texts for each status step and, for offer
' statuses, an offer header. Status labels come from two shared Collections keyed "K" plus the
' number; they are filled lazily from the database and reused for the rest of the process.
Option Compare Text
Option Explicit On
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Registry
Imports System.Data.SqlClient
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftragTableAdapters

Partial Public Class evrovanProjektauftrag

    ''' <summary>
    ''' Each step writes on its own: the project row first, any ZUGFeRD side data while the order
    ''' row is still being built, then the order row through Update, then the side data and texts
    ''' keyed by AuftragNr. An exception partway through leaves the rows already written in place.
    ''' </summary>
    Public Shared Sub ProjektauftragAnlegen(ByVal AuftragNr As String, ByVal AuftragStatus As TypAuftragStatus, ByVal KundenNr As Integer, ByVal Suchname As String,
                                            ByVal Projektbezeichnung As String)

        Dim VorgabenCls As New clsVorgaben(SqlConnect.GetSqlCon)
        Dim AdrTbl As New tblProjekteTableAdapters.ProjekteTableAdapter
        Dim AuftragTbl As New tblAuftragTableAdapters.AuftragTableAdapter
        Dim DruckFormTbl As New tblAuftrag_DruckformTableAdapters.Auftrag_DruckFormTableAdapter
        Dim DruckFormDT As tblAuftrag_Druckform.Auftrag_DruckFormDataTable
        Dim DruckFormDR As tblAuftrag_Druckform.Auftrag_DruckFormRow
        Dim AuftragDt As tblAuftrag.AuftragDataTable
        Dim AuftragDr As tblAuftrag.AuftragRow
        ' MwStSatz stays 0 unless the address carries an Mwst value; it is only used for the offer
        ' header at the end.
        Dim MwStSatz As Byte
        ' These two texts are filled from the address text numbers and later merged into the
        ' closing and payment texts of every status step.
        Dim SchlußTxt As String = ""
        Dim ZahlungsTxt As String = ""
        Dim cWk As New ProjektRegieauftrag.Basis.clsWährungen(SqlConnect.GetSqlCon)

        'Adressdaten holen
        Dim AdrDt As DataTable = SqlConnect.OpenDataset("SELECT * FROM Adressen WHERE Gruppe=1 AND Nummer=" & KundenNr).Tables(0)
        ' RechDR is Nothing when no address with this number exists, so every later address read
        ' checks it first.
        Dim RechDR As DataRow
        If AdrDt.Rows.Count > 0 Then
            RechDR = AdrDt.Rows(0)
        Else
            RechDR = Nothing
        End If

        ' The last three flags are True only when the status equals MinStatus or
        ' StatusMaterialBedarf respectively, and False otherwise.
        AdrTbl.Insert(AuftragNr, Projektbezeichnung, Date.Today, 0, KundenNr, Suchname, 0, KundenNr, Date.Today, 0, #12/31/1899#, 0,
                      #12/31/1899#, 0, "", False, False, False, False, False,
                      AuftragStatus = TypAuftragStatus.MinStatus, AuftragStatus = TypAuftragStatus.StatusMaterialBedarf, False)
        ' The number's existing rows are loaded only to get a typed table for the new row; Update
        ' later writes only the added row, because unchanged rows are skipped.
        AuftragDt = AuftragTbl.GetDataByAuftragNr(AuftragNr)
        AuftragDr = AuftragDt.NewAuftragRow

        AuftragDr.AuftragNr = AuftragNr
        AuftragDr.Datum = Date.Today
        ' With the setting on, the logged-in user becomes the clerk, except the user named
        ' "Administrator", who gets the configured default clerk like everyone when the setting is
        ' off.
        If CBool(VorgabenCls.GetAuftragSetting("ProgBenutzerAlsSachb")) = True AndAlso ZugriffRecht.GetCurrentUserName <> "Administrator" Then
            AuftragDr.Sachbearbeiter = ZugriffRecht.GetCurrentUserName
        Else
            AuftragDr.Sachbearbeiter = CStr(VorgabenCls.GetAuftragSetting("Sachbearbeiter"))
        End If
        AuftragDr.Gewerk = CStr(VorgabenCls.GetAuftragSetting("Gewerk"))

        'Zahlungsziel aus Adressdaten
        If RechDR Is Nothing OrElse IsDBNull(RechDR("Zahlungsfrist")) = True Then
            ' The same pattern holds for SkontoZiel and SKONTO below: use the address value when
            ' an address exists and the field is not null, otherwise use the order setting.
            AuftragDr.Zahlungsziel = CStr(VorgabenCls.GetAuftragSetting("ZahlungZiel"))
        Else
            AuftragDr.Zahlungsziel = CStr(RechDR("Zahlungsfrist"))
        End If

        'Skontofrist aus Adressdaten
        If RechDR Is Nothing OrElse IsDBNull(RechDR("Skontofrist")) = True Then
            AuftragDr.SkontoZiel = CShort(VorgabenCls.GetAuftragSetting("SkontoZiel"))
        Else
            AuftragDr.SkontoZiel = CShort(RechDR("Skontofrist"))
        End If

        If RechDR Is Nothing OrElse IsDBNull(RechDR("Skonto")) = True Then
            AuftragDr.SKONTO = CDbl(VorgabenCls.GetAuftragSetting("SkontoSatz"))
        Else
            AuftragDr.SKONTO = CDbl(RechDR("Skonto"))

        End If

        'Anzahl Rechnungskopien
        If RechDR IsNot Nothing AndAlso IsDBNull(RechDR("Rechnungskopien")) = False Then AuftragDr.AnzahlKopien = CShort(RechDR("Rechnungskopien"))
        ' This is a first guess from the final-invoice status and the row's current MwSt; the
        ' address block and the Gewerk lookup further down may replace it.
        AuftragDr.GegenKonto = AB_SetGegenkonto(TypAuftragStatus.StatusSchlußRechnung, AuftragDr.MwSt)
        ' The stored value is a percentage, so a factor of 0.19 becomes 19. The address block or
        ' the no-address branch may overwrite it.
        AuftragDr.UST = (App.Globals.MwstVollFaktor * 100)

        AuftragDr.Hauswährung = CShort(Waehrung.GetHauswaehrung.GetWKZID(1))
        AuftragDr.Druckwährung = CShort(Waehrung.GetDruckwaehrung.GetWKZID(1))
        ' The rate is the value that 1 unit of home currency converts to in the print currency.
        AuftragDr.Wechselkurs = Waehrung.WährungWechseln(Waehrung.GetHauswaehrung, Waehrung.GetDruckwaehrung, 1)
        ' A null SonderBemerkung becomes an empty string through ToString.
        If RechDR IsNot Nothing Then AuftragDr.ExterneBemerkung = RechDR.Item("SonderBemerkung").ToString
        If RechDR IsNot Nothing Then
            If IsDBNull(RechDR.Item("Mwst")) = False Then
                'nur wenn in der Adresse ein Wert steht wird der Mwst umgestellt
                AuftragDr.MwSt = CByte(RechDR.Item("Mwst"))
                MwStSatz = AuftragDr.MwSt

            End If
            If IsDBNull(RechDR.Item("MwStSatz")) = False Then
                AuftragDr.UST = CDbl(RechDR.Item("MwStSatz"))
            End If

            ' A non-empty address account wins. Otherwise the account is recomputed with the
            ' possibly changed MwSt. Status is only assigned further down, so this reads the value
            ' the new row already holds. An empty result keeps the earlier guess.
            If RechDR.Item("Gegenkonto").ToString <> "" Then
                AuftragDr.GegenKonto = CStr(RechDR.Item("Gegenkonto"))
            Else
                Dim tmpStr As String = AB_SetGegenkonto(CType(AuftragDr.Status, TypAuftragStatus), AuftragDr.MwSt)
                If tmpStr <> "" Then
                    AuftragDr.GegenKonto = tmpStr
                End If
                tmpStr = ""
            End If


            ' Closing texts (Kennung=2) and payment texts (Kennung=3) share the VorSchlussText
            ' table. Only the first matching row is used, and no match leaves the text empty.
            If RechDR.Item("SchlussTextNummer").ToString <> "" Then
                Dim tmpSchlußDt As New DataTable
                Using SelCmd As New SqlCommand("SELECT * FROM VorSchlussText WHERE Kennung=2 AND Nummer=@Nummer", SqlConnect.GetSqlCon)
                    SelCmd.Parameters.AddWithValue("@Nummer", RechDR.Item("SchlussTextNummer").ToString)
                    Using SelDa As New SqlDataAdapter(SelCmd)
                        SelDa.Fill(tmpSchlußDt)
                    End Using
                End Using
                If tmpSchlußDt.Rows.Count > 0 Then
                    SchlußTxt = tmpSchlußDt.Rows(0).Item("Text").ToString
                End If
            End If
            If RechDR.Item("ZahlTextNummer").ToString <> "" Then
                Dim tmpZahlDt As New DataTable
                Using SelCmd As New SqlCommand("SELECT * FROM VorSchlussText WHERE Kennung=3 AND Nummer=@Nummer", SqlConnect.GetSqlCon)
                    SelCmd.Parameters.AddWithValue("@Nummer", RechDR.Item("ZahlTextNummer").ToString)
                    Using SelDa As New SqlDataAdapter(SelCmd)
                        SelDa.Fill(tmpZahlDt)
                    End Using
                End Using
                If tmpZahlDt.Rows.Count > 0 Then
                    ZahlungsTxt = tmpZahlDt.Rows(0).Item("Text").ToString
                End If
            End If
            ' Only ElektronRechArt values 1 to 6 use the address. Choose picks the 1-based entry,
            ' so 1 gives 3, 4 gives 8 and 6 gives cAuftragAdrGruppe_Adresse1Orginal. A null or
            ' out-of-range value falls to the default variant setting.
            If IsDBNull(RechDR.Item("ElektronRechArt")) = False AndAlso RechDR.Item("ElektronRechArt") > 0 AndAlso
                RechDR.Item("ElektronRechArt") <= 6 Then
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante,
                                                    CStr(Choose(CDbl(RechDR.Item("ElektronRechArt")), 3, 5, 9, 8, 0, cAuftragAdrGruppe_Adresse1Orginal)), "", 0, False)

            Else
                ' A default variant of 0 (also the fallback when the setting is absent) saves
                ' nothing.
                Dim ZugferdVar As Integer = VorgabeInt.GetVorgabewert("AUFTR_DefaultZUGFeRD_Variante", 0)
                If ZugferdVar > 0 Then
                    evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante,
                                                    CStr(ZugferdVar), "", 0, False)
                End If

            End If
        Else
            ' Without an address, MwSt is forced to 1 and UST to 0, replacing the percentage
            ' computed above.
            AuftragDr.MwSt = 1
            AuftragDr.UST = 0
            Dim ZugferdVar As Integer = VorgabeInt.GetVorgabewert("AUFTR_DefaultZUGFeRD_Variante", 0)
            If ZugferdVar > 0 Then
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.ZUGFeRDVariante,
                                                    CStr(ZugferdVar), "", 0, False)
            End If
        End If
        ' This is the last resort: it runs only when the address and the status-based guess left
        ' the account empty. The first Auftrag_Gewerk row for the trade is used if its account is
        ' not empty.
        If AuftragDr.Gewerk <> "" AndAlso AuftragDr.GegenKonto = "" Then
            'Gegenkonto aus Gewerk laden
            Dim GewDt As New DataTable
            Using SelCmd As New SqlCommand("SELECT Gegenkonto FROM Auftrag_Gewerk WHERE Gewerk=@Gewerk", SqlConnect.GetSqlCon)
                SelCmd.Parameters.AddWithValue("@Gewerk", AuftragDr.Gewerk)
                Using SelDa As New SqlDataAdapter(SelCmd)
                    SelDa.Fill(GewDt)
                End Using
            End Using
            If GewDt.Rows.Count > 0 Then
                If GewDt.Rows(0)("Gegenkonto").ToString <> "" Then
                    AuftragDr.GegenKonto = CStr(GewDt.Rows(0)("Gegenkonto"))
                End If
            End If
        End If

        ' The project-currency rate always starts at 1.0.
        AuftragDr.WechselkursPJWährung = 1.0

        AuftragDr.MengenDrucken = True

        ' A stored 0 is treated as invalid: the row gets template 1, and 1 is written back so
        ' later orders read it directly. Any other value, or 1 when the key is absent, is used as
        ' it stands.
        If RegistryInt.GetSetting(RegistrySection.Programmweit, "AUFT_AnlegenDruckVorlage", 1) = 0 Then
            AuftragDr.DruckFormVorlage = 1
            RegistryInt.SaveSetting(RegistrySection.Programmweit, "AUFT_AnlegenDruckVorlage", 1)
        Else
            AuftragDr.DruckFormVorlage = RegistryInt.GetSetting(RegistrySection.Programmweit, "AUFT_AnlegenDruckVorlage", 1)
        End If

        AuftragDr.VorgabeMinutenWahl = CStr(VorgabenCls.GetAuftragSetting("VorgabeMinutenWahl"))

        Dim UseFaktorValue As Boolean = False
        AuftragDr.BearbeitungsStatus = CShort(VorgabenCls.GetAuftragSetting("BearbStatus"))

        'Vorbelegung Druckmakrotexte
        AuftragDr.DrucktexteLKZ = "SDE"
        ' Status is assigned only here, after the account logic above has already read the row's
        ' Status.
        AuftragDr.Status = CInt(AuftragStatus)
        AuftragDr.OZSchrittweite = CShort(VorgabeInt.GetVorgabewert("AUFTR_OZSchrittweite", 1))


        'Druckform Savedefault vom default Druckformular
        DruckFormDT = DruckFormTbl.GetData
        ' The first print-form row acts as the template. Every column of that table is copied by
        ' name, except the two currencies and ID, so the currency values set above survive. Any
        ' other same-named column overwrites what was set earlier. A column the order row lacks,
        ' or a value it rejects, throws; the error is swallowed for that column only, and the loop
        ' continues with the next.
        If DruckFormDT.Rows.Count > 0 Then
            DruckFormDR = DirectCast(DruckFormDT.Rows(0), tblAuftrag_Druckform.Auftrag_DruckFormRow)
            For Each col As DataColumn In DruckFormDT.Columns
                Try
                    If col.ColumnName <> "Hauswährung" AndAlso
                        col.ColumnName <> "Druckwährung" AndAlso
                        col.ColumnName <> "ID" Then
                        AuftragDr.Item(col.ColumnName) = DruckFormDR.Item(col.ColumnName)
                    End If
                Catch ex As Exception
                End Try
            Next
        End If

        AuftragDt.AddAuftragRow(AuftragDr)
        AuftragTbl.Update(AuftragDt)

        ' The clerk is also stored per status, with the status number as the extra key, so it can
        ' differ between order stages.
        If CBool(VorgabenCls.GetAuftragSetting("SachbearbeiterProStatus")) = True Then
            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.Sachbearbeiter, AuftragDr.Sachbearbeiter, "",
                                                  CInt(AuftragStatus), False)
        End If
        ' Case 0 writes the work-value unit and switch only when AUFTR_UseArbeitswerte is on. Case
        ' 2 writes both unconditionally. Any other value writes nothing.
        Select Case UtilInt.NZ(If(RechDR Is Nothing, DBNull.Value, RechDR.Item("ArbeitszeitArt")))
            Case 0
                'Arbeitswerte ist ausgewählt
                If VorgabenCls.AUFTR_UseArbeitswerte = True Then
                    evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EinheitArbeitswerte, CStr(VorgabenCls.AUFTR_MinutenProArbeitswert), "", 0, False)
                    evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UseArbeitswerte, "1", "", 0, False)
                End If
            Case 2
                'Einheit Arbeitswerte ist ausgewählt, aber wenn es einen Arbeitswert bei Positionen gibt sind die Arbeitswerte automatisch eingeschaltet
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EinheitArbeitswerte, CStr(VorgabenCls.AUFTR_MinutenProArbeitswert), "", 0, False)
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UseArbeitswerte, "1", "", 0, False)
        End Select
        ' This runs only after the order row is saved, since it works by AuftragNr.
        ZuschlagGruppenÜbernehmen(AuftragNr)

        'Zahlungsbedingungen und Texte aus Vorgaben

        For i As Integer = StatusBlankett To StatusGutschrift Step 10
            ' The loop runs once per status from StatusBlankett to StatusGutschrift in steps of
            ' 10. Setting keys are the status number plus a suffix, for example the number
            ' followed by "_Schlußtext".
            Dim tmpVorText As String = GetVorSchlussZahlText(CStr(VorgabenCls.GetAuftragSetting(i & "_BetreffText")),
                                                       TypVorSchlussZahltext.VorText)
            Dim tmpSchlussText As String = GetVorSchlussZahlText(CStr(VorgabenCls.GetAuftragSetting(i & "_Schlußtext")),
                                                       TypVorSchlussZahltext.Schlußtext)
            Dim tmpZahlText As String = GetVorSchlussZahlText(CStr(VorgabenCls.GetAuftragSetting(i & "_ZahlBedingung")),
                                                               TypVorSchlussZahltext.Zahlungsbedingungen)
            ' For statuses that take customer texts, the address closing text goes in front,
            ' separated by a line break. This is skipped when the template contains the
            ' "$SchlusstextAusAdresse$" placeholder. A customer payment text replaces the template
            ' payment text completely.
            If AB_KundenAbhängigenSchlusstextEinfügen(i) = True Then
                If InStr(tmpSchlussText, "$SchlusstextAusAdresse$", CompareMethod.Text) = 0 AndAlso SchlußTxt <> "" Then
                    tmpSchlussText = UtilString.ConcatStrings(New String() {SchlußTxt, vbCrLf, tmpSchlussText}, App.Globals)
                End If
                If ZahlungsTxt <> "" Then
                    tmpZahlText = ZahlungsTxt
                End If

            End If
            ' Three texts are written per status step: the subject text, the closing text and the
            ' payment terms.
            AuftragSetDruckText(AuftragNr, CType(i, evrovanProjektauftrag.TypAuftragStatus), tmpVorText, "",
                                 evrovanProjektauftrag.TypVorSchlussZahltext.VorText, False)
            AuftragSetDruckText(AuftragNr, CType(i, evrovanProjektauftrag.TypAuftragStatus), tmpSchlussText, "",
                 evrovanProjektauftrag.TypVorSchlussZahltext.Schlußtext, False)
            AuftragSetDruckText(AuftragNr, CType(i, evrovanProjektauftrag.TypAuftragStatus), tmpZahlText, "",
     evrovanProjektauftrag.TypVorSchlussZahltext.Zahlungsbedingungen, False)
        Next

        ' An offer header is created only when the status maps to StatusAngebot. It uses the home
        ' and print currencies and the address VAT code, or 0 when the address has none.
        If evrovanProjektauftrag.GetStatusFürUnterpos(AuftragStatus) = StatusAngebot Then
            Dim AngeboteTbl As New tblAuftrag_AngeboteTableAdapters.Auftrag_AngeboteTableAdapter
            'Kopfdaten Angebot erstellen
            AngeboteTbl.Insert(AuftragNr, "", "", Date.Today, Date.Today, "", 0, 0, 0,
                               CShort(Waehrung.GetHauswaehrung.WKZID), CShort(Waehrung.GetDruckwaehrung.WKZID),
                               MwStSatz, 1, 1, "", 0, False)
        End If

    End Sub

    ''' <summary>
    ''' Copies one measurement sheet within an order through a stored procedure on the shared
    ''' connection. The procedure's result is not read. The sheet numbers are declared with length
    ''' 8, so ADO.NET truncates longer input values.
    ''' </summary>
    Public Shared Sub AufmassblattKopieren(ByVal AuftragNr As String, ByVal VonBlattNr As String, ByVal AufBlattNr As String)
        Dim SaveCmd As New SqlCommand
        SaveCmd.Connection = SqlConnect.GetSqlCon
        SaveCmd.CommandText = "AB_AufmassKopieren"
        SaveCmd.CommandType = CommandType.StoredProcedure
        SaveCmd.Parameters.Add("@AuftragNr", SqlDbType.NVarChar, StatusBlankett).Value = AuftragNr
        SaveCmd.Parameters.Add("@VonBlatt", SqlDbType.NVarChar, 8).Value = VonBlattNr
        SaveCmd.Parameters.Add("@NachBlatt", SqlDbType.NVarChar, 8).Value = AufBlattNr
        SaveCmd.ExecuteNonQuery()
    End Sub


#Region "Status Texte"
    ''' <summary>
    ''' Keys are "K" plus the status number, because VB Collection keys must be strings. Both caches
    ''' stay Nothing until first use and are never cleared in this class.
    ''' </summary>
    Private Shared Property AuftragStatusText() As Microsoft.VisualBasic.Collection
    Private Shared Property AuftragBearbeitungsStatusText() As Microsoft.VisualBasic.Collection


    ''' <summary>
    ''' On a cache hit the label is returned directly. Contains throws while the cache is still
    ''' Nothing, and the catch then falls to the database overload, which creates the cache. Either
    ''' way a miss is resolved over a new connection from GetSqlConNeu.
    ''' </summary>
    Public Shared Function GetAuftragStatusText(ByVal Status As TypAuftragStatus) As String
        Dim StatusTx As String
        Try
            If AuftragStatusText.Contains("K" & CInt(Status)) = True Then
                StatusTx = CStr(AuftragStatusText.Item("K" & CInt(Status)))
                Return StatusTx
            End If
            StatusTx = GetAuftragStatusText(SqlConnect.GetSqlConNeu, Status)
        Catch ex As Exception
            StatusTx = GetAuftragStatusText(SqlConnect.GetSqlConNeu, Status)
        End Try
        Return StatusTx
    End Function

    ''' <summary>
    ''' The cache is filled only while it is Nothing, so a later call does not reload changed texts.
    ''' A duplicate StatusNr would make Collection.Add throw and stop the load.
    ''' </summary>
    Public Shared Sub LoadAuftragStatusTexte(ByVal Con As SqlConnection)
        If AuftragStatusText Is Nothing = True Then
            AuftragStatusText = New Microsoft.VisualBasic.Collection

            Dim ds As DataSet = OpenDataset(Con, "SELECT StatusNr, StatusText FROM Auftrag_Status")
            For Each dr As DataRow In ds.Tables(0).Rows
                AuftragStatusText.Add(dr.Item("StatusText").ToString, "K" & dr.Item("StatusNr"))
            Next
        End If

    End Sub

    ''' <summary>
    ''' Several special statuses return a fixed label, bypass the cache and leave through Exit
    ''' Function. Others are redirected to the matching standard status before the lookup; an
    ''' undetermined status reads the offer text. A number with no database row is cached as
    ''' "unbekannter Auftragsstatus", so it is queried only once. Any exception is swallowed and
    ''' returns the label set so far, initially an empty string.
    ''' </summary>
    Public Shared Function GetAuftragStatusText(ByVal Con As SqlConnection, ByVal Status As TypAuftragStatus) As String
        If AuftragStatusText Is Nothing = True Then
            AuftragStatusText = New Microsoft.VisualBasic.Collection
        End If

        GetAuftragStatusText = ""
        Dim ds As DataSet
        Dim Status1 As TypAuftragStatus = Status
        Try
            Select Case Status1
                Case TypAuftragStatus.StatusNichtFestgelegt
                    Status1 = TypAuftragStatus.StatusAngebot
                Case TypAuftragStatus.RegieArbeitsauftrag
                    GetAuftragStatusText = "Arbeitsauftrag"
                Case TypAuftragStatus.RegieAuftrag
                    Status1 = TypAuftragStatus.StatusAuftragBestätigung
                Case TypAuftragStatus.RegieGutschrift
                    Status1 = TypAuftragStatus.StatusGutschrift
                Case TypAuftragStatus.RegieLieferschein
                    Status1 = TypAuftragStatus.StatusLieferschein
                Case TypAuftragStatus.RegieRechnung
                    GetAuftragStatusText = "Rechnung"
                Case TypAuftragStatus.RegieSammelrechnung
                    GetAuftragStatusText = "Sammelrechnung"
                Case TypAuftragStatus.RegieWartungsauftrag
                    GetAuftragStatusText = "Wartungsauftrag"
                Case TypAuftragStatus.RegieWartungsrechnung
                    GetAuftragStatusText = "Wartungsrechnung"
            End Select

            If GetAuftragStatusText = "" Then
                If AuftragStatusText.Contains("K" & CInt(Status1)) = False Then
                    ds = OpenDataset(Con, "SELECT StatusText FROM Auftrag_Status WHERE StatusNr=" & CInt(Status1))
                    If ds.Tables(0).Rows.Count > 0 Then
                        GetAuftragStatusText = ds.Tables(0).Rows(0).Item("StatusText").ToString
                    Else
                        GetAuftragStatusText = "unbekannter Auftragsstatus"
                    End If

                    AuftragStatusText.Add(GetAuftragStatusText, "K" & CInt(Status1))
                End If
                GetAuftragStatusText = CStr(AuftragStatusText.Item("K" & CInt(Status1)))
            Else
                Exit Function
            End If

        Catch ex As Exception
        End Try
    End Function


    ''' <summary>
    ''' SQL SUM over no rows still returns one row with NULLs, so the hours check decides the
    ''' result. The hourly wage is a weighted average: 10 h at 20 plus 30 h at 40 gives 40 h and
    ''' 1400, so 35. On False, the ByRef arguments keep their incoming values.
    ''' </summary>
    Public Function GetDurchschnittlicheLeiharbeiter(ByVal AuftragNr As String, ByRef Stunden As Double, ByRef LohnProStunde As Double) As Boolean
        Dim ds As New DataTable
        Using SelCmd As New SqlCommand("SELECT SUM(Stunden) as SumStunden, SUM(Stunden*KostenProStd) AS SumStdLohn FROM Auftrag_Leiharbeiter WHERE AuftragNr=@AuftragNr", SqlConnect.GetSqlCon)
            SelCmd.Parameters.AddWithValue("@AuftragNr", If(AuftragNr, ""))
            Using SelDa As New SqlDataAdapter(SelCmd)
                SelDa.Fill(ds)
            End Using
        End Using
        If ds.Rows.Count > 0 Then
            If UtilDouble.NZ(ds.Rows(0).Item("SumStunden"), 0) > 0 Then
                Stunden = CDbl(ds.Rows(0).Item("SumStunden"))
                LohnProStunde = UtilDouble.NZ(ds.Rows(0).Item("SumStdLohn")) / ds.Rows(0).Item("SumStunden")
                Return True
            End If
        End If
        Return False
    End Function

    ''' <summary>
    ''' The first call loads every row of Auftrag_BearbeitungsStatus into the cache. An unknown
    ''' status returns an empty string rather than a placeholder.
    ''' </summary>
    Public Shared Function GetAuftragBearbeitungsStatusText(ByVal BearbStatus As Integer) As String
        Dim StatusTx As String = ""
        If AuftragBearbeitungsStatusText Is Nothing = True Then
            AuftragBearbeitungsStatusText = New Microsoft.VisualBasic.Collection

            Dim ds As DataSet = OpenDataset(SqlConnect.GetSqlCon, "SELECT Bezeichnung, BearbeitungsStatus FROM Auftrag_BearbeitungsStatus")
            For Each dr As DataRow In ds.Tables(0).Rows
                AuftragBearbeitungsStatusText.Add(dr.Item("Bezeichnung").ToString, "K" & dr.Item("BearbeitungsStatus"))
            Next
        End If
        Try
            If AuftragBearbeitungsStatusText.Contains("K" & BearbStatus) = True Then
                StatusTx = CStr(AuftragBearbeitungsStatusText.Item("K" & BearbStatus))
            End If
        Catch ex As Exception
        End Try
        Return StatusTx
    End Function

#End Region

End Class
