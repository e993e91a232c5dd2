' Manages the list of positions of one project order in one status and SonstKey, on top of the
' shared position collection base class. Item(0) is treated as the total position. The whole-order
' calculation walks the positions and adds each one's values up its parent chain into that total,
' normally on a background thread. Repeated requests are merged through a job-counter collection,
' so a run in progress repeats or breaks off instead of starting a second thread. Move, copy and
' delete keep the LfdNummer order, save to the database and pause the foreign-update timer while
' they run. Lookup tables and defaults load lazily and are cached in private fields until a Reload
' or Refresh method clears them. Option Compare Text makes every string comparison and InStr
' search in this file case-insensitive.
Option Compare Text

Imports Quatero.Artikel.Daten
Imports Quatero.Artikel.Suchen
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.IxmeTo
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Terminplaner.Allgemein
Imports Quatero.Basis.Interfaces
Imports Quatero.Regieauftrag.Datenzugriff
Imports System.Collections.ObjectModel
Imports Quatero.GoBDServiceModels
Imports System.ComponentModel
Imports System.Threading
Imports System.Data.SqlClient
Imports Quatero.CFG.Service
Imports Quatero.Debitoren.Allgemein
Imports Quatero.Debitoren.Allgemein.clsGlobalFunctions
Imports evrovanProjektauftrag.GAEBRahmenDaten
Imports System.Data.Common
Imports System.Windows
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports System.Windows.Documents
Imports Quatero.Projektauftrag.Datenzugriff.DataSet_AuftragTableAdapters

''' <summary>
''' Derived classes must supply the work-value settings below. Most members read AuftragNr, SonstKey
''' and the status from this instance, and many also read Projektauftrag. Members that call
''' Projektauftrag without a Nothing check need it set before they run.
''' </summary>
Public MustInherit Class clsBaseAuftragPositionCollection
    Inherits clsBasePositionCollection

#Region "Implements"
    ''' <summary>
    ''' Abstract switch for work-value use, left to each derived collection.
    ''' </summary>
    Public MustOverride Property UseArbeitswerte As Boolean
#End Region

#Region "Druckwerte"
    ''' <summary>
    ''' Minutes and price per work value used for printing. Each derived collection decides where
    ''' these come from.
    ''' </summary>
    Public MustOverride Property MinutenProArbeitswert As Double
    Public MustOverride Property PreisProArbeitswert As Double
#End Region

