' Keeps one project order position bound to a typed DataRow: it creates that row in the table that
' matches the order status, fills it from an article search or an existing row, and writes it back
' through the collection's adapter. Price display is bundled. UpdatePreisAusgabe recalculates
' hierarchy and package heads when NeuKalkulieren is set, raises the material and labour
' notifications, and then passes the update up to the package start and the parent position.
' SaveChanges uses a re-entry flag, assigns a counter, fills defaults through CheckTempFelder,
' runs the adapter update and the position check, and then writes the pending Regie billing links.
' Option Compare Text makes every string "=" and "<>" below case-insensitive, including the HKZ
' and BestellNr checks.
Option Compare Text

Imports System.Collections.ObjectModel
Imports Quatero.Regieauftrag.Datenzugriff
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank

Partial Public MustInherit Class clsBaseAuftragPosition
    Inherits ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition
    'Der immer ganz unten liegende Teil, der die verschiedenen mehrheitlich bei Listendarstellungen u.ä. Verwendeten Werte enthält
#Region "Variable"
    Private dblPreisPro As Double = 1
    Private intPositionPrüfenCount As Int16 = 0 'Internes Flag, bei mehrfachem Aufruf der PositionPrüfen-Routine in einem Schnitt
    ''' <summary>
    ''' Created together with the instance; on a row without changes, SaveChanges still runs
    ''' PositionPrüfen as long as this collection exists and no error object is set.
    ''' </summary>
    Private objWarnungen As ObservableCollection(Of ProjektRegieauftrag.Basis.clsPositionFehlerWarnung) = New ObservableCollection(Of ProjektRegieauftrag.Basis.clsPositionFehlerWarnung)

    Private blnSelected1ReadOnly As Boolean = False 'True, wenn die Kennzeichnung "Selected1" nicht änderbar ist (wenn Aufmasse bereits eingegeben sind)
    Private blnSelected2ReadOnly As Boolean = False 'True, wenn die Kennzeichnung "Selected2" nicht änderbar ist (wenn Lieferungen u.ä. bereits eingegeben sind)
    Private blnPositionFehlerhaft As Boolean = False 'True, wenn ein Fehler-Code in der Positionierung aufgetreten ist (wird vor dem Speichern der Postionierung abgefragt)

    Private intModusVerkaufAenderung As TypPositionVerkaufAenderung = TypPositionVerkaufAenderung.MultiAendernVkGleich
    Private intZeilentyp As Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.KopfWerte
    Private dblPaketPreis As Double = 0.0#
    Private dblPaketPreisMat As Double = 0.0#
    Private dblPaketPreisLohn As Double = 0.0#
    Private dblPreisInfoPreis As Double = 0.0#
    Private dblAuslösungProStd As Double = 0.0#
    Private dblZu_Material As Double = 0.0#
    Private strPOSART1 As String = ""
    Private strPOSART2 As String = ""
    Private strSTLNR As String = ""
    Private strPOSTYP As String = ""
    Private strPOSSTAT As String = ""
    Private strZUSCHLAG As String = ""
    Private strWIEVOR As String = ""
    Private strKZFRMENG As String = ""
    Private strNACHTRKZ As String = ""
    Private strTA As String = ""
    Private strTB As String = ""
    Private bytTAVorhanden As Byte = 2
    Private bytTBVorhanden As Byte = 2
    Private strTEXTSYST As String = ""
    Private strDataNorm As String = ""
    Private bytIsRechAbschlussPosition As Byte = 2

    ''' <summary>
    ''' VB array bounds are upper indexes, so this holds seven values with indexes 0 to 6.
    ''' </summary>
    Private dblEPANTEL(6) As Double 'Angebotpreise in einem Array
    ''' <summary>
    ''' Ten entries with indexes 0 to 9.
    ''' </summary>
    Private strKNR(9) As String 'Lieferanten in einem Array

