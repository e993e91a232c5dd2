' Extends an order position with its DELNotizen entries, raw-material cost and surcharge
' calculation, and price setters that recalculate sub-positions. It also handles saving and
' copying child data to another position. DELNotizen is built lazily from CU rows matching
' LfdZaehler, and its CollectionChanged handler keeps those rows in sync when entries are added or
' removed. Both material properties sum over the same entries and look up master data per
' MaterialArt. SaveChanges runs the base save and the child-table saves in an order that depends
' on the row state. WerteUebertragenZuAuftragPosition drives the shared Copy helpers.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis

Imports System.ComponentModel
Imports System.Runtime.CompilerServices
Imports System.Collections.Specialized
Imports System.Collections.ObjectModel
Imports Quatero.Kostenueberwachung.Datenzugriff
Imports Quatero.Basis.Interfaces
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftragTableAdapters

Partial Public Class clsAuftragPosition
    Inherits clsBaseAuftragPosition
    Implements IReadFromArtikelSuche, IObjectXMLPropertyConnector, IProjektPosition

    ''' <summary>
    ''' Built once and cached in objDELNotizen. A position without its own objRow reads its own
    ''' PosCUDataTable; otherwise it reads the parent collection's table. If the chosen table is
    ''' Nothing, an empty collection is cached with no handler attached.
    ''' </summary>
    Public Overrides ReadOnly Property DELNotizen As Object
        Get
            If objRow Is Nothing Then
                If objDELNotizen Is Nothing Then
                    objDELNotizen = New ObservableCollection(Of clsAuftrag_Positionen_CUEntity)
                    If PosCUDataTable IsNot Nothing Then
                        ' Only CU rows whose LfdZaehler equals this position's LfdZaehler belong
                        ' to it.
                        Dim Liste = From s In PosCUDataTable Where s.LfdZaehler = LfdZaehler Select s
                        For Each o As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow In Liste
                            objDELNotizen.Add(New clsAuftrag_Positionen_CUEntity(Me, o))
                        Next
                        ' The handler is attached after the initial fill, so loading existing rows
                        ' does not run the new-item logic.
                        AddHandler CType(objDELNotizen, ObservableCollection(Of clsAuftrag_Positionen_CUEntity)).CollectionChanged, AddressOf DELNotizenCollectionChanged
                    End If
                End If
            Else
                If objDELNotizen Is Nothing Then
                    objDELNotizen = New ObservableCollection(Of clsAuftrag_Positionen_CUEntity)
                    If ParentPositionCollection.PosCUDataTable IsNot Nothing Then
                        Dim Liste = From s In ParentPositionCollection.PosCUDataTable Where s.LfdZaehler = LfdZaehler Select s
                        For Each o As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow In Liste
                            objDELNotizen.Add(New clsAuftrag_Positionen_CUEntity(Me, o))
                        Next
                        AddHandler CType(objDELNotizen, ObservableCollection(Of clsAuftrag_Positionen_CUEntity)).CollectionChanged, AddressOf DELNotizenCollectionChanged
                    End If
                End If
            End If
            Return objDELNotizen
        End Get
    End Property

    ''' <summary>
    ''' Only single-item adds, single-item removals and Reset are acted on.
    ''' </summary>
    Private Sub DELNotizenCollectionChanged(sender As Object, e As NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            Debug.Print("DELNotizenCollectionChanged NewItems.Count=" & e.NewItems.Count)
            Dim objNeueDELNotiz As clsAuftrag_Positionen_CUEntity = TryCast(e.NewItems(0), clsAuftrag_Positionen_CUEntity)
            If objNeueDELNotiz IsNot Nothing Then
                ' Entities created without a parent are bound to this position.
                If objNeueDELNotiz.ParentPos Is Nothing Then
                    objNeueDELNotiz.ParentPos = Me
                End If
                ' A new entity without a row gets a fresh row from the same table DELNotizen reads
                ' from. Then SetRow and CopyFromTemp are applied in that order.
                If objNeueDELNotiz.Row Is Nothing AndAlso objNeueDELNotiz.ParentPos.DataRow IsNot Nothing Then
                    Dim objRow As tblAuftrag_Positionen_CU.Auftrag_Positionen_CURow
                    If Me.objRow Is Nothing Then
                        objRow = Me.PosCUDataTable.NewRow
                    Else
                        objRow = Me.ParentPositionCollection.PosCUDataTable.NewRow
                    End If
                    objNeueDELNotiz.SetRow(objRow)
                    objNeueDELNotiz.CopyFromTemp(objNeueDELNotiz)
                End If
                ' MaterialArt 0 means unassigned, so the first value from 18 to 33 not used by any
                ' entry is taken. For example, if 18 and 19 are used, the entry gets 20. The new
                ' entry itself still has 0, so it never blocks a value. If all 16 values are used,
                ' it stays 0. Preisbasis is set to 150 either way.
                If objNeueDELNotiz.MaterialArt = 0 Then
                    Dim i As Integer
                    For i = 18 To 33
                        ' The loop value is copied into i2 so that each LINQ query captures its
                        ' own value.
                        Dim i2 As Integer = i
                        Dim List = From s In CType(DELNotizen, ObservableCollection(Of clsAuftrag_Positionen_CUEntity)) Where s.MaterialArt = i2 Select s
                        If List.ToList.Count = 0 Then
                            objNeueDELNotiz.MaterialArt = i2
                            Exit For
                        End If
                    Next
                    objNeueDELNotiz.Preisbasis = 150
                End If
                objNeueDELNotiz.AuftragStatus = Me.AuftragStatusFürUnterpos
                objNeueDELNotiz.AuftragNr = Me.AuftragNr
                ' In search or blank-form status the key comes from NACHTRKZ; otherwise it comes
                ' from SonstKey.
                If Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusSuche OrElse Me.AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusBlankett Then
                    objNeueDELNotiz.SonstKey = Me.NACHTRKZ
                Else
                    objNeueDELNotiz.SonstKey = Me.SonstKey
                End If
                ' A LfdZaehler of 0 is not passed on. The row is added to the table only when
                ' LfdZaehler is nonzero, so entries of a position without a number stay out of the
                ' table.
                If Me.LfdZaehler <> 0 Then
                    objNeueDELNotiz.LfdZaehler = Me.LfdZaehler
                End If
                If objNeueDELNotiz.Row IsNot Nothing AndAlso Me.LfdZaehler <> 0 Then
                    If Me.objRow Is Nothing Then
                        Me.PosCUDataTable.AddAuftrag_Positionen_CURow(objNeueDELNotiz.Row)
                    Else
                        Me.ParentPositionCollection.PosCUDataTable.AddAuftrag_Positionen_CURow(objNeueDELNotiz.Row)
                    End If
                End If
                ' MaterialRohstoffZuschlag depends on the entries, so bound views are told to
                ' refresh it.
                PropertyChanged("MaterialRohstoffZuschlag", False)
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            ' The removed entity's row is marked deleted, and Dirty makes SaveChanges write the
            ' deletion.
            Dim DeletedDELNotiz As clsAuftrag_Positionen_CUEntity = TryCast(e.OldItems(0), clsAuftrag_Positionen_CUEntity)
            DeletedDELNotiz.Row.Delete()
            Dirty = True
        ElseIf e.Action = NotifyCollectionChangedAction.Reset Then
            ' Each entity still enumerable from the sender has its row removed from the parent
            ' collection's CU table and deleted.
            For Each DELNotiz As clsAuftrag_Positionen_CUEntity In CType(sender, IEnumerable)
                Me.ParentPositionCollection.PosCUDataTable.RemoveAuftrag_Positionen_CURow(DELNotiz.Row)
                DELNotiz.Row.Delete()
            Next
            Dirty = True
        End If
    End Sub

    ''' <summary>
    ''' Returns 0 unless the parent collection enables raw-material surcharges. Hierarchy levels
    ''' take the value from KalkDetails. Otherwise each entry adds DELNotiz × BezugskostenAnteil /
    ''' 100 × GewichtPro100 / 100. For example, 500, 2 and 10 give 500×2/100 = 10, then 10×10/100 =
    ''' 1. The sum is rounded to 6 decimals.
    ''' </summary>
    Public Overrides ReadOnly Property MaterialRohstoffBeschaffungskosten As Double
        Get
            If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren Then
                If IsHierarchiestufe Then
                    Return KalkDetails.MaterialRohstoffBeschaffungskosten
                Else
                    Dim m As Double = 0
                    For Each o In DELNotizen
                        ' Master data is looked up per entry by its MaterialArt.
                        Dim NotizenMsterdaten As clsAuftrag_DEL_Notierung = ParentPositionCollection.DELNotiz(o.MaterialArt)
                        m += (NotizenMsterdaten.DELNotiz * NotizenMsterdaten.BezugskostenAnteil / 100 * o.GewichtPro100) / 100
                        NotizenMsterdaten = Nothing
                    Next
                    Return UtilDouble.SetNachkomma(m, 6)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' Same gating as MaterialRohstoffBeschaffungskosten. Each entry adds GewichtPro100/100 ×
    ''' (DELNotiz × (1 + BezugskostenAnteil) − Preisbasis)/100. For example, GewichtPro100 10,
    ''' DELNotiz 200, BezugskostenAnteil 0.02 and Preisbasis 150 give 0.1 × (204 − 150)/100 = 0.054.
    ''' The sum is rounded to 6 decimals.
    ''' </summary>
    Public Overrides ReadOnly Property MaterialRohstoffZuschlag As Double
        Get
            If Me.ParentPositionCollection IsNot Nothing AndAlso Me.ParentPositionCollection.KalkulationOptionen.MaterialEKRohstoffZuschlaegeKalkulieren Then
                If IsHierarchiestufe Then
                    ' A hierarchy level without KalkDetails contributes 0.
                    If KalkDetails IsNot Nothing Then
                        Return KalkDetails.MaterialRohstoffZuschlaege
                    Else
                        Return 0
                    End If
                Else
                    Dim m As Double = 0
                    For Each o In DELNotizen
                        Dim NotizenMsterdaten As clsAuftrag_DEL_Notierung = ParentPositionCollection.DELNotiz(o.MaterialArt)
                        m += (o.GewichtPro100 / 100) * ((NotizenMsterdaten.DELNotiz * (1 + NotizenMsterdaten.BezugskostenAnteil) - o.Preisbasis) / 100)
                        NotizenMsterdaten = Nothing
                    Next
                    Return UtilDouble.SetNachkomma(m, 6)
                End If
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' For each entry, fills the first DELNotizAnteil in SaveInKalkDetails with the same
    ''' MaterialArt. The menge is fixed at 1 and the entry's Gewicht and Preisbasis are used.
    ''' Enumerable.First throws if no matching share exists, so SaveInKalkDetails must already hold
    ''' one per MaterialArt.
    ''' </summary>
    Public Overrides Sub DELNotierungenKalkulieren(SaveInKalkDetails As clsKalkulationDetails)
        For Each o In DELNotizen
            Dim s As clsAuftrag_Positionen_CUEntity = DirectCast(o, clsAuftrag_Positionen_CUEntity)

            Dim NeueList = From wert In SaveInKalkDetails.DELNotizAnteile Where wert.MaterialArt = s.MaterialArt Select wert

            Dim NeueAnteil As clsKalkulationDetails.clsDELNotizAnteil = NeueList.First

            With NeueAnteil
                .Menge = 1
                .MengeMalBezugskosten = 1 / 100
                .MengeMalGewicht = o.Gewicht
                .MengeMalPreisbasis = o.Preisbasis
            End With
        Next
    End Sub


    ''' <summary>
    ''' The base value is set first. Then sub-positions are recalculated with CalcPos2Upos(True,
    ''' True).
    ''' </summary>
    Public Overrides Property Multi As Double
        Get
            Return MyBase.Multi
        End Get
        Set(value As Double)
            MyBase.Multi = value
            ' blnBeiMultiUpdate blocks re-entry if the sub-position recalculation sets Multi
            ' again.
            If Not blnBeiMultiUpdate Then
                blnBeiMultiUpdate = True
                If Unterpositionen IsNot Nothing AndAlso Unterpositionen.Count > 0 Then
                    CType(Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, True)
                End If
                blnBeiMultiUpdate = False
            End If
        End Set
    End Property

    ' IProjektPosition's price per labour minute is the position's PreisProLohnMinute.
    Private Property PreisProLohnminute1 As Double Implements IProjektPosition.PreisProLohnminute
        Get
            Return PreisProLohnMinute
        End Get
        Set(value As Double)
            PreisProLohnMinute = value
        End Set
    End Property

    ''' <summary>
    ''' The incoming value is normalised with UtilDouble.NZ and compared first. Sub-positions are
    ''' recalculated with CalcPos2Upos(True, False) only when EP actually changes.
    ''' </summary>
    Public Overrides Property EP As Double Implements IProjektPosition.EP
        Get
            Return MyBase.EP
        End Get
        Set(value As Double)
            If MyBase.EP <> UtilDouble.NZ(value, 0) Then
                MyBase.EP = UtilDouble.NZ(value, 0)
                If Unterpositionen IsNot Nothing AndAlso Unterpositionen.Count > 0 Then
                    CType(Unterpositionen, clsUnterpositionCollection).CalcPos2Upos(True, False)
                End If
            End If
        End Set
    End Property
    ''' <summary>
    ''' Ratio of EP to BruttoPreis. For example, EP 100 over BruttoPreis 80 gives 1.25. Setting it
    ''' writes EP = BruttoPreis × value, rounded to 4 decimals. With BruttoPreis 0 the getter
    ''' returns 0 and the setter leaves EP unchanged but still raises the notification and updates
    ''' the price display.
    ''' </summary>
    Public Property PreisInfo_BruttoPreisEinkaufmulti() As Double
        Get
            If BruttoPreis <> 0 Then
                Return EP / BruttoPreis
            Else
                Return 0
            End If
        End Get
        Set(ByVal Value As Double)
            If BruttoPreis <> 0 Then
                EP = evrovanProjektauftrag.SetNachkomma(BruttoPreis * Value, 4)
            End If
            PropertyChanged("PreisInfo_BruttoPreisEinkaufmulti", False)
            UpdatePreisInfoAnzeige()
        End Set
    End Property

    Public Overrides Sub SaveChanges()

        ' Positions flagged TempDelete are not saved at all.
        If TempDelete Then Exit Sub

        Dim blnRowDirty As Boolean = False
        ' Saves the child data: sub-positions, file links, CU rows, heating label, STLBBau data,
        ' position remark and SonstDaten.
        Dim dlgInnerSaveChanges As New Action(Sub()
                                                  If Unterpositionen IsNot Nothing Then
                                                      Unterpositionen.SaveDataTableToDB()
                                                  End If
                                                  If objDateilinks IsNot Nothing Then
                                                      Dateilinks.SaveDataTableToDB()
                                                  End If
                                                  If ParentPositionCollection.PosCUDataTable IsNot Nothing Then
                                                      ' The whole CU table of the parent collection is
                                                      ' written through a new table adapter, including
                                                      ' rows of other positions in that table.
                                                      Dim td = New tblAuftrag_Positionen_CUTableAdapters.Auftrag_Positionen_CUTableAdapter
                                                      td.Update(ParentPositionCollection.PosCUDataTable)
                                                  End If
                                                  Me.SaveChangesHeatingLabel(False)
                                                  SaveChangesSTLBBau()
                                                  SavePosBemerkung()
                                                  SaveChangesSonstDaten()

                                              End Sub)
        ' With no row or a deleted row, children are saved before the base save. With a live row
        ' they are saved after MyBase.SaveChanges.
        If objRow Is Nothing OrElse objRow.RowState = Data.DataRowState.Deleted Then
            dlgInnerSaveChanges.Invoke()
        Else
            blnRowDirty = True
        End If

        If Dirty Then
            ' Non-package positions with PaketMenge 0 are saved with PaketMenge 1.
            If Not IsPaketPos AndAlso PaketMenge = 0 Then PaketMenge = 1
            MyBase.SaveChanges()
            ' For the entry row, a copy of this position is inserted into the collection relative
            ' to this one. This position is then reinitialised and renumbered from Count − 1.
            If NewRowPos Then
                'neue Position anhängen
                Dim objNeuePos As clsAuftragPosition = DirectCast(ParentPositionCollection.CreatePosition(True), clsAuftragPosition)
                objNeuePos.CopyFrom(Me)
                objNeuePos.LfdNummer_Row = Me.LfdNummer
                ParentPositionCollection.Insert({objNeuePos}, Me)
                Init()
                LfdNummer = evrovanProjektauftrag.FormatLfdNummer(ParentPositionCollection.Count - 1)
            End If
        End If
        If blnRowDirty Then
            dlgInnerSaveChanges.Invoke()
        End If
        ' Dirty is cleared whether or not anything was written.
        Me.Dirty = False
    End Sub

    'Auftragunterpositionen kopieren
    Public Shared Sub CopyUnterpositionen(objQuell As clsAuftragPosition, objZiel As clsAuftragPosition)
        ' The target list is first set to Nothing, and copying proceeds only if the property then
        ' yields a collection. Key fields are set on each copy before CopyFrom.
        objZiel.Unterpositionen = Nothing
        If objZiel.Unterpositionen IsNot Nothing Then
            For Each objQUPos As clsUnterposition In objQuell.Unterpositionen.Items
                Dim objZielUpos As clsUnterposition = objZiel.Unterpositionen.CreatePosition(objZiel.objRow IsNot Nothing)
                objZielUpos.AuftragNr = objZiel.AuftragNr
                objZielUpos.AuftragStatus = objZiel.AuftragStatus
                objZielUpos.LfdZaehler = objZiel.LfdZaehler
                objZielUpos.SonstKey = objZiel.SonstKey
                objZielUpos.CopyFrom(objQUPos)
                objZiel.Unterpositionen.Append(objZielUpos)
                Debug.Print("Copy Unterpos " & objQUPos.LfdNummer)
            Next
        End If
    End Sub

    'Auftragdateilinks kopieren
    Public Shared Sub CopyDateilinks(objQuell As clsAuftragPosition, objZiel As clsAuftragPosition)
        If objZiel.Dateilinks IsNot Nothing Then
            Dim objZielDtLink As clsPositionDateilink = Nothing
            For Each objQDatlink As clsPositionDateilink In objQuell.Dateilinks.Items
                ' The argument passes whether the target position has its own row. Here the key
                ' fields are set after CopyFrom.
                objZielDtLink = objZiel.Dateilinks.CreatePosition(objZiel.objRow IsNot Nothing)
                objZielDtLink.CopyFrom(objQDatlink)
                objZielDtLink.AuftragNr = objZiel.AuftragNr
                objZielDtLink.Status = objZiel.AuftragStatus
                objZielDtLink.LfdZaehler = objZiel.LfdZaehler
                objZielDtLink.SonstKey = objZiel.SonstKey
                objZiel.Dateilinks.Add(objZielDtLink)
            Next
        End If
    End Sub

    Public Shared Sub CopySonstDaten(objQuell As clsAuftragPosition, objZiel As clsAuftragPosition)
        ' Every SonstDaten entry except the Kopiertvon one is added to the target.
        If objQuell.SonstDaten.Count > 0 Then
            For Each row As tblAuftrag_Positionen_SonstDaten.Auftrag_Positionen_SonstDatenRow In objQuell.SonstDaten
                If row.WertID <> enumSonstDaten.Kopiertvon Then
                    objZiel.AddSonstDaten(row.WertID, row.Wert)
                End If
            Next
        End If
    End Sub

    Public Shared Sub CopyDELNotizen(objQuell As clsAuftragPosition, objZiel As clsAuftragPosition)
        If objZiel.DELNotizen IsNot Nothing Then
            For Each objQDELnot As clsAuftrag_Positionen_CUEntity In objQuell.DELNotizen
                Dim newDELNotiz As clsAuftrag_Positionen_CUEntity
                ' Targets without a row get entities without a row. Adding each entity to the
                ' target's DELNotizen runs DELNotizenCollectionChanged, which assigns keys and
                ' registers the row.
                If objZiel.objRow Is Nothing Then
                    newDELNotiz = New clsAuftrag_Positionen_CUEntity(objZiel)
                Else
                    newDELNotiz = New clsAuftrag_Positionen_CUEntity(objZiel, objZiel.ParentPositionCollection.PosCUDataTable.NewRow())
                End If
                newDELNotiz.CopyFrom(objQDELnot)
                objZiel.DELNotizen.Add(newDELNotiz)
            Next
        End If
    End Sub

    Private Sub WerteUebertragenZuAuftragPosition(Ziel As clsAuftragPosition,
                                                     Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, CheckGAEB As Boolean)
        ' Base fields are copied first. Child collections are copied only when this position
        ' belongs to a ParentPositionCollection and has entries.
        Dim mit As clsAuftragPosition = Ziel
        Ziel.CopyFromBaseAuftragPosition(Me, Kopieroptionen, CheckGAEB)
        With Ziel
            .BruttoPreis = Me.BruttoPreis
            If ParentPositionCollection IsNot Nothing AndAlso Unterpositionen IsNot Nothing AndAlso Unterpositionen.Count > 0 Then
                CopyUnterpositionen(Me, Ziel)
            End If
            ' Because Not binds before And, this test is true when Kopieroptionen has any flag
            ' other than OhneDateilinks set.
            If Kopieroptionen And Not ProjektRegieGlobals.TypPositionKopieroptionen.OhneDateilinks Then
                If ParentPositionCollection IsNot Nothing AndAlso Dateilinks IsNot Nothing AndAlso Dateilinks.Count > 0 Then
                    CopyDateilinks(Me, Ziel)
                End If
            End If
            If ParentPositionCollection IsNot Nothing Then
                If DELNotizen IsNot Nothing AndAlso DELNotizen.Count > 0 Then
                    CopyDELNotizen(Me, Ziel)
                End If
            End If
            ' The heating label is copied only when data has been chosen on it.
            If Heatinglabel IsNot Nothing AndAlso Heatinglabel.DatenGewählt Then
                mit.Heatinglabel.CopyFrom(Heatinglabel)
            End If

            ' An empty remark does not overwrite the target's remark.
            If PosBemerkung <> "" Then
                .PosBemerkung = PosBemerkung
            End If

            ' STLBBau data is copied only when the target's sub-position status is Angebot or
            ' AuftragBestätigung.
            If mit.STLBBau IsNot Nothing AndAlso STLBBau IsNot Nothing AndAlso (mit.AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAngebot OrElse
                                                                             mit.AuftragStatusFürUnterpos = evrovanProjektauftrag.TypAuftragStatus.StatusAuftragBestätigung) Then
                mit.STLBBau.CopyFrom(Me.STLBBau)
            End If

            If objSonstDaten IsNot Nothing Then
                ' Exceptions from copying SonstDaten are caught and discarded, so the transfer
                ' completes without them.
                Try
                    CopySonstDaten(Me, Ziel)
                Catch ex As Exception
                End Try
            End If

        End With
    End Sub


End Class