#Region "Preise drucken, Manuelle Positionseingaben"
    Private blnManuellePositionEingabe As Boolean
    ''' <summary>
    ''' Raises a change notification on every set, even when the value stays the same, so bound
    ''' views refresh.
    ''' </summary>
    Public Property ManuellePositionEingabe As Boolean
        Get
            Return blnManuellePositionEingabe
        End Get
        Set(value As Boolean)
            blnManuellePositionEingabe = value
            MyPropertyChanged("ManuellePositionEingabe")
        End Set
    End Property

    Private blnDruckwerteKalkulieren As Boolean
    ''' <summary>
    ''' The field is written before the background calculation starts because that run reads
    ''' DruckwerteKalkulieren. Each position's price output is refreshed at once, which can happen
    ''' before the background run has finished.
    ''' </summary>
    Public Overridable Property DruckwerteKalkulieren As Boolean
        Get
            Return blnDruckwerteKalkulieren
        End Get
        Set(value As Boolean)
            blnDruckwerteKalkulieren = value
            AuftragImHintergrundKalkulieren()

            For Each pPos As clsBaseAuftragPosition In Items
                pPos.UpdatePreisAusgabe()
            Next
        End Set
    End Property

    Private objWährungsUmrechnung As clsWährungen
    ''' <summary>
    ''' Created on first read with the current SQL connection. It is then set up through
    ''' ReloadWaehrungsumrechnung, so the first read can also start a background calculation.
    ''' </summary>
    Public Property WaehrungsUmrechnung As clsWährungen
        Get
            If objWährungsUmrechnung Is Nothing Then
                objWährungsUmrechnung = New clsWährungen(SqlConnect.GetSqlCon)
                ReloadWaehrungsumrechnung()
            End If
            Return objWährungsUmrechnung
        End Get
        Set(value As clsWährungen)
            objWährungsUmrechnung = value
        End Set
    End Property
    ''' <summary>
    ''' Applies the order's rounding and, when a Projektauftrag is present, its exchange rate to an
    ''' existing converter. A converter that does not exist yet is set up when first read instead. A
    ''' background recalculation starts only when print values are calculated.
    ''' </summary>
    Public Sub ReloadWaehrungsumrechnung()
        If objWährungsUmrechnung IsNot Nothing Then
            objWährungsUmrechnung.SetAuftragRundung(AuftragNr)
            If Projektauftrag IsNot Nothing Then objWährungsUmrechnung.SetUmrechnungsfaktor(Projektauftrag.Wechselkurs)
        End If
        If DruckwerteKalkulieren Then AuftragImHintergrundKalkulieren()
    End Sub
    ''' <summary>
    ''' Overridable so derived collections can use another currency source. The base version needs
    ''' Projektauftrag to be set.
    ''' </summary>
    Public Overridable Function GetHauswaehrung() As Byte
        Return Projektauftrag.Hauswaehrung
    End Function
    Public Overridable Function GetDruckwaehrung() As Byte
        Return Projektauftrag.Druckwaehrung
    End Function
    ''' <summary>
    ''' Converts a home-currency amount into the print currency with the given number of decimals.
    ''' Rounding follows UseRundung() unless UseRundungUnterdrücken forces it off.
    ''' </summary>
    Public Function GetDruckwaehrungsbetrag(W As Double, AnzahlNachkomma As Integer, Optional UseRundungUnterdrücken As Boolean = False) As Double
        If UseRundungUnterdrücken Then
            Return WaehrungsUmrechnung.Umrechnen(W, GetHauswaehrung(), GetDruckwaehrung(), AnzahlNachkomma, False)
        Else
            Return WaehrungsUmrechnung.Umrechnen(W, GetHauswaehrung(), GetDruckwaehrung(), AnzahlNachkomma, UseRundung())
        End If
    End Function
    ''' <summary>
    ''' Shorter overload that leaves the decimals and rounding to the three-argument Umrechnen call
    ''' of the converter.
    ''' </summary>
    Public Function GetDruckwaehrungsbetrag(W As Double) As Double
        Return WaehrungsUmrechnung.Umrechnen(W, GetHauswaehrung(), GetDruckwaehrung())
    End Function

    ''' <summary>
    ''' Cache with three states: -1 means not yet read, 0 means False and 1 means True. The property
    ''' setter writes it directly, so after a set the getter does not read the database again.
    ''' </summary>
    Private intPauschalArtikelDrucken As Short = -1
    Public Overrides Property PauschalArtikelDrucken As Boolean
        Get
            If intPauschalArtikelDrucken = -1 Then

                Dim strWert As String = ""

                intPauschalArtikelDrucken = 0
                ' A stored value wins. A number that parses and is not zero gives 1, and text that
                ' does not parse is swallowed and leaves 0. Without a stored value,
                ' PauschalPreisKZ9 of the order data decides. Example: stored "1" gives True,
                ' stored "0" gives False.
                If evrovanProjektauftragSonstigeDaten.AuftragLoadSonstigeDaten(AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PauschalArtikelDrucken, strWert, SonstKey, AuftragStatusFürUnterpos) Then
                    Try
                        If Convert.ToInt16(strWert) Then intPauschalArtikelDrucken = 1
                    Catch ex As Exception
                    End Try
                Else
                    If Projektauftrag IsNot Nothing Then
                        If Projektauftrag.AuftragDaten.PauschalPreisKZ9 = True Then intPauschalArtikelDrucken = 1
                    End If
                End If
            End If

            Return intPauschalArtikelDrucken = 1
        End Get
        Set(value As Boolean)
            ' The flag is always stored as "0" or "1" under the current order, SonstKey and
            ' sub-position status. The order data flag is copied only when editing is allowed.
            If Not value Then
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PauschalArtikelDrucken, "0", SonstKey, AuftragStatusFürUnterpos)
                intPauschalArtikelDrucken = 0
            Else
                evrovanProjektauftragSonstigeDaten.AuftragSaveSonstigeDaten(SqlConnect.GetSqlCon, AuftragNr, evrovanProjektauftragSonstigeDaten.TypSonstigeAuftragsDaten.PauschalArtikelDrucken, "1", SonstKey, AuftragStatusFürUnterpos)
                intPauschalArtikelDrucken = 1
            End If
            If AllowEdit Then
                If Projektauftrag IsNot Nothing Then Projektauftrag.AuftragDaten.PauschalPreisKZ9 = value
            End If
            MyPropertyChanged("PauschalArtikelDrucken")
        End Set
    End Property

    ''' <summary>
    ''' Hook that lets derived collections ask before merging. The base version always agrees.
    ''' </summary>
    Protected Overridable Function GleicheBestellnummernZusammenfassen_Frage() As Boolean
        Return True
    End Function
    ''' <summary>
    ''' ErsteErhältGesamtMenge only merges. SortierungHKZBestNr also reorders what remains by HKZ
    ''' and BestellNummer and renumbers it.
    ''' </summary>
    Public Enum TypGleicheBestNrZusammenfassenVariante
        ErsteErhältGesamtMenge
        SortierungHKZBestNr
    End Enum


    ''' <summary>
    ''' Merges positions that share HKZ and BestellNummer into the first one found, which keeps the
    ''' summed Menge and MengeAufmass. All hierarchy stages except Zeilentyp 110 are removed, and
    ''' package markers are cleared, so the result is a flat list. Nothing happens unless editing
    ''' and deleting are allowed and GleicheBestellnummernZusammenfassen_Frage agrees.
    ''' </summary>
    Public Sub GleicheBestellnummernZusammenfassen(ArtGruppier As TypGleicheBestNrZusammenfassenVariante)
        ' Menge der 1. Anzeigen
        ' HZK gleich,nur innerhalb der gleichen Stufe
        ' Wenn BestellNummer gefüllt

        Dim objLöschenCol As New Collection(Of clsBaseAuftragPosition) ' Collection für die raus kommenden

        Dim i As Integer
        ' Multipliers for merged quantities. They hold the package-start quantities while the
        ' outer loop is inside a package and 1 otherwise. The value in force when the reference
        ' position is visited scales every later duplicate absorbed into it. Example: reference
        ' inside a package whose start has Menge 3, own Menge 1, later duplicate Menge 2: result
        ' is 1 + 2*3 = 7.
        Dim dblMenge As Double = 1
        Dim dblAufmaßMenge As Double = 1
        Dim objPaketAnfangPos As clsBaseAuftragPosition = Nothing

        ' The foreign-update check is switched off for the bulk change. Its previous state is
        ' restored at the end, even when the guard below stops the merge.
        Dim blnCheckFremdupdates As Boolean = CheckFremdupdates
        CheckFremdupdates = False

        If AllowEdit AndAlso AllowPosDelete AndAlso GleicheBestellnummernZusammenfassen_Frage() Then
            ' Vorhandene Überwachung speichern, dann kann nachher wieder korrekt geprüft werden

            ' Vorwärts durchlaufen
            OpenProgressBar()
            ' Total for the progress display of the loop below.
            TotalCopyMovePos = Count()

            For Each objBezugsPos As clsBaseAuftragPosition In Items
                CopyMovePosition(objBezugsPos)

                If objBezugsPos.IsPaketAnfang Then
                    dblMenge = objBezugsPos.Menge
                    dblAufmaßMenge = objBezugsPos.MengeAufmass
                    objPaketAnfangPos = objBezugsPos
                ElseIf objBezugsPos.IsPaketEnde Then
                    ' At a package end the multipliers return to 1. The end marker and its
                    ' matching start marker are cleared, which dissolves the package.
                    dblMenge = 1
                    dblAufmaßMenge = 1

                    objBezugsPos.IsPaketEnde = False
                    If objPaketAnfangPos IsNot Nothing Then
                        objPaketAnfangPos.IsPaketAnfang = False
                        objPaketAnfangPos = Nothing
                    End If
                End If

                ' Hierarchy stages are queued for deletion. The inner scan skips queued entries,
                ' so stages are never merged into a reference.
                If objBezugsPos.Zeilentyp <> 110 AndAlso objBezugsPos.IsHierarchiestufe Then objLöschenCol.Add(objBezugsPos)
                If objBezugsPos.HKZ <> "" AndAlso objBezugsPos.BestellNummer <> "" Then

                    ' Flags inherited from parent stages are written onto the position itself
                    ' before those stages are deleted, so it keeps its Alternativ, Eventual or
                    ' Ignorieren status. Because of the ElseIf, Eventual is copied only when
                    ' Alternativ was not copied here.
                    If objBezugsPos.Alternativ = False AndAlso objBezugsPos.AlternativAuchGeerbt Then
                        objBezugsPos.Alternativ = True
                    ElseIf objBezugsPos.Eventual = False AndAlso objBezugsPos.EventualAuchGeerbt Then
                        objBezugsPos.Eventual = True
                    End If
                    If objBezugsPos.Ignorieren = False AndAlso objBezugsPos.IgnorierenAuchGeerbt Then
                        objBezugsPos.Ignorieren = True
                    End If

                    ' Scans only positions after the reference. Any position already queued is
                    ' skipped, so each duplicate is absorbed by the first earlier match only. A
                    ' queued duplicate still becomes a reference later in the outer loop, but its
                    ' later matches are already queued.
                    For i = Items.IndexOf(objBezugsPos) + 1 To Count() - 1
                        Dim objPos As clsBaseAuftragPosition = Items(i)
                        If objLöschenCol.Contains(objPos) = False Then
                            ' The inherited flags must match too, so an alternative position and a
                            ' normal one with the same order number stay separate.
                            If objPos.HKZ = objBezugsPos.HKZ AndAlso
                                objPos.BestellNummer = objBezugsPos.BestellNummer AndAlso
                                objBezugsPos.AlternativAuchGeerbt = objPos.AlternativAuchGeerbt AndAlso
                                objBezugsPos.EventualAuchGeerbt = objPos.EventualAuchGeerbt AndAlso
                                objBezugsPos.IgnorierenAuchGeerbt = objPos.IgnorierenAuchGeerbt Then

                                objBezugsPos.Menge += objPos.Menge * dblMenge
                                objBezugsPos.MengeAufmass += objPos.MengeAufmass * dblAufmaßMenge

                                objLöschenCol.Add(objPos)
                            End If
                        End If
                    Next


                End If
            Next

            ' Deleted in one batch after the loop, because Items cannot change during its For
            ' Each. Delete also saves, renumbers the database and reloads the positions.
            Delete(objLöschenCol)
            CloseProgressBar()

            ' Only a clsPositionCollection is re-sorted. After a reload, every position except
            ' Zeilentyp 110 is numbered 1, 2, 3 and so on in HKZ then BestellNummer order.
            ' Example: (A,2), (A,1), (B,1) become 1:(A,1), 2:(A,2), 3:(B,1). The new order is then
            ' saved, renumbered and reloaded.
            If TypeOf Me Is clsPositionCollection AndAlso ArtGruppier = TypGleicheBestNrZusammenfassenVariante.SortierungHKZBestNr Then

                CType(Me, clsPositionCollection).LoadPositionen("", "", False, PosDataTable)

                Dim objlinqPositionen = From Pos As clsBaseAuftragPosition In DirectCast(Items, IEnumerable)
                                        Where Not (Pos.Zeilentyp = 110)
                                        Order By Pos.HKZ, Pos.BestellNummer

                If objlinqPositionen IsNot Nothing Then
                    Dim lfdnr As Integer = 0
                    For Each Pos As clsAuftragPosition In objlinqPositionen.ToList  ' LinQ zuerst auswerten mit .ToList
                        lfdnr += 1
                        Debug.Print(lfdnr & ":'" & Pos.HKZ & "','" & Pos.BestellNummer & "'")
                        Pos.LfdNummer = evrovanProjektauftrag.FormatLfdNummer(lfdnr)
                    Next
                    SaveDataTableToDB()
                    RenumberDB()
                    ReloadData(False)
                End If


            End If
        End If
        CheckFremdupdates = blnCheckFremdupdates

    End Sub

    ''' <summary>
    ''' Reads the default "AuftragKalkPrüfen" once and caches it, with -1 meaning not yet read. A
    ''' stored value that is not zero gives True.
    ''' </summary>
    Public Function AuftragKalkulatorBetrieb() As Boolean

        If intAuftragKalkulatorBetrieb = -1 Then
            intAuftragKalkulatorBetrieb = VorgabeInt.GetVorgabewert("AuftragKalkPrüfen")
        End If
        Return intAuftragKalkulatorBetrieb
    End Function

#End Region

#Region "Collection aufbauen und verändern, CheckFremdeUpdates"
    Private intAuftragKalkulatorBetrieb As Integer = -1
    ''' <summary>
    ''' Timer for the foreign-update check. It is created and stopped only through CheckFremdupdates
    ''' and MovePositionen.
    ''' </summary>
    Protected WithEvents objBWUpdateCheck As Timers.Timer
    Private blnCheckFremdupdates As Boolean
    ''' <summary>
    ''' Turning the check on starts the timer only when the global interval is above zero. The
    ''' interval is converted from seconds to milliseconds, for example 30 seconds to 30000 ms. A
    ''' timer that is already running is only given the new interval. Turning it off, or an interval
    ''' of 0, stops the timer.
    ''' </summary>
    Public Property CheckFremdupdates() As Boolean
        Get
            Return blnCheckFremdupdates
        End Get
        Set(value As Boolean)
            blnCheckFremdupdates = value
            If value AndAlso clsProjektauftrag.GlobaleVorgaben.CheckForUpdateSekunden > 0 Then
                If objBWUpdateCheck Is Nothing Then objBWUpdateCheck = New Timers.Timer
                objBWUpdateCheck.Interval = clsProjektauftrag.GlobaleVorgaben.CheckForUpdateSekunden * 1000
                If objBWUpdateCheck.Enabled = False Then
                    objBWUpdateCheck.Enabled = True
                    objBWUpdateCheck.Start()
                End If
            Else
                If objBWUpdateCheck IsNot Nothing Then
                    objBWUpdateCheck.Stop()
                    objBWUpdateCheck.Enabled = False
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Moves positions before EinfügenVor, or to the end when EinfügenVor is Nothing. Positions
    ''' from this collection are taken out and inserted again. Positions from another collection are
    ''' copied here and then deleted from their source. If EinfügenVor is one of the moved
    ''' positions, the method returns before changing anything.
    ''' </summary>
    Public Overrides Sub MovePositionen(PosToMoveCol As Collection, EinfügenVor As IDropablePosition)
        Dim lngPos As Integer = 0

        ' PosToMoveCol is a 1-based VB Collection and must hold at least one position, because its
        ' first item gives both the sample position and the source collection.
        Dim objPos As clsAuftragPosition = TryCast(PosToMoveCol.Item(1), clsAuftragPosition)
        Dim blnRestartCheckUpdates As Boolean = False
        Dim blnOldCheckFremdUpdates As Boolean = CheckFremdupdates
        Dim newPosToMoveCol As Collection = New Collection
        If EinfügenVor IsNot Nothing Then
            Dim it As Object
            For Each it In PosToMoveCol
                ' EinfügenVor darf nicht enthalten sein
                If TypeOf it Is clsAuftragPosition AndAlso it.Equals(EinfügenVor) Then Exit Sub
            Next
        End If

        ' The timer is stopped directly and CheckFremdupdates is cleared, so no foreign-update
        ' check runs while items are being moved. The old states are put back at the end.
        If objBWUpdateCheck IsNot Nothing AndAlso objBWUpdateCheck.Enabled Then
            blnRestartCheckUpdates = True
            objBWUpdateCheck.Stop()
        End If

        CheckFremdupdates = False
        If EinfügenVor IsNot Nothing AndAlso objPos IsNot Nothing AndAlso
        objPos.ParentPositionCollection.Equals(Me) Then
            ' Nach einfügenVor sortieren
            Dim EVPos As clsAuftragPosition = EinfügenVor
            ' Within this collection the moved positions get consecutive numbers after
            ' EinfügenVor's predecessor. Example: predecessor 5 and three moved positions give 6,
            ' 7 and 8. NeuNummerieren later sets the final numbering.
            If EVPos.PrevPosition IsNot Nothing Then
                lngPos = EVPos.PrevPosition.LfdNummer
            Else
                lngPos = 0
            End If
            newPosToMoveCol = SortPosToMoveCol(PosToMoveCol)
            Dim apos As Object
            For Each apos In newPosToMoveCol
                If TypeOf apos Is clsAuftragPosition Then
                    lngPos += 1
                    With CType(apos, clsAuftragPosition)
                        .LfdNummer = FormatLfdNummer(lngPos)
                    End With
                End If
            Next
        Else
            ' Nach Anfang verlinken
            newPosToMoveCol = SortPosToMoveCol(PosToMoveCol)
        End If

        ' Source collection of the first moved position. After the move it deletes the copied
        ' originals and runs its own AfterMovePositionen.
        Dim parent As clsBasePositionCollection = CType(PosToMoveCol.Item(1), Object).ParentPositionCollection
        BeforeMovePositionen(newPosToMoveCol)
        OpenProgressBar()

        SetToPos = Nothing

        Dim CopyPos As clsBasePosition
        Dim NewPos As clsBasePosition
        Dim tempDeleteList As New Collection(Of clsBasePosition)

        For Each CopyPos In newPosToMoveCol

            CopyMovePosition(CopyPos)

            If CopyPos.ParentPositionCollection.Equals(Me) Then
                ' TempDelete is True only while the same object is removed and inserted again.
                CopyPos.TempDelete = True

                Items.Remove(CopyPos)

                If EinfügenVor Is Nothing Then
                    Items.Add(CopyPos)
                Else
                    ' The target index is read after the removal, so the position lands right
                    ' before EinfügenVor whether it came from above or below it.
                    Items.Insert(Items.IndexOf(EinfügenVor), CopyPos)
                End If

                CopyPos.TempDelete = False
            Else
                ' A position from another collection is copied into a new one. SetToPos keeps the
                ' first new position, and the original is queued for deletion in its source.
                NewPos = CreatePosition(True)
                NewPos.CopyFrom(CopyPos)

                If SetToPos Is Nothing Then
                    SetToPos = NewPos
                End If

                If EinfügenVor Is Nothing Then
                    Append(NewPos)
                Else
                    Items.Insert(Items.IndexOf(EinfügenVor), NewPos)
                End If
                tempDeleteList.Add(CopyPos)
            End If

        Next
        ' Renumbered and saved before the sources are deleted, so the copies are stored first.
        NeuNummerieren()
        SaveDataTableToDB()

        CloseProgressBar()

        ' A move across collections runs AfterMovePositionen in both collections.
        If tempDeleteList.Count > 0 Then
            DirectCast(parent, Quatero.Basis.Datentypen.clsBasePositionCollection).Delete(tempDeleteList)
            AfterMovePositionen()
            parent.AfterMovePositionen()
        Else
            AfterMovePositionen()
        End If

        ' The timer restarts only if it was running when the move began. Restoring
        ' CheckFremdupdates can then start it again through its setter.
        If objBWUpdateCheck IsNot Nothing AndAlso blnRestartCheckUpdates Then objBWUpdateCheck.Start()
        CheckFremdupdates = blnOldCheckFremdUpdates
    End Sub

    Protected objPositionenPapierkorb As ObservableCollection(Of clsBaseAuftragPosition)
    ''' <summary>
    ''' Created empty on first read.
    ''' </summary>
    Public ReadOnly Property PositionenPapierkorb As ObservableCollection(Of clsBaseAuftragPosition)
        Get
            If objPositionenPapierkorb Is Nothing Then objPositionenPapierkorb = New ObservableCollection(Of clsBaseAuftragPosition)
            Return objPositionenPapierkorb
        End Get
    End Property
#End Region