#End Region
    ''' <summary>
    ''' When True, UpdatePreisAusgabe does nothing at all: no recalculation, no notifications and no
    ''' propagation to the package start or the parent.
    ''' </summary>
    Public Property UpdatePreisAusgabeUnterdrücken() As Boolean = False
    'Bündelung der wichtigsten Property-Changes, um den Aufwand für die Updates zu reduzieren
    Overridable Sub UpdateLohnPreise()
        ' Every notification passes False as the SetDirty argument, so only listeners are
        ' refreshed. Package values are raised only when this position is the package start.
        PropertyChanged("DruckEP", False)
        PropertyChanged("DruckGP", False)
        PropertyChanged("GP", False)
        PropertyChanged("LohnEP", False)
        PropertyChanged("LohnGP", False)
        If Me.IsPaketAnfang Then
            PropertyChanged("PaketEP", False)
            PropertyChanged("PaketGP", False)
            PropertyChanged("EingabePaketEP", False)
        End If
        PropertyChanged("LohnminutenEingabeOK", False)
        PropertyChanged("LohnMinuten", False)
        PropertyChanged("AuslösungProStd", False)
        PropertyChanged("PreisProLohnMinute", False)
    End Sub

    Overridable Sub UpdateMaterialPreise()
        ' Material counterpart of UpdateLohnPreise; DruckEP, DruckGP and GP appear in both lists
        ' because they depend on material and on labour.
        PropertyChanged("EP", False)
        PropertyChanged("Multi", False)
        PropertyChanged("DruckEP", False)
        PropertyChanged("DruckGP", False)
        PropertyChanged("Verkauf", False)
        PropertyChanged("GP", False)
        PropertyChanged("MaterialEP", False)
        PropertyChanged("MaterialGP", False)
        PropertyChanged("FremdEP", False)
        If Me.IsPaketAnfang Then
            PropertyChanged("PaketEP", False)
            PropertyChanged("PaketGP", False)
            PropertyChanged("EingabePaketEP", False)
        End If
        PropertyChanged("MaterialEingabeOK", False)
        PropertyChanged("Para35AnteilBetrag", False)
        PropertyChanged("Einkaufmulti", False)
        PropertyChanged("PreisInfo_Multi", False)
        PropertyChanged("PreisInfo_BruttoPreisEinkaufmulti", False)
    End Sub

    Overridable Sub UpdatePreisAusgabe()
        If Not UpdatePreisAusgabeUnterdrücken Then
            ' Recalculation runs only while NeuKalkulieren is set (ReadFromDataRow sets it), and
            ' only for hierarchy levels or package starts; plain positions just notify.
            If Me.NeuKalkulieren Then
                If IsHierarchiestufe OrElse IsPaketAnfang Then
                    PositionKalkulieren()
                End If
            End If
            UpdateMaterialPreise()
            UpdateLohnPreise()
            ' The update climbs the tree recursively: the package start updates itself, then the
            ' parent does the same for its own package start and parent. A change deep in the
            ' structure therefore refreshes every ancestor, and the cost grows with the depth.
            If Me.PaketAnfang IsNot Nothing Then
                CType(Me.PaketAnfang, clsBaseAuftragPosition).UpdatePreisAusgabe()
            End If
            If Me.ParentPos IsNot Nothing Then
                Me.ParentPos.UpdatePreisAusgabe()
            End If
        End If
    End Sub
    ''' <summary>
    ''' sucht einen, ergänzt diese Sammel-Suchroutine um zwei Features:
    ''' 1. Ohne Angabe eines Händlers wird erst die Priobest-HKZ-Nummer genommen
    ''' wenn nicht gefunden wird chronologisch nach einer Nummer
    ''' gesucht, die den Artikel enthät.
    ''' 2. Die nur im Suchnamespace befindlichen Felder (Suchbuchstabe und Abbgruppenname)
    '''    werden auch gelesen.
    '''    
    '''    Achtung: passt die Bestellnummer nicht in die Suchstruktur wird nicht geprüft, ob auch der HKZ passt.
    '''    Das ist etwas aufwändig
    ''' </summary>
    ''' <param name="HKZ"></param>
    ''' <param name="BestellNr"></param>
    ''' <param name="KurztextÜbernehmen"></param>
    ''' <param name="LohnminutenÜbernehmen"></param>
    ''' <param name="MaterialÜbernehmen"></param>
    ''' <remarks></remarks>
    Public Sub ReadFromArtikelAlleHändler(ByVal HKZ As String, ByVal BestellNr As String, ByVal KurztextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        ' The given HKZ is tried first with an exact order-number search. A hit counts only when
        ' the returned record has the same HKZ and BestellNr; a search that just returns some
        ' record is rejected.
        Dim objSuche As New Artikel.Suchen.Suche        'Instanz einer Artikelsuche
        Dim objTabAd As tblHaendlerTableAdapters.HändlerTableAdapter
        Dim objTab As tblHaendler.HändlerDataTable

        With objSuche
            .AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
            .HKZ = HKZ
            .SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            .LangTextLesen = True
            .RohstoffeLesen = True
            .MitKupfer = False
            ' Passed without surrounding quotes, unlike ReadFromArtikel, which wraps the number in
            ' double quote characters before searching.
            .Suchbegriff = BestellNr
            .Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
            .PreisPerBeruecksichtigen = True
            .StartSatzSuche()
            If objSuche.ArtikelSatz IsNot Nothing AndAlso _
               .AnzahlSaetze > 0 AndAlso _
               objSuche.ArtikelSatz.HKZ = HKZ AndAlso _
               objSuche.ArtikelSatz.BestellNr = BestellNr Then
                ReadFromArtikelSuche(objSuche, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
            Else
                'Sonst Suche ohne HKZ
                objTabAd = New tblHaendlerTableAdapters.HändlerTableAdapter
                ' Fallback: every dealer row from GetDataBy is tried in table order, reusing the
                ' same search object with only HKZ changed. The loop does not skip the HKZ already
                ' tried.
                objTab = objTabAd.GetDataBy
                Dim newHKZ As String
                For Each tblRow As tblHaendler.HändlerRow In objTab.Rows
                    newHKZ = tblRow.Nummer
                    .HKZ = newHKZ
                    .StartSatzSuche()
                    If objSuche.ArtikelSatz IsNot Nothing AndAlso _
                       .AnzahlSaetze > 0 AndAlso _
                       objSuche.ArtikelSatz.HKZ = newHKZ AndAlso _
                       objSuche.ArtikelSatz.BestellNr = BestellNr Then
                        ' The first dealer with a matching record wins. If none matches, nothing
                        ' is read and the position stays unchanged.
                        ReadFromArtikelSuche(objSuche, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
                        Exit For
                    End If
                Next
            End If
        End With
    End Sub

    ''' <summary>
    ''' Single-dealer variant without fallback; a miss leaves the position untouched.
    ''' </summary>
    Overrides Sub ReadFromArtikel(ByVal HKZ As String, ByVal BestellNr As String, ByVal KurztextÜbernehmen As Boolean, ByVal LohnminutenÜbernehmen As Boolean, ByVal MaterialÜbernehmen As Boolean)
        Dim objSuche As New Artikel.Suchen.Suche        'Instanz einer Artikelsuche

        With objSuche
            .AufrufVonModul = Artikel.Daten.ArtikelSuchenStored.eAufrufModule.Projekt
            .HKZ = HKZ
            .SuchIndex = Artikel.Daten.ArtikelSuche.SuchIndexe.cnstBestellNrSuche
            .LangTextLesen = True
            .RohstoffeLesen = True
            .MitKupfer = False
            ' Example: BestellNr 4711 becomes the search term "4711" including the quote
            ' characters. The acceptance check below still compares against the unquoted value.
            .Suchbegriff = """" & BestellNr & """"
            .Suchart = Artikel.Daten.ArtikelSuchenStored.enumSuchRichtung.Exakt
            .PreisPerBeruecksichtigen = True
            .StartSatzSuche()
            If objSuche.ArtikelSatz IsNot Nothing AndAlso _
               .AnzahlSaetze > 0 AndAlso _
               objSuche.ArtikelSatz.HKZ = HKZ AndAlso _
               objSuche.ArtikelSatz.BestellNr = BestellNr Then
                ReadFromArtikelSuche(objSuche, KurztextÜbernehmen, LohnminutenÜbernehmen, MaterialÜbernehmen)
            End If
        End With
    End Sub

    Overrides Sub ReadFromDataRow(ByVal Row As System.Data.DataRow)
        ' Replaces any previously bound row; the next UpdatePreisAusgabe then recalculates this
        ' position if it is a hierarchy level or package start.
        objRow = Row
        Me.NeuKalkulieren = True  'Flag für einmaliges Neuberechnen der Formeln aktivieren
    End Sub
    'Diese für alle Kinder existente Routine sorgt
    Overridable Sub CheckTempFelder()
        'Prüfen, ob Felder mit Null belegt sind, die eigentlich nicht null sein dürften
        If objRow IsNot Nothing Then
            ' These defaults are applied only to Modified rows. Newly added rows skip them and
            ' rely on the values set in the constructor.
            If objRow.RowState = DataRowState.Modified Then
                If IsDBNull(objRow("EP")) Then
                    objRow("EP") = 0
                End If
                If IsDBNull(objRow("VonAufmassBlätter")) Then
                    Me.VonAufmassBlätter = False
                End If
                ' NZ maps DBNull to 0, so both a null and a 0 end up as 1.
                If UtilInt.NZ(objRow("ZuschlagNormAltEvtlKennung"), 0) = 0 Then 'Keinen Sinn, wenn ohne Werte
                    objRow("ZuschlagNormAltEvtlKennung") = 1
                End If
            End If
            ' Runs for every row state. Writing a different NACHTRKZ turns an Unchanged row into
            ' Modified, which makes SaveChanges write it.
            If Me.ParentPositionCollection.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                If IsDBNull(objRow("NACHTRKZ")) OrElse objRow("NACHTRKZ") <> Me.ParentPositionCollection.SonstKey Then
                    'Wenn NACHTRKZ leer ist bzw. nicht mit der NACHTRKZ in der ParentPositionCollection übereinstimmt
                    objRow("NACHTRKZ") = Me.ParentPositionCollection.SonstKey 'Übernehme NACHTRKZ aus der ParentPositionCollection
                End If
            End If
        End If
    End Sub

    Public Overrides Sub SaveChanges()
        ' blnBeimSpeichern blocks re-entry while this instance is saving; rows of Zeilentyp 110
        ' are never written here.
        If Not blnBeimSpeichern AndAlso Me.Zeilentyp <> 110 Then
            blnBeimSpeichern = True
            Try
                ' A position without a counter gets one from Projektauftrag before anything is
                ' written, so PositionPK is no longer 0 afterwards.
                If Me.LfdZaehler = 0 Then
                    Me.LfdZaehler = Projektauftrag.GetNeuenLfdZähler
                End If
                ' Must run before the RowState test below, because it can change an Unchanged row
                ' into Modified.
                Me.CheckTempFelder()
                If objRow IsNot Nothing AndAlso objRow.RowState <> DataRowState.Unchanged Then
                    Try
                        ' Z_Pos rows always store Multi 1, and a null Multi is also stored as 1.
                        If Me.Zeilentyp = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos AndAlso Me.Multi <> 1 Then Me.MultiDirekt = 1
                        If IsDBNull(objRow("Multi")) Then Me.MultiDirekt = 1
                        If Me.Zeilentyp = Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.KopfTextZuschlagPos AndAlso UtilInt.NZ(objRow("ZuschlagAufLohnMatBeides"), 0) = 0 Then
                            'Für neue Zuschlagszeilen -> Preisbestimmung für L+M
                            objRow("ZuschlagAufLohnMatBeides") = 3
                        End If
                        Try 'Setzen auf Belegung, sobald "Kennzeichnung" aufgerufen wurde
                            If IsDBNull(objRow("ArtikelAuswahl")) Then objRow("ArtikelAuswahl") = 0
                        Catch ex As Exception
                            'Solange egal
                        End Try

                        ' Clears the sub-position flag when no sub-positions remain, so the stored
                        ' flag matches the structure.
                        If Me.HatUnterPos AndAlso Unterpositionen.Count = 0 Then
                            Me.HatUnterPos = False
                        End If

                        ' The adapter is cast to Object, so Update is late-bound to whatever
                        ' adapter the collection holds. Change dates are set only when at least
                        ' one row was affected; for offers, the offer with this NACHTRKZ is
                        ' stamped as well.
                        If CType(Me.ParentPositionCollection.Adapter, Object).Update(objRow) > 0 Then
                            Projektauftrag.LetzteAenderung = Date.Now
                            If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                                Projektauftrag.GetAngebot(Me.NACHTRKZ).LetztAenderDatum = Date.Now
                            End If
                        End If
                    Catch Err As Exception
                        ' Errors are shown and not rethrown. The Finally block still saves the
                        ' package start and rechecks this position.
                        MsgBox("clsBaseAuftragPosition.SaveChanges:" & Err.Message)
                    Finally
                        ' A package position also saves its package start, so the start's stored
                        ' values follow the change.
                        Dim Para35Posi As clsBaseAuftragPosition = Me.PaketAnfang
                        If Me.IsPaketPos AndAlso Para35Posi IsNot Nothing Then
                            Para35Posi.SaveChanges()
                        End If
                        PositionPrüfen()
                    End Try
                ElseIf objWarnungen IsNot Nothing AndAlso objFehler Is Nothing Then
                    ' Rechecks an unchanged row only while no error object is present.
                    PositionPrüfen()
                End If
                ' Reached after a failed update too, because the inner Catch swallows the
                ' exception.
                Me.Dirty = False
            Catch Err As Exception

            End Try

            ' Billing links added through AddRegieverrechnungLink are written here in their own
            ' Try, even when the position row itself had no changes. Errors here are ignored.
            Try
                If Me.ParentPositionCollection IsNot Nothing AndAlso ParentPositionCollection.DTRegieVerrechnungen.Count > 0 Then
                    Using da As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                        da.Update(ParentPositionCollection.DTRegieVerrechnungen)
                    End Using
                End If
            Catch ex As Exception

            End Try

            ' Always reached, because both Try blocks catch every exception, so a failed save
            ' never leaves the instance locked.
            blnBeimSpeichern = False
        End If
    End Sub

    'Wenn eine Projektposition in gebundener Form vorliegt
    Sub New(ByVal Row As DataRow)
        ' Me.New() runs first so that KalkDetails exist before the row is bound.
        Me.New()
        Me.ReadFromDataRow(Row)
    End Sub

    'Wenn eine Projektposition neu angelegt wird, muss eine Datenzeile per Adapter-Update erzeugt werden
    Sub New()
        ' Both calculation-detail objects start with 0 and hold a reference back to this position.
        Me.KalkDetails = New clsKalkulationDetails(0, Me)
        Me.MittelwertKalkDetails = New clsKalkulationDetails(0, Me)
    End Sub

    'Wenn eine Projektposition neu angelegt wird, muss eine Datenzeile per Adapter-Update erzeugt werden
    Sub New(ByVal ParentPosCol As clsBaseAuftragPositionCollection, ByVal CreateDataRow As Boolean)
        Me.New()

        ParentPositionCollection = ParentPosCol
        ' The position takes its status from the collection; the status also picks the table type
        ' below.
        Me.AuftragStatus = ParentPosCol.AuftragStatus

        'ADO.Net-Assistent
        'Neues SpaltenObjekt
        If CreateDataRow Then
            ' PosDataTable must be the typed table matching the status. TryCast otherwise yields
            ' Nothing, and NewRow then throws. Statuses not listed create no row.
            Select Case ParentPosCol.AuftragStatus
                Case evrovanProjektauftrag.TypAuftragStatus.MinStatus, evrovanProjektauftrag.TypAuftragStatus.StatusAngebot
                    ' Only this branch keeps an already bound row; the other branches always
                    ' create a new one.
                    If objRow Is Nothing Then
                        Dim tab As tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable = TryCast(ParentPositionCollection.PosDataTable, tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotDataTable)

                        objRow = tab.NewRow

                        'Auftragnummer in neuem Zeileneintrag speichern
                        With DirectCast(objRow, tblAuftrag_Positionen_Angebot.Auftrag_Positionen_AngebotRow)
                            .AuftragNr = ParentPositionCollection.Projektauftrag.AuftragNr
                            .KalkManuellNichtOk = 0
                            .LfdZaehler = AB_GetGrösstenZählerVonAllen(SqlConnect.GetSqlCon())
                            ' The offer number comes from the collection's NACHTRKZ.
                            ' CheckTempFelder later aligns it with SonstKey for offers.
                            .NACHTRKZ = Me.ParentPositionCollection.NACHTRKZ.ToString 'Angebotsnummer vergeben
                            .ZuschlagNormAltEvtlKennung = 1
                        End With

                        ' The row is added to the table in Added state; the adapter update in
                        ' SaveChanges inserts it.
                        ParentPositionCollection.PosDataTable.Rows.Add(objRow)

                    End If
                ' Order confirmation, material demand and final invoice share one table and carry
                ' no document number column.
                Case evrovanProjektauftrag.TypAuftragStatus.StatusMaterialBedarf, evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung, evrovanProjektauftrag.TypAuftragStatus.StatusSchlußRechnung
                    'ADO.Net-Assistent
                    'Neues SpaltenObjekt
                    Dim tab As tblAuftrag_Positionen.Auftrag_PositionenDataTable = TryCast(ParentPositionCollection.PosDataTable, tblAuftrag_Positionen.Auftrag_PositionenDataTable)
                    'Neues SpaltenObjekt
                    'ADO.Net-Assistent End
                    objRow = tab.NewRow

                    'Auftragnummer in neuem Zeileneintrag speichern
                    With DirectCast(objRow, tblAuftrag_Positionen.Auftrag_PositionenRow)
                        .AuftragNr = ParentPositionCollection.Projektauftrag.AuftragNr
                        .KalkManuellNichtOk = 0
                        .ZuschlagNormAltEvtlKennung = 1
                        .LfdZaehler = AB_GetGrösstenZählerVonAllen(SqlConnect.GetSqlCon())
                    End With
                    ParentPositionCollection.PosDataTable.Rows.Add(objRow)
                Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung
                    Dim tab As tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable = TryCast(ParentPositionCollection.PosDataTable, tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenDataTable)

                    objRow = tab.NewRow

                    'Auftragnummer in neuem Zeileneintrag speichern
                    With DirectCast(objRow, tblAuftrag_Positionen_Rechnungen.Auftrag_Positionen_RechnungenRow)
                        .AuftragNr = ParentPositionCollection.Projektauftrag.AuftragNr
                        ' Invoice rows are tied to their invoice through the collection's
                        ' SonstKey.
                        .RechnungNummer = ParentPositionCollection.SonstKey
                        .KalkManuellNichtOk = 0
                        .ZuschlagNormAltEvtlKennung = 1
                        .LfdZaehler = AB_GetGrösstenZählerVonAllen(SqlConnect.GetSqlCon())
                    End With
                    ParentPositionCollection.PosDataTable.Rows.Add(objRow)

                Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein
                    Dim tab As tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable = TryCast(ParentPositionCollection.PosDataTable, tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineDataTable)

                    objRow = tab.NewRow

                    'Auftragnummer in neuem Zeileneintrag speichern
                    With DirectCast(objRow, tblAuftrag_Positionen_Lieferscheine.Auftrag_Positionen_LieferscheineRow)
                        .AuftragNr = ParentPositionCollection.Projektauftrag.AuftragNr
                        ' For delivery notes, SonstKey is the delivery note number.
                        .LieferscheinNummer = ParentPositionCollection.SonstKey
                        .ZuschlagNormAltEvtlKennung = 1
                        .LfdZaehler = AB_GetGrösstenZählerVonAllen(SqlConnect.GetSqlCon())
                    End With
                    ParentPositionCollection.PosDataTable.Rows.Add(objRow)

                Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift
                    Dim tab As tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable = TryCast(ParentPositionCollection.PosDataTable, tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenDataTable)

                    objRow = tab.NewRow

                    'Auftragnummer in neuem Zeileneintrag speichern
                    With DirectCast(objRow, tblAuftrag_Positionen_Gutschriften.Auftrag_Positionen_GutschriftenRow)
                        .AuftragNr = ParentPositionCollection.Projektauftrag.AuftragNr
                        ' For credit notes, SonstKey is the credit note number.
                        .GutschriftNummer = ParentPositionCollection.SonstKey
                        .ZuschlagNormAltEvtlKennung = 1
                        .LfdZaehler = AB_GetGrösstenZählerVonAllen(SqlConnect.GetSqlCon())
                    End With
                    ParentPositionCollection.PosDataTable.Rows.Add(objRow)

            End Select
        End If

    End Sub

    Public Overrides Sub Delete()

    End Sub
    Overridable Overloads Sub PropertyChanged(ByVal Name As String, ByVal SetDirty As Boolean, ByVal MitPreisupdate As Boolean)
        ' The base notification runs first. The price cascade follows only when requested, so
        ' callers passing False avoid the recursive climb.
        MyBase.PropertyChanged(Name, SetDirty)
        If MitPreisupdate Then
            UpdatePreisAusgabe()
        End If
        If SetDirty Then
            If objRow IsNot Nothing Then
                If objRow.RowState <> DataRowState.Unchanged Then
                    ' Debug.Print is compiled only in debug builds, so this trace has no effect in
                    ' release builds.
                    Debug.Print("Dirty " & Name)
                End If
            End If
        End If

    End Sub

    'Properties für alle gleichen Einzeldaten mit der Tabelle -> wegen Sortierung in der Struktur

