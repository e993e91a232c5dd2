' Loads and saves the data of a project order. Cached fields such as the price-check order list,
' the status-change table and the detail tables stay Nothing until first read; SaveChanges writes
' back only those that have been loaded. Default values come from two sources: the first row of
' the print-form default table (StandardwerteUebernehmen) and a customer address
' (KundenZahlungsbedingungenUebernehmen). GetStatuswechselDatum returns 12/31/1899 as its "no
' date" value, and InAuftragGewechselt tests for that value. Option Compare Text makes every "="
' string comparison here case-insensitive, including the column-name checks and the
' trailing-backslash test.
Option Compare Text
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftragTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_AdrTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblProjekteTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_AngeboteTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_Positionen_Angebot_NTTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RechnungenTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_LieferscheinTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_GutschriftenTableAdapters
Imports Quatero.Basis.WPF
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_BemerkungTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_MWSTSaetzeTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_RundungsTabelleTableAdapters
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_DruckformTableAdapters
Imports System.Collections.ObjectModel
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_StatuswechselTableAdapters
Imports Quatero.Regieauftrag.Daten.evrovanRegieauftrag
Imports Quatero.Regieauftrag.Datenzugriff.DatenzugriffRegieauftrag
Imports System.ComponentModel
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports quatero.Druckengine.Interfaces
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_DruckdatumTableAdapters
Imports Quatero.Basis.Registry.IniFile
Imports Quatero.Basis.IxmeTo
Imports System.Runtime.CompilerServices
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datentypen.UtilString
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Datenbank
Imports Quatero.ProjektRegieauftrag.Daten.evrovanDokumentenmanagement
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_TexteTableAdapters
Imports Quatero.Basis.Vorgaben.clsVorgabenProjekt
Imports Quatero.Basis.Interfaces
Partial Public Class clsProjektauftrag
    Inherits Quatero.ProjektRegieauftrag.Basis.clsBaseDatenhandling
    Implements IProjektRegieVorgang, IZUGFeRDErzeugung, IZUGFeRD_DateianhangVerarbeitung

    ''' <summary>
    ''' Die Aufträge, deren Positionen bei einer Änderung der Positions-Preise beachtet werden sollen.
    ''' </summary>
    Public Overridable Property AuftraegePositionenPruefen As ObservableCollection(Of String)
        Get
            ' Loaded only on first read; after that the cached collection is returned even if the
            ' load failed and the list is empty. Because SaveChanges rewrites the list whenever
            ' this field is not Nothing, just reading the property causes the stored list to be
            ' written again on the next save.
            If objAuftraegePositionenPruefen Is Nothing Then
                objAuftraegePositionenPruefen = New ObservableCollection(Of String)
                Dim strMem = ""
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufträgeFürPreisüberwachung, strMem, "", 0, "", False, False) Then
                    ' The loop ends only when strMem becomes empty, so each CutBeforeChar call
                    ' must remove the part it returns from strMem. The stored text is what
                    ' SaveChanges writes: each order number followed by vbCrLf, e.g. "4711" &
                    ' vbCrLf & "4712" & vbCrLf gives the entries 4711 and 4712.
                    Do Until strMem = ""
                        Dim Wert = CutBeforeChar(strMem, vbCrLf, "l")
                        objAuftraegePositionenPruefen.Add(Wert)
                    Loop
                End If
            End If

            Return objAuftraegePositionenPruefen
        End Get
        Set(value As ObservableCollection(Of String))
            ' SaveChanges serializes whatever collection is assigned here; assigning Nothing means
            ' the next read reloads from the database and a save in between writes nothing for
            ' this list.
            objAuftraegePositionenPruefen = value
            PropertyChanged("AuftraegePositionenPruefen")
        End Set
    End Property


    ''' <summary>
    ''' Gibt die zum Auftrag gehörenden Dokumente als FileInfo-Liste zurück.
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public ReadOnly Property ListeAuftragDokumente As IO.FileInfo()
        Get
            ' Returns Nothing, not an empty array, when the directory does not exist, so callers
            ' must check for Nothing.
            Return clsProjektauftrag.ReadDirectory(AuftragFilesPfad)
        End Get
    End Property

    ''' <summary>
    ''' Liest den Inhalt eines Verzeichnisses aus 
    ''' </summary>
    ''' <param name="strDir"></param>
    ''' <returns>IO.FileInfo()</returns>
    ''' <remarks></remarks>
    Private Shared Function ReadDirectory(ByVal strDir As String) As IO.FileInfo()
        ' A null or empty path also fails this check, so Right and Left below always get a
        ' non-empty string.
        If Not System.IO.Directory.Exists(strDir) Then
            Return Nothing
        End If

        Dim objDir As IO.DirectoryInfo
        ' A trailing backslash is removed first, e.g. "D:\Daten\4711\" becomes "D:\Daten\4711".
        If Right(strDir, 1) = "\" Then
            objDir = New IO.DirectoryInfo(Left(strDir, strDir.Length - 1))
        Else
            objDir = New IO.DirectoryInfo(strDir)
        End If

        ' Returns only the files directly in this folder, not subfolders or their contents.
        Return objDir.GetFiles()
    End Function

    Public ReadOnly Property AuftragFilesPfad As String
        Get
            Return ProjektRegieauftrag.Basis.clsVorgaben.GetAuftragFilesPfad(AuftragNr)
        End Get
    End Property

#Region "Standardwerte  --------------------------------------------------------------------------------------------------------------------------------------------------------- Standardwerte "

    ''' <summary>
    ''' Global defaults are applied first, then the order row is overwritten with the matching
    ''' columns of the print-form default row.
    ''' </summary>
    Public Sub StandardwerteUebernehmen()
        Me.BearbeitungsStatus = GlobaleVorgaben.BearbeitungsStatus
        PaketPosGPDrucken = GlobaleVorgaben.PaketPosGPAusgeben

        Dim DALStandard As New Auftrag_DruckFormTableAdapter
        ' Expects the default table to hold at least one row; otherwise Rows(0) throws before any
        ' column is copied.
        Dim drStandard As DataRow = DALStandard.GetData.Rows(0)

        For Each objDC As DataColumn In drStandard.Table.Columns   ''Auftrags-Datensatz mit den Daten des Standarddatensatzes setzen
            Try
                ' ID is skipped so the order keeps its own key; the two currency columns are
                ' skipped so the order keeps its currencies.
                If objDC.ColumnName = "ID" OrElse objDC.ColumnName = "Hauswährung" _
                    OrElse objDC.ColumnName = "Druckwährung" Then Continue For

                ' Only columns present in both tables are copied. The surrounding Try lets a
                ' column that cannot be assigned be skipped without stopping the remaining
                ' columns.
                If Me.AuftragDaten.Table.Columns.Contains(objDC.ColumnName) Then _
                    Me.AuftragDaten(objDC.ColumnName) = drStandard(objDC)
            Catch ex As Exception

            End Try

        Next

        drStandard = Nothing
        DALStandard = Nothing

        MinutenProArbeitswert = ProjektRegieVorgaben.AUFTR_MinutenProArbeitswert

    End Sub


    ''' <summary>
    ''' Übernimmt die Standardwerte eines Kunden für einen Auftrag 
    ''' </summary>
    ''' <param name="objH">Objekt vom Typ Adresse</param>
    ''' <remarks></remarks>
    Public Sub KundenZahlungsbedingungenUebernehmen(ByVal objH As Adressen.Allgemein.Adresse)

        ' Both texts start empty, so the placeholders below are replaced with nothing when the
        ' customer has no text number or no matching text row.
        Dim strKundenSchlusstext = ""
        Dim strKundenZahltext = ""

        objH.Nachlesen()
        FibuKontonummer = objH.FiBuKontonummer
        ' Payment and discount deadlines override the order's values only when positive. The
        ' account number and the two month-end flags are always taken from the address.
        If objH.Zahlungsfrist > 0 Then Me.Zahlziel = objH.Zahlungsfrist
        If objH.Skontofrist > 0 Then Me.Skontoziel = objH.Skontofrist
        SkontozielZuMonatsende = objH.SkontozielZuMonatsende
        Me.ZahlzielZuMonatsende = objH.ZahlzielZuMonatsende

        ' A null or zero tax code and a null or non-positive tax rate leave the order's current
        ' values unchanged.
        If UtilInt.NZ(objH.MwSt, 0) <> 0 Then Me.MWST = objH.MwSt
        If UtilDouble.NZ(objH.MwStSatz) > 0 Then Me.UST = objH.MwStSatz

        If objH.GegenKonto <> "" Then
            Me.Gegenkonto = objH.GegenKonto
        Else
            ' Without a customer contra account, one is derived from the order status and the MWST
            ' value set just above. It is assigned only when the result is non-empty, so otherwise
            ' the existing account stays.
            Dim strGegenkonto = evrovanProjektauftrag.AB_SetGegenkonto(Me.AuftragStatus, MWST)

            If strGegenkonto <> "" Then Me.Gegenkonto = evrovanProjektauftrag.AB_SetGegenkonto(Me.AuftragStatus, MWST)
        End If

        ' Closing texts are looked up with Kennung 2 and payment texts with Kennung 3. Only the
        ' first matching row is used, and vbCrLf is appended to it.
        If objH.SchlussTextNummer <> "" OrElse objH.ZahlTextNummer <> "" Then
            Dim dtVSchlTexte As New tblVorSchlussTextTableAdapters.VorSchlussTextTableAdapter
            Dim objDTDtVSchlTexte As tblVorSchlussText.VorSchlussTextDataTable

            If objH.SchlussTextNummer <> "" Then
                objDTDtVSchlTexte = dtVSchlTexte.GetDataByNummer_Kennung(objH.SchlussTextNummer, 2)
                If objDTDtVSchlTexte.Rows.Count > 0 Then strKundenSchlusstext = NZ(objDTDtVSchlTexte.Rows(0).Item("Text")) & vbCrLf
            End If
            If objH.ZahlTextNummer <> "" Then
                objDTDtVSchlTexte = dtVSchlTexte.GetDataByNummer_Kennung(objH.ZahlTextNummer, 3)
                If objDTDtVSchlTexte.Rows.Count > 0 Then strKundenZahltext = NZ(objDTDtVSchlTexte.Rows(0).Item("Text")) & vbCrLf
            End If
            dtVSchlTexte = Nothing
        End If

        ' The customer setting decides whether work values are used. For
        ' Ueber_Vorgabewerte_steuern the global default applies; for any other setting the flag is
        ' True only for Nach_Arbeitswerte_abrechnen.
        If objH.ArbeitszeitArt = Quatero.Adressen.Allgemein.AdrArbeitszeitArt.Ueber_Vorgabewerte_steuern Then
            Me.UseArbeitswerte = ProjektRegieVorgaben.AUFTR_UseArbeitswerte
        Else
            Me.UseArbeitswerte = (objH.ArbeitszeitArt = Quatero.Adressen.Allgemein.AdrArbeitszeitArt.Nach_Arbeitswerte_abrechnen)
        End If
        MinutenProArbeitswert = ProjektRegieVorgaben.AUFTR_MinutenProArbeitswert

        Dim objDtTexte As New tblAuftrag_TexteTableAdapters.Auftrag_TexteTableAdapter
        Dim dtTexte = objDtTexte.GetDataByAuftragNr(AuftragNr)
        objDtTexte = Nothing
        ' Placeholders are matched case-insensitively. Example: "Danke. $ZahltextAusAdresse$" with
        ' the payment text "Zahlbar in 14 Tagen" becomes "Danke. Zahlbar in 14 Tagen" followed by
        ' vbCrLf.
        For Each drText As tblAuftrag_Texte.Auftrag_TexteRow In dtTexte.Rows
            If InStr(drText.SText, "$SchlusstextAusAdresse$", CompareMethod.Text) > 0 Then drText.SText = Replace(drText.SText, "$SchlusstextAusAdresse$", strKundenSchlusstext, , , CompareMethod.Text)
            If InStr(drText.SText, "$ZahltextAusAdresse$", CompareMethod.Text) > 0 Then drText.SText = Replace(drText.SText, "$ZahltextAusAdresse$", strKundenZahltext, , , CompareMethod.Text)
        Next
        Try
            If objH.ElektronRechArt > 0 Then   '0 = Nichts
                ' Choose maps ElektronRechArt 1 to 6 onto 3, 5, 9, 8, 0 and 17; for example, 3
                ' gives 9. For values above 6, Choose returns Nothing. If any assignment in this
                ' block throws, the variant is reset to 0, and assignments made before the
                ' exception stay in place.
                Me.ZUGFeRD_Variante = Choose(objH.ElektronRechArt, 3, 5, 9, 8, 0, 17)
            End If
            Me.LeitwegID = objH.ElektronRechLeitwegID
            Me.Adresse1.EigeneKundennummer = objH.UnsereAdressNr
        Catch ex As Exception
            Me.ZUGFeRD_Variante = 0
        End Try

    End Sub