#Region "Gesamtkalkulation erstellen"
    ''' <summary>
    ''' Optional check that a caller can set. It decides whether CurItem may be selected
    ''' automatically together with FirstItem.
    ''' </summary>
    Public Delegate Function CanAutoSelectSelected1(FirstItem As clsBaseAuftragPosition, CurItem As clsBaseAuftragPosition) As Boolean
    Public CheckBeforeAutoSelect_Selected1 As CanAutoSelectSelected1 = Nothing

    Public Event HintergrundKalkulationBeendet()

    Private blnHintergrundJobAktiv As Boolean = False
    ''' <summary>
    ''' Job counter: every calculation request adds one element. The worker loop clears it and runs
    ''' again while elements remain, so requests during a run cause one more pass instead of one
    ''' thread each.
    ''' </summary>
    Private objColHintergrundJobs As New Collection

    ''' <summary>
    ''' The first item is the total position. The Item property returns Nothing on an empty list,
    ''' and any exception also gives Nothing.
    ''' </summary>
    Public ReadOnly Overridable Property Gesamtkalkulation As clsBaseAuftragPosition
        Get
            Try
                Return Item(0)
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Thread entry for background calculation. One job is added so the loop below runs at least
    ''' once. The active flag is cleared only after the loop ends, so new requests made until then
    ''' just count up.
    ''' </summary>
    Public Sub AuftragNeuKalkulieren()

        objColHintergrundJobs.Add(1)
        AuftragNeuKalkulieren(evrovanProjektauftrag.ProjektVorgaben.LeiharbeiterKalkulation)
        blnHintergrundJobAktiv = False
    End Sub

    Private blnKalkulationAbbrechen As Boolean
    ''' <summary>
    ''' Repeats the full calculation while jobs are pending and no abort was set. Exceptions end the
    ''' loop without being reported, but HintergrundKalkulationBeendet is raised in every case.
    ''' Example: count 1 is cleared to 0 and one new request arrives: the run finishes, then one
    ''' more pass runs. Two new requests arrive: the run breaks off early and the loop starts again.
    ''' </summary>
    Public Sub AuftragNeuKalkulieren(LeiharbeiterBeachten As Boolean)
        blnKalkulationAbbrechen = False
        Try
            While blnKalkulationAbbrechen = False AndAlso objColHintergrundJobs.Count > 0

                objColHintergrundJobs.Clear()

                AuftragKalkulieren(True, False, LeiharbeiterBeachten, DruckwerteKalkulieren)
                MyPropertyChanged("AnzahlKalkAufrufe")
            End While
        Catch ex As Exception
        End Try
        blnKalkulationAbbrechen = False
        RaiseEvent HintergrundKalkulationBeendet()
    End Sub

    ''' <summary>
    ''' Tells a running calculation to stop. This happens when an abort was set or when at least two
    ''' newer requests are waiting, because the next pass will recalculate anyway.
    ''' </summary>
    Public Function KalkulationAbbrechen() As Boolean
        Return blnKalkulationAbbrechen OrElse objColHintergrundJobs.Count > 1
    End Function
    Public Sub SetKalkulationAbbrechen(blnWert As Boolean)
        blnKalkulationAbbrechen = blnWert
    End Sub
    ''' <summary>
    ''' Starts one MTA thread named after the order only when none is active. Otherwise it only
    ''' counts the request, so the running loop makes one more pass. AddressOf picks the overload of
    ''' AuftragNeuKalkulieren without parameters.
    ''' </summary>
    Public Sub AuftragImHintergrundKalkulieren()
        If Not blnHintergrundJobAktiv Then
            Dim objThread As New Thread(AddressOf AuftragNeuKalkulieren)
            blnKalkulationAbbrechen = False
            blnHintergrundJobAktiv = True
            objThread.Priority = ThreadPriority.Normal
            objThread.Name = "Auftragkalkulation " & AuftragNr
            objThread.TrySetApartmentState(ApartmentState.MTA)
            objThread.Start()
        Else
            objColHintergrundJobs.Add(1)
            MyPropertyChanged("AnzahlKalkAufrufe")
        End If
    End Sub
    ''' <summary>
    ''' Shorter overloads take the temporary worker setting from the project defaults and skip print
    ''' values.
    ''' </summary>
    Public Overridable Sub AuftragKalkulieren(AllesNeuBerechnen As Boolean)
        AuftragKalkulieren(AllesNeuBerechnen, False, evrovanProjektauftrag.ProjektVorgaben.LeiharbeiterKalkulation, False)
    End Sub
    Public Overridable Sub AuftragKalkulieren(AllesNeuBerechnen As Boolean, UseTempCopy As Boolean)
        AuftragKalkulieren(AllesNeuBerechnen, UseTempCopy, evrovanProjektauftrag.ProjektVorgaben.LeiharbeiterKalkulation, False)
    End Sub
    Private blnAuftragWirdKalkuliert As Boolean
    ''' <summary>
    ''' Notifies on every change so a view can show that a calculation is running.
    ''' </summary>
    Public Property AuftragWirdKalkuliert As Boolean
        Get
            Return blnAuftragWirdKalkuliert
        End Get
        Set(value As Boolean)
            blnAuftragWirdKalkuliert = value
            MyPropertyChanged("AuftragWirdKalkuliert")
        End Set
    End Property
    ''' <summary>
    ''' Number of calculation requests still waiting, read from the job counter.
    ''' </summary>
    Public ReadOnly Property AnzahlKalkAufrufe As Integer
        Get
            Return objColHintergrundJobs.Count
        End Get
    End Property
    ''' <summary>
    ''' Starts a new collection-level detail object with the VAT settings. With AllesNeuBerechnen,
    ''' it first marks every position after the total, or its TempCopy, for recalculation. It then
    ''' walks from the total along NextPositionFürKalk, calculates each hierarchy stage and adds
    ''' mean values up the parent chain. Last, it calculates the total. The abort check runs before
    ''' every step, and an aborted run leaves the total uncalculated. An empty list does nothing.
    ''' </summary>
    Public Overridable Sub AuftragKalkulieren(AllesNeuBerechnen As Boolean, UseTempCopy As Boolean, LeiharbeiterBerücksichtigen As Boolean, DruckwerteKalkulieren As Boolean, Optional TeilKalkulation As clsBaseTeilKalkulation = Nothing)
        Dim objPosToKalk As clsBaseAuftragPosition
        Dim objGesamt As clsBaseAuftragPosition

        If Items.Count > 0 Then
            objPosToKalk = Nothing
            Debug.Print(">>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>Auftrag Kalkulieren ")
            AuftragWirdKalkuliert = True

            objKalkDetails = New clsKalkulationDetails(0, Item_LfdNummer(0))

            ' UST is a percentage, so 19 becomes a rate of 0.19.
            objKalkDetails.MWSTSatz = Projektauftrag.UST / 100
            objKalkDetails.MWSTArt = Projektauftrag.MWST

            RechAbschlussPositionen.Clear()

            objKalkDetails.Init(Item(0).AktAnzeigeMengenFeld_Menge, Item(0).AktAnzeigeMengenFeld_Aufmass, Item(0).AktAnzeigeMengenFeld_Lieferschein)

            If AllesNeuBerechnen Then
                Dim i As Integer
                objPosToKalk = Item(0)

                ' Starts at index 1, because the total at index 0 is calculated last and
                ' separately.
                For i = 1 To Count() - 1
                    objPosToKalk = Item(i)
                    If Not objPosToKalk Is Nothing Then
                        If UseTempCopy AndAlso Not objPosToKalk.TempCopy Is Nothing Then

                            objPosToKalk.TempCopy.NeuKalkulieren = True
                            objPosToKalk.TempCopy.WirdKalkuliert = False
                        Else
                            objPosToKalk.NeuKalkulieren = True
                            objPosToKalk.WirdKalkuliert = False
                        End If
                    End If
                Next i
            End If
            objPosToKalk = Item(0)        'muss in jedem Fall immer ganzen Auftrag kalkulieren
            objGesamt = Item(0)

            ' With UseTempCopy the results go into a temporary copy of the total, created on
            ' demand, so the live values are not changed.
            If UseTempCopy Then
                If objGesamt.TempCopy Is Nothing Then objGesamt.InitTempCopy()
                objGesamt = objGesamt.TempCopy
            End If

            If objGesamt.KalkDetails Is Nothing Then
                objGesamt.KalkDetails = New clsKalkulationDetails(0, objGesamt)
            End If

            If objGesamt.MittelwertKalkDetails Is Nothing Then
                objGesamt.MittelwertKalkDetails = New clsKalkulationDetails(0, objGesamt)
            Else
            End If


            objGesamt.KalkDetails.SkontoProzent = Projektauftrag.SkontosatzProzent

            ' Scratch object reused for each position that is not a stage. It holds that
            ' position's mean values multiplied by its quantity.
            Dim CurMittelwertKalkDetails As clsKalkulationDetails = New clsKalkulationDetails


            Dim PslPositionInfo As clsKalkulationDetails = objGesamt.KalkDetails
            PslPositionInfo.MWSTSatz = Projektauftrag.UST / 100
            PslPositionInfo.MWSTArt = Projektauftrag.MWST
            While Not objPosToKalk Is Nothing AndAlso Not KalkulationAbbrechen()
                ' A stage first gets fresh mean-value details and is calculated itself. The
                ' results are then added to the chain below.
                If objPosToKalk.IsHierarchiestufe Then
                    If UseTempCopy AndAlso objPosToKalk.TempCopy Is Nothing Then
                        objPosToKalk.InitTempCopy()
                    End If

                    objPosToKalk.MittelwertKalkDetails = New clsKalkulationDetails(0, objPosToKalk)
                    objPosToKalk.PositionKalkulieren(True, True, UseTempCopy, DruckwerteKalkulieren)
                End If

                ' Walks from the position itself up through each ParentPos to the root and adds
                ' its mean values at every level. A stage adds its details through the + operator.
                ' Any other position adds its values multiplied by AktAnzeigeMenge, so a unit
                ' value of 10 with quantity 3 adds 30 at each level.
                Dim objTempPos As clsBaseAuftragPosition = objPosToKalk
                While Not objTempPos Is Nothing

                    If objPosToKalk.IsHierarchiestufe Then
                        objTempPos.MittelwertKalkDetails = CType(objTempPos.MittelwertKalkDetails, clsKalkulationDetails) + CType(objPosToKalk.MittelwertKalkDetails, clsKalkulationDetails)
                    Else
                        ' Multiplikator berücksichtigen
                        ' Mittelwert ermitteln
                        clsKalkulationDetails.WerteUebertragen(CurMittelwertKalkDetails, objPosToKalk.MittelwertKalkDetails, clsKalkulationDetails.TypKalkWerteUebertragenModus.GleichSetzen)
                        clsKalkulationDetails.WerteMultiplizieren(CurMittelwertKalkDetails, objPosToKalk.AktAnzeigeMenge)
                        clsKalkulationDetails.WerteUebertragen(objTempPos.MittelwertKalkDetails, CurMittelwertKalkDetails,
                                                           clsKalkulationDetails.TypKalkWerteUebertragenModus.addieren)
                    End If
                    objTempPos = objTempPos.ParentPos

                End While
                ' The calculation order comes from NextPositionFürKalk, not from the list index.
                ' The walk ends when it returns Nothing.
                objPosToKalk = objPosToKalk.NextPositionFürKalk
            End While

            If objGesamt IsNot Nothing AndAlso Not KalkulationAbbrechen() Then

                ' NoGesamtKalkScreenUpdate suppresses only the first notification. The
                ' notifications after the optional temporary-worker calculation always run.
                objGesamt.PositionKalkulieren(True, False, UseTempCopy, DruckwerteKalkulieren)
                If Not NoGesamtKalkScreenUpdate Then objGesamt.KalkDetails.NotifyAllPropertiesChanged()

                If LeiharbeiterBerücksichtigen Then CType(objGesamt.KalkDetails, clsKalkulationDetails).MitLeiharbeiternKalkulieren()

                objGesamt.NotifyAllPropertiesChanged()
                objGesamt.KalkDetails.NotifyAllPropertiesChanged()
            End If

            AuftragWirdKalkuliert = False
            Debug.Print("Auftrag Kalkulieren >>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>>")
        End If
    End Sub

    ''' <summary>
    ''' The search on "AufmaßAufmass" is True when the current quantity field is "Aufmaß" or
    ''' "Aufmass", in any case. The total's details are saved with that flag, and the fixed details
    ''' as well when they exist.
    ''' </summary>
    Public Sub SaveKalkDetailsToDB()
        Dim blnIsAufmaß As Boolean = InStr("AufmaßAufmass", AktAnzeigeMengenFeld) > 0
        With CType(Item(0), clsAuftragPosition)
            CType(.KalkDetails, clsKalkulationDetails).SaveToKalkErgebnisse(blnIsAufmaß)
            If .KalkDetails_Fix IsNot Nothing Then .KalkDetails_Fix.SaveToKalkErgebnisse(blnIsAufmaß, True)

        End With
    End Sub

    ''' <summary>
    ''' Existing details are only set up again with the position's quantity fields. When they are
    ''' missing, they are created only if Anlegen is True. ByRef passes the new object back to the
    ''' caller.
    ''' </summary>
    Public Shared Sub InitKalkDetails(FürPos As clsBaseAuftragPosition, ByRef KalkDetails As clsKalkulationDetails, Anlegen As Boolean)
        If KalkDetails IsNot Nothing Then
            KalkDetails.Init(FürPos.AktAnzeigeMengenFeld_Menge, FürPos.AktAnzeigeMengenFeld_Aufmass, FürPos.AktAnzeigeMengenFeld_Lieferschein)
        ElseIf Anlegen Then
            KalkDetails = FürPos.CreateKalkDetails()
        End If
    End Sub

    Public Property NoGesamtKalkScreenUpdate As Boolean = False

    ''' <summary>
    ''' Replaced by a new object at the start of every AuftragKalkulieren run on a non-empty list.
    ''' </summary>
    Private objKalkDetails As clsKalkulationDetails
    Public Overridable ReadOnly Property KalkDetails As clsKalkulationDetails
        Get
            Return objKalkDetails
        End Get

    End Property

    Private objColKalkDetailsMWST As Collection
    ''' <summary>
    ''' Looks up details per VAT id under the key "K" plus the id. It returns Nothing when the
    ''' collection does not exist or the key is missing.
    ''' </summary>
    Public Overridable ReadOnly Property KalkDetails(MWSTID As Integer) As clsKalkulationDetails
        Get
            If objColKalkDetailsMWST IsNot Nothing AndAlso objColKalkDetailsMWST.Contains("K" & MWSTID) Then
                Return objColKalkDetailsMWST.Item("K" & MWSTID)
            Else
                Return Nothing
            End If
        End Get
    End Property
#End Region

    ''' <summary>
    ''' A typed ObservableCollection lets bound views see positions being added and removed.
    ''' </summary>
    Public Overrides Function CreateItemsCollection() As Object
        Return New ObservableCollection(Of clsBaseAuftragPosition)
    End Function

    Public Property PositionenKalkEingrenzung As clsPositionenEingrenzung = Nothing
    Public Property UPosKalk_Erzwingen As Boolean

