' Manages the sub-positions of one parent order position. It loads them from the shared
' sub-position DataTable of the parent's collection, filtered by the parent's LfdZaehler, and
' keeps their running numbers contiguous from 1. Changes are written back through a table adapter
' chosen by order status. Copy, insert, delete and renumber go through the base collection, but
' numbers are shifted and saved in between. Prices and labour minutes flow both ways:
' CalcUPos2Position sums the sub-positions into the parent, and CalcPos2Upos spreads parent values
' back. The class also serves as a GoBD export source with a cursor. Option Compare Text makes
' string comparisons such as MinutenWahl case-insensitive.
Option Compare Text

Imports Quatero.Basis.Datentypen
Imports Quatero.Basis
Imports quatero.Basis.Error
Imports Quatero.ProjektRegieauftrag.Basis
Imports System.Data
Imports System.Collections.ObjectModel
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.DataSets
Imports Quatero.GOBD.Interfaces

Public Class clsUnterpositionCollection

    Inherits clsBaseAuftragPositionCollection

    Implements IGOBDDatenquelle, IProjektRegiePositionCollection

    ''' <summary>
    ''' Set at the end of LoadUnterpositionen. Once True, later load calls return at once, including
    ''' the call made when ParentPos is reassigned.
    ''' </summary>
    Private blnUPosGeladen As Boolean
    ''' <summary>
    ''' Backing field for ParentPos and ParentPosDirekt. Only the ParentPos setter copies keys and
    ''' triggers loading.
    ''' </summary>
    Private objParentPos As clsAuftragPosition
    ''' <summary>
    ''' Re-entrancy guard for CalcUPos2Position. CalcPos2Upos also checks it, so parent-to-sub
    ''' distribution is skipped while sums are being pushed to the parent.
    ''' </summary>
    Private blnCalcUPos2PosAktiv As Boolean
    Private blnCalcPos2UPosAktiv As Boolean


#Region "Löschen"
    ''' <summary>
    ''' Takes a snapshot of Items first, because Delete removes each position from Items while it
    ''' loops over its own argument.
    ''' </summary>
    Public Overloads Sub DeleteAll()
        Dim C As New Collection(Of clsBaseAuftragPosition)
        For Each P As clsBaseAuftragPosition In Me.Items
            C.Add(P)
        Next
        Me.Delete(C)
    End Sub
#End Region