#End Region  '--------------------------------------------------------------------------------------------------------------------------------------------------------------- Standardwerte

#Region "Statuswechsel"

    ''' <summary>
    ''' Gibt true zurück, wenn aus dem Auftrag bereits in eine Rechnung gewechselt worden ist. Port aus VBA.
    ''' </summary>
    Public ReadOnly Property InAuftragGewechselt() As Boolean
        Get
            ' Read through De Morgan, the result is True when any of these holds: the status is
            ' order confirmation or final invoice, either of those status changes has a date after
            ' 12/31/1899, at least one invoice or credit note exists, or at least one delivery
            ' note exists. The AndAlso chain stops at the first condition that fails.
            Return Not (Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung AndAlso
                            Me.AuftragStatus <> evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung AndAlso
                            Me.GetStatuswechselDatum(evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung) <= #12/31/1899# AndAlso
                            Me.GetStatuswechselDatum(evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung) <= #12/31/1899# AndAlso
                            Not Me.ListeABRechnungen.Count > 0 AndAlso
                            Not Me.ListeGutschriften.Count > 0) OrElse Me.ListeLieferscheine.Count > 0
        End Get
    End Property

    Public Function GetStatuswechselDatum(ByVal AStatus As evrovanProjektauftrag.TypAuftragStatus, Optional SonstKey As String = "") As Date

        ' The status-change table is read once per instance and cached, so changes made in the
        ' database later are not seen while this instance lives.
        If objDTAuftragStatuswechsel Is Nothing Then

            Dim dalStatuswechsel As New Auftrag_StatuswechselTableAdapter
            objDTAuftragStatuswechsel = dalStatuswechsel.GetDataByAuftragNr(Me.AuftragNr)
            dalStatuswechsel = Nothing
        End If


        ' Rows are checked in table order, and the date of the first matching row is returned.
        ' SonstKey must also match, but only for statuses where SonstKeyRelevant returns True.
        For Each drStatuswechsel In objDTAuftragStatuswechsel

            If drStatuswechsel.Status = AStatus Then

                If Not evrovanProjektauftrag.SonstKeyRelevant(AStatus, True) _
                    OrElse SonstKey = drStatuswechsel.SonstKey Then

                    Return drStatuswechsel.WechselDatum
                End If
            End If
        Next

        ' This value means "no status change recorded"; InAuftragGewechselt compares against it
        ' with <=.
        Return #12/31/1899#
    End Function

#End Region

#Region "Datatable´s  --------------------------------------------------------------------------------------------- ProjektDatatables"

    Public Sub SaveChangesDruckdatum()
        '------ Datatable-Druckdatum - Update
        If Me.objDTDruckdatum IsNot Nothing Then
            Try
                Dim objDaDruckdatum As New Auftrag_DruckdatumTableAdapter
                objDaDruckdatum.Update(objDTDruckdatum)
            Catch ex As Exception
            End Try
        End If
    End Sub


#End Region 'Datatable´s --------------------------------------------------------------------------------------------- ProjektDatatables

#Region "MasterUpdate"

    ''' <summary>
    ''' Speichert alle veränderten Sätze der geladenen Datatable 
    ''' </summary>
    Overrides Sub SaveChanges() Implements IProjektRegieVorgang.SaveChanges
        ' When the database is locked, nothing is saved unless the order is a credit note; the
        ' empty Then branch lets credit notes continue.
        If GoDBGesperrt Then
            If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift Then
            Else
                Exit Sub
            End If
        End If
        If Me.objTableAuftragMWSTSaetze IsNot Nothing Then
            For Each drMwStSatz As tblAuftrag_MWSTSaetze.Auftrag_MWSTSaetzeRow In objTableAuftragMWSTSaetze.Rows
                ' Only changed rows of tax ID 1 are processed. Status 0 causes no action. For
                ' status 60, the rate is copied to the invoice whose number equals SonstKey, and
                ' only when the invoice table is loaded. This must happen before the invoice table
                ' and the invoice models are saved further down, so that the new rate is included
                ' in those saves.
                If drMwStSatz.RowState = DataRowState.Unchanged OrElse drMwStSatz.MWSTID <> 1 Then Continue For
                If drMwStSatz.Status = 0 Then
                ElseIf drMwStSatz.Status = 60 Then
                    If Me.objDTABRechnungen IsNot Nothing Then
                        For Each objABR As clsABRechnungModel In Me.ListeABRechnungen
                            If objABR.RechnungNr = drMwStSatz.SonstKey Then
                                objABR.Row.MwSt_Satz = drMwStSatz.Satz
                                Exit For
                            End If

                        Next
                    End If
                End If
            Next
        End If
        SetLetztAenderDatum()

        Try
            ' Debtor reconciliation mode 2 forces the extended invoice output off; the debugger
            ' breaks only when one is attached.
            If Me.AuftragDaten.DebitorenAbgleich = 2 AndAlso
                Me.AuftragDaten.ErweiterteABRechnungsausgabe Then Me.AuftragDaten.ErweiterteABRechnungsausgabe = False
        Catch ex As Exception
            If Debugger.IsAttached Then Debugger.Break()
        End Try
        Try
            ' ''Auftragsdatensatz aktualisieren
            If Me.AuftragDaten.RowState <> DataRowState.Unchanged Then
                Try
                    ' A missing tax code on an added or modified row is stored as 0. Deleted rows
                    ' are not changed; an exception from reading them is caught.
                    If Me.AuftragDaten.IsMwStNull AndAlso (Me.AuftragDaten.RowState = DataRowState.Modified OrElse Me.AuftragDaten.RowState = DataRowState.Added) Then Me.AuftragDaten.MwSt = 0
                Catch ex As Exception

                End Try
                Debug.Print("Auftragdaten Save >>>>>>>>>>>>>>>>>>>>>>>>>>>")
                ' The adapter that loaded the order is reused when it exists; otherwise a new
                ' adapter performs the update.
                If Me.objAuftragDA IsNot Nothing Then
                    Me.objAuftragDA.Update(Me.AuftragDaten)
                Else
                    Dim objTAAuftrag1 As New AuftragTableAdapter
                    objTAAuftrag1.Update(Me.AuftragDaten)
                    objTAAuftrag1 = Nothing
                End If
            End If
        Catch ex As Exception

        End Try

        If Me.objTableAuftragAdr IsNot Nothing Then
            Dim objDaAuftragAdr1 As New Auftrag_AdrTableAdapter
            Try : objDaAuftragAdr1.Update(objTableAuftragAdr) : Catch ex As Exception : End Try
            objDaAuftragAdr1 = Nothing
        End If

        ' This update is not inside a Try, so an exception here leaves SaveChanges and skips every
        ' later step.
        Dim objTAProjekte As New ProjekteTableAdapter
        objTAProjekte.Update(objProjekteDT)
        objTAProjekte = Nothing

        ' Written in the format that the property getter parses: each entry followed by vbCrLf. An
        ' empty list stores an empty string.
        If Me.objAuftraegePositionenPruefen IsNot Nothing Then
            Dim strMem = ""
            For Each Wert In Me.objAuftraegePositionenPruefen
                strMem &= Wert & vbCrLf
            Next
            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.AufträgeFürPreisüberwachung, strMem, "", 0, False)
        End If

        ' Each of the following tables is written only if it was loaded, and each update swallows
        ' its own errors.
        If Me.objDTAngebote IsNot Nothing Then
            Try
                Dim objDaAuftragAngebote As New Auftrag_AngeboteTableAdapter
                objDaAuftragAngebote.Update(Me.DTAngebote)
            Catch ex As Exception
            End Try
        End If

        If Me.objNachtragPositionenLinks IsNot Nothing Then
            Try
                Dim objDaPos1 As New Auftrag_Positionen_Angebot_NTTableAdapter
                objDaPos1.Update(Me.NachtragPositionenLinks)
            Catch ex As Exception
            End Try
        End If

        If Me.objDTLieferscheine IsNot Nothing Then
            Try 'Lieferscheine verarbeiten
                Dim objDALief1 As New Auftrag_LieferscheinTableAdapter
                objDALief1.Update(Me.DTLieferscheine)
            Catch ex As Exception
            End Try
        End If

        If Me.objDTABRechnungen IsNot Nothing Then
            Try
                Dim objDaABRechnung As New Auftrag_RechnungenTableAdapter
                objDaABRechnung.Update(Me.DTABRechnungen)
            Catch ex As Exception
            End Try
        End If

        ' Not inside a Try: a failed credit-note update ends SaveChanges and skips the steps that
        ' follow.
        If Me.objDTGutschriften IsNot Nothing Then
            Dim objDaGutschrift As New Auftrag_GutschriftenTableAdapter
            objDaGutschrift.Update(Me.DTGutschriften)

        End If

        SaveChangesDruckdatum()

        If (Me.objDTBemerkungen IsNot Nothing) Then
            Try
                Dim objDABemerkungen As New Auftrag_BemerkungTableAdapter
                objDABemerkungen.Update(Me.objDTBemerkungen)
                objDABemerkungen = Nothing
            Catch ex As Exception
            End Try
        End If


        If objAufmassBlaetter IsNot Nothing Then
            Try
                objAufmassBlaetter.SaveDataTableToDB()
            Catch ex As Exception

            End Try
        End If

        SaveChangesHeatinglabel()

        ' The tax rates are saved after the invoice tables that received their rates at the start
        ' of this method.
        If Me.objTableAuftragMWSTSaetze IsNot Nothing Then
            Dim objMwST As New Auftrag_MWSTSaetzeTableAdapter
            objMwST.Update(Me.objTableAuftragMWSTSaetze)
            objMwST = Nothing
        End If

        If objZuschlagGruppen IsNot Nothing Then objZuschlagGruppen.SaveChanges()
        If objGAEBAusfuehrungsbeschreibungen IsNot Nothing Then objGAEBAusfuehrungsbeschreibungen.SaveChangesGAEBAusführungsbeschreibungen()
        If Me.PositionenZuStatusCollection IsNot Nothing Then
            For Each collStatus As clsPositionCollection In Me.PositionenZuStatusCollection
                ' Calculation details are saved only for collections that have an overall
                ' calculation and no calculation restriction; every collection then saves its own
                ' table.
                If collStatus.Gesamtkalkulation IsNot Nothing AndAlso collStatus.PositionenKalkEingrenzung Is Nothing Then
                    collStatus.Gesamtkalkulation.KalkDetails.SaveChanges()
                End If
                collStatus.SaveDataTableToDB()
            Next
        End If


        If blnProjektAuswahllisteReload Then
            ' The flag is cleared before the reload, so the reload runs once per request.
            blnProjektAuswahllisteReload = False
            Me.ProjektAuswahllisteReload()
            Me.RefreshCheckBearbeitenErlaubt()
        End If

        If objKostenueberwachung IsNot Nothing Then
            objKostenueberwachung.SaveChanges()
        End If

        For Each objRe As clsABRechnungModel In Me.ListeABRechnungen
            objRe.SaveChanges()
        Next
        ' The values -99 and -1 mean "not set", and fields holding them are not saved. Decimal
        ' commas become dots: for example, 1,5 is stored as "1.5".
        If dblMinutenProArbeitswert <> -99 Then
            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.EinheitArbeitswerte, dblMinutenProArbeitswert.ToString.Replace(",", "."), "", 0, False)
        End If
        If intUseArbeitswerte <> -1 Then evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.UseArbeitswerte, intUseArbeitswerte.ToString, "", 0, False)
        If sbytPaketPosGPDrucken <> -1 Then evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PaketPosGPAusgeben, sbytPaketPosGPDrucken.ToString, "", 0, False)
        If dblPreisProArbeitswert <> -99 Then
            evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon(), Me.AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PreisProArbeitswert, dblPreisProArbeitswert.ToString.Replace(",", "."), "", 0, False)
        End If

        'Neu: alles in sonstigen Daten speichern
        SaveChangesSonstDaten()

        If objDTRundung IsNot Nothing Then
            Try
                ' The Using block disposes of the adapter after the rounding-table update, even if
                ' the update throws.
                Using da As New Auftrag_RundungsTabelleTableAdapter
                    da.Update(objDTRundung)
                End Using
            Catch ex As Exception

            End Try
        End If
    End Sub