#Region "Positionsarten, AuftragStatus und SonstKeys"
    Private intAuftragStatus As TypAuftragStatus
    ''' <summary>
    ''' The stored status is overridden in three cases, all with a Projektauftrag present. Angebot
    ''' gives MinStatus when the project is at MinStatus. AuftragBestätigung and SchlußRechnung take
    ''' the project's status when it is the other of the two or MaterialBedarf. Example: set to
    ''' SchlußRechnung while the project is at AuftragBestätigung, the property returns
    ''' AuftragBestätigung.
    ''' </summary>
    Public Property AuftragStatus As TypAuftragStatus
        Get
            If Projektauftrag IsNot Nothing Then
                If intAuftragStatus = TypAuftragStatus.StatusAngebot AndAlso Projektauftrag.AuftragStatus = TypAuftragStatus.MinStatus Then
                    Return TypAuftragStatus.MinStatus
                ElseIf intAuftragStatus = TypAuftragStatus.StatusAuftragBestätigung Then
                    If Projektauftrag.AuftragStatus = TypAuftragStatus.StatusMaterialBedarf OrElse Projektauftrag.AuftragStatus = TypAuftragStatus.StatusSchlußRechnung Then
                        Return Projektauftrag.AuftragStatus
                    End If
                ElseIf intAuftragStatus = TypAuftragStatus.StatusSchlußRechnung Then
                    If Projektauftrag.AuftragStatus = TypAuftragStatus.StatusMaterialBedarf OrElse Projektauftrag.AuftragStatus = TypAuftragStatus.StatusAuftragBestätigung Then
                        Return Projektauftrag.AuftragStatus
                    End If
                End If
            End If

            Return intAuftragStatus
        End Get
        Set(value As TypAuftragStatus)
            intAuftragStatus = value
        End Set
    End Property

    ''' <summary>
    ''' Status key used for sub-positions. Many queries, stored flags and DEL notes here use it
    ''' instead of AuftragStatus.
    ''' </summary>
    Public ReadOnly Property AuftragStatusFürUnterpos As TypAuftragStatus
        Get
            Return GetStatusFürUnterpos(AuftragStatus)
        End Get
    End Property
#End Region

#Region "Papierkorb"


#End Region

#Region "DEL-Notizen"
    ''' <summary>
    ''' Cache of DEL notes keyed by "K" plus the material kind. ReloadData clears it.
    ''' </summary>
    Private objColDelNotizen As New Collection
    Public ReadOnly Property DELNotiz(Art As clsAuftrag_DEL_Notierung.TypDELNotizMaterialien) As clsAuftrag_DEL_Notierung
        Get

            ' Only material kinds with numeric values from 18 through 33 are served. Any other
            ' kind returns Nothing.
            If Art >= 18 AndAlso Art <= 33 Then
                If objColDelNotizen.Contains("K" & Art) = False Then
                    ' Zuerste versuchen, wenn Status aktuell, die Records für Abschlagsrechnung heraus zu lesen.

                    ' Wenn Abschlagsrechnung noch nicht vorhanden, dann, Records aus Schlußrechnung laden.
                    Dim linqStatusNotierungen = From SM In Projektauftrag.DELNotierungen
                                 Where SM.AuftragStatus = AuftragStatusFürUnterpos And SM.SonstKey = SonstKey
                                 Select SM

                    Try
                        ' If the project has no note set for this sub-position status and
                        ' SonstKey, one is created for StatusAbschlagRechnung and added to the
                        ' project. The first entry of the requested kind from the found or new set
                        ' is cached. Lookup errors are swallowed.
                        If linqStatusNotierungen.Count = 0 Then
                            Dim newStatusCol As clsAuftrag_DEL_NotierungenZuStatusCollection
                            newStatusCol = New clsAuftrag_DEL_NotierungenZuStatusCollection(Projektauftrag, TypAuftragStatus.StatusAbschlagRechnung, SonstKey)
                            Projektauftrag.DELNotierungen.Add(newStatusCol)

                            Dim linqNeueMaterialArt = From M In newStatusCol
                                           Where M.MaterialArt = Art
                            objColDelNotizen.Add(linqNeueMaterialArt.First, "K" & Art)
                        Else
                            Dim linqNeueMaterialArt = From M In linqStatusNotierungen.First
                                                       Where M.MaterialArt = Art
                            objColDelNotizen.Add(linqNeueMaterialArt.First, "K" & Art)
                        End If
                    Catch ex As Exception
                    End Try
                End If
                Return objColDelNotizen.Item("K" & Art)
            Else
                Return Nothing
            End If
        End Get
    End Property

#End Region

#Region "Saldolisten"
    Private intLagerNrFuerMengenpruefung As Integer = -1
    ''' <summary>
    ''' Starts at -1. Setting it notifies every position and then the collection, so quantity checks
    ''' shown per position refresh.
    ''' </summary>
    Public Property LagerNrFuerMengenpruefung As Integer
        Get
            Return intLagerNrFuerMengenpruefung
        End Get
        Set(value As Integer)
            intLagerNrFuerMengenpruefung = value
            Dim objPos As clsBaseAuftragPosition
            For Each objPos In Items
                objPos.PropertyChanged("")
            Next
            MyPropertyChanged("LagerNrFuerMengenpruefung")
        End Set
    End Property

    Private objPosLagerbuchungen As DataView
    ''' <summary>
    ''' Drops the cached view, so the next read of PosLagerbuchungen queries again.
    ''' </summary>
    Public Sub RefreshPosLagerbuchungen()
        objPosLagerbuchungen = Nothing
    End Sub
    Public ReadOnly Property PosLagerbuchungen() As DataView
        Get
            If objPosLagerbuchungen Is Nothing Then
                ' Joins order stock bookings with stock movements by PK. The filter uses
                ' AuftragNr, Key2 equal to SonstKey and the sub-position status. Single quotes in
                ' the text values are doubled before being put into the SQL literals.
                Dim objDS As DataSet = SqlConnect.OpenDataset("SELECT Lagerbewegungsdaten.Zugang, " &
                                                   "Lagerbewegungsdaten.Abgang," &
                                                   "Lagerbewegungsdaten.Eingangsdatum," &
                                                   "Lagerbewegungsdaten.Lagernummer, " &
                                                   "Auftrag_Lagerbuchung.LfdZaehler, " &
                                                   "Auftrag_Lagerbuchung.UPos_LfdNr " &
                                   "FROM Auftrag_Lagerbuchung " &
                                   "INNER JOIN Lagerbewegungsdaten ON Auftrag_Lagerbuchung.PK = Lagerbewegungsdaten.PK " &
                                   "WHERE Auftrag_Lagerbuchung.AuftragNr='" & Replace(AuftragNr, "'", "''") &
                                      "' AND Auftrag_Lagerbuchung.Key2='" & Replace(SonstKey, "'", "''") &
                                      "' AND Auftrag_Lagerbuchung.Status=" & AuftragStatusFürUnterpos)
                objPosLagerbuchungen = objDS.Tables(0).DefaultView
            End If
            Return objPosLagerbuchungen
        End Get
    End Property
#End Region

#Region "Unterpositionen und UPos_TableAdapters"
    Friend objUPosDataTable As DataTable
    ''' <summary>
    ''' Loaded on first read through one of two adapters, chosen by status. The first group queries
    ''' by sub-position status only. The second group uses the real status plus SonstKey. Other
    ''' statuses leave the table Nothing, and throw only when a debugger is attached and AuftragNr
    ''' is set.
    ''' </summary>
    Public Property UPosDataTable() As DataTable
        Get
            If objUPosDataTable Is Nothing Then
                Dim dtTest As Date = Date.Now
                Select Case AuftragStatus
                    Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot, TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                        Dim UPTA1 As New tblAuftrag_Pos_UnterPos_1TableAdapters.Auftrag_Pos_UnterPos_1TableAdapter
                        objUPosDataTable = UPTA1.GetDataBy(AuftragNr, AuftragStatusFürUnterpos)
                        UPTA1 = Nothing
                    Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                        Dim UPTA2 As New tblAuftrag_Pos_UnterPos_2TableAdapters.Auftrag_Pos_UnterPos_2TableAdapter
                        objUPosDataTable = UPTA2.GetDataBy(AuftragNr, AuftragStatus, SonstKey)
                        UPTA2 = Nothing
                    Case Else
                        If Debugger.IsAttached Then
                            If Not AuftragNr Is Nothing Then Throw New ApplicationException("Ungültiger Auftragstatus für Unterpositionen")
                        End If
                End Select

            End If


            Return objUPosDataTable

        End Get
        Set(value As DataTable)
            objUPosDataTable = value
            MyPropertyChanged("UPosDataTable")

        End Set
    End Property


    Public Property PosCUDataTable As tblAuftrag_Positionen_CU.Auftrag_Positionen_CUDataTable

    Public Property PosUPosCUDataTable As tblAuftrag_Positionen_UPos_CU.Auftrag_Positionen_UPos_CUDataTable


    Public Property PosHLDataTable As tblAuftrag_Positionen_HL.Auftrag_Positionen_HLDataTable

    Private objPosUPosHLDataTable As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLDataTable
    ''' <summary>
    ''' Loaded on first read. The SonstKey filter is used only when SonstKeyRelevant says so for the
    ''' current status; otherwise an empty SonstKey is passed.
    ''' </summary>
    Public Property PosUPosHLDataTable As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLDataTable
        Get
            If objPosUPosHLDataTable Is Nothing Then
                Dim adpt As New tblAuftrag_Positionen_UPos_HLTableAdapters.Auftrag_Positionen_UPos_HLTableAdapter

                If SonstKeyRelevant(AuftragStatus, False) Then
                    objPosUPosHLDataTable = adpt.GetDataByAuftragNr_AuftragStatus_SonstKey(Projektauftrag.AuftragNr, GetStatusFürUnterpos(AuftragStatus), SonstKey)
                Else
                    objPosUPosHLDataTable = adpt.GetDataByAuftragNr_AuftragStatus_SonstKey(Projektauftrag.AuftragNr, GetStatusFürUnterpos(AuftragStatus), "")
                End If
            End If
            Return objPosUPosHLDataTable
        End Get
        Set(value As tblAuftrag_Positionen_UPos_HL.Auftrag_Positionen_UPos_HLDataTable)
            objPosUPosHLDataTable = value
        End Set
    End Property
#End Region

#Region "Daten laden und speichern"

    ''' <summary>
    ''' Stays True from StartReloadData until EndReloadData. While it is True, Append does not
    ''' recalculate OZ values.
    ''' </summary>
    Public Property DatenReloadAktiv As Boolean
    Protected Overridable Sub StartReloadData()
        DatenReloadAktiv = True
    End Sub
    Protected Overridable Sub EndReloadData()
        DatenReloadAktiv = False
    End Sub
    ''' <summary>
    ''' The base version marks a reload as running and clears the DEL note cache. It does not call
    ''' EndReloadData.
    ''' </summary>
    Public Overridable Sub ReloadData(ImHintergrundKalkulieren As Boolean)
        StartReloadData()
        objColDelNotizen.Clear()
    End Sub


    Public Property NACHTRKZ As String = ""
    ''' <summary>
    ''' Integer view of the status. The getter goes through the mapping of AuftragStatus, so it can
    ''' differ from the value last set.
    ''' </summary>
    Public Property AuftragStatusInteger As Integer
        Get
            Return AuftragStatus
        End Get
        Set(value As Integer)
            AuftragStatus = value
        End Set
    End Property

    ''' <summary>
    ''' First position created by the last copy, or by a move from another collection.
    ''' </summary>
    Public Property SetToPos As clsBaseAuftragPosition = Nothing

#End Region