#Region "Copy Move"

    Public Overrides ReadOnly Property PositionenReadOnly() As Boolean
        Get
            ' Sub-positions of a parent that is an offer predecessor position are read-only, on
            ' top of the base rule.
            Return MyBase.PositionenReadOnly OrElse (ParentPos IsNot Nothing AndAlso ParentPos.IsAngebotVorgaengerPos)
        End Get
    End Property

    Public Overrides Property DruckwerteKalkulieren As Boolean
        Get
            ' The value lives on the parent's collection. Without a parent, the getter returns
            ' Nothing, which becomes False for a Boolean, and the setter does nothing.
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Return ParentPos.ParentPositionCollection.DruckwerteKalkulieren
            Else
                Return Nothing
            End If
        End Get
        Set(value As Boolean)
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                ParentPos.ParentPositionCollection.DruckwerteKalkulieren = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Ignores Kopieroptionen and OZNeuBerechnen and forwards only the positions and the insertion
    ''' point to the base copy.
    ''' </summary>
    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)
        MyBase.CopyPositionen(PosToCopyCol, CType(EinfügenVor, clsBasePosition))
    End Sub

    Protected Overrides Sub BeforeCopyPositionen(ByVal C As Collection, ByVal EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        ' After the base preparation, C is filtered in place. The index only advances when nothing
        ' was removed, because removing from a 1-based Collection shifts the later entries down.
        MyBase.BeforeCopyPositionen(C, EinfügenVor)
        Dim lngPos As Integer = 1
        Do Until lngPos > C.Count
            Dim Pos As clsBaseAuftragPosition = CType(C(lngPos), clsBaseAuftragPosition)
            ' Drops hierarchy levels and blank lines, and drops any row type other than plain
            ' positions: headings, offer predecessors, regie net/VAT amounts and customer
            ' deposits. Only ordinary positions survive into the copy set.
            If Not (Not Pos.IsHierarchiestufe AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Ueberschrift AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.AngebotsVorgaengerPos AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.RegiebetragNetto AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.RegiebetragMehrwertsteuer AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Kundenanzahlung AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen) OrElse _
                Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen Then
                C.Remove(lngPos)
            ElseIf Pos.ParentPositionCollection Is Nothing OrElse Pos.DataRow Is Nothing Then
                lngPos = lngPos + 1
            Else
                ' A source that already belongs to this collection is replaced by a fresh copy
                ' appended to the end of C. The copy, not the original, gets inserted, and C's
                ' order changes accordingly.
                If Pos.ParentPositionCollection.Equals(Me) Then
                    Dim P2 As clsBaseAuftragPosition = CType(Me.CreatePosition(False), clsBaseAuftragPosition)
                    P2.CopyFrom(Pos)
                    C.Remove(lngPos)
                    C.Add(P2)
                End If
                lngPos = lngPos + 1
            End If
        Loop


        ' Makes room before EinfügenVor. The loop walks backwards from the last item via
        ' PrevPosition and adds C.Count to each number, stopping after EinfügenVor itself.
        ' Example: items 1–5, two copies before #3 → 5→7, 4→6, 3→5, which leaves 3 and 4 free.
        If EinfügenVor IsNot Nothing Then
            ' A fresh adapter is created for the current AuftragStatus. Its Update is late-bound
            ' on Object and writes each shifted row at once.
            Dim objADAP As Object = GetDataAdapter(AuftragStatus)
            Dim intOZ As Integer = CType(EinfügenVor, clsUnterposition).UPos_LfdNummer
            Dim NextPos As clsBaseAuftragPosition = Item(Me.Count - 1)
            Do Until NextPos Is Nothing
                CType(NextPos, clsUnterposition).UPos_LfdNummer = CType(NextPos, clsUnterposition).UPos_LfdNummer + C.Count
                objADAP.Update(CType(NextPos, clsBaseAuftragPosition).DataRow)
                If NextPos.Equals(EinfügenVor) Then
                    Exit Do
                End If
                NextPos = CType(NextPos.PrevPosition, clsBaseAuftragPosition)
            Loop
            SaveDataTableToDB()
        End If
    End Sub

    Public Overrides Sub BeforePositionInsert(ByVal Pos As Quatero.Basis.Datentypen.clsBasePosition, ByVal EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        MyBase.BeforePositionInsert(Pos, EinfügenVor)
    End Sub

    ''' <summary>
    ''' Main copy routine, keyed by a running-number string. It sorts and filters the sources,
    ''' shifts existing numbers for a middle or front insertion, and then creates one new
    ''' sub-position row per source. It finishes by recalculating the parent and saving.
    ''' </summary>
    Public Overrides Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVorLfdNummer As String, ByVal Kopieroptionen As ProjektRegieGlobals.TypPositionKopieroptionen, ByVal OZNeuBerechnen As Boolean)
        ' Returns Nothing when the number is past the end; that case is handled as an append
        ' further down.
        Dim EinfügenVorPos As Quatero.Basis.Datentypen.clsBasePosition = Me.Item_LfdNummer(EinfügenVorLfdNummer)
        Dim P As clsBasePosition
        Dim PAuftrag As clsBaseAuftragPosition
        Dim NewUPos As clsUnterposition = Nothing

        Dim lngUPos As Integer = Val(EinfügenVorLfdNummer)
        Dim C As New Collection


        Dim ZielcolBasePositionCollection As clsBasePositionCollection = Nothing

        Dim NextPos As Quatero.Basis.Datentypen.clsBasePosition = Me.Item_LfdNummer(EinfügenVorLfdNummer)
        Dim intZähler As Integer
        Dim strOZVonNext As String = "000000"
        Dim blnAtEnd As Boolean = False, blnMoveUp As Boolean = False

        ZielcolBasePositionCollection = CType(PosToCopyCol.Item(1).ParentPositionCollection, clsBasePositionCollection)


        ' SortPosToMoveCol puts the sources into a defined order, and the numbers the new
        ' positions receive follow that order.
        C = MyBase.SortPosToMoveCol(PosToCopyCol)


        'Emptylines aus Kopierpositionen entfernen
        lngUPos = 1
        Do Until lngUPos > C.Count
            Dim Pos As clsBaseAuftragPosition = CType(C(lngUPos), clsBaseAuftragPosition)
            If Not (Not Pos.IsHierarchiestufe AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Ueberschrift AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.AngebotsVorgaengerPos AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.RegiebetragNetto AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.RegiebetragMehrwertsteuer AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Kundenanzahlung AndAlso _
                Pos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen) OrElse _
                Pos.Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Z_Leerzeilen Then
                C.Remove(lngUPos)
            Else
                lngUPos = lngUPos + 1
            End If
        Loop

        ' A number greater than the item count means append. Otherwise the new positions go before
        ' the item at that 1-based position.
        If Val(EinfügenVorLfdNummer) > Me.Items.Count Then
            blnAtEnd = True
        Else
            NewUPos = CType(Items.Item(CType(EinfügenVorLfdNummer, Integer) - 1), clsUnterposition)
            If NewUPos.PrevPosition IsNot Nothing Then
                ' strOZVonNext holds the number of the item before the target. It is used both as
                ' the first list index to shift and as the base for the new numbers.
                strOZVonNext = CStr((CType(NewUPos.PrevPosition, clsUnterposition).UPos_LfdNummer))
                ' Shifts the target and everything after it by C.Count, walking backwards by list
                ' index. Example: items 1–5, insert two before #3 → prev number 2, indices 4..2,
                ' so numbers 3, 4, 5 become 5, 6, 7.
                For intZähler = Me.Count - 1 To CType(strOZVonNext, Integer) Step -1
                    NewUPos = CType(Me.Items.Item(intZähler), clsUnterposition)
                    NewUPos.UPos_LfdNummer = NewUPos.UPos_LfdNummer + C.Count
                    CType(ParentPos.ParentPositionCollection, clsPositionCollection).AdapterUPos.Update(NewUPos.DataRow)
                Next
            Else
                'Einfügung ganz am Anfang
                blnMoveUp = True
                ' Insertion before the first item shifts every item. Example: three existing plus
                ' two copies → 1–3 become 3–5.
                For intZähler = Me.Count - 1 To 0 Step -1
                    NewUPos = CType(Me.Items.Item(intZähler), clsUnterposition)
                    NewUPos.UPos_LfdNummer = NewUPos.UPos_LfdNummer + C.Count
                    CType(ParentPos.ParentPositionCollection, clsPositionCollection).AdapterUPos.Update(NewUPos.DataRow)
                Next
                ' The implicit conversion turns the count back into a string. NextPos becomes the
                ' old first item so the later copy hooks see the right insertion point.
                EinfügenVorLfdNummer = C.Count + 1
                NextPos = Me.Item(0)
            End If
            SaveDataTableToDB()
        End If


        ' Receives the caller's original collection rather than the filtered C, with NextPos as
        ' the insertion point.
        BeforeCopyPositionen(PosToCopyCol, NextPos)
        Me.TotalCopyMovePos = C.Count
        MyBase.CountCopyMovePos = 0
        ' The progress bar only opens for more than one position. SetToPos is cleared so the first
        ' created position becomes SetToPos.
        If TotalCopyMovePos > 1 Then
            Me.OpenProgressBar()
        End If
        Me.SetToPos = Nothing

        intZähler = 0
        'Für alle Positionen in Kopierbereich
        For Each P In C
            intZähler += 1

            'Eigenschaften vom Aktuellen Datensatz (P) umkopieren, übernimmt auch die MasterDaten (Index) und die nicht verankerten Daten
            Call Me.CopyMovePosition(P)

            'Initialiserung der Kalkulationsdaten, blöderweise hat am AuftraggPosition einen eigenen Initialisierungscode:-(
            NewUPos = CType(Me.CreatePosition(False), clsUnterposition)

            ' Each copy gets a brand-new row from the parent collection's shared table. If
            ' AddPosDataTableEvents is active, NewRow also raises TableNewRow and so runs
            ' PosDataTableNewRow.
            NewUPos.DataRow = Me.ParentPos.ParentPositionCollection.UPosDataTable.NewRow
            If Me.SetToPos Is Nothing Then
                Me.SetToPos = NewUPos
            End If

            ' Append case: the number continues after the last item, or starts at 1 when the
            ' collection is empty. The string LfdNummer of the base position is kept in step.
            If blnAtEnd Then
                If MyBase.Count > 0 Then
                    NewUPos.UPos_LfdNummer = Me.Items(MyBase.Count - 1).UPos_LfdNummer + 1
                Else
                    NewUPos.UPos_LfdNummer = 1
                End If
                CType(NewUPos, clsBasePosition).LfdNummer = CStr(NewUPos.UPos_LfdNummer)
                Me.Append(NewUPos)
            Else
                ' Only the first copy of a front insertion goes through the base Insert, with
                ' number 1. After that blnMoveUp is cleared and the rest use the middle path with
                ' strOZVonNext "000000", which is 0. Example: two copies → numbers 1 and 2, the
                ' second inserted at index 1.
                If blnMoveUp Then
                    NewUPos.UPos_LfdNummer = intZähler
                    MyBase.Insert(New Quatero.Basis.Datentypen.clsBasePosition() {NewUPos}, EinfügenVorPos)
                    blnMoveUp = False
                Else
                    ' Middle path: copy k gets number prev+k and list index prev+k−1. Both
                    ' branches compute the same index, since k=1 gives prev. Example: prev 2 →
                    ' numbers 3 and 4 at indices 2 and 3.
                    NewUPos.UPos_LfdNummer = CInt(strOZVonNext) + intZähler
                    If intZähler > 1 Then
                        Me.Items.Insert(CType(strOZVonNext, Integer) + intZähler - 1, NewUPos)
                    Else
                        Me.Items.Insert(CType(strOZVonNext, Integer), NewUPos)
                    End If
                End If
            End If
            ' Data is copied only after placement. The status, order number, SonstKey and
            ' LfdZaehler are then forced onto the copy so it belongs to this parent and status,
            ' whatever the source was.
            NewUPos.CopyFrom(P)
            'Statusübernehmen notwendig, da in AuftragUnterPositionen auch angebotsunterpositionen und Lieferscheinunterpositionen liegen
            NewUPos.Status = AuftragStatusFürUnterpos
            NewUPos.AuftragNr = Me.AuftragNr
            NewUPos.SonstKey = Me.SonstKey
            PAuftrag = CType(NewUPos, clsBaseAuftragPosition)
            PAuftrag.LfdZaehler = Me.ParentPos.LfdZaehler
            ' The row joins the table only after all key fields are set.
            Me.ParentPos.ParentPositionCollection.UPosDataTable.Rows.Add(NewUPos.DataRow)

        Next

        Me.CloseProgressBar()
        ' AfterCopyPositionen pushes the new sums to the parent via CalcUPos2Position before the
        ' final save.
        Me.AfterCopyPositionen(PosToCopyCol, NextPos)
        SaveDataTableToDB()
    End Sub

    Public Overrides Function GetMWSTSatz(ByVal AMWSTID As Byte) As Double
        ' Needs ParentPos and its collection; the VAT rate comes from the main position
        ' collection.
        Return Me.ParentPos.ParentPositionCollection.GetMWSTSatz(AMWSTID)
    End Function

    Public Overrides ReadOnly Property Gesamtkalkulation() As clsBaseAuftragPosition
        Get
            Return Me.ParentPos.ParentPositionCollection.Gesamtkalkulation
        End Get
    End Property


    ''' <summary>
    ''' Deletes positions one by one. CheckFremdupdates is switched off for the loop and restored
    ''' afterwards. The recycle bin collection is created on first use and announced through a
    ''' property change.
    ''' </summary>
    Public Overrides Sub Delete(ByVal C As Collection(Of clsBaseAuftragPosition))
        Dim P As clsBaseAuftragPosition, PHist As clsBaseAuftragPosition
        Dim intzähler As Integer
        Dim blnCheckFremdUpdate As Boolean = Me.CheckFremdupdates

        If objPositionenPapierkorb Is Nothing Then
            objPositionenPapierkorb = New ObservableCollection(Of clsBaseAuftragPosition)
            MyPropertyChanged("PositionenPapierkorb")
        End If

        Me.NoRenumber = True
        Me.CheckFremdupdates = False
        For Each P In C
            intzähler += 1
            If Me.PapierkorbAktiv Then
                PHist = CType(Me.CreatePosition(False), clsBaseAuftragPosition)
                PHist.CopyFrom(P)
                objPositionenPapierkorb.Add(P)
            End If

            ' NoRenumber stays True for all but the last position, so renumbering is triggered at
            ' most once, after the last removal. Example: three positions → True, True, False.
            Me.NoRenumber = intzähler < C.Count

            Me.RemoveItem(P)
            Me.OnPosDelete(intzähler, 1, P)

            ' Removing from Items comes before marking the row deleted. The change count is then
            ' sent by SaveDataTableToDB.
            Me.DeleteFromDataTable(P)
        Next
        AfterPositionDelete()
        Me.SaveDataTableToDB()
        Me.CheckFremdupdates = blnCheckFremdUpdate

    End Sub


    ''' <summary>
    ''' Linear search by numeric UPos_LfdNummer that skips rows already marked deleted. CInt throws
    ''' on a non-numeric argument. Returns Nothing when nothing matches.
    ''' </summary>
    Public Overrides Function RemoveItem_LfdNummer(ByVal ALfdNummer As String) As clsBaseAuftragPosition

        For i As Integer = 0 To Me.Items.Count - 1
            Dim P As clsUnterposition = CType(Me.Items.Item(i), clsUnterposition)
            If P.objRow Is Nothing OrElse P.objRow.RowState <> DataRowState.Deleted Then
                If P.UPos_LfdNummer = CInt(ALfdNummer) Then
                    ' Unlinks the position from the Prev/Next chain and clears its own links, so
                    ' the removed object no longer points into the list.
                    If P.PrevPosition IsNot Nothing Then P.PrevPosition.NextPosition = P.NextPosition
                    If P.NextPosition IsNot Nothing Then P.NextPosition.PrevPosition = P.PrevPosition
                    Me.Items.RemoveAt(i)
                    P.NextPosition = Nothing
                    P.PrevPosition = Nothing
                    Return P
                End If
            End If
        Next

        Return Nothing
    End Function

    Public Overrides Function CreateItemsCollection() As Object
        ' Items is typed Object; the loops below cast its elements to clsUnterposition, which this
        ' collection type guarantees.
        Return New ObservableCollection(Of clsUnterposition)
    End Function

    Public Overloads Overrides Property Items() As Object
        Get
            Return MyBase.Items
        End Get
        Set(ByVal value As Object)
            MyBase.Items = value
        End Set
    End Property


    Public Overrides Function CreateCollection() As Global.Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection
        ' The constructor sets ParentPos, so the new collection loads the parent's sub-positions
        ' right away.
        Return New clsUnterpositionCollection(ParentPos)
    End Function

    Protected Overrides Function ValidForSelected1(ByVal P As clsBaseProjektRegiePosition) As Boolean
        ' Customer deposit rows can never be part of Selected1.
        If CType(P, clsAuftragPosition).Zeilentyp = evrovanProjektauftrag.AuftragPositionsarten.Kundenanzahlung Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' Rebuilt on every read. The cached collection object is reused and cleared, so a reference
    ''' kept from an earlier read changes its contents too. On first creation its constructor loads
    ''' the parent's rows, which Clear then discards.
    ''' </summary>
    Public Overrides Property ItemsSelected1() As Global.Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection
        Get
            If objItemsSelected1 Is Nothing Then
                objItemsSelected1 = New clsUnterpositionCollection(Me.ParentPos)
            End If
            objItemsSelected1.Clear()
            Dim P As clsAuftragPosition
            For Each P In Me.Items
                If CType(P, clsBaseAuftragPosition).Selected1 AndAlso P.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Kundenanzahlung Then
                    objItemsSelected1.Add(P)
                End If
            Next
            Return objItemsSelected1
        End Get
        Set(ByVal value As Global.Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection)
            objItemsSelected1 = value
        End Set
    End Property


    ''' <summary>
    ''' Makes the numbers equal 1..n in list order. Nothing is written unless some position differs.
    ''' </summary>
    Public Overrides Sub RenumberStructureViaNextPosition()

        If Me.Count > 0 Then
            Dim lngPos As Integer
            Dim ZielPos As clsUnterposition, blnDeSorder As Boolean


            For lngPos = 1 To MyBase.Count
                ZielPos = CType(Me.Items(lngPos - 1), clsUnterposition)
                If lngPos <> ZielPos.UPos_LfdNummer Then
                    blnDeSorder = True
                    Exit For
                End If
            Next

            ' Two passes with a save after each. First every position gets a negative number
            ' −1..−n, then the final 1..n. LfdNummer is part of the primary key, so rows written
            ' one after another never share a number in between. Example: [2,1] → [−1,−2] → [1,2].
            If blnDeSorder Then
                For lngPos = 1 To MyBase.Count
                    ZielPos = CType(Me.Items(lngPos - 1), clsUnterposition)
                    ZielPos.UPos_LfdNummer = -lngPos
                Next
                Me.SaveDataTableToDB()

                For lngPos = 1 To MyBase.Count
                    ZielPos = CType(Me.Items(lngPos - 1), clsUnterposition)
                    ' After the negative pass every position differs, so each one is set and
                    ' raises PropertyChanged for UPos_LfdNummer.
                    If lngPos <> ZielPos.UPos_LfdNummer Then
                        ZielPos.UPos_LfdNummer = lngPos
                        ZielPos.PropertyChanged("UPos_LfdNummer")
                    End If
                Next
                Me.SaveDataTableToDB()
            End If
        End If

    End Sub

#End Region

#Region "DataAdapter"

    ''' <summary>
    ''' TableNewRow handler. It stamps the order number and sets LfdNummer to the highest LfdNummer
    ''' among the sender's rows plus one; this scan is not filtered by LfdZaehler. It then appends a
    ''' position that wraps the new row.
    ''' </summary>
    Private Sub PosDataTableNewRow(ByVal Sender As Object, ByVal e As System.Data.DataTableNewRowEventArgs)
        Dim R As DataRow
        R = e.Row
        Dim LfdNummer As Short = 0

        If R IsNot Nothing Then
            R("AuftragNr") = AuftragNr

            For Each R1 As DataRow In CType(Sender, IEnumerable)
                If R1("LfdNummer") > LfdNummer Then
                    LfdNummer = R1("LfdNummer")
                End If
            Next
            R("LfdNummer") = LfdNummer + 1
            ' Only rows of the second table type have a SonstKey column to fill.
            If TypeOf (e.Row) Is tblAuftrag_Pos_UnterPos_2.Auftrag_Pos_UnterPos_2Row Then
                R("Sonstkey") = SonstKey
            End If
            Me.Append(Me.CreatePosition(R))

        End If
    End Sub
    ''' <summary>
    ''' Any changed or deleted row of the shared table triggers an immediate save while the handlers
    ''' are attached.
    ''' </summary>
    Private Sub PosDataTableRowModified(ByVal sender As Object, ByVal e As DataRowChangeEventArgs)
        SaveDataTableToDB()
    End Sub
    Public Sub AddPosDataTableEvents()
        AddRemovePosDataTableEvents(True)
    End Sub
    Public Sub RemovePosDataTableEvents()
        AddRemovePosDataTableEvents(False)
    End Sub
    ''' <summary>
    ''' Attaching twice registers each handler twice, so Add and Remove calls must be paired. Both
    ''' need ParentPos and its collection.
    ''' </summary>
    Private Sub AddRemovePosDataTableEvents(ByVal AddEvents As Boolean)

        If AddEvents Then
            AddHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.TableNewRow, AddressOf Me.PosDataTableNewRow
            AddHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.RowChanged, AddressOf Me.PosDataTableRowModified
            AddHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.RowDeleted, AddressOf Me.PosDataTableRowModified
        Else
            RemoveHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.TableNewRow, AddressOf Me.PosDataTableNewRow
            RemoveHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.RowChanged, AddressOf Me.PosDataTableRowModified
            RemoveHandler Me.ParentPos.ParentPositionCollection.UPosDataTable.RowDeleted, AddressOf Me.PosDataTableRowModified
        End If
    End Sub


    Public Overrides Property Adapter() As Object
        Get
            ' Prefers the sub-position adapter of the parent clsPositionCollection. Only when
            ' there is none is a private adapter created once, based on AuftragStatus.
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Dim colAP As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                If colAP IsNot Nothing AndAlso colAP.AdapterUPos IsNot Nothing Then
                    Return colAP.AdapterUPos
                End If
            End If
            If MyBase.Adapter Is Nothing Then
                Select Case AuftragStatus
                    ' Offer, material demand, order confirmation, final invoice and the minimum
                    ' status use the first sub-position table. Delivery note, partial invoice and
                    ' credit note use the second, which carries SonstKey. Any other status throws.
                    Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot, TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                        Dim A1 As New tblAuftrag_Pos_UnterPos_1TableAdapters.Auftrag_Pos_UnterPos_1TableAdapter
                        MyBase.Adapter = A1
                    Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                        Dim A2 As New tblAuftrag_Pos_UnterPos_2TableAdapters.Auftrag_Pos_UnterPos_2TableAdapter
                        MyBase.Adapter = A2
                    Case Else
                        Throw New ApplicationException("Ungültiger Auftragstatus für Unterpositionen")
                End Select
            End If
            Return MyBase.Adapter
        End Get
        Set(ByVal value As Object)
            MyBase.Adapter = value
        End Set
    End Property

    ''' <summary>
    ''' Same status mapping as Adapter, but returns a new adapter on each call, opened with the
    ''' global SQL connection. It is Shared, so it needs no instance.
    ''' </summary>
    Public Shared Function GetDataAdapter(ByVal AuftragStatus As Integer) As Object
        Select Case AuftragStatus
            Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot, TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusAuftragBestätigung, TypAuftragStatus.StatusSchlußRechnung
                Return New tblAuftrag_Pos_UnterPos_1TableAdapters.Auftrag_Pos_UnterPos_1TableAdapter(Datenbank.SqlConnect.GetSqlCon)
            Case TypAuftragStatus.StatusLieferschein, TypAuftragStatus.StatusAbschlagRechnung, TypAuftragStatus.StatusGutschrift
                Return New tblAuftrag_Pos_UnterPos_2TableAdapters.Auftrag_Pos_UnterPos_2TableAdapter(Datenbank.SqlConnect.GetSqlCon)
            Case Else
                Throw New ApplicationException("Ungültiger Auftragstatus für Unterpositionen")
        End Select
    End Function


#End Region

#Region "Items"

    ''' <summary>
    ''' Fills the collection once per instance from the parent collection's sub-position table. It
    ''' keeps only non-deleted rows whose LfdZaehler matches the parent, and it skips customer
    ''' deposit parents and parents whose row was deleted.
    ''' </summary>
    Friend Sub LoadUnterpositionen()
        Dim dtmStart As DateTime = DateTime.Now

        If Not ParentPos Is Nothing AndAlso Not DirectCast(ParentPos, clsBasePosition).PosAusDataTableGelöscht AndAlso Not blnUPosGeladen AndAlso ParentPos.Zeilentyp <> evrovanProjektauftrag.AuftragPositionsarten.Kundenanzahlung Then
            MyBase.Clear()
            If ParentPos.ParentPositionCollection IsNot Nothing AndAlso ParentPos.ParentPositionCollection.UPosDataTable IsNot Nothing Then
                Dim intSortUPos As Integer = 1
                If ParentPos.ParentPositionCollection.UPosDataTable.Rows.Count > 0 Then
                    Dim objRow As DataRow
                    ' The list keeps the table's row order, not an order by LfdNummer.
                    Dim objUPosCol As System.Collections.Generic.List(Of DataRow) = CType((From UPosRow As DataRow In ParentPos.ParentPositionCollection.UPosDataTable.Rows Where UPosRow.RowState <> DataRowState.Deleted AndAlso UPosRow("LfdZaehler") = ParentPos.LfdZaehler Select UPosRow).ToList, System.Collections.Generic.List(Of DataRow))
                    Dim colINSERT As Collection
                    Dim objADAPTER As Object

                    If objUPosCol.Count > 0 Then
                        Dim blnReSortDetected As Boolean
                        objRow = objUPosCol.Last
                        ' If the last row's number is at most the row count, the rows are
                        ' renumbered 1..n by list position, walking backwards. Example: 1,1,3
                        ' becomes 1,2,3. Renumbering and saving only happen when AllowEdit is set.
                        If objRow("LfdNummer") <= objUPosCol.Count Then
                            Dim intIndex As Integer
                            colINSERT = New Collection
                            If objUPosCol.Count > 0 Then

                                For intIndex = objUPosCol.Count To 1 Step -1
                                    objRow = objUPosCol.Item(intIndex - 1)
                                    If objRow.RowState <> DataRowState.Deleted AndAlso objRow("LfdZaehler") = ParentPos.LfdZaehler Then
                                        If objRow("LfdNummer") <> intIndex AndAlso Me.AllowEdit Then
                                            objRow("LfdNummer") = intIndex
                                            blnReSortDetected = True
                                        End If
                                        colINSERT.Add(objRow)
                                    End If
                                Next
                                If Me.AllowEdit Then
                                    objADAPTER = Me.GetDataAdapter(Me.AuftragStatus)
                                    objADAPTER.Update(CType(Me.ParentPos.ParentPositionCollection, clsBaseAuftragPositionCollection).UPosDataTable)
                                End If

                                Dim lngPos As Integer
                                ' colINSERT was filled from the last row to the first, so
                                ' appending from its end restores the table order.
                                For lngPos = colINSERT.Count To 1 Step -1
                                    Me.Append(CType(CreatePosition(colINSERT(lngPos)), clsUnterposition), False, True)
                                Next lngPos
                            End If
                        Else
                            ' Otherwise the last number is above the count, which means gaps such
                            ' as 1,2,5. The table rows are then numbered with a running counter
                            ' while they are appended.
                            For Each objRow In ParentPos.ParentPositionCollection.UPosDataTable.Rows
                                If objRow.RowState <> DataRowState.Deleted AndAlso objRow("LfdZaehler") = ParentPos.LfdZaehler Then
                                    If objRow("LfdNummer") <> intSortUPos AndAlso Me.AllowEdit Then
                                        objRow("LfdNummer") = intSortUPos
                                        blnReSortDetected = True
                                    End If
                                    Me.Append(CType(CreatePosition(objRow), clsUnterposition), False, True)
                                    intSortUPos += 1
                                End If
                            Next
                        End If
                        ' The save is wrapped in an empty Catch, so a failed write of the new
                        ' numbers does not stop loading.
                        If blnReSortDetected Then
                            Try
                                objADAPTER = Me.GetDataAdapter(Me.AuftragStatus)
                                objADAPTER.Update(CType(Me.ParentPos.ParentPositionCollection, clsBaseAuftragPositionCollection).UPosDataTable)
                            Catch ex As Exception
                            End Try
                        End If
                    End If

                End If
            Else
                If ParentPos.ParentPositionCollection.UPosDataTable IsNot Nothing Then
                    Dim intSortUPos As Integer = 1
                    Dim objADAPTER As Object
                    Dim objRow As DataRow
                    Dim blnReSortDetected As Boolean
                    For Each objRow In ParentPos.ParentPositionCollection.UPosDataTable.Rows
                        If objRow("LfdZaehler") = ParentPos.LfdZaehler Then
                            If objRow("LfdNummer") <> intSortUPos Then
                                objRow("LfdNummer") = intSortUPos
                                blnReSortDetected = True
                            End If
                            Me.Append(CType(CreatePosition(objRow), clsUnterposition), False, True)
                            intSortUPos += 1
                        End If
                    Next

                    If blnReSortDetected Then
                        Try
                            objADAPTER = Me.GetDataAdapter(Me.AuftragStatus)
                            objADAPTER.Update(CType(Me.ParentPos.ParentPositionCollection, clsBaseAuftragPositionCollection).UPosDataTable)
                        Catch ex As Exception
                        End Try
                    End If

                End If
                ' Pushes the sums into the parent only once, while the parent is not yet marked
                ' HatUnterPos.
                If MyBase.Count > 0 Then
                    If Not ParentPos.HatUnterPos Then
                        Me.CalcUPos2Position(True, True)
                        ParentPos.HatUnterPos = True
                    End If
                End If
            End If
            ' Set even when no rows were found, so an empty parent is not reloaded.
            blnUPosGeladen = True
        Else

        End If
    End Sub
#End Region


    ''' <summary>
    ''' A new, different parent first hands over its order number, status and SonstKey, then loading
    ''' starts. The adapter choice and row creation depend on those values. Setting Nothing or the
    ''' same parent only stores the reference.
    ''' </summary>
    Public Overridable Property ParentPos() As clsAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(ByVal value As clsAuftragPosition)
            If value IsNot Nothing AndAlso (objParentPos Is Nothing OrElse Not objParentPos.Equals(value)) Then
                Me.AuftragNr = value.AuftragNr
                Me.AuftragStatus = CType(value.AuftragStatus, Integer)
                Me.SonstKey = value.SonstKey
                objParentPos = value
                LoadUnterpositionen()
            Else
                objParentPos = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Swaps the parent reference without copying keys and without loading.
    ''' </summary>
    Public Property ParentPosDirekt() As clsAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(ByVal value As clsAuftragPosition)
            objParentPos = value
        End Set
    End Property


    Public Overrides Function CreatePosition(ByVal objRow As System.Data.DataRow) As clsBasePosition
        ' Wraps an existing row. The position gets this collection as owner so later saves and
        ' recalculations go through here.
        Dim P As New clsUnterposition(ParentPos, objRow)
        P.ParentPositionCollection = Me
        Return P
    End Function

    Public Overrides Function CreatePosition(ByVal CreateNewDataRow As Boolean) As clsBasePosition
        Dim P As New clsUnterposition(ParentPos, CreateNewDataRow)

        P.ParentPositionCollection = Me
        Return P
    End Function
    Public Overrides Function CreatePosition() As clsBasePosition
        ' Unlike the other overloads, this does not set ParentPositionCollection on the new
        ' position.
        Dim P As New clsUnterposition(ParentPos, False)
        Return P
    End Function

    Public Overrides Sub NeuNummerieren()
        RenumberStructureViaNextPosition()
    End Sub

    Public Overloads Overrides Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As Integer) As Collection(Of clsBasePosition)
        'Diese Funktion wird nicht benoetigt, da Gegenstück am HauptPositionsCollection durch spezielle Implementierung ersetzt wird
        Return Nothing

    End Function

    Public Overrides Function PosEqualsDataRow(ByVal Pos As clsBasePosition, ByVal Row As DataRow) As Boolean
        Dim UPos As clsUnterposition = TryCast(Pos, clsUnterposition)
        ' Matches a row by parent counter plus running number. Pos must be a clsUnterposition,
        ' because TryCast gives Nothing otherwise.
        Return Row("LfdZaehler") = UPos.LfdZaehler AndAlso Row("LfdNummer") = UPos.UPos_LfdNummer
    End Function

    Public Sub New(ByVal ParentPos As clsAuftragPosition)
        ' Goes through the ParentPos setter, so constructing the collection also loads its
        ' sub-positions.
        Me.ParentPos = ParentPos
    End Sub

    ''' <summary>
    ''' GoBD export constructor without a parent. Status, SonstKey and project order come from the
    ''' main collection, and one empty position is added.
    ''' </summary>
    Public Sub New(ByVal FürGOBDExport As Boolean, ByVal PosCol As clsPositionCollection)
        AuftragStatus = PosCol.AuftragStatus
        SonstKey = PosCol.SonstKey
        Me.Projektauftrag = PosCol.Projektauftrag
        CreatePosition(False)
        MyBase.Add(CreatePosition(False))
    End Sub

    Public Overrides Property Projektauftrag() As clsProjektauftrag
        Get
            ' With a parent, the project order always comes from it and the stored value is only
            ' used without one.
            If ParentPos IsNot Nothing Then
                Return ParentPos.Projektauftrag
            Else
                Return MyBase.Projektauftrag
            End If
        End Get
        Set(ByVal value As clsProjektauftrag)
            MyBase.Projektauftrag = value
        End Set
    End Property

    Public Overloads Sub CopyPositionen(ByVal PosToCopyCol As Collection, ByVal EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.CopyPositionen

        ' Copies with a fixed option set, which the called overload does not use, and then
        ' renumbers to close any gaps.
        Me.CopyPositionen(PosToCopyCol, EinfügenVor, _
            CType((ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen + _
                    ProjektRegieGlobals.TypPositionKopieroptionen.HkZ_BstrNrübernehmen + _
                    ProjektRegieGlobals.TypPositionKopieroptionen.MitOhneEP + _
                    ProjektRegieGlobals.TypPositionKopieroptionen.Mengeübernehmen + _
                    ProjektRegieGlobals.TypPositionKopieroptionen.MitAlternativ), ProjektRegieGlobals.TypPositionKopieroptionen), False)
        Me.RenumberStructureViaNextPosition()
    End Sub


    ''' <summary>
    ''' Renumbers positions to their list position, but only those with a positive number. Values of
    ''' zero or below, such as the negatives of the first renumber pass, stay as they are.
    ''' </summary>
    Public Sub SaveDataTableToDB_MitCheckLfdNr()
        Dim P As clsUnterposition
        Dim lngPos As Integer = 0
        Dim blnSave As Boolean

        For Each P In Items
            lngPos = lngPos + 1
            ' CheckTempFelder runs on every position before its row state is inspected.
            P.CheckTempFelder()
            If P.UPos_LfdNummer > 0 AndAlso P.UPos_LfdNummer <> lngPos Then
                P.UPos_LfdNummer = lngPos
            End If
            blnSave = blnSave OrElse ((P.objRow IsNot Nothing AndAlso Not P.objRow.RowState = DataRowState.Unchanged))
        Next P

        If blnSave Then

        End If
    End Sub

    ''' <summary>
    ''' Writes the shared sub-position table through an adapter. Update sends every pending change
    ''' in that table, including rows of other parents.
    ''' </summary>
    Public Overrides Sub SaveDataTableToDB()
        Dim P As clsUnterposition
        Dim lngPos As Integer = 0
        Dim blnSave As Boolean

        For Each P In Items
            P.CheckTempFelder()
            ' blnSave becomes True as soon as any current position's row is not Unchanged.
            blnSave = blnSave OrElse ((P.objRow IsNot Nothing AndAlso Not P.objRow.RowState = DataRowState.Unchanged))
        Next P
        If blnSave Then
            ' With items present, the parent's AdapterUPos writes the table, and only when the
            ' parent collection is a clsPositionCollection. Each position then runs SaveChanges.
            If Me.Items.Count > 0 Then
                If ParentPos.ParentPositionCollection.UPosDataTable IsNot Nothing Then
                    Dim colAP As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                    If colAP IsNot Nothing Then
                        colAP.AdapterUPos.Update(ParentPos.ParentPositionCollection.UPosDataTable)
                    End If
                    For Each P In Items
                        P.SaveChanges()
                    Next
                End If
            Else
                If ParentPos.ParentPositionCollection.UPosDataTable IsNot Nothing Then
                    Adapter.Update(ParentPos.ParentPositionCollection.UPosDataTable)
                End If
            End If
        Else
            ' Deleted rows are no longer in Items and so never set blnSave. This branch still
            ' calls Update, which sends such deletions.
            Adapter.Update(ParentPos.ParentPositionCollection.UPosDataTable)
        End If
    End Sub

#Region "Datenfelder"
    Public Overrides ReadOnly Property AllowEdit() As Boolean
        Get
            ' Editing also requires that the parent is not an offer predecessor position.
            Return MyBase.AllowEdit AndAlso (ParentPos Is Nothing OrElse Not ParentPos.IsAngebotVorgaengerPos)
        End Get
    End Property


    Public Overrides ReadOnly Property AllowPosDelete() As Boolean
        Get
            ' Deleting follows exactly the same rule as inserting.
            Return Me.AllowPosInsert
        End Get
    End Property

    Public Overrides ReadOnly Property AllowPosInsert() As Boolean
        Get
            If Me.AllowEdit Then
                ' Regie-order sub-positions only need the project order to be unlocked. Other
                ' statuses also need a matching SonstKey whenever SonstKey is relevant for the
                ' status.
                If GetStatusFürUnterpos(Me.AuftragStatus) = TypAuftragStatus.RegieAuftrag Then
                    Return Not Me.Projektauftrag.BearbeitungGesperrt
                Else
                    Return Not Me.Projektauftrag.BearbeitungGesperrt AndAlso _
                    (Not evrovanProjektauftrag.SonstKeyRelevant(Me.AuftragStatus) OrElse Me.SonstKey = Me.Projektauftrag.SonstKey)
                End If
            Else
                Return False
            End If
        End Get
    End Property


    Public Overrides Property UseArbeitswerte() As Boolean Implements IProjektRegiePositionCollection.UseArbeitswerte
        Get
            ' All three labour settings are read from the parent's collection, and their setters
            ' discard the value. Without a parent, Nothing becomes False or 0.
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Return ParentPos.ParentPositionCollection.UseArbeitswerte
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Public Overrides Property MinutenProArbeitswert() As Double Implements IProjektRegiePositionCollection.MinutenProArbeitswert
        Get
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Return ParentPos.ParentPositionCollection.MinutenProArbeitswert
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Double)
        End Set
    End Property

    Public Overrides Property PreisProArbeitswert() As Double Implements IProjektRegiePositionCollection.PreisProArbeitswert
        Get
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Return ParentPos.ParentPositionCollection.PreisProArbeitswert
            Else
                Return Nothing
            End If
        End Get
        Set(ByVal value As Double)
        End Set
    End Property

    Public Property Parent() As IGOBDDatenquelle Implements IGOBDDatenquelle.Parent
        Get
            ' Always Nothing for this GoBD source.
            Return Nothing
        End Get
        Set(ByVal value As IGOBDDatenquelle)
        End Set
    End Property

    Private Property AuftragNr1() As String Implements IProjektRegiePositionCollection.AuftragNr
        Get
            Return Me.AuftragNr
        End Get
        Set(ByVal value As String)
            Me.AuftragNr = value
        End Set
    End Property

    Private ReadOnly Property AllowPosAppend1() As Boolean Implements IProjektRegiePositionCollection.AllowPosAppend
        Get
            Return Me.AllowPosAppend
        End Get
    End Property

    Public Property RohstoffeKalkulieren() As Boolean Implements IProjektRegiePositionCollection.RohstoffeKalkulieren
        Get
            Return Me.Projektauftrag.RohstoffeKalkulieren
        End Get
        Set(ByVal value As Boolean)
            Me.Projektauftrag.RohstoffeKalkulieren = value
        End Set
    End Property

    Public ReadOnly Property VorgangArt() As Byte Implements IProjektRegiePositionCollection.VorgangArt
        Get
            Return Me.Projektauftrag.VorgangArt
        End Get
    End Property

    Private Property XRechnungBedingungenPruefen1() As Boolean Implements IProjektRegiePositionCollection.XRechnungBedingungenPruefen
        Get
            ' Always False; the setter ignores its value.
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property

    Private ReadOnly Property OZIndex1() As SortedList(Of String, List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.OZIndex
        Get
            Return MyBase.OZIndex
        End Get
    End Property

    Private ReadOnly Property HKZBestellNrIndex1() As SortedList(Of String, List(Of clsBaseProjektRegiePosition)) Implements IProjektRegiePositionCollection.HKZBestellNrIndex
        Get
            Return MyBase.HKZBestellNrIndex
        End Get
    End Property


#End Region
    Protected Overrides Sub AfterCopyPositionen(ByVal P As Collection, ByVal EinfügenVor As Quatero.Basis.Datentypen.clsBasePosition)
        ' Every copy ends with both EP and labour minutes recalculated into the parent.
        Me.CalcUPos2Position(True, True)
    End Sub

    Public Overrides Sub AfterMovePositionen()
        Me.RenumberStructureViaNextPosition()
    End Sub

    Public Overloads Overrides Function Item_LfdNummer(ByVal ALfdNummer As String) As clsBaseAuftragPosition
        ' CType throws on a non-numeric string.
        Return Item_LfdNummer(CType(ALfdNummer, Integer))
    End Function

    Public Overloads Overrides Function Item_LfdNummer(ByVal Index As Integer) As clsBaseAuftragPosition
        ' Linear search by UPos_LfdNummer, not by list index. Returns Nothing when the number is
        ' absent.
        For Each UPos As clsUnterposition In Items
            If UPos.UPos_LfdNummer = Index Then
                Return UPos
            End If
        Next
        Return Nothing
    End Function


    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)
        ' Die Strukturdatenermittlung erfolgt durch die Reihenfolge der Einträge in die Collection durch die Oz
        ' StartPos ist in dem Falle bedeutungslos
    End Sub
    Public Overrides Sub DeleteFromDataTable(ByVal Pos As Quatero.Basis.Datentypen.clsBasePosition)
        Dim UPos As clsUnterposition = CType(Pos, clsUnterposition)
        ' Rows already marked deleted are skipped. A detached row or a non-sub-position does
        ' nothing.
        If UPos IsNot Nothing AndAlso UPos.objRow IsNot Nothing AndAlso Not UPos.objRow.RowState = DataRowState.Deleted Then
            UPos.objRow.Delete()
        End If
    End Sub

    ''' <summary>
    ''' Sums over positions with non-zero quantity that are not alternative, eventual or ignored.
    ''' Example: (Menge 2, EP 10, Multi 1.2) and (1, 5, 1.0) give EP 25 and MatPreis 29. The last
    ''' two sums are not weighted by quantity. CalcUPos2Position receives the weighted minutes in
    ''' Sum_LohnMin and the unweighted minute total in Sum_Menge.
    ''' </summary>
    Private Overloads Sub GetUPosSumBeträge( _
            ByRef dblSum_EP As Double, _
            ByRef dblSum_MatPreis As Double, _
            ByRef dblSum_Para35Anteil As Double, _
            ByRef dblSum_LohnMinuten As Double, _
            ByRef dblSum_PreisProLohnMinute As Double, _
            ByRef dblSum_Gemeinkosten As Double, _
            ByRef dblSum_LohngebKosten As Double, _
            ByRef dblSum_AuslösungProStd As Double, _
            ByRef dblSum_LohnMin As Double _
        )
        dblSum_EP = 0
        dblSum_MatPreis = 0
        dblSum_Para35Anteil = 0
        dblSum_LohnMinuten = 0
        dblSum_PreisProLohnMinute = 0
        dblSum_Gemeinkosten = 0
        dblSum_LohngebKosten = 0
        dblSum_AuslösungProStd = 0
        dblSum_LohnMin = 0

        For Each P As clsBaseAuftragPosition In Me.Items
            If P.Menge <> 0 AndAlso Not P.Alternativ AndAlso Not P.Eventual AndAlso Not P.Ignorieren Then
                With P
                    dblSum_EP += .Menge * .EP
                    dblSum_MatPreis += .Menge * .EP * .Multi
                    dblSum_Para35Anteil += .Menge * .Multi * .EP * .Para35Anteil
                    dblSum_LohnMinuten += .Lohnminuten * .Menge
                    dblSum_PreisProLohnMinute += .PreisProLohnMinute * .Lohnminuten * .Menge
                    dblSum_Gemeinkosten += .Menge * .Lohnminuten * .Gemeinkosten
                    dblSum_LohngebKosten += .Menge * .Lohnminuten * .LohngebKosten
                    dblSum_AuslösungProStd += .AuslösungProStd
                    dblSum_LohnMin += .Lohnminuten
                End With
            End If
        Next
    End Sub
    ''' <summary>
    ''' Pushes sub-position totals into the parent. The guard flag, which the Finally resets, stops
    ''' re-entry from parent setters. An empty collection changes nothing, and exceptions are
    ''' swallowed.
    ''' </summary>
    Public Overrides Sub CalcUPos2Position(ByVal EPVonUPosÜbernehmen As Boolean, ByVal LohnMinVonUPosÜbernehmen As Boolean)

        If blnCalcUPos2PosAktiv = False Then
            If Me.Count = 0 Then Exit Sub
            Try
                blnCalcUPos2PosAktiv = True
                'Hinweis: LFD werden hier nicht mehr ermittelt, es wird davon ausgegangen, daß in der Unterposition die Summen nach alter Berechnungsmethode stehen und davon ausgegangen werden kann daß alle Unterpositionen den gleichen LFD-Wert haben

                Dim strMinutenwahl As String = ""
                Dim UPos As clsUnterposition

                For Each UPos In Items
                    ' Collects the common MinutenWahl of positions that carry labour. As soon as
                    ' two differ, the text comparison yields "Fremd".
                    If Not UPos.Alternativ AndAlso Not UPos.Eventual AndAlso UPos.Menge <> 0 AndAlso UPos.Lohnminuten <> 0 Then
                        If strMinutenwahl = "" Then
                            strMinutenwahl = UPos.MinutenWahl
                        ElseIf UPos.MinutenWahl <> strMinutenwahl Then
                            strMinutenwahl = "Fremd"
                            Exit For
                        End If
                    End If
                Next

                Dim SumEP As Double = 0, Sum_MatPreis As Double = 0, Sum_Para35Anteil As Double = 0, Sum_LohnMin As Double = 0, Sum_PreisProLohnMinute As Double = 0
                Dim Sum_Gemeinkosten As Double = 0, Sum_LohngebKosten As Double = 0, Sum_AuslösungProStd As Double = 0
                Dim Sum_Menge As Double = 0

                GetUPosSumBeträge(SumEP, Sum_MatPreis, Sum_Para35Anteil, Sum_LohnMin, Sum_PreisProLohnMinute, Sum_Gemeinkosten, Sum_LohngebKosten, Sum_AuslösungProStd, Sum_Menge)

                ' Weighted averages, with a zero divisor replaced by 1. Example: MatPreis 29 / EP
                ' 25 → Multi 1.16. A result of 0, meaning no material, becomes 1.
                Dim dblMultiposUpos As Double = Sum_MatPreis / IIf(SumEP = 0, 1, SumEP)
                Dim dblPara35Anteil As Double = Sum_Para35Anteil / IIf(Sum_MatPreis = 0, 1, Sum_MatPreis)
                If dblMultiposUpos = 0 Then
                    dblMultiposUpos = 1
                End If
                ParentPos.HatUnterPos = True

                If LohnMinVonUPosÜbernehmen Then
                    If strMinutenwahl <> "" Then
                        ParentPos.MinutenWahlDirekt = strMinutenwahl
                    End If
                    ' Writes happen only on a difference of more than 0.001, so equal values raise
                    ' no changes. Own, external and total minutes all get the same sum.
                    If Math.Abs(ParentPos.LohnMinutenDirekt - Sum_LohnMin) > 0.001 Then
                        ParentPos.LohnMinutenDirekt = Sum_LohnMin
                    End If

                    If Math.Abs(ParentPos.LohnMinutenFremdDirekt - Sum_LohnMin) > 0.001 Then
                        ParentPos.LohnMinutenFremdDirekt = Sum_LohnMin
                    End If

                    If Math.Abs(ParentPos.LohnMinutenEigenDirekt - Sum_LohnMin) > 0.001 Then
                        ParentPos.LohnMinutenEigenDirekt = Sum_LohnMin
                    End If

                    If Sum_LohnMin > 0 Then
                        ' Price per minute is the minute-weighted average, rounded to 6 places.
                        ' Example: 60 min at 1.0 plus 10 min at 1.6 → 76/70 = 1.085714.
                        If evrovanProjektauftrag.SetNachkomma(ParentPos.PreisProLohnMinuteDirekt, 6) <> evrovanProjektauftrag.SetNachkomma(Sum_PreisProLohnMinute / Sum_LohnMin, 6) Then
                            ParentPos.PreisProLohnMinuteDirekt = evrovanProjektauftrag.SetNachkomma(Sum_PreisProLohnMinute / Sum_LohnMin, 6)
                        End If
                    End If
                End If
                If EPVonUPosÜbernehmen Then
                    ' EP, Multi, overheads and §35 share are replaced together, and only when EP
                    ' or Multi actually changed. Overheads become per-minute values, or 0 without
                    ' minutes. The surcharge group is blanked to a single space.
                    If Math.Abs(ParentPos.EPDirekt - SumEP) > 0.001 OrElse _
                        Math.Abs(ParentPos.Multi - dblMultiposUpos) > 0.000001 Then
                        ParentPos.EPDirekt = SumEP
                        ParentPos.MultiDirekt = evrovanProjektauftrag.SetNachkomma(dblMultiposUpos, 6)
                        If Sum_LohnMin > 0 Then
                            ParentPos.Gemeinkosten = Sum_Gemeinkosten / Sum_LohnMin
                            ParentPos.LohngebKosten = Sum_LohngebKosten / Sum_LohnMin
                        Else
                            ParentPos.Gemeinkosten = 0
                            ParentPos.LohngebKosten = 0
                        End If
                        ParentPos.ZuschlagGruppeDirekt = " "

                        ParentPos.Para35AnteilDirekt = dblPara35Anteil

                    End If
                End If
                ParentPos.UpdatePreisAusgabe()
            Catch ex As Exception

            Finally
                blnCalcUPos2PosAktiv = False
            End Try

        End If
    End Sub


    ''' <summary>
    ''' Spreads parent values back onto the sub-positions. It is skipped while CalcUPos2Position
    ''' runs, so values just taken from the sub-positions are not pushed back.
    ''' </summary>
    Public Sub CalcPos2Upos(ByVal EPVonHauptPosÜbernehmen As Boolean, ByVal LohnMinVonHauptPosÜbernehmen As Boolean)

        'Wurde die aufgerufen, als beim Speichern des Hauptposition die Werte übernommen wurden?
        If Not blnCalcUPos2PosAktiv Then

            Dim SumFremdLohnMinuten As Double = 0
            Dim SumFremdLohnMinPreis As Double = 0

            Dim Sum_EP As Double, Sum_MatPreis As Double = 0, Sum_Para35Anteil As Double = 0, _
                SumGemeinkosten As Double = 0, SumLohngebKosten As Double = 0, SumAuslösungProStd As Double = 0, Sum_LohnMin As Double

            blnCalcPos2UPosAktiv = True

            GetUPosSumBeträge(Sum_EP, Sum_MatPreis, Sum_Para35Anteil, SumFremdLohnMinuten, SumFremdLohnMinPreis, SumGemeinkosten, SumLohngebKosten, SumAuslösungProStd, Sum_LohnMin)


            Dim NewPos As clsUnterposition
            ' blnMirrorEP: no sub-position carries any labour. blnMultiEPVonParent: the
            ' sub-positions have no EP total. In these cases parent values are copied instead of
            ' being scaled.
            Dim blnMirrorEP As Boolean = (SumFremdLohnMinPreis = 0 And Sum_LohnMin = 0)
            Dim blnMultiEPVonParent As Boolean = (Sum_EP = 0)

            Dim blnLohnMinVonUPosÜbernehmen As Boolean = True

            For Each NewPos In Items
                NewPos.ParentPosUpdateUnterdrücken = True
                If Not NewPos.Alternativ AndAlso Not NewPos.Eventual AndAlso Not NewPos.Ignorieren Then

                    ' Wenn ein Anteil und wenn nicht MinLohnTMinuten bei Parent oder in dieser Unterposition grösser 0 ist, Lohnminuten übernehmen
                    If LohnMinVonHauptPosÜbernehmen Then
                        ' Labour is taken over for positions with a labour cost. It is also taken
                        ' over for the first position in mirror mode, because
                        ' blnLohnMinVonUPosÜbernehmen is cleared after the first pass.
                        If NewPos.Lohnminuten * NewPos.PreisProLohnMinute > 0 OrElse (blnMirrorEP AndAlso blnLohnMinVonUPosÜbernehmen) Then
                            Dim dblMinPreis As Double = NewPos.PreisProLohnMinute
                            Dim dblMin As Double = NewPos.Lohnminuten
                            Dim dblGemK As Double = NewPos.Gemeinkosten
                            Dim dblLohBK As Double = NewPos.LohngebKosten

                            If blnMirrorEP Then
                                NewPos.PreisProLohnMinuteDirekt = ParentPos.PreisProLohnMinute
                                NewPos.Gemeinkosten = ParentPos.Gemeinkosten
                                NewPos.LohngebKosten = ParentPos.LohngebKosten
                                If NewPos.Menge <> 0 Then
                                    ' Mirror mode gives the first position the parent's minutes
                                    ' divided by its quantity.
                                    NewPos.LohnMinutenDirekt = ParentPos.Lohnminuten / NewPos.Menge
                                    NewPos.LohnMinutenEigenDirekt = NewPos.Lohnminuten
                                    NewPos.LohnMinutenFremdDirekt = NewPos.Lohnminuten
                                End If
                            Else
                                ' Proportional mode scales each position's price and minutes by
                                ' its share of the weighted totals. Example: parent 100 minutes; A
                                ' 30 min × 2, B 10 min × 1 → weighted 70 → A 42.857, B 14.286.
                                NewPos.PreisProLohnMinuteDirekt = (dblMinPreis / (SumFremdLohnMinPreis / SumFremdLohnMinuten)) * ParentPos.PreisProLohnMinute
                                If SumGemeinkosten <> 0 AndAlso SumFremdLohnMinuten <> 0 Then
                                    NewPos.Gemeinkosten = ParentPos.Gemeinkosten * NewPos.Gemeinkosten / (SumGemeinkosten / SumFremdLohnMinuten)
                                End If
                                If SumLohngebKosten <> 0 AndAlso SumFremdLohnMinuten <> 0 Then
                                    NewPos.LohngebKosten = ParentPos.LohngebKosten * NewPos.LohngebKosten / (SumLohngebKosten / SumFremdLohnMinuten)
                                End If

                                If SumFremdLohnMinuten <> 0 Then
                                    NewPos.LohnMinutenDirekt = ParentPos.Lohnminuten * (NewPos.Lohnminuten / SumFremdLohnMinuten)
                                    NewPos.LohnMinutenEigenDirekt = NewPos.Lohnminuten
                                    NewPos.LohnMinutenFremdDirekt = NewPos.Lohnminuten
                                Else

                                    NewPos.LohnMinutenDirekt = 0
                                    NewPos.LohnMinutenEigenDirekt = 0
                                    NewPos.LohnMinutenFremdDirekt = 0
                                End If

                            End If
                        Else
                            ' A position without labour cost still gets the parent price and its
                            ' minute share when the group has minutes but no minute price at all.
                            If SumFremdLohnMinuten <> 0 And SumFremdLohnMinPreis = 0 And NewPos.Lohnminuten <> 0 Then
                                NewPos.PreisProLohnMinuteDirekt = ParentPos.PreisProLohnMinute
                                NewPos.Gemeinkosten = ParentPos.Gemeinkosten
                                NewPos.LohngebKosten = ParentPos.LohngebKosten
                                NewPos.LohnMinutenDirekt = ParentPos.Lohnminuten * (NewPos.Lohnminuten / SumFremdLohnMinuten)
                                NewPos.LohnMinutenEigenDirekt = NewPos.Lohnminuten
                                NewPos.LohnMinutenFremdDirekt = NewPos.Lohnminuten

                            End If
                        End If

                    End If

                    If EPVonHauptPosÜbernehmen Then
                        ' Any run-time error in the EP block moves on to the next statement
                        ' instead of stopping the distribution.
                        On Error Resume Next
                        If blnMultiEPVonParent Then
                            ' Without any sub-position EP, only the first position receives the
                            ' parent's EP (per unit when it has a quantity) and Multi.
                            If blnLohnMinVonUPosÜbernehmen Then
                                NewPos.MultiDirekt = ParentPos.Multi

                                NewPos.ZuschlagGruppeDirekt = ""
                                If NewPos.Menge = 0 Then
                                    NewPos.EPDirekt = ParentPos.EP
                                Else
                                    NewPos.EPDirekt = ParentPos.EP / NewPos.Menge
                                End If

                            End If
                        Else
                            If Sum_MatPreis = 0 Then

                                NewPos.MultiDirekt = UtilDouble.SetNachkomma(ParentPos.Multi, 6)
                                NewPos.ZuschlagGruppeDirekt = ""

                            Else
                                'Kleine Wertveränderung erlauben
                                Dim dblNewMulti1 As Double = ParentPos.Multi / (Sum_MatPreis / Sum_EP)
                                If UtilDouble.SetNachkomma(dblNewMulti1, 6) <> 1 Then
                                    NewPos.MultiDirekt = UtilDouble.SetNachkomma(NewPos.Multi * dblNewMulti1, 6)
                                    NewPos.ZuschlagGruppeDirekt = ""
                                End If
                            End If

                            ' EP is the parent EP times the position's share of the weighted EP
                            ' sum, rounded to 3 places. Example: parent 50, sum 25, EP 10 → 20.
                            NewPos.EPDirekt = UtilDouble.SetNachkomma(ParentPos.EP * (NewPos.EP / Sum_EP), 3)
                            If Sum_Para35Anteil <> 0 Then
                                NewPos.Para35AnteilDirekt = UtilDouble.SetNachkomma(NewPos.Para35Anteil * ParentPos.Para35Anteil / (Sum_Para35Anteil / Sum_MatPreis), 4)
                            Else
                                NewPos.Para35AnteilDirekt = ParentPos.Para35Anteil
                            End If
                        End If
                        On Error GoTo 0
                    End If
                End If
                blnLohnMinVonUPosÜbernehmen = False

                ' With both mirror flags set, only the first position is processed.
                If blnMirrorEP AndAlso blnMultiEPVonParent Then Exit For
                NewPos.ParentPosUpdateUnterdrücken = False
            Next
            blnCalcPos2UPosAktiv = True
        End If
    End Sub


#Region "GoBD zugehörig"


    Public Function Name() As String Implements IGOBDDatenquelle.Name

        ' Table name for the GoBD export. Statuses not listed, such as material demand, give an
        ' empty name.
        Select Case Me.AuftragStatus
            Case TypAuftragStatus.StatusAngebot
                Return "Auftrag_Angebot_UnterPos"
            Case TypAuftragStatus.StatusGutschrift
                Return "Auftrag_Gutschrift_UnterPos"
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return "Auftrag_ABRech_UnterPos"
            Case TypAuftragStatus.StatusLieferschein
                Return "Auftrag_Lieferschein_UnterPos"
            Case TypAuftragStatus.StatusSchlußRechnung
                Return "Auftrag_Rech_UnterPos"
        End Select
        Return ""
    End Function


    Public Function Beschreibung() As String Implements GOBD.Interfaces.IGOBDDatenquelle.Beschreibung
        Return "Positionen aus denen sich der Preis der Hauptposition errechnet"
    End Function

    Public Sub SetEingrenzung(ByVal VonDatum As Date, ByVal BisDatum As Date)
    End Sub

    Public Function GOBD_ExportFields() As Quatero.GOBD.Interfaces.clsGOBDExportField() Implements Quatero.GOBD.Interfaces.IGOBDDatenquelle.GOBD_ExportFields
        ' SonstKey is exported only for statuses where it is relevant.
        If evrovanProjektauftrag.SonstKeyRelevant(AuftragStatus) Then
            Return New clsGOBDExportField() {New clsGOBDExportField("AuftragNr"), _
                                             New clsGOBDExportField("SonstKey"), _
                                             New clsGOBDExportField("LfdZaehler"), _
                                             New clsGOBDExportField("UPos_LfdNummer"), _
                                             New clsGOBDExportField("HKZ"), _
                                             New clsGOBDExportField("BestellNummer"), _
                                             New clsGOBDExportField("Menge"), _
                                             New clsGOBDExportField("EP"), _
                                             New clsGOBDExportField("GP")}
        Else
            Return New clsGOBDExportField() {New clsGOBDExportField("AuftragNr"), _
                                             New clsGOBDExportField("LfdZaehler"), _
                                             New clsGOBDExportField("UPos_LfdNummer"), _
                                             New clsGOBDExportField("HKZ"), _
                                             New clsGOBDExportField("BestellNummer"), _
                                             New clsGOBDExportField("Menge"), _
                                             New clsGOBDExportField("EP"), _
                                             New clsGOBDExportField("GP")}
        End If
    End Function
    Public Shadows Function PrimaryKey() As String() Implements IGOBDDatenquelle.PrimaryKey
        ' Statuses stored in the second table also key on SonstKey. The key column is LfdNummer,
        ' the column that UPos_LfdNummer maps to. Unknown statuses throw.
        Select Case Me.AuftragStatus
            Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot
                Return New String() {"AuftragNr", "LfdZaehler", "LfdNummer"}
            Case TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusSchlußRechnung
                Return New String() {"AuftragNr", "LfdZaehler", "LfdNummer"}
            Case TypAuftragStatus.StatusLieferschein
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler", "LfdNummer"}
            Case TypAuftragStatus.StatusGutschrift
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler", "LfdNummer"}
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler", "LfdNummer"}
            Case Else
                Throw New Exception("Ungültiger Auftragsstatus für PrimaryKey")
        End Select
    End Function
    Public Shadows Function ForeignKeys() As String() Implements IGOBDDatenquelle.ForeignKeys
        ' Primary key without LfdNummer, which links each sub-position row to its parent position
        ' row.
        Select Case Me.AuftragStatus
            Case TypAuftragStatus.MinStatus, TypAuftragStatus.StatusAngebot
                Return New String() {"AuftragNr", "LfdZaehler"}
            Case TypAuftragStatus.StatusMaterialBedarf, TypAuftragStatus.StatusSchlußRechnung
                Return New String() {"AuftragNr", "LfdZaehler"}
            Case TypAuftragStatus.StatusLieferschein
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler"}
            Case TypAuftragStatus.StatusGutschrift
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler"}
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return New String() {"AuftragNr", "SonstKey", "LfdZaehler"}
            Case Else
                Throw New Exception("Ungültiger Auftragsstatus für ForeignKeys")
        End Select
    End Function
    Public Function ParentName() As String Implements IGOBDDatenquelle.ParentName
        Select Case Me.AuftragStatus
            Case TypAuftragStatus.StatusAngebot
                Return "Auftrag_Positionen_Angebot"
            Case TypAuftragStatus.StatusSchlußRechnung
                Return "Auftrag_Positionen"
            Case TypAuftragStatus.StatusGutschrift
                Return "Auftrag_Positionen_Gutschrift"
            Case TypAuftragStatus.StatusLieferschein
                Return "Auftrag_Positionen_Lieferschein"
            Case TypAuftragStatus.StatusAbschlagRechnung
                Return "Auftrag_Positionen_Rechnungen"
            Case Else
                ' Unknown statuses break into an attached debugger and yield an empty name.
                Diagnostics.Debugger.Break()
                Return ""
        End Select
    End Function
    ''' <summary>
    ''' Cursor for the GoBD MoveFirst/MoveNext/CurrentRecord iteration.
    ''' </summary>
    Dim objAktGOBDPos As clsUnterposition
    Public Function MoveFirst() As Boolean Implements GOBD.Interfaces.IGOBDDatenquelle.MoveFirst

        If MyBase.Count > 0 Then
            objAktGOBDPos = CType(Item(0), clsUnterposition)
        Else
            objAktGOBDPos = Nothing
        End If
        Return Not objAktGOBDPos Is Nothing
    End Function

    Public Function MoveNext() As Boolean Implements GOBD.Interfaces.IGOBDDatenquelle.MoveNext

        ' The next position is found by looking up the cursor's index again on each call. Past the
        ' last item the cursor becomes Nothing and False is returned.
        If MyBase.Count > 0 AndAlso _
            Me.IndexOf(objAktGOBDPos) + 1 < MyBase.Count Then
            objAktGOBDPos = CType(Item(Me.IndexOf(objAktGOBDPos) + 1), clsUnterposition)
        Else
            objAktGOBDPos = Nothing
        End If
        Return Not objAktGOBDPos Is Nothing

    End Function

    Public Function CurrentRecord() As Object Implements GOBD.Interfaces.IGOBDDatenquelle.CurrentRecord
        Return objAktGOBDPos
    End Function

    Public Function Children() As GOBD.Interfaces.IGOBDDatenquelle() Implements GOBD.Interfaces.IGOBDDatenquelle.Children
        ' Sub-positions have no nested GoBD sources.
        Return Nothing
    End Function
#End Region

    Private Function CreatePosition1(ByVal NewRow As Boolean) As clsBaseProjektRegiePosition Implements IProjektRegiePositionCollection.CreatePosition
        Return CType(CreatePosition(NewRow), clsBaseProjektRegiePosition)
    End Function

    Public Overloads Sub Insert(ByVal E() As clsBaseProjektRegiePosition, ByVal EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.Insert
        Dim C As New Collection
        Dim P As clsBaseProjektRegiePosition
        ' Wraps the array in a Collection and runs the standard copy with the default option set.
        For Each P In E
            C.Add(P)
        Next
        CopyPositionen(C, EinfügenVor, CType((ProjektRegieGlobals.TypPositionKopieroptionen.KurztextUebernehmen + ProjektRegieGlobals.TypPositionKopieroptionen.HkZ_BstrNrübernehmen + ProjektRegieGlobals.TypPositionKopieroptionen.MitOhneEP + ProjektRegieGlobals.TypPositionKopieroptionen.Mengeübernehmen + ProjektRegieGlobals.TypPositionKopieroptionen.MitAlternativ), ProjektRegieGlobals.TypPositionKopieroptionen), False)


    End Sub

    Public Function CreateUnterposCollection(ByVal ParentPos As clsBaseProjektRegiePosition) As Global.Quatero.ProjektRegieauftrag.Basis.clsBasePositionCollection Implements IProjektRegiePositionCollection.CreateUnterposCollection
    End Function
End Class