#End Region

#Region "Get Only  ++++++++++++++++++++++++"

#End Region 'Get Only  ++++++++++++++++++++++++

#Region "Rundung   -----------------------------------------------------------------------------------------------------------------------------------------"

#End Region '-------

#Region "Kostenüberwachung   -----------------------------------------------------------------------------------------------------------------------------------------"

#Region "KÜ  ------------------------------------------------------------------------- KÜ"

#End Region '------- KÜ

#End Region '----------- Kostenüberwachung  -------------------------------------------------------------------------------------------------------------------------------------------

#Region "Angebot   -----------------------------------------------------------------------------------------------------------------------------------------"

#End Region '----------- Angebot  -----------------------------------------------------------------------------------------------------------------------------------


#Region "DIVERSE  -----------------------------------------------------------------------------------------------------------------------------------------"

#Region "Angebots-Nachtragspositionen"

#End Region '-------- Angebots-Nachtragspositionen


#Region "AbrechnungsRechnungen   --------------------------------------------------"

#End Region '-


#Region "Lieferschein   --------------------------------------------------"

#End Region '- Lieferschein

#Region "Gutschriften   --------------------------------------------------"

#End Region '- Gutschrift

#End Region '----------- DIVERSE  -----------------------------------------------------------------------------------------------------------------------------------

#Region "Projektdaten   --------------------------------------------------"

#Region "Objektdatentabelle ProjektTableAdapter"

#End Region
#End Region '----------- Projektdaten  -------------------------------------------------------------------------------------------------------------------------------------------------------------

#Region "Adressen   --------------------------------------------------"

#End Region '- Adressen

#Region "GAEB XML   -----------------------------------------------------------------------------------------------------------------------------------------"


    Public ReadOnly Property GAEBAusfuehrungsbeschreibungen As clsGAEBAusfuehrungsbeschCol
        Get
            ' Created on first access with this order as owner; SaveChanges saves it only if it
            ' has been created.
            If objGAEBAusfuehrungsbeschreibungen Is Nothing Then objGAEBAusfuehrungsbeschreibungen = New clsGAEBAusfuehrungsbeschCol(Me)
            Return objGAEBAusfuehrungsbeschreibungen
        End Get
    End Property

#End Region '------- GAEB XML-------------------------------------------------------------------------------------------------------------------------------------------------------

End Class