#Region "Aufmassmengen (Doku) und REBAufmassmengen laden"
    ' Zentrale Kopie der zuletzt aktuellen Versionen
    Private objAufmassMengen As clsAufmassMengenCollection = Nothing
    ''' <summary>
    ''' Created through the overridable factory and given AuftragNr. Quantities are loaded from the
    ''' database only for the AuftragBestätigung sub-position status; otherwise the collection stays
    ''' empty.
    ''' </summary>
    Public Property AufmassMengen2 As clsAufmassMengenCollection
        Get
            Debug.Print("Get Aufmassmengen Collection")
            If objAufmassMengen Is Nothing Then
                objAufmassMengen = CreateAufmassMengenCollection()
                objAufmassMengen.AuftragNr = AuftragNr
                If AuftragStatusFürUnterpos = TypAuftragStatus.StatusAuftragBestätigung Then objAufmassMengen.LoadAufmaßmengen()
            End If
            Return objAufmassMengen
        End Get
        Set(value As clsAufmassMengenCollection)
            objAufmassMengen = value
        End Set
    End Property

    ''' <summary>
    ''' Factories that derived collections override to supply their own quantity collection types.
    ''' </summary>
    Public Overridable Function CreateAufmassMengenDetailsCollection() As clsAuftragAufmassMengenDetailsCollection
        Return New clsAuftragAufmassMengenDetailsCollection
    End Function
    Public Overridable Function CreateAufmassMengenCollection() As clsAufmassMengenCollection
        Return New clsAufmassMengenCollection
    End Function

    Private objREBAufmassMengen As clsAuftragAufmassMengenDetailsCollection = Nothing

    ''' <summary>
    ''' Created and loaded on first read. Setting it to Nothing forces a new load at the next read.
    ''' </summary>
    Public Property REBAufmassMengen As clsAuftragAufmassMengenDetailsCollection
        Get
            Debug.Print("Get REBAufmassmengen Collection")
            If objREBAufmassMengen Is Nothing Then
                objREBAufmassMengen = CreateAufmassMengenDetailsCollection()
                objREBAufmassMengen.LoadAufmassmengen()
            End If
            Return objREBAufmassMengen
        End Get
        Set(value As clsAuftragAufmassMengenDetailsCollection)
            objREBAufmassMengen = value
        End Set
    End Property

#End Region

#Region "Verarbeitungsoptionen"
    ''' <summary>
    ''' Options read while inserting, for example whether a package start moves to a newly inserted
    ''' first position.
    ''' </summary>
    Public VerarbeitungsOptionen As clsAuftragVerarbeitungsEinstellungen = New clsAuftragVerarbeitungsEinstellungen
#End Region

#Region "Hintergrundspeichern"
    ''' <summary>
    ''' Shadows the base property with the project order type. Reads and writes go to the base
    ''' storage.
    ''' </summary>
    Public Overridable Shadows Property Projektauftrag As clsProjektauftrag
        Get
            Return MyBase.Projektauftrag
        End Get
        Set(value As clsProjektauftrag)
            MyBase.Projektauftrag = value
        End Set
    End Property

    ''' <summary>
    ''' Starts the save worker. The DoWork handler shown here only raises the busy notification. A
    ''' BackgroundWorker throws InvalidOperationException when RunWorkerAsync is called while it is
    ''' still busy.
    ''' </summary>
    Public Sub PositionenImHintergrundSpeichern()
        BWSaveChanges.RunWorkerAsync()
    End Sub

    Private blnHintergrundPruefJobAktiv As Boolean = False
    Private objColHintergrundPruefJobs As New Collection
    ''' <summary>
    ''' Checks the positions at once on the calling thread, using the same job counter as the
    ''' background check.
    ''' </summary>
    Public Sub PositionenPrüfen()
        objColHintergrundPruefJobs.Add(1)
        DoPositionImHintergrundPrüfen()
    End Sub
    ''' <summary>
    ''' Repeats while requests are pending. When XRechnungBedingungenPruefen is set, the OZ index is
    ''' built before each pass, then every position is checked. Exceptions end the pass without
    ''' being reported. Last, the active flag is cleared and ListePositionsfehler is notified.
    ''' </summary>
    Private Sub DoPositionImHintergrundPrüfen()

        Dim dtBeginn As Date = Date.Now

        While objColHintergrundPruefJobs.Count > 0
            objColHintergrundPruefJobs.Clear()

            Try
                If Count() > 0 Then
                    If XRechnungBedingungenPruefen Then objOZIndex = GetOZIndex()


                    For Each P As clsBaseAuftragPosition In Items
                        P.PositionPrüfen()
                    Next
                End If
            Catch ex As Exception
            End Try

        End While
        blnHintergrundPruefJobAktiv = False
        MyPropertyChanged("ListePositionsfehler")
    End Sub
    ''' <summary>
    ''' The request is counted before the thread check, so a check already running makes one more
    ''' pass instead of starting a second thread at BelowNormal priority.
    ''' </summary>
    Public Sub PositionenImHintergrundPruefen()
        objColHintergrundPruefJobs.Add(1)

        If Not blnHintergrundPruefJobAktiv Then
            blnHintergrundPruefJobAktiv = True
            Dim objThread As New Thread(AddressOf DoPositionImHintergrundPrüfen)
            objThread.Priority = ThreadPriority.BelowNormal
            objThread.Name = "Auftrag Positionencheck " & AuftragNr
            objThread.TrySetApartmentState(ApartmentState.MTA)
            objThread.Start()
        End If
    End Sub
    ''' <summary>
    ''' False once the worker is finished, because SpeichernBeendet drops it. The next read of
    ''' BWSaveChanges then creates a new worker.
    ''' </summary>
    Public ReadOnly Property PositionenWerdenGespeichert As Boolean
        Get
            Return cmdBWSaveChanges IsNot Nothing AndAlso cmdBWSaveChanges.IsBusy
        End Get
    End Property
    Protected Overridable Sub StartSpeichern(Sender As Object, e As DoWorkEventArgs) Handles cmdBWSaveChanges.DoWork
        MyPropertyChanged("PositionenWerdenGespeichert")
    End Sub
    ''' <summary>
    ''' After completion the worker is released, so PositionenWerdenGespeichert turns False and can
    ''' be read again.
    ''' </summary>
    Private Sub SpeichernBeendet(Sender As Object, e As RunWorkerCompletedEventArgs) Handles cmdBWSaveChanges.RunWorkerCompleted
        MyPropertyChanged("PositionenWerdenGespeichert")
        cmdBWSaveChanges = Nothing
    End Sub
#End Region

#Region "Background Worker"
    Private WithEvents cmdBWSaveChanges As BackgroundWorker
    Public Property BWSaveChanges As BackgroundWorker
        Get
            If cmdBWSaveChanges Is Nothing Then
                cmdBWSaveChanges = New BackgroundWorker
            End If
            Return cmdBWSaveChanges
        End Get
        Set(value As BackgroundWorker)
            cmdBWSaveChanges = value
        End Set
    End Property

    ''' <summary>
    ''' General worker whose DoWork handler acts according to intAktBackgroundAktion.
    ''' </summary>
    Private WithEvents objBW As BackgroundWorker
    Enum TypBackgroundAktion
        AnzeigeMengenFeldUpdate = 1
        ÄnderungenSpeichern = 2
    End Enum
    Private intAktBackgroundAktion As TypBackgroundAktion

    ''' <summary>
    ''' For the quantity-display update, any error jumps to L3 and resumes at L0. That restarts the
    ''' For Each from the first position. After more than 10000 errors the job gives up. The save
    ''' action only writes the data table.
    ''' </summary>
    Private Sub BackgroundJob(Sender As Object, e As DoWorkEventArgs) Handles objBW.DoWork
        Dim lngError As Integer = 0

        If intAktBackgroundAktion = TypBackgroundAktion.AnzeigeMengenFeldUpdate Then

            ' Runterläuft und für alle Positionen
            On Error GoTo L3

L0:
            For Each P As clsBaseAuftragPosition In Items
                P.MengenAnzeigeGeaendert()
            Next
            Debug.Print("Durchgelaufen " & Count())
            Exit Sub

L3:
            lngError = lngError + 1
            If lngError > 10000 Then Exit Sub
            Resume L0
        ElseIf intAktBackgroundAktion = TypBackgroundAktion.ÄnderungenSpeichern Then
            SaveDataTableToDB()
        End If
    End Sub

#End Region

#Region "ReadOnly, kein Add etc. bei Statusweiche"
    ''' <summary>
    ''' Read-only whenever editing is not allowed.
    ''' </summary>
    Public Overrides ReadOnly Property PositionenReadOnly As Boolean
        Get
            Return Not AllowEdit
        End Get
    End Property

    ''' <summary>
    ''' Without a Projektauftrag editing is allowed. Otherwise the project decides from the status
    ''' and SonstKey.
    ''' </summary>
    Public Overrides ReadOnly Property AllowEdit As Boolean
        Get
            If Projektauftrag IsNot Nothing Then
                Return Projektauftrag.CheckBearbeitenErlaubt(AuftragStatus, SonstKey, "")
            Else
                Return True
            End If
        End Get
    End Property

    ''' <summary>
    ''' Needs AllowEdit. Deleting is then allowed unless the order is locked or in GAEB bidder mode.
    ''' Even then, it is allowed for an Angebot sub-position status with a NACHTRKZ set.
    ''' </summary>
    Public Overrides ReadOnly Property AllowPosDelete As Boolean
        Get
            If AllowEdit Then
                If Not Projektauftrag.BearbeitungGesperrt AndAlso Not Projektauftrag.GAEB_Modus_Bieter_Bearbeitung Then
                    Return True
                ElseIf AuftragStatusFürUnterpos = TypAuftragStatus.StatusAngebot AndAlso NACHTRKZ <> "" Then
                    Return True
                Else
                    Return False
                End If
            Else
                Return False
            End If
        End Get
    End Property

    ''' <summary>
    ''' Needs AllowEdit and an order that is not locked. For sub-position status 20 the SonstKey
    ''' must equal the project's, and in GAEB bidder mode it must also be set. For other statuses
    ''' the SonstKey must match only when SonstKeyRelevant says it matters.
    ''' </summary>
    Public Overrides ReadOnly Property AllowPosInsert As Boolean
        Get
            If AllowEdit Then
                If GetStatusFürUnterpos(AuftragStatus) = 20 Then
                    Return Not Projektauftrag.BearbeitungGesperrt AndAlso (Not Projektauftrag.GAEB_Modus_Bieter_Bearbeitung OrElse SonstKey <> "") AndAlso SonstKey = Projektauftrag.SonstKey
                Else
                    Return Not Projektauftrag.BearbeitungGesperrt AndAlso (Not SonstKeyRelevant(AuftragStatus, False) OrElse SonstKey = Projektauftrag.SonstKey)
                End If
            Else
                Return False
            End If
        End Get
    End Property

    Public Overrides ReadOnly Property AllowPosAppend As Boolean
        Get
            Return AllowPosInsert
        End Get
    End Property


    ''' <summary>
    ''' -2 means not yet checked. Only AbschlagRechnung and Gutschrift in a project that is not
    ''' locked ask DebitorBase and cache the answer, where any value other than 0 means locked. All
    ''' other cases return the project's flag directly without caching.
    ''' </summary>
    Private intGoBDGesperrt As Short = -2
    Public ReadOnly Property GoBDGesperrt As Boolean
        Get
            If intGoBDGesperrt = -2 Then
                If Not Projektauftrag.GoDBGesperrt AndAlso (AuftragStatus = TypAuftragStatus.StatusAbschlagRechnung OrElse AuftragStatus = TypAuftragStatus.StatusGutschrift) Then
                    intGoBDGesperrt = DebitorBase.IsGoBDGesperrt(SonstKey, Projektauftrag.AuftragNr)
                Else
                    Return Projektauftrag.GoDBGesperrt
                End If
            End If
            Return intGoBDGesperrt <> 0
        End Get
    End Property

    Private strSperrgrund As String
    Public ReadOnly Property Sperrgrund As String
        Get
            Return strSperrgrund
        End Get
    End Property

    ''' <summary>
    ''' Without a Projektauftrag editing is allowed. Otherwise the project's check gets
    ''' strSperrgrund, and Sperrgrund is notified after every call.
    ''' </summary>
    Public Function BearbeitenErlaubt() As Boolean
        Dim blnErlaubt As Boolean = Projektauftrag Is Nothing OrElse Projektauftrag.CheckBearbeitenErlaubt(AuftragStatus, SonstKey, strSperrgrund)
        MyPropertyChanged("Sperrgrund")
        Return blnErlaubt
    End Function


#End Region

