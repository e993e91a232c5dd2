' Manages the ordered list of positions of an order for one status: it copies positions into the
' list, appends them to the linked chain, deletes them from the database or from the in-memory
' tables, renumbers them and finds them by counter. CopyPositionen builds all copies first, passes
' them to Insert in one call, and then remaps counter references and billing links. While copying
' it turns off CheckFremdupdates and the automatic renumbering; only CheckFremdupdates is put back
' at the end. Option Compare Text makes string comparisons such as LfdNummer equality and the Tag
' prefix check case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Datenbank


Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.WPF

Imports Quatero.GOBD.Interfaces

Partial Public Class clsPositionCollection : Inherits clsBaseAuftragPositionCollection
    Implements IGOBDDatenquelle
    Implements IProjektRegiePositionCollection


    ''' <summary>
    ''' Copies the given positions and appends them, or inserts them before EinfügenVor. When
    ''' counters must be kept, or the status is order confirmation, delivery note or partial
    ''' invoice, source positions whose counter already exists here go on a decision list. Each
    ''' listed entry's choice then sets whether a new copy is made, the existing position is
    ''' overwritten, or the source is skipped.
    ''' </summary>
    Public Overloads Overridable Sub CopyPositionen(PosToCopyCol As Collection, _
                                            EinfügenVor As clsBasePosition, _
                                               LfdZaehlerPrüfenUndErhalten As Boolean, _
                                               Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, _
                                               OZNeuBerechnen As Boolean)

        Dim PosToCopy As clsBasePosition
        Dim Pos As clsBaseAuftragPosition = Nothing
        Dim NextPos As clsBaseAuftragPosition
        Dim PositionenToInsert() As clsBaseAuftragPosition
        Dim PositionenCopyCol As New Collection
        Dim CopyPositionenCol As New Collection
        Dim PrevPosition As clsBaseAuftragPosition = Nothing
        Dim PrevLfdNr As String = IIf(AnzahlDummyZeilen > 0, "000000", "000001")
        Dim IstVorderePosition As Boolean = False

        Dim MehrfachImportListe As ObjectModel.Collection(Of clsWaehlbarerDatensatz(Of clsBaseAuftragPosition)) = Nothing
        Dim MehrfachImportEntscheidung As clsWaehlbarerDatensatz(Of clsBaseAuftragPosition)

        ' Kept so CheckFremdupdates can be put back after the copy loop has turned it off.
        Dim intFremdupdates As Boolean = CheckFremdupdates
        Dim KopierPosArrayLfdNr As New Collection
        Dim KleinteilRegieartEntity As Collection = Nothing

        Dim LfdZaehlerErhalten As Boolean = LfdZaehlerPrüfenUndErhalten

        ' Leaves before anything is changed, so an insert that isn't allowed has no side effects.
        If Not AllowPosInsert Then Exit Sub

        ' Copies follow the order returned by SortPosToMoveCol, not the caller's order; the last
        ' element of this sorted collection decides later when NoRenumber is switched back.
        PositionenCopyCol = SortPosToMoveCol(PosToCopyCol)

        ' With no target, IstVorderePosition is set so the later Insert gets Nothing and the
        ' copies are appended after the current last item.
        If EinfügenVor Is Nothing Then
            'neue Pos ans Ende anhängen
            If Count() > 0 Then Pos = Items.Item(Items.Count - 1)
            IstVorderePosition = True
            If Pos IsNot Nothing Then
                PrevLfdNr = Pos.LfdNummer
                PrevPosition = Pos
            End If
        Else
            'neue Pos vor EinfügenVorPos einfügen
            Pos = EinfügenVor
            ' A bold heading is not used as the insertion point; the copies go before the position
            ' after it. If the heading is the last position, EinfügenVor becomes Nothing and
            ' IstVorderePosition turns True, so the copies are appended.
            If Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Überschrift_Fett Then
                EinfügenVor = Pos.NextPosition
                Pos = EinfügenVor
                IstVorderePosition = (Pos Is Nothing)
            End If
            If EinfügenVor IsNot Nothing AndAlso EinfügenVor.PrevPosition IsNot Nothing Then
                PrevLfdNr = Pos.PrevPosition.LfdNummer
                PrevPosition = Pos.PrevPosition
            End If
        End If


        ' Cleared so that only the messages from this copy run are collected below.
        If objVerarbeitungsInfos IsNot Nothing Then objVerarbeitungsInfos.Clear()
        BeforeCopyPositionen(PositionenCopyCol, EinfügenVor)

        CountCopyMovePos = PositionenCopyCol.Count
        TotalCopyMovePos = PositionenCopyCol.Count
        ' The progress bar is opened only for more than one position; it is closed unconditionally
        ' after the insert.
        If TotalCopyMovePos > 1 Then OpenProgressBar()

        SetToPos = Nothing


        If LfdZaehlerPrüfenUndErhalten OrElse (AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung OrElse
                                                AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein OrElse
                                                AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung) Then

            ' The scan stops at the first position whose own status is neither 20 nor 40, or that
            ' belongs to another order number; positions after it are not checked for existing
            ' counters.
            For Each PosToCopy In PositionenCopyCol
                If TypeOf PosToCopy Is clsBaseAuftragPosition Then
                    With CType(PosToCopy, clsBaseAuftragPosition)
                        If Not (.AuftragStatus = 20 OrElse .AuftragStatus = 40) OrElse AuftragNr <> .AuftragNr Then
                            Exit For
                        End If
                        If TypeOf PosToCopy Is clsAuftragPosition Then
                            ' Only clsAuftragPosition sources whose counter is already in this
                            ' collection are listed. Both branches create the entry with the
                            ' preset choice 1, which later means "create a new copy".
                            If (Item_LfdZaehler(.LfdZaehler) IsNot Nothing) Then
                                If MehrfachImportListe Is Nothing Then MehrfachImportListe = New ObjectModel.Collection(Of clsWaehlbarerDatensatz(Of clsBaseAuftragPosition))
                                If .AuftragStatus = 20 AndAlso .AuftragNr = AuftragNr AndAlso AuftragStatus = Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                                    MehrfachImportListe.Add(New clsWaehlbarerDatensatz(Of clsBaseAuftragPosition)(1, TryCast(PosToCopy, clsAuftragPosition)))
                                Else
                                    MehrfachImportListe.Add(New clsWaehlbarerDatensatz(Of clsBaseAuftragPosition)(1, TryCast(PosToCopy, clsAuftragPosition)))
                                End If
                            End If
                        End If
                    End With
                End If
            Next
        End If
        ' For order confirmation the actions are not set here, so every listed entry keeps its
        ' preset choice 1.
        If MehrfachImportListe IsNot Nothing AndAlso AuftragStatus <> Quatero.Basis.evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then ' 14.05.2020 siehe OK_gegen_Prüfliste
            AktionenFuerVorhandenePositionenFestlegen(MehrfachImportListe)
        End If

        ' - Fremdupdatschutz wg. DataRelationen kurzfristig abschalten wg. Folgepostionen
        CheckFremdupdates = False
        ' Autom. Renumerierung kurzfristig abschalten (wird nach allen Einfüge- und Verschiebe-Vorgängen durchgeführt)
        NoRenumber = True

        For Each PosToCopy In PositionenCopyCol

            MehrfachImportEntscheidung = Nothing

            ' Finds the decision for this source by Equals on the listed Data; sources not on the
            ' list get no decision and take the plain copy path.
            If MehrfachImportListe IsNot Nothing Then
                For Each ImportYesNoPos As clsWaehlbarerDatensatz(Of clsBaseAuftragPosition) In MehrfachImportListe
                    If ImportYesNoPos.Data.Equals(PosToCopy) Then
                        MehrfachImportEntscheidung = ImportYesNoPos
                        Exit For
                    End If
                Next
            End If

            ' CopyMovePosition runs for every source before the decision is applied, including
            ' sources that will be skipped.
            Call CopyMovePosition(PosToCopy)
            ' Choice 1 creates a new position, choice 2 overwrites the existing position with the
            ' same counter in place, and any other value leaves NextPos Nothing, so nothing is
            ' copied.
            If MehrfachImportEntscheidung IsNot Nothing Then
                If MehrfachImportEntscheidung.GewaehltInteger = 1 Then
                    NextPos = CreatePosition(True)
                    NextPos.CopyFrom(PosToCopy, False, Kopieroptionen)
                ElseIf MehrfachImportEntscheidung.GewaehltInteger = 2 Then
                    NextPos = Item_LfdZaehler(CType(PosToCopy, clsBaseAuftragPosition).LfdZaehler)
                    NextPos.CopyFrom(PosToCopy, False, Kopieroptionen)
                Else ' Ignorieren
                    NextPos = Nothing
                End If
            Else
                NextPos = CreatePosition(True)
                ' CanCopyFrom decides whether the new position pulls the data (CopyFrom) or the
                ' source pushes it (CopyTo). With LfdZaehlerPrüfenUndErhalten the copy also takes
                ' over the source's counter.
                If NextPos.CanCopyFrom(PosToCopy) Then
                    Call NextPos.CopyFrom(PosToCopy, False, Kopieroptionen)
                Else
                    PosToCopy.CopyTo(NextPos)
                End If

                If LfdZaehlerPrüfenUndErhalten Then
                    NextPos.LfdZaehler = CType(PosToCopy, clsBaseAuftragPosition).LfdZaehler
                End If
            End If


            If NextPos IsNot Nothing Then

                ' In offer status the copy takes this collection's NACHTRKZ and its moved flag is
                ' reset. In any other status NACHTRKZ is cleared unless bit 2048 of Kopieroptionen
                ' is set. MengeAufmass is kept only with bit 1024, so Kopieroptionen = 3072 keeps
                ' both values.
                If AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot Then
                    NextPos.NACHTRKZ = NACHTRKZ
                    NextPos.In_Auftrag_Positionen_gemovt = False
                Else
                    If (Kopieroptionen And 2048) = 0 Then NextPos.NACHTRKZ = ""
                End If
                If Not Projektauftrag.GAEB_Modus_Ausschreibender Then NextPos.EPAUFGL = False
                If (Kopieroptionen And 1024) = 0 Then NextPos.MengeAufmass = 0

            End If

            ' NoRenumber abschalten, falls nachfolgend die letzte Pos verschoben wird
            NoRenumber = Not PositionenCopyCol.Item(PositionenCopyCol.Count).Equals(PosToCopy)

            ' Only new copies (no decision, or choice 1) are queued for Insert; a position
            ' overwritten with choice 2 is already in the list.
            If NextPos IsNot Nothing AndAlso (MehrfachImportEntscheidung Is Nothing OrElse MehrfachImportEntscheidung.GewaehltInteger = 1) Then

                CopyPositionenCol.Add(NextPos)

                If TypeOf PosToCopy Is clsBaseProjektRegiePosition Then

                    With TryCast(PosToCopy, clsBaseProjektRegiePosition)
                        Try
                            ' Keyed "K" plus the source counter. Collection.Add throws on a
                            ' duplicate key and the empty Catch swallows it, so only the first
                            ' pair for a given counter is kept for remapping.
                            KopierPosArrayLfdNr.Add({PosToCopy, NextPos}, "K" & .LfdZaehler)
                        Catch ex As Exception

                        End Try
                    End With

                    ' Left(Tag, 17) tests for the 17-character prefix "RegieVerrechnung;"; such
                    ' Kleinteil sources get their billing link recreated on the copy after the
                    ' insert.
                    If TypeOf PosToCopy Is Quatero.Regieauftrag.Datenzugriff.clsKleinteilElementeEntity AndAlso PosToCopy.Tag IsNot Nothing AndAlso Left(PosToCopy.Tag, 17) = "RegieVerrechnung;" Then

                        If KleinteilRegieartEntity Is Nothing Then KleinteilRegieartEntity = New Collection
                        KleinteilRegieartEntity.Add({PosToCopy, NextPos})
                    End If
                End If
            ElseIf MehrfachImportEntscheidung IsNot Nothing Then
                ' Reached for both overwritten (choice 2) and skipped sources. The first one adds
                ' a single warning. From the second on, the text switches to the plural form and
                ' each further source is added to that first warning's KonfliktPositionen.
                If Not objVerarbeitungsInfos Is Nothing Then
                    If objVerarbeitungsInfos.Count = 0 Then
                        objVerarbeitungsInfos.Add(New clsPositionFehlerWarnung("Position wurde nicht kopiert, da sie bereits im Status enthalten ist", PosToCopy))
                    Else
                        If objVerarbeitungsInfos.Count = 1 Then
                            objVerarbeitungsInfos.First.Meldungstext = "Mehrere Positionen wurden nicht kopiert, da sie bereits im Status enthalten sind"
                        End If
                        objVerarbeitungsInfos.First.KonfliktPositionen.Add(PosToCopy)
                    End If
                End If
            End If
        Next

        ' Wiederaufsatteln der durch das Copymodel zurückgegebenen Positionen
        ' Dazu werden Copymodel- und neue Positionen in einem 2dim Array abgelegt
        If CopyPositionenCol.Count > 0 Then
            ' Moves the 1-based Collection into the 0-based array that Insert takes.
            ReDim PositionenToInsert(CopyPositionenCol.Count - 1)
            For i = 0 To CopyPositionenCol.Count - 1
                PositionenToInsert(i) = CopyPositionenCol.Item(i + 1)
            Next

            If IstVorderePosition Then ' neue Pos ans Ende anhängen
                Insert(PositionenToInsert, Nothing)
            Else ' neue Pos vor Pos einfügen
                Insert(PositionenToInsert, EinfügenVor)
            End If

            For i = 0 To CopyPositionenCol.Count - 1
                NextPos = CopyPositionenCol.Item(i + 1)
                ' For hour-wage and material rows, VonLfdZaehler and BisLfdZaehler that point at a
                ' copied source are redirected to that source's copy. If source 12 was copied to a
                ' position with counter 57, Von 12 becomes 57. Counters of sources that were not
                ' copied stay unchanged, and the new counters are read only after Insert.
                If NextPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_StundenLohn OrElse NextPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Material Then
                    For j = 1 To KopierPosArrayLfdNr.Count
                        Dim PositionPairArray As Object = KopierPosArrayLfdNr(j)
                        PosToCopy = CType(PositionPairArray(0), clsBasePosition)
                        If NextPos.VonLfdZaehler = CType(PosToCopy, clsBaseProjektRegiePosition).LfdZaehler Then NextPos.VonLfdZaehler = CType(PositionPairArray(1), clsBaseProjektRegiePosition).LfdZaehler
                        If NextPos.BisLfdZaehler = CType(PosToCopy, clsBaseProjektRegiePosition).LfdZaehler Then NextPos.BisLfdZaehler = CType(PositionPairArray(1), clsBaseProjektRegiePosition).LfdZaehler
                    Next
                End If
            Next

            If KleinteilRegieartEntity IsNot Nothing Then
                For i = 1 To KleinteilRegieartEntity.Count
                    PosToCopy = KleinteilRegieartEntity(i)(0)
                    NextPos = KleinteilRegieartEntity(i)(1)
                    ' Recreates each link from the source's KopfNummer; a single SaveChanges on
                    ' the first copied position follows once all links are added.
                    NextPos.AddRegieverrechnungLink(CType(PosToCopy, Quatero.Regieauftrag.Datenzugriff.clsKleinteilElementeEntity).KopfNummer)
                Next
                CopyPositionenCol(1).SaveChanges()
            End If
        End If

        CloseProgressBar()

        ' AfterCopyPositionen receives the caller's original, unsorted collection.
        Call AfterCopyPositionen(PosToCopyCol, EinfügenVor)

        AuftragImHintergrundKalkulieren()

        CheckFremdupdates = intFremdupdates


    End Sub

    ''' <summary>
    ''' Links E into the doubly linked chain before it is stored. The last item is Items(Count) when
    ''' Items is a VB Collection, which is 1-based, and Items(Count - 1) otherwise. E counts as a
    ''' package position when the previous position is a package start or inside a package, and is
    ''' not a package end.
    ''' </summary>
    Public Overrides Function Append(E As clsBasePosition) As clsBasePosition
        E.ParentPositionCollection = Me

        If Items.Count > 0 Then
            Dim AppendPos As clsBaseAuftragPosition = CType(E, clsBaseAuftragPosition)

            If TypeOf Items Is Collection Then
                Items.Item(Items.Count).NextPosition = E
                E.PrevPosition = Items.Item(Items.Count)
            Else
                Items.Item(Items.Count - 1).NextPosition = E
                E.PrevPosition = Items.Item(Items.Count - 1)
            End If

            Dim LetztePos As clsBaseAuftragPosition = CType(E.PrevPosition, clsBaseAuftragPosition)
            AppendPos.IsPaketPos = Not LetztePos.IsPaketEnde AndAlso (LetztePos.IsPaketAnfang OrElse LetztePos.IsPaketPos)
        End If

        ' BeforePositionAppend runs after linking but before Items.Add, so overrides already see
        ' PrevPosition set.
        BeforePositionAppend(E)


        Items.Add(E)

        AfterPositionAppend(E)

        Return E

    End Function

    ''' <summary>
    ''' Deletes every database row of this order from the table that matches the current status.
    ''' Offer and confirmation rows are deleted by order number alone; invoice, credit note and
    ''' delivery note rows also by SonstKey. For any other status no database row is deleted, but
    ''' the in-memory tables and Items are still emptied.
    ''' </summary>
    Public Sub DeleteAll()

        Dim intFremdupdates As Boolean = CheckFremdupdates

        Select Case AuftragStatusFürUnterpos
            Case evrovanProjektauftrag.TypAuftragStatus.StatusAngebot

                Dim TA As New Datenzugriff.tblAuftrag_Positionen_AngebotTableAdapters.Auftrag_Positionen_AngebotTableAdapter
                TA.DeleteByAuftragNr(AuftragNr)
                TA = Nothing

            Case evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung

                Dim TA As New Datenzugriff.tblAuftrag_PositionenTableAdapters.Auftrag_PositionenTableAdapter
                TA.DeleteByAuftragNr(AuftragNr)
                TA = Nothing

            Case evrovanProjektauftrag.TypAuftragStatus.StatusAbschlagRechnung

                Dim TA As New Datenzugriff.tblAuftrag_Positionen_RechnungenTableAdapters.Auftrag_Positionen_RechnungenTableAdapter
                TA.DeleteByAuftragNr_SonstKey(AuftragNr, SonstKey)
                TA = Nothing

            Case evrovanProjektauftrag.TypAuftragStatus.StatusGutschrift

                Dim TA As New Datenzugriff.tblAuftrag_Positionen_GutschriftenTableAdapters.Auftrag_Positionen_GutschriftenTableAdapter
                TA.DeleteByAuftragNr_SonstKey(AuftragNr, SonstKey)
                TA = Nothing

            Case evrovanProjektauftrag.TypAuftragStatus.StatusLieferschein

                Dim TA As New Datenzugriff.tblAuftrag_Positionen_LieferscheineTableAdapters.Auftrag_Positionen_LieferscheineTableAdapter
                TA.DeleteByAuftragNr_SonstKey(AuftragNr, SonstKey)
                TA = Nothing

        End Select

        PosDataTable.Clear()
        PosCUDataTable.Clear()
        PosHLDataTable.Clear()
        DTRegieVerrechnungen.Clear()
        Items.Clear()

        CheckFremdupdates = intFremdupdates


    End Sub

    ''' <summary>
    ''' Marks the position's row and its dependent data as deleted in the data tables; only the
    ''' Aufmaß sheets are saved here. Rows already Deleted or Detached are skipped, so Delete isn't
    ''' called twice. Only clsAuftragPosition is handled. Order: subpositions, file links, Aufmaß
    ''' quantities, STLBBau rows, and last the position's own row.
    ''' </summary>
    Public Overrides Sub DeleteFromDataTable(Pos As clsBasePosition)

        Dim AuftragPos As clsAuftragPosition
        Dim objUPos As clsUnterposition

        Dim objDateilink As clsPositionDateilink

        If Pos IsNot Nothing AndAlso Pos.objRow IsNot Nothing AndAlso PosDataTable IsNot Nothing Then

            If Not Pos.objRow.RowState = DataRowState.Deleted _
                AndAlso Not Pos.objRow.RowState = DataRowState.Detached Then

                AuftragPos = TryCast(Pos, clsAuftragPosition)

                If AuftragPos IsNot Nothing Then

                    ' Each child is removed through its own collection's DeleteFromDataTable, so
                    ' any dependents of the child are handled there too.
                    If AuftragPos.HatUnterPos Then

                        ' Unterpositionen löschen
                        For Each objUPos In CType(AuftragPos.Unterpositionen, Quatero.Basis.Datentypen.clsBasePositionCollection).Items
                            CType(AuftragPos.Unterpositionen, Quatero.Basis.Datentypen.clsBasePositionCollection).DeleteFromDataTable(objUPos)
                        Next
                    End If

                    If AuftragPos.HatDateilinks Then

                        ' Dateilinks löschen
                        For Each objDateilink In CType(AuftragPos.Dateilinks, Quatero.Basis.Datentypen.clsBasePositionCollection).Items
                            AuftragPos.Dateilinks.DeleteFromDataTable(objDateilink)
                        Next
                    End If

                    If AuftragPos.Heatinglabel.DatenGewählt Then
                    End If

                    ' Aufmassdaten aller Aufmassblätter löschen
                    If AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung Then
                        ' Only sheets whose quantities are loaded are touched. Each sheet is saved
                        ' at once, unlike the other deletions here, which stay pending in the data
                        ' tables.
                        For Each Aufmaßblatt As clsAufmassBlatt In Projektauftrag.AufmassBlaetter.Items
                            If Aufmaßblatt.AufmassMengenLoaded Then
                                Aufmaßblatt.AufmassMengen.Remove_LfdZaehler(AuftragPos.LfdZaehler)
                                Aufmaßblatt.SaveChanges()
                            End If
                        Next
                    End If

                    If AuftragPos.STLBBau.Row IsNot Nothing Then
                        AuftragPos.STLBBau.Row.Delete()
                        For Each Detail_Row As Datenzugriff.clsAuftrag_STLBBau_DetailsEntity In AuftragPos.STLBBau.Details
                            If Detail_Row.Row IsNot Nothing Then
                                Detail_Row.Row.Delete()
                            End If
                        Next

                    End If
                    ' The STLBBau reference is cleared only after its row and detail rows have
                    ' been marked deleted.
                    AuftragPos.STLBBau = Nothing

                    Pos.objRow.Delete()

                End If


            End If

        End If

    End Sub

    ''' <summary>
    ''' Numbering starts at 1, or at 0 when the first position is a bold heading. The counter i is
    ''' both the number passed to FormatLfdNummer and the argument for fetching the next position
    ''' through Me.Item; the loop ends when Item returns Nothing.
    ''' </summary>
    Public Overrides Sub NeuNummerieren()
        Dim i, intAnzahl As Integer
        Dim PosLfdNr As String
        Dim NextPos As clsBaseAuftragPosition
        Dim intFremdupdates As Boolean = CheckFremdupdates

        ' Fremdupdates wird abgeschaltet, da sonst bei Relation mit Update aufgerufen wird, 
        ' wodurch die Rowstate auf modified wechselt, was sonst zum Überschreiben der DB führt
        CheckFremdupdates = False


        intAnzahl = Count()

        If intAnzahl > 0 Then

            NextPos = Me(0)

            i = 1
            If NextPos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Überschrift_Fett Then i = 0

            Do While Not NextPos Is Nothing

                PosLfdNr = FormatLfdNummer(i)

                ' Positions without a DataRow are always renumbered; those with a row only if it
                ' is not Deleted or Detached. A value is written only when it differs, so
                ' unchanged rows keep their RowState.
                If NextPos.DataRow Is Nothing Then

                    If NextPos.LfdNummer <> PosLfdNr Then
                        NextPos.LfdNummer = PosLfdNr
                    End If
                Else
                    If Not NextPos.DataRow.RowState = DataRowState.Deleted _
                        AndAlso Not NextPos.DataRow.RowState = DataRowState.Detached Then

                        If NextPos.LfdNummer <> PosLfdNr Then
                            NextPos.LfdNummer = PosLfdNr
                        End If

                    End If
                End If

                i = i + 1

                NextPos = Me.Item(i)
            Loop

        End If
        CheckFremdupdates = intFremdupdates

    End Sub

    ''' <summary>
    ''' Linear search that returns the first position with a matching counter. Any exception raised
    ''' while enumerating or casting is swallowed, and Nothing is returned just as when nothing
    ''' matches.
    ''' </summary>
    Public Overrides Function Item_LfdZaehler(LfdZaehler As Integer) As clsBaseAuftragPosition

        Try
            For Each Pos As clsBaseAuftragPosition In Items

                If (Pos.LfdZaehler = LfdZaehler) Then
                    Return Pos
                End If
            Next
        Catch ex As Exception

        End Try


        Return Nothing

    End Function

    Public Overrides Function PosEqualsDataRow(ByVal Pos As clsBasePosition, ByVal Row As System.Data.DataRow) As Boolean
        Return (Row.Item("Lfdzaehler") = CType(Pos, clsBaseAuftragPosition).LfdZaehler)
    End Function

    ''' <summary>
    ''' Finds the first position with the given number, compared case-insensitively, and drops its
    ''' "K" plus counter key from objColLfdZaehler so that index stays in step. The base class then
    ''' removes the position itself; Nothing is returned when no position matches.
    ''' </summary>
    Public Overrides Function RemoveItem_LfdNummer(ALfdNummer As String) As clsBaseAuftragPosition
        For i As Integer = 0 To Count() - 1
            Dim Pos As clsBaseAuftragPosition = Me(i)
            If Pos.LfdNummer = ALfdNummer Then
                Try
                    If objColLfdZaehler.Contains("K" & CStr(Pos.LfdZaehler)) Then
                        objColLfdZaehler.Remove("K" & CStr(Pos.LfdZaehler))
                    End If
                Catch ex As Exception

                End Try
                Return MyBase.RemoveItem_LfdNummer(ALfdNummer)
            End If
        Next

        Return Nothing
    End Function


    Public Sub ANSITexte2RTF()         ' Konvertiert ANSI Texte aus Pos-Texte von im normalen Text vorhandenem ANSI in RTF und speichert das Ergebnis im Auftrag ab
        Dim obj As clsAuftragPosition

        ' Every item is taken as clsAuftragPosition; all texts are converted first, then one
        ' SaveDataTableToDB writes the data table to the database.
        For Each obj In Items
            With obj
                .TexteToRTF()
            End With
        Next
        SaveDataTableToDB()
    End Sub

    Public Sub RTFTexte2ANSI()        ' Konvertiert RTF Texte von im normalen Text vorhandenem ANSI in ANSI und speichert das Ergebnis im Auftrag ab
        Dim obj As clsAuftragPosition

        ' Same pattern in reverse: convert every position's texts, then save once.
        For Each obj In Items
            With obj
                .TexteToANSI()
            End With
        Next
        SaveDataTableToDB()
    End Sub

    ''' <summary>
    ''' Called by Append before Items.Add, so each appended position carries this collection's
    ''' AuftragStatus by the time it is stored; the base handling runs first.
    ''' </summary>
    Public Overrides Sub BeforePositionAppend(Pos As clsBasePosition)

        MyBase.BeforePositionAppend(Pos)
        With CType(Pos, clsAuftragPosition)
            .AuftragStatus = AuftragStatus
        End With

    End Sub


End Class