#Region "Properties: Haupt-Properties (alle Bereiche, Ausgaben Material und Lohn) und Equals-Methode"

#End Region
#Region "Properties geordnet: Einzelne Daten: Grunddaten (Artikel, Texte, Artikelclusterkennzeichen-Controls)"
    Public Sub ReadFromXMLNode(ByVal Version As String, ByVal N As System.Xml.XmlNode)
        If Version = "1" Then

        End If
    End Sub

    Public Overridable Sub BerechneteWerteUebernehmen(ByVal objKalkPos As clsBaseAuftragPosition)
        'hier ist einer, der nicht existiert (zum Kuckuck sollen wir das müssen???????

        Select Case Me.Zeilentyp
            Case 70
            Case Global.Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.MaterialPos '80
        End Select
    End Sub

    ''' <summary>
    ''' Diese wichtigen Werte werden als geändert gesetzt, um bei bestimmten Listendarstellungen aktualisiert zu werden
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub NotifyAllPropertiesChanged()
        ' GetProperties returns the public properties of the runtime type, inherited ones
        ' included, so subclasses get their own properties notified as well.
        Dim objType As Type = Me.GetType
        Dim aPI() As Reflection.PropertyInfo = objType.GetProperties
        For Each Pr As Reflection.PropertyInfo In aPI
            ' The arguments search Pr.Name inside "Children". Example: "Children" gives position 1
            ' and is skipped; "EP" gives 0 and is notified. Any name that is a substring of
            ' "Children", such as "Child", is skipped too.
            If InStr("Children", Pr.Name, CompareMethod.Text) = 0 Then
                PropertyChanged(Pr.Name, False)
            End If
        Next
    End Sub
    ''' <summary>
    ''' Dieser Schlüssel ist der Primärschlüssel in der entsprechenden Projektauftrags-DB.
    ''' </summary>
    ''' <value></value>
    ''' <returns></returns>
    ''' <remarks>Momentan nicht für die Verdichtung in einer ganzen Baugruppe eindeutig.
    ''' Für die Suche in der Struktur könnte ActionTAG oder Children() verwendet werden</remarks>
    Overrides Function PositionPK() As String
        ' Returns "0" until SaveChanges has assigned a counter.
        Return LfdZaehler.ToString
    End Function

    Public Overrides ReadOnly Property VorgangArt() As Byte
        Get
            ' Constant 1 for every position of this class.
            Return 1
        End Get
    End Property

    Sub AddRegieverrechnungLink(ByVal RegieKopfNummer As String)
        ' Adds the link only to the in-memory table DTRegieVerrechnungen; it reaches the database
        ' at the end of the next SaveChanges on any position of this collection.
        Me.ParentPositionCollection.DTRegieVerrechnungen.AddKleinteil_Projekt_VerrechnungRow(Me.Projektauftrag.VorgangArt, RegieKopfNummer, Me.AuftragNr, Me.AuftragStatusFürUnterpos, Me.SonstKey, Me.LfdZaehler, 0)
    End Sub
#End Region

End Class