#Region "Item"
    ''' <summary>
    ''' Linear search for the first position with this LfdNummer whose data row is not deleted.
    ''' Positions without a row also count.
    ''' </summary>
    Public Overridable Function Item_LfdNummer(ALfdNummer As String) As clsBaseAuftragPosition
        For Each Pos As clsBaseAuftragPosition In Items

            If (Pos.objRow Is Nothing OrElse Pos.objRow.RowState <> DataRowState.Deleted) AndAlso
            Pos.LfdNummer = ALfdNummer Then Return Pos
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Uses Index both as a list index and as an LfdNummer, so it relies on the numbers staying
    ''' close to list positions. For an Index beyond the list it walks back from the last position
    ''' and returns Nothing without an exact match. Example: 5 items, Index 7, last number 6 gives
    ''' Nothing. Any exception also gives Nothing.
    ''' </summary>
    Public Overridable Function Item_LfdNummer(Index As Integer) As clsBaseAuftragPosition
        Dim Pos As clsAuftragPosition

        Try
            If Index >= Me.Count() Then
                Pos = CType(Item(Me.Count - 1), clsAuftragPosition)
                While CInt(Pos.LfdNummer) > Index
                    Pos = CType(Pos.PrevPosition, clsAuftragPosition)
                End While
                If Pos.LfdNummer = Index Then
                    Return Pos
                Else
                    Return Nothing
                End If
            End If

            Pos = CType(Item(Index), clsAuftragPosition)

            If Index < 0 Then
                Pos = CType(Item(1), clsAuftragPosition)
            End If

            ' When the number at that index is larger, it walks back through PrevPosition until
            ' the number is no longer above Index.
            If CInt(Pos.LfdNummer) > Index Then
                While CInt(Pos.LfdNummer) > Index
                    Pos = CType(Pos.PrevPosition, clsAuftragPosition)
                End While
            ElseIf CInt(Pos.LfdNummer) > Index Then
                While CInt(Pos.LfdNummer) < Index
                    Pos = Pos.NextPosition
                End While
            End If
            Return Pos
        Catch ex As Exception
            System.Diagnostics.Debug.Print("Item_LfdNummer Fehler (Index=" & Index.ToString & "): " & ex.Message)
            Return Nothing
        End Try
    End Function
    ''' <summary>
    ''' Linear search by the position counter; returns Nothing when no position matches.
    ''' </summary>
    Public Overridable Function Item_LfdZaehler(Z As Integer) As clsBaseAuftragPosition
        For Each Pos As clsBaseAuftragPosition In Items
            If Pos.LfdZaehler = Z Then Return Pos
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Builds search variants of SuchOZ from the order's OZ mask and returns the first position
    ''' whose OZ equals one of them. As a fallback it compares with SuchOZ after each "0" becomes a
    ''' space and trailing spaces are trimmed, so "1.20" also finds "1.2". An empty SuchOZ returns
    ''' Nothing.
    ''' </summary>
    Public Overridable Function Item_OZ(SuchOZ As String) As clsBaseAuftragPosition

        Dim OZCol As Collection(Of String) = Nothing
        If SuchOZ <> "" Then

            clsOZMaske.CreateOZSuchStrings(SuchOZ, Projektauftrag.OZMaske, OZCol)

            For Each Pos As clsBaseAuftragPosition In Items
                If Pos.OZ <> "" Then

                    Dim B As String
                    For Each B In OZCol
                        If Pos.OZ = B Then Return Pos
                    Next

                    If Pos.OZ = RTrim(Replace(SuchOZ, "0", " ")) Then Return Pos
                End If
            Next
            OZCol = Nothing
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Sets StartPos's parent to the first ancestor of its predecessor that is not at or below
    ''' StartPos's level. It then walks the following positions while they rank below StartPos. A
    ''' stack of open stages assigns each of them a parent, and each stage is pushed so later
    ''' positions can hang under it.
    ''' </summary>
    Private Sub UpdateParentVerlinkung(StartPos As clsBaseAuftragPosition)

        Dim parents As Stack(Of clsBaseAuftragPosition) = New Stack(Of clsBaseAuftragPosition)
        If StartPos.IsHierarchiestufe Then parents.Push(StartPos)

        Dim Pos As clsBaseAuftragPosition
        If StartPos.PrevPosition IsNot Nothing Then
            Pos = StartPos.PrevPosition
            While Pos IsNot Nothing AndAlso Pos.HierarchieKleinerGleich(StartPos)
                Pos = Pos.ParentPos
            End While
            StartPos.ParentPos = Pos
            If Pos IsNot Nothing Then parents.Push(Pos)
        Else
            StartPos.ParentPos = Nothing
        End If
        Pos = StartPos.NextPosition
        While Pos IsNot Nothing AndAlso Pos.HierarchieKleiner(StartPos)
            If (Pos.IsHierarchiestufe) Then
                Dim size As Integer = parents.Count
                While (parents.Count > 0 AndAlso Pos.HierarchieHöherGleich(parents.ElementAt(size - 1)))
                    parents.Pop()
                    size = size - 1
                End While
                If parents.Count > 0 Then
                    Pos.ParentPos = parents.ElementAt(parents.Count - 1)
                Else
                    Pos.ParentPos = Nothing
                End If
                parents.Push(Pos)
            Else
                If parents.Count > 0 Then Pos.ParentPos = parents.ElementAt(parents.Count - 1)
            End If

            Pos = Pos.NextPosition
        End While
    End Sub


    ''' <summary>
    ''' If the first inserted position lands before a package start and the option allows it, the
    ''' start marker moves to the new position and the rest of the package stays as it was. The new
    ''' position takes its successor's parent when both are on the same level.
    ''' </summary>
    Friend Overrides Sub VorPositionEingefügt(Pos As clsBaseProjektRegiePosition, ErsteEinfügung As Boolean, LetzteEinfügung As Boolean)
        Dim NPos As clsBaseAuftragPosition
        Dim AktPos As clsBaseAuftragPosition
        NPos = TryCast(Pos.NextPosition, clsBaseAuftragPosition)
        AktPos = TryCast(Pos, clsBaseAuftragPosition)

        If ErsteEinfügung AndAlso NPos.IsPaketAnfang Then
            If VerarbeitungsOptionen.PosEinfügenPaketanfangVerschieben Then
                ' Nur aktuelle Position soll Paketanfang sein, alle Folgenden bestehen bleiben
                NPos.IsPaketAnfang = False
                NPos.PropertyChanged("PaketAnfang")
                AktPos.IsPaketAnfang = True
            End If
        End If

        ' ParentPositionCollection definieren
        If AktPos.NextPosition IsNot Nothing Then
            If NPos.HierarchieGleich(Pos) Then
                ' Verlinkt wie die direkte Folgeposition
                AktPos.ParentPos = NPos.ParentPos
            ElseIf NPos.HierarchieHöher(Pos) Then
                ' Als Unterposition der folgenden Position einfügen
                Exit Sub
            ElseIf NPos.HierarchieKleiner(Pos) Then

            End If

        Else
            ' Als letzte Position eingeordnet.
            If AktPos.PrevPosition IsNot Nothing Then
                If AktPos.HierarchieHöher(AktPos.PrevPosition) Then
                    ' Als Unterposition der darüberstehenden Position einfügen
                    Exit Sub
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Walks the list by index. Numbering starts at 0 when the first item has Zeilentyp 110,
    ''' otherwise at 1, and LfdNummer is written only when the formatted value changes. IsPaketPos
    ''' is True from a package start up to the position before its end. Example: A(start), B,
    ''' C(end), D gives True for A and B and False for C and D.
    ''' </summary>
    Public Overrides Sub RenumberStructureViaNextPosition()
        Dim lngPos As Integer = 0

        Dim Pos As clsBaseAuftragPosition
        Dim blnIsPaketPos As Boolean
        Dim PositionsAnzahl As Integer = 0
        If Count() > 0 Then

            Pos = Item(PositionsAnzahl)

            If Pos.Zeilentyp = 110 Then
                lngPos = 0
            Else
                lngPos = 1
            End If

            While Pos IsNot Nothing
                Dim strLfdNummer As String = FormatLfdNummer(lngPos)
                If strLfdNummer <> Pos.LfdNummer Then Pos.LfdNummer = strLfdNummer

                If Pos.IsPaketAnfang Then
                    blnIsPaketPos = True
                End If
                If Not Pos.IsPaketPos = blnIsPaketPos Then Pos.IsPaketPos = blnIsPaketPos

                lngPos += + 1
                PositionsAnzahl += + 1
                If PositionsAnzahl < Count() Then
                    Pos = Item(PositionsAnzahl)
                    If Pos.IsPaketEnde Then blnIsPaketPos = False
                Else
                    Pos = Nothing
                End If
            End While
        End If
    End Sub

    ''' <summary>
    ''' Stamps the order number, status and SonstKey onto the position. An empty LfdNummer is
    ''' formatted from the current Count, so with 4 items the new one gets 4. PaketEndeVerschieben
    ''' moves the end marker from the previous position to the new one. OZ recalculation is skipped
    ''' while a reload runs.
    ''' </summary>
    Public Overridable Overloads Function Append(E As clsBaseAuftragPosition, Optional PaketEndeVerschieben As Boolean = False, Optional OZNeuBerechnen As Boolean = True) As clsBaseAuftragPosition
        E.AuftragNr = AuftragNr
        E.AuftragStatus = AuftragStatus
        E.SonstKey = SonstKey
        If E.LfdNummer = "" Then E.LfdNummer = FormatLfdNummer(Count)

        MyBase.Append(E)

        If E.PrevPosition IsNot Nothing Then
            If PaketEndeVerschieben AndAlso TryCast(E.PrevPosition, clsBaseAuftragPosition).IsPaketEnde Then
                TryCast(E.PrevPosition, clsBaseAuftragPosition).IsPaketEnde = False
                E.IsPaketEnde = True
            End If
        End If
        If OZNeuBerechnen AndAlso Not DatenReloadAktiv Then SetRichtigeOZ(E)

        Return E

    End Function
    ''' <summary>
    ''' Single-position form of InsertPositionInDB; returns the one created position.
    ''' </summary>
    Public Overridable Overloads Function InsertPositionInDB(LfdNummer As String, Zeilentyp As AuftragPositionsarten) As clsBaseProjektRegiePosition
        Return InsertPositionInDB({LfdNummer}, Zeilentyp).First
    End Function

    Default Public Overridable Shadows Property Item(I As Integer) As clsBaseAuftragPosition
        Get
            If Count() > I Then
                Return CType(MyBase.Item(I), clsBaseAuftragPosition)
            Else
                Return Nothing
            End If
        End Get

        Set(value As clsBaseAuftragPosition)
            MyBase.Item(I) = value
        End Set
    End Property

#End Region

#Region "Auftragkalkulationsoptionen"
    Private objKalkulationOptionen As clsProjekauftragKalkulationVorgaben
    ''' <summary>
    ''' Created on first read for the current Projektauftrag and notified when replaced.
    ''' </summary>
    Public Property KalkulationOptionen As clsProjekauftragKalkulationVorgaben
        Get
            If objKalkulationOptionen Is Nothing Then objKalkulationOptionen = New clsProjekauftragKalkulationVorgaben(Projektauftrag)
            Return objKalkulationOptionen
        End Get
        Set(value As clsProjekauftragKalkulationVorgaben)
            objKalkulationOptionen = value
            MyPropertyChanged("KalkulationOptionen")
        End Set
    End Property
#End Region

#Region "Kaldatencache und hilsspeicherobjekte"

    ''' <summary>
    ''' Only positions with a price get a calculation cache. KalkdatenCacheUebernehmen applies it to
    ''' the same positions, and ExistsKalkdatenCache reports whether any position has one.
    ''' </summary>
    Public Sub CreateKalkdatenCache()
        For Each Pos As clsBaseAuftragPosition In Items
            If Pos.IsPositionMitPreis Then Pos.CreateKalkDatenCache()
        Next
    End Sub
    Public Sub KalkdatenCacheUebernehmen()
        For Each Pos As clsBaseAuftragPosition In Items
            If Pos.IsPositionMitPreis Then Pos.KalkDatenCacheUebernehmen()
        Next
    End Sub

    Public ReadOnly Property ExistsKalkdatenCache As Boolean
        Get
            For Each Pos As clsBaseAuftragPosition In Items
                If Pos.ExistsKalkDatenCache Then Return True
            Next
            Return False
        End Get
    End Property
#End Region

#Region "Delete und Copy, Move, Paste"
    ''' <summary>
    ''' Empty hook that derived collections can override.
    ''' </summary>
    Protected Overridable Sub OnPosDelete(PosNr As Integer, GesamtAnzahl As Integer, P As clsBaseAuftragPosition)

    End Sub

    Public Overridable Overloads Sub Delete(E As clsBaseAuftragPosition)
        Dim newCol As New Collection(Of clsBaseAuftragPosition)
        newCol.Add(E)
        Delete(newCol)
    End Sub
    ''' <summary>
    ''' For each position it removes the file-link rows and settlement rows tied to its LfdZaehler,
    ''' deletes its data row and takes it out of the list. Then it saves, renumbers the database,
    ''' reloads the positions of a clsPositionCollection and updates the structure data. The
    ''' progress bar opens only for more than 10 positions. An empty collection does nothing.
    ''' </summary>
    Public Overridable Overloads Sub Delete(C As Collection(Of clsBaseAuftragPosition))
        Dim Pos As clsBaseAuftragPosition
        If C.Count > 0 Then
            Dim Pos1 As clsAuftragPosition
            Dim blnCheckFremdupdates As Boolean = CheckFremdupdates

            Dim blnRegieVerrechnungAktiv As Boolean = False

            Dim lngZaehler As Integer
            Dim objDelPos As Collection
            CheckFremdupdates = False

            Dim ColSteuerkonten As New Collection

            TotalCopyMovePos = C.Count
            If C.Count > 10 Then OpenProgressBar()

            For Each Pos In C
                CopyMovePosition(Pos)

                ' Renumbering is suppressed for every position except the last in C, so the list
                ' is renumbered once, at the end.
                NoRenumber = Not Pos.Equals(C(C.Count - 1))

                Pos1 = TryCast(Pos, clsAuftragPosition)

                If Pos1 IsNot Nothing Then
                    lngZaehler = Pos1.LfdZaehler
                    objDelPos = New Collection

                    ' Matching file-link rows are first collected into a list and then deleted, so
                    ' rows are not deleted while the query over them is still running.
                    For Each PosMengenRow As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow In
                        (CType(Pos1.ParentPositionCollection, clsPositionCollection)).DateilinksTable.Where(Function(s) s.LfdZaehler = lngZaehler) _
                                                                                    .Select(Function(s) s).ToList
                        objDelPos.Add(PosMengenRow)
                    Next
                    For Each PosRow As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow In objDelPos
                        PosRow.Delete()
                    Next
                    Pos1.SaveDateilinks()

                    If Pos.Regieverrechnung IsNot Nothing Then
                        ' Each position with a settlement adds its order number, so the same
                        ' number can appear more than once. The matching process is notified once
                        ' per entry after the loop.
                        ColSteuerkonten.Add(Pos.AuftragNr.ToString)
                        blnRegieVerrechnungAktiv = True

                        For Each PosRow As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow In DTRegieVerrechnungen.Rows.Cast(Of Object).
                          Select(Function(s) CType(s, tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungRow)).
                          Select(Function(s) s).
                          Where(Function(s) s.RowState <> DataRowState.Deleted AndAlso s.RowState <> DataRowState.Detached AndAlso lngZaehler = s.LfdZaehler).ToList
                            PosRow.Delete()
                        Next

                    End If
                End If

                ' A row already marked deleted is left alone. The link is cleared in both cases
                ' where the row was deleted here.
                If Pos.objRow IsNot Nothing AndAlso Not Pos.objRow.RowState = DataRowState.Deleted Then
                    Pos.objRow.Delete()
                    Pos.objRow = Nothing
                End If

                RemoveItem(Pos)
            Next

            If blnRegieVerrechnungAktiv Then
                For Each strAuftrag As String In ColSteuerkonten
                    Dim RegieVorgang As clsRegieauftrag = Projektauftrag.GetRegievorgang(strAuftrag)
                    If RegieVorgang IsNot Nothing Then RegieVorgang.PropertyChanged("KannVerrechnetWerden")
                Next

            End If


            SetProgressBarInfoText("Speichern läuft...")
            SaveDataTableToDB()

            SetProgressBarInfoText("Neu Nummerieren läuft...")
            RenumberDB()

            If TypeOf Me Is clsPositionCollection Then TryCast(Me, clsPositionCollection).LoadPositionen("", "", False, PosDataTable)

            StrukturdatenAktualisieren("")

            AfterPositionDelete()
            CheckFremdupdates = blnCheckFremdupdates
            CloseProgressBar()
        End If

    End Sub

    ''' <summary>
    ''' True when any position belongs to another order number, mapped status or SonstKey. Any
    ''' exception, such as an item that is not a position, also counts as True.
    ''' </summary>
    Public Overrides Function PositionenAusAnderemVorgangVorhanden(PosZuÜbernehmen As Collection) As Boolean
        Try
            For Each P As clsBaseAuftragPosition In PosZuÜbernehmen
                If P.AuftragNr <> AuftragNr OrElse
                    GetStatusFürUnterpos(P.AuftragStatus) <> GetStatusFürUnterpos(AuftragStatus) OrElse
                    P.SonstKey <> SonstKey Then
                    Return True
                End If
            Next
        Catch ex As Exception
            Return True
        End Try
        Return False
    End Function
    ''' <summary>
    ''' True when any position has no parent collection or a different one. An exception here gives
    ''' False.
    ''' </summary>
    Public Function PositionenMitAndererParentCollectionVorhanden(PosZuÜbernehmen As Collection) As Boolean
        Try
            For Each P As clsBaseAuftragPosition In PosZuÜbernehmen
                If P.ParentPositionCollection Is Nothing OrElse Not P.ParentPositionCollection.Equals(Me) Then
                    Return True
                End If
            Next
        Catch ex As Exception
        End Try
        Return False
    End Function
    ''' <summary>
    ''' The new position takes its order number and SonstKey from the project, not from this
    ''' collection, and the status from this collection. All direct labour minutes and the price per
    ''' minute start at 0.
    ''' </summary>
    Public Overridable Function CreateNeuePosition(ZeilenTyp As AuftragPositionsarten) As clsBaseAuftragPosition
        Dim tmp As clsBaseAuftragPosition = CreatePosition(True)
        If Not tmp Is Nothing Then
            tmp.AuftragNr = Projektauftrag.AuftragDaten.AuftragNr
            tmp.SonstKey = Projektauftrag.SonstKey
            tmp.AuftragStatus = AuftragStatus
            tmp.LohnMinutenEigenDirekt = 0
            tmp.LohnMinutenFremdDirekt = 0
            tmp.LohnMinutenDirekt = 0

            tmp.PreisProLohnMinute = 0
            tmp.MinutenWahl = Projektauftrag.AuftragDaten.VorgabeMinutenWahl

        End If
        Return tmp
    End Function

#End Region

#Region "Verarbeitungsinfos"
    Friend objVerarbeitungsInfos As ObservableCollection(Of clsPositionFehlerWarnung)

    ''' <summary>
    ''' Created empty on first read.
    ''' </summary>
    Public ReadOnly Property VerarbeitungsInfos() As ObservableCollection(Of clsPositionFehlerWarnung)
        Get
            If objVerarbeitungsInfos Is Nothing Then
                objVerarbeitungsInfos = New ObservableCollection(Of clsPositionFehlerWarnung)
            End If
            Return objVerarbeitungsInfos
        End Get
    End Property

    ''' <summary>
    ''' The base version sets every existing entry to not chosen.
    ''' </summary>
    Protected Overridable Sub AktionenFuerVorhandenePositionenFestlegen(Vorhandene As Collection(Of clsWaehlbarerDatensatz(Of clsBaseAuftragPosition)))
        For Each a As clsWaehlbarerDatensatz(Of clsBaseAuftragPosition) In Vorhandene
            ' Für die Vorhandenen Positionen lassen und für neue Positionen gewählt setzen
            a.GewaehltInteger = 0
        Next
    End Sub

#End Region

    Public Delegate Function DelVerarbeitePosition(P As clsBaseAuftragPosition) As Boolean

#Region "Positionen kopieren"
    ''' <summary>
    ''' Copies positions in sorted order, either appending them or inserting each before
    ''' EinfügenVor. Every step has its own Try, and a failure only shows a message box, so the loop
    ''' goes on with the next step. ZaehlerVor maps each source LfdNummer to its copy's LfdZaehler.
    ''' A copied Zeilentyp 70 position can then point VonLfdZaehler and BisLfdZaehler at copies made
    ''' earlier in the same batch. Example: source 0003 copied as counter 812, so a reference to
    ''' 0003 becomes 812.
    ''' </summary>
    Public Overrides Sub CopyPositionen(PosToCopyCol As Collection, EinfügenVor As clsBaseProjektRegiePosition, Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, OZNeuBerechnen As Boolean)
        Dim CopyPos As clsBasePosition
        Dim NewPos As clsBaseAuftragPosition = Nothing

        Dim newCol As New Collection
        Dim StruktCol As clsBaseAuftragPositionCollection
        Dim ZaehlerVor As New Collection

        StruktCol = PosToCopyCol.Item(1).ParentPositionCollection
        newCol = SortPosToMoveCol(PosToCopyCol)
        BeforeCopyPositionen(newCol, EinfügenVor)

        ' Number of positions to copy, used for the progress display.
        CountCopyMovePos = newCol.Count

        If newCol.Count > 1 Then OpenProgressBar()

        SetToPos = Nothing

        For Each CopyPos In newCol
            Try
                CopyMovePosition(CopyPos)
            Catch ex As Exception
                MsgBox("Fehler bei 1:" & ex.Message)
            End Try


            Try
                NewPos = CreatePosition(True)
            Catch ex As Exception
                MsgBox("Fehler bei Schritt 2: " & ex.Message)
            End Try
            Try
                NewPos.CopyFrom(CopyPos, Kopieroptionen <> 0)
            Catch ex As Exception
                MsgBox("Fehler bei Schritt 3: " & ex.Message)
            End Try

            If SetToPos Is Nothing Then SetToPos = NewPos

            If EinfügenVor Is Nothing Then
                Try
                    Append(NewPos)
                Catch ex As Exception
                    MsgBox("Fehler bei Schritt 4: " & ex.Message)
                End Try

            Else
                Try
                    BeforePositionInsert(NewPos, EinfügenVor)
                Catch ex As Exception
                    MsgBox("Fehler bei Schritt 5: " & ex.Message)
                End Try

                Try
                    Items.Insert(Items.IndexOf(EinfügenVor), NewPos)
                Catch ex As Exception
                    MsgBox("Fehler bei Schritt 6: " & ex.Message)
                End Try

            End If

            Try
                If Not ZaehlerVor.Contains("K" & CopyPos.LfdNummer) Then
                    ZaehlerVor.Add(NewPos.LfdZaehler, "K" & CopyPos.LfdNummer)
                End If
            Catch ex As Exception

            End Try

            If NewPos.Zeilentyp = 70 Then

                If TypeOf CopyPos Is clsBaseAuftragPosition Then
                    With CType(CopyPos, clsBaseAuftragPosition)
                        If ZaehlerVor.Contains("K" & .VonLfdNr) Then NewPos.VonLfdZaehler = CInt(ZaehlerVor("K" & .VonLfdNr))
                        If ZaehlerVor.Contains("K" & .BisLfdNr) Then NewPos.BisLfdZaehler = CInt(ZaehlerVor("K" & .BisLfdNr))

                    End With
                End If
            End If
        Next

        CloseProgressBar()

        AfterCopyPositionen(PosToCopyCol, EinfügenVor)
    End Sub
    ''' <summary>
    ''' When the LfdNummer is not found, EVPos is Nothing and the copies are appended. The same
    ''' happens for an empty list.
    ''' </summary>
    Public Overridable Overloads Sub CopyPositionen(PosToCopyCol As Collection, EinfügenVorLfdNummer As String, Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, OZNeuBerechnen As Boolean)
        If Count() > 0 Then
            Dim EVPos As clsBaseAuftragPosition = Item_LfdNummer(EinfügenVorLfdNummer)
            CopyPositionen(PosToCopyCol, EVPos, Kopieroptionen, OZNeuBerechnen)
        Else
            CopyPositionen(PosToCopyCol, CType(Nothing, clsBaseProjektRegiePosition), Kopieroptionen, OZNeuBerechnen)

        End If
    End Sub

#End Region

#Region "Zuschlagspositionen"
    Protected objColZuschläge As Collection
    ''' <summary>
    ''' Returns the field as it is; it is Nothing until something assigns it.
    ''' </summary>
    Public Function Zuschlagspositionen() As Collection
        Return objColZuschläge
    End Function

#End Region

#Region "Doozer"

    ''' <summary>
    ''' Imports articles from a CSV file and turns them into positions sorted by BestellNummer. The
    ''' header row for this program's ProgID sets the project number, the third address and a remark
    ''' built from stored text templates. The positions are then copied in, and the user is offered
    ''' to archive the file. All of this runs only when a file name remains after reading and the
    ''' header table has a row.
    ''' </summary>
    Public Sub DoozerArtikelImportieren(DoozerHKZ As String, AktPosition As clsAuftragPosition, LetztErzeugtePos As clsAuftragPosition, Optional DoozerDateiname As String = "")
        Dim objDoozer As New Artikel.Daten.Doozer_Positionen_Import(DoozerHKZ)
        Dim objDT_Auftrag_Headerdaten As DataTable
        Dim colErzeugtePositionen As Collection

        ' Doozer-Verarbeitung (1)
        Dim objVorgabe(12) As VorgabeStr
        Dim StrDoozerP As String = "P"
        ' Header and footer templates list placeholders of the form [P_field]. They are saved back
        ' as defaults before the per-field texts are set up.
        Dim objVorgabeKopf As New VorgabeStr("AUFTR_DoozerText0", "[" & StrDoozerP & "_Auftragsnummer][" & StrDoozerP & "_WohnungsID][" & StrDoozerP & "_Adresse][" & StrDoozerP & "_Lage][" & StrDoozerP & "_Gesamtfläche][" & StrDoozerP & "_Leerstandsdatum][" & StrDoozerP & "_Neuvermietungsdatum][" & StrDoozerP & "_Vormieter][" & StrDoozerP & "_Hauswart]", True)
        Dim objVorgabeFuß As New VorgabeStr("AUFTR_DoozerText1", "[" & StrDoozerP & "_Masnahmenart][" & StrDoozerP & "_Start_Ausführung][" & StrDoozerP & "_Ende_Ausführung][" & StrDoozerP & "_Sonstiges]", True)
        Dim strBemerkung As String = objVorgabeKopf.Wert & objVorgabeFuß.Wert
        Dim strDoozerFelder(12) As String
        Dim strAktDoozerFeld As String = ""
        Dim strAktDoozerText As String = ""
        If Not LetztErzeugtePos Is Nothing Then
            If LetztErzeugtePos.Zeilentyp = 110 Then
                LetztErzeugtePos = Nothing
            End If
        End If
        objVorgabeKopf.Save()
        objVorgabeFuß.Save()

        ' Index 12 is the order number and 0 the apartment id. Fields 1 to 7 and 12 use the plain
        ' "Field: [Field]" line. Case Else cannot be reached for 0 to 12.
        For z As Integer = 0 To UBound(objVorgabe)
            Select Case z

                Case 0
                    strAktDoozerFeld = "WohnungsID"
                    strAktDoozerText = "Wohnungs-ID: [WohnungsID]" & vbCrLf
                Case 1, 2, 3, 4, 5, 6, 7, 12
                    Select Case z
                        Case 1 : strAktDoozerFeld = "Adresse"
                        Case 2 : strAktDoozerFeld = "Lage"
                        Case 3 : strAktDoozerFeld = "Gesamtfläche"
                        Case 4 : strAktDoozerFeld = "Leerstandsdatum"
                        Case 5 : strAktDoozerFeld = "Neuvermietungsdatum"
                        Case 6 : strAktDoozerFeld = "Vormieter"
                        Case 7 : strAktDoozerFeld = "Hauswart"
                        Case 12 : strAktDoozerFeld = "Auftragsnummer"

                    End Select
                    strAktDoozerText = strAktDoozerFeld & ": [" & strAktDoozerFeld & "]" & vbCrLf

                Case 8
                    strAktDoozerFeld = "Masnahmenart"
                    strAktDoozerText = "Maßnahmenart: [" & strAktDoozerFeld & "]" & vbCrLf
                Case 9
                    strAktDoozerFeld = "Start_Ausführung"
                    strAktDoozerText = "Ausführungsbeginn Hauptauftrag: [" & strAktDoozerFeld & "]" & vbCrLf

                Case 10
                    strAktDoozerFeld = "Ende_Ausführung"
                    strAktDoozerText = "Technischer Gesamtfertigstellungstermin: [" & strAktDoozerFeld & "]" & vbCrLf
                Case 11
                    strAktDoozerFeld = "Sonstiges"
                    strAktDoozerText = "[" & strAktDoozerFeld & "]" & vbCrLf
                Case Else
                    Exit For
            End Select
            objVorgabe(z) = New VorgabeStr("AUFTR_Doozer" & strAktDoozerFeld, strAktDoozerText, True)
            strDoozerFelder(z) = strAktDoozerFeld
        Next
        objDoozer.DateiName = DoozerDateiname

        objDoozer.ArtikelUGS_DoozerCSV_Einlesen()
        DoozerDateiname = objDoozer.DateiName

        ' Turns the articles read from the CSV into positions, which are then sorted by
        ' BestellNummer and put back into the same collection.
        colErzeugtePositionen = clsPositionCollection.ArtikelUGS_ToCollection(Me, False, Nothing)

        ' Positionen nach BestellNummer Sortieren

        Dim objlinqPosToSort = From A In colErzeugtePositionen
                         Select A
                         Order By A.BestellNummer

        Dim objlinqList = objlinqPosToSort.ToList
        colErzeugtePositionen.Clear()

        For Each ss In objlinqList
            colErzeugtePositionen.Add(ss)
        Next

        objDT_Auftrag_Headerdaten = SqlConnect.OpenDataset("SELECT TOP 1 * FROM Doozer_AuftragKopf WHERE ProgID='" & App.Globals.ProgID & "'").Tables(0)
        If objDoozer.DateiName <> "" AndAlso objDT_Auftrag_Headerdaten.Rows.Count > 0 Then

            Projektauftrag.ProjektNummer = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Auftragsnummer"), "")

            ' A missing third address row is created first, with status 0 and the address groups
            ' set here. Name1 is cut to 40 characters.
            With Projektauftrag.Adresse3
                If .Row Is Nothing Then
                    .Row = Projektauftrag.TableAuftragAdr.NewAuftrag_AdrRow
                    .AuftragNr = AuftragNr
                    .AuftragStatus = 0
                    .AdrGruppe = 1
                    .AuftragAdrGruppe = 2
                    .SonstKey = ""
                    Projektauftrag.TableAuftragAdr.AddAuftrag_AdrRow(.Row)
                End If
                .Name1 = Left(UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Masnahmenart")) & " " & UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Auftragsnummer")), 40)
                .Name2 = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Lage"))
                .Name3 = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("WohnungsID"))
                .Strasse = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Adresse_Strasse"))
                .PLZ = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Adresse_PLZ"))
                .Ort = UtilString.NZ(objDT_Auftrag_Headerdaten.Rows(0)("Adresse_Ort"))
                .Bemerkung = ReplaceDoozerPlatzhalter(objDT_Auftrag_Headerdaten.Rows(0), objVorgabe(9).Wert) & ReplaceDoozerPlatzhalter(objDT_Auftrag_Headerdaten.Rows(0), objVorgabe(10).Wert)
            End With
            Projektauftrag.Adresse3.SaveChanges()

            ' Each [P_field] placeholder in the template is replaced by that field's text with the
            ' row values filled in. Example: "[P_Lage]" with field text "Lage: [Lage]" and value
            ' EG gives "Lage: EG" plus a line break. An empty value drops the whole line.
            For d As Integer = 0 To UBound(objVorgabe)
                strBemerkung = Replace(strBemerkung, "[" & StrDoozerP & "_" & strDoozerFelder(d) & "]", ReplaceDoozerPlatzhalter(objDT_Auftrag_Headerdaten.Rows(0), objVorgabe(d).Wert), 1, -1, vbTextCompare)
            Next
            Projektauftrag.Bemerkung = strBemerkung
            Projektauftrag.SaveChanges()

            If colErzeugtePositionen.Count > 0 Then
                ' When the current position has Zeilentyp 110, the positions go in before its
                ' successor, so they land after it. Otherwise they go in before the current
                ' position, or at the end when there is none.
                If Not AktPosition Is Nothing AndAlso AktPosition.Zeilentyp = 110 Then
                    CopyPositionen(colErzeugtePositionen, AktPosition.NextPosition, 3051, True) ' Einfügen ohne Vorlagenzuweisung
                Else
                    CopyPositionen(colErzeugtePositionen, AktPosition, 3051, True) ' Einfügen ohne Vorlagenzuweisung
                End If
            End If
            Projektauftrag.SaveChanges()
            Projektauftrag.AfterDateiVerarbeitungArchivierung(DoozerDateiname, "Die eingelesene Datei zu den Projektdateien kopieren?", "Doozer Datei kopieren")
        End If
        objDoozer = Nothing

    End Sub

    ''' <summary>
    ''' For each column whose bracketed name occurs in strS, it replaces that placeholder
    ''' case-insensitively. Dates are written as dd.MM.yyyy. A DBNull, blank value, 1900-01-01 date
    ''' or replacement error turns the whole string empty. Once empty, it stays empty for the
    ''' remaining columns.
    ''' </summary>
    Private Function ReplaceDoozerPlatzhalter(objRow As DataRow, strS As String) As String
        For Each objSpalte As DataColumn In objRow.Table.Columns
            If InStr(strS, "[" & objSpalte.ColumnName & "]", vbTextCompare) > 0 Then
                If IsDBNull(objRow(objSpalte.ColumnName)) OrElse Trim(objRow(objSpalte.ColumnName).ToString) = "" Then
                    strS = ""
                Else
                    Select Case objSpalte.DataType
                        Case GetType(Date)

                            Try
                                If objRow(objSpalte.ColumnName) = DateSerial(1900, 1, 1) Then
                                    strS = ""
                                Else
                                    strS = Replace(strS, "[" & objSpalte.ColumnName & "]", Format(objRow(objSpalte.ColumnName), "dd.MM.yyyy"), 1, -1, vbTextCompare)
                                End If
                            Catch ex As Exception
                                strS = ""
                            End Try
                        Case Else
                            Try
                                strS = Replace(strS, "[" & objSpalte.ColumnName & "]", objRow(objSpalte.ColumnName), 1, -1, vbTextCompare)
                            Catch ex As Exception
                                strS = ""
                            End Try
                    End Select
                End If
            End If
        Next
        Return strS
    End Function

    ''' <summary>
    ''' For Angebot status it shows the number of the offer stored under this SonstKey. Any failure
    ''' gives an empty text, and other statuses use the base text.
    ''' </summary>
    Public Overrides ReadOnly Property AnzeigeSonstKey As String
        Get
            If AuftragStatus = TypAuftragStatus.StatusAngebot Then
                Try
                    Return Projektauftrag.GetAngebot(SonstKey).AngebotNr
                Catch ex As Exception
                    Return ""
                End Try
            Else
                Return MyBase.AnzeigeSonstKey
            End If
        End Get
    End Property
#End Region

#Region "RegieVerrechnungen"
    Private objDTRegieVerrechnungen As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable

    ''' <summary>
    ''' Drops the cached table, so the next read loads it again.
    ''' </summary>
    Public Sub ReloadRegieverrechnungen()
        objDTRegieVerrechnungen = Nothing
    End Sub


    ''' <summary>
    ''' Loaded on first read by order number, sub-position status and SonstKey. A load failure gives
    ''' an empty table instead of an exception. Delete marks rows in this table, and
    ''' SaveDTRegieVerrechnungen writes them.
    ''' </summary>
    Public ReadOnly Property DTRegieVerrechnungen As tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable
        Get
            If objDTRegieVerrechnungen Is Nothing Then
                Using adpRegieverrechnungen As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                    Try
                        objDTRegieVerrechnungen = adpRegieverrechnungen.GetDataByAuftragNr_AuftragStatus_SonstKey(AuftragNr, AuftragStatusFürUnterpos, SonstKey)
                    Catch ex As Exception
                        objDTRegieVerrechnungen = New tblKleinteil_Projekt_Verrechnung.Kleinteil_Projekt_VerrechnungDataTable
                    End Try
                End Using
            End If
            Return objDTRegieVerrechnungen
        End Get
    End Property
    ''' <summary>
    ''' Writes only a table that was loaded. Update errors are swallowed.
    ''' </summary>
    Public Sub SaveDTRegieVerrechnungen()
        If Not objDTRegieVerrechnungen Is Nothing Then
            Using adpRegieverrechnungen As New tblKleinteil_Projekt_VerrechnungTableAdapters.Kleinteil_Projekt_VerrechnungTableAdapter
                Try
                    adpRegieverrechnungen.Update(objDTRegieVerrechnungen)
                Catch ex As Exception
                End Try
            End Using
        End If
    End Sub

#End Region

#Region "BestellwesenDaten laden"

    Private objBestellwesenDaten As ObservableCollection(Of clsBestellwesenInfoRow) = Nothing
    ''' <summary>
    ''' Loaded on first read. LoadBestellwesenDaten can be called to load it again.
    ''' </summary>
    Public ReadOnly Property BestellwesenDaten As ObservableCollection(Of clsBestellwesenInfoRow)
        Get
            If objBestellwesenDaten Is Nothing Then LoadBestellwesenDaten()
            Return objBestellwesenDaten
        End Get
    End Property
    Public Sub LoadBestellwesenDaten()
        ' The placeholder [Tabelle] is replaced everywhere with the position table for the current
        ' status, including inside the PosAusTabelle literal. Order items are linked to positions
        ' by casting PosAusProjekt to int. A missing UPosLfdZaehler becomes 0, and Diff is the
        ' order price minus the position's EP.
        Dim objDT As DataTable = SqlConnect.OpenDataset("SELECT [Tabelle].LfdZaehler, 
                                                ISNULL(BestellElemente.UPosLfdZaehler,0) AS UPosLfdZaehler, 
                                                BestellKopf.ErfassungsDatum, 
                                                BestellKopf.BestellDatum,
                                                BestellElemente.Ek, 
                                                BestellElemente.Stueck, 
                                                BestellElemente.Bestellt, 
                                                BestellElemente.LieferDatum, 
                                                BestellElemente.LieferMenge, 
                                                BestellElemente.Stueck_Bestellt, 
                                                BestellElemente.Ek - [Tabelle].EP as Diff
                                          FROM  BestellKopf INNER JOIN
                                              BestellElemente ON BestellKopf.Nummer = BestellElemente.KopfNummer INNER JOIN
                                              [Tabelle] ON CAST(BestellElemente.PosAusProjekt AS int) = [Tabelle].LfdZaehler
                                          WHERE ([Tabelle].AuftragNr = '" & Replace(AuftragNr, "'", "''") & "') AND (BestellKopf.PosAusTabelle='[Tabelle]') AND 
                                        (BestellKopf.BestellInfo = 'AB " & Replace(AuftragNr, "'", "''") & "')".Replace("[Tabelle]", AB_GetPositionenSource(AuftragStatus))).Tables(0)

        objBestellwesenDaten = New ObservableCollection(Of clsBestellwesenInfoRow)
        For Each R As DataRow In objDT.Rows
            objBestellwesenDaten.Add(New clsBestellwesenInfoRow(R))
        Next

    End Sub

#End Region
    ''' <summary>
    ''' Returns the largest Zeilentyp among hierarchy stages, leaving out Zeilentyp 110. Stages with
    ''' types 2 and 3 give 3. With no stages the result is 0.
    ''' </summary>
    Public Function GetMaxHStufe() As AuftragPositionsarten
        Dim ResultPos As AuftragPositionsarten = 0
        For Each P As clsBaseAuftragPosition In Items
            If P.Zeilentyp <> 110 Then
                If P.IsHierarchiestufe Then
                    If P.Zeilentyp > ResultPos Then
                        ResultPos = P.Zeilentyp
                    End If
                End If
            End If
        Next
        Return ResultPos
    End Function
End Class
