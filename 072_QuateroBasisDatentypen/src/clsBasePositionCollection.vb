' Keeps an ordered list of positions in two forms at once: the late-bound Items object, and a
' doubly linked chain through PrevPosition and NextPosition, with LfdNummer holding each
' position's six-digit running number. When Items is the 1-based Collection, the index-based
' members shift indexes by one so callers can always pass 0-based indexes. Derived classes supply
' the storage and database steps (CreateItemsCollection, CreatePosition, DeleteFromDataTable,
' NeuNummerieren, SaveDataTableToDB, StrukturdatenAktualisieren). This base fixes the order around
' them. Insert and append link the chain, then call the Before/After hooks. Delete unlinks,
' renumbers, saves and refreshes. Copy and move create or relocate positions, then renumber along
' the chain, save and refresh.
Imports System.Xml
Imports System.Collections.ObjectModel

Public MustInherit Class clsBasePositionCollection
    'Die LfdNummer muß eindeutig sein und darf daher nicht den Nullstring enthalten!

    Public MustOverride Function CreateItemsCollection() As Object 'Liste die searchable sein MUSS!

    Public MustOverride Function InsertPositionInDB(ByVal LfdNummer As String(), ByVal Zeilentyp As Integer) As Collection(Of clsBasePosition)

    Public MustOverride Sub SaveDataTableToDB()
    Public MustOverride Sub StrukturdatenAktualisieren(ByVal StartPos As String)
    Public MustOverride Sub NeuNummerieren()
    Public MustOverride Sub DeleteFromDataTable(ByVal Pos As Quatero.Basis.Datentypen.clsBasePosition)

    Public MustOverride Function PosEqualsDataRow(ByVal Pos As clsBasePosition, ByVal Row As DataRow) As Boolean

    Public MustOverride Function CreatePosition(ByVal CreateNewDataRow As Boolean) As clsBasePosition
    Public MustOverride Function CreatePosition(ByVal objRow As DataRow) As clsBasePosition
    Public MustOverride Function CreatePosition() As clsBasePosition

    ''' <summary>
    ''' Raised at the end of AfterCopyPositionen, after renumbering, saving and the structure
    ''' refresh, so handlers see the final running numbers.
    ''' </summary>
    Public Event AfterCopyPositionenEvent(ByVal C As Collection, ByVal EinfügenVor As clsBasePosition)
    ''' <summary>
    ''' Raised by BeforeCopyPositionen before any position is copied; an override that skips the
    ''' base call suppresses it.
    ''' </summary>
    Public Event BeforeCopyPositionenEvent(ByVal C As Collection, ByVal EinfügenVor As clsBasePosition)

    ''' <summary>
    ''' Backing fields for TotalCopyMovePos and CountCopyMovePos; the property setters, not these
    ''' fields, trigger MyPropertyChanged.
    ''' </summary>
    Private intTotalCopyMovePos As Integer
    Private intCountCopyMovePos As Integer

    ''' <summary>
    ''' Adds one child element named NameRootNode, created in DestNode's document, and lets every
    ''' item that is a clsBaseDatenhandling write itself beneath it; items of any other type are
    ''' skipped without error.
    ''' </summary>
    Public Overridable Sub CopyTo(ByVal DestNode As XmlNode, ByVal NameRootNode As String)
        Dim RootNode As XmlNode = Nothing
        RootNode = DestNode.OwnerDocument.CreateElement(NameRootNode)
        DestNode.AppendChild(RootNode)

        Dim objBasePos As clsBaseDatenhandling
        For Each objZeile As Object In Items
            objBasePos = TryCast(objZeile, clsBaseDatenhandling)
            If objBasePos IsNot Nothing Then
                objBasePos.CopyTo(RootNode)
            End If
        Next

    End Sub

    ''' <summary>
    ''' The base class cannot read positions back from XML; derived classes override this together
    ''' with CanCopyFrom.
    ''' </summary>
    Public Overridable Sub CopyFrom(ByVal Src As XmlNode)

    End Sub

    Public Overridable Function CanCopyFrom(ByVal Src As XmlNode) As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Called from the base constructor, so the derived CreateItemsCollection runs before the
    ''' derived constructor body and before derived field initializers.
    ''' </summary>
    Protected Overridable Sub InitItemsCollection()
        Items = CreateItemsCollection()
    End Sub

#Region "Collection Auch für XML ?????"
    ' Wird im Controller in DataGridView eingetragen Darf aber auch als object angegeben werden 
    ' wenn die Listen Objecte aus Datenbanken sind, die hier nicht referenziert werden dürfen (für OCR z.B.)

    Private objItems As Object
    ''' <summary>
    ''' Typed as Object, so Clear, Add, Count, Item, Insert, IndexOf, Remove and Contains below are
    ''' all late-bound calls; any list object that offers these members works.
    ''' </summary>
    Public Overridable Property Items() As Object
        Get
            Return objItems
        End Get
        Set(ByVal value As Object)
            objItems = value
            MyPropertyChanged("Items")
        End Set
    End Property

    Public Sub Clear()
        Items.Clear()
    End Sub

    Public Sub Add(ByVal c As clsBasePosition)
        Items.Add(c)
    End Sub

    Public Function Count() As Integer
        Return Items.Count
    End Function

    Default Public Overridable Property Item(ByVal I As Integer) As clsBasePosition
        Get
            Dim T As clsBasePosition
            Try
                If TypeOf (Items) Is Collection Then
                    T = Items.Item(I + 1)
                Else
                    T = CType(Items.Item(I), clsBasePosition)
                End If
            Catch ex As Exception
                T = Nothing
            End Try
            Return T
        End Get
        Set(ByVal value As clsBasePosition)
            If TypeOf (Items) Is Collection Then
                Items.Item(I + 1) = value
            Else
                Items.Item(I) = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same 0-based convention as Item: I = 2 becomes position 3 in the Collection.
    ''' </summary>
    Public Sub Insert(ByVal I As Integer, ByVal E As clsBasePosition)
        If TypeOf (Items) Is Collection Then
            Items.Insert(I + 1, E)
        Else
            Items.Insert(I, E)
        End If
    End Sub

    ''' <summary>The position at the 0-based index I, as Item gives it.</summary>
    Public Function ElementAt(ByVal I As Integer) As clsBasePosition
        Return Item(I)
    End Function

    ''' <summary>
    ''' Passes the call straight through without shifting by one, so the result follows the
    ''' underlying list's own numbering.
    ''' </summary>
    Public Function IndexOf(ByVal H As clsBasePosition) As Integer
        Return Items.IndexOf(H)
    End Function

#End Region

    ''' <summary>
    ''' Returns Nothing on an empty list rather than throwing.
    ''' </summary>
    Public Overridable Function First() As clsBasePosition
        If Count() > 0 Then
            Return Items(0)
        Else
            Return Nothing
        End If
    End Function

    Public Overridable Function Last() As clsBasePosition
        If Count() > 0 Then
            Return Items(Count() - 1)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Both DropFile overloads are empty hooks for derived classes that accept dropped files.
    ''' </summary>
    Public Overridable Sub DropFile(ByVal FileName As String)

    End Sub
    Public Overridable Sub DropFile(ByVal FileName As String, ByVal EinfügenVor As clsBasePosition)

    End Sub

    'Formular:Beim KeyUp showNewRow auf True setzen gleichzeitig letzten Posten im Grid besorgen
    '         und in diese Property eintragen. AutoAddNewRow erscheint im Grid  nur die neue Leerzeile
    '         muß also manuell deleteRow ausgelöst werden Dort immer AutoAddNewRow=False setzen!

    Public Overridable Property SetToPos As clsBasePosition

    ''' <summary>
    ''' Set to False by the constructor; nothing in this class reads it. The SetToPos property above
    ''' receives the first position created by CopyPositionen or MovePositionen.
    ''' </summary>
    Public Overridable Property AutoAddNewRow As Boolean

    ''' <summary>
    ''' Always the negation of AllowEdit, so overriding AllowEdit alone changes both.
    ''' </summary>
    Public Overridable ReadOnly Property PositionenReadOnly() As Boolean
        Get
            Return Not AllowEdit
        End Get
    End Property

    ''' <summary>
    ''' This and the three Allow properties below all return True in the base; the class itself
    ''' never checks them before inserting, appending or deleting.
    ''' </summary>
    Public Overridable ReadOnly Property AllowEdit() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable ReadOnly Property AllowPosDelete() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable ReadOnly Property AllowPosInsert() As Boolean
        Get
            Return True
        End Get
    End Property

    Public Overridable ReadOnly Property AllowPosAppend() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' Linear scan that returns the first match. It skips positions whose data row is marked
    ''' Deleted, while positions without any data row still count. Returns Nothing when nothing
    ''' matches.
    ''' </summary>
    Public Overridable Function Item_LfdNummer(ByVal ALfdNummer As String) As clsBasePosition
        For Each P As clsBasePosition In Items
            If (P.objRow Is Nothing OrElse P.objRow.RowState <> DataRowState.Deleted) AndAlso P.LfdNummer = ALfdNummer Then
                Return P
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Uses Index as a first guess into Items, then walks the chain until the numeric LfdNummer
    ''' reaches Index. For example, with numbers 3, 4, 6 and a start at 000006 for Index 5, it steps
    ''' back and returns the position numbered 4, so a gap yields the nearest lower number. It
    ''' returns Nothing if the chain ends first.
    ''' </summary>
    Public Overridable Function Item_LfdNummer(ByVal Index As Integer) As clsBasePosition
        Try
            If Index >= Items.Count Then
                Return Nothing
            End If
            Dim T As clsBasePosition
            T = Items.Item(Index)

            If Index > Items.Count OrElse Index < 0 Then T = Items.Item(1)

            If CInt(T.LfdNummer) > Index Then
                While Not T Is Nothing AndAlso CInt(T.LfdNummer) > Index
                    T = T.PrevPosition
                End While
            Else
                If CInt(T.LfdNummer) < Index Then
                    While Not T Is Nothing AndAlso CInt(T.LfdNummer) < Index
                        T = T.NextPosition
                    End While
                End If
            End If
            Return T
        Catch ex As Exception
            ' Non-numeric running numbers make CInt throw; the error is only printed to the debug
            ' output and the caller gets Nothing.
            Debug.Print("Item_LfdNummer Fehler (Index=" & Index.ToString & "): " & ex.Message)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Friend hooks with empty bodies; nothing in this class calls them.
    ''' </summary>
    Friend Overridable Sub VorPositionEingefügt(ByVal Pos As clsBasePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)

    End Sub
    Friend Overridable Sub NachPositionEingefügt(ByVal Pos As clsBasePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)

    End Sub

    ''' <summary>
    ''' Walks backwards from the stored last item and adds AddValue to each running number at or
    ''' above RenumberBis, stopping at the first lower one. With numbers 1 to 12, RenumberBis = 10
    ''' and AddValue = 2, positions 12, 11 and 10 become 000014, 000013 and 000012. The early stop
    ''' depends on the chain being ordered ascending.
    ''' </summary>
    Public Overridable Sub RenumberStructureForInsert(ByVal RenumberBis As Integer, ByVal AddValue As Integer)
        Dim P As clsBasePosition
        P = Items.Item(Items.Count - 1)
        While Not P Is Nothing AndAlso P.LfdNummer >= RenumberBis
            P.LfdNummer = FormatLfdNummer(CInt(P.LfdNummer) + AddValue)
            P = P.PrevPosition
        End While
    End Sub

    ''' <summary>
    ''' Numbers follow the chain order from the first stored item, not the Items order: 000001,
    ''' 000002, and so on. Positions that cannot be reached through NextPosition from that item keep
    ''' their old numbers.
    ''' </summary>
    Public Overridable Sub RenumberStructureViaNextPosition()
        Dim P As clsBasePosition
        Dim Nr As Integer
        Dim Lfd As Integer = 0
        If Items.Count > 0 Then
            If TypeOf (Items) Is Collection Then
                P = Items.Item(1)
            Else
                P = Items.Item(0)
            End If
            Nr = 1
            While Not P Is Nothing
                Dim LfdNr As String = FormatLfdNummer(Nr)
                ' Writes only changed numbers, so unchanged positions do not get a new assignment.
                If LfdNr <> P.LfdNummer Then
                    P.LfdNummer = LfdNr
                End If
                Nr += 1
                Lfd += 1
                P = P.NextPosition
            End While
        End If
    End Sub

    Public Overridable Sub RenumberDB()
    End Sub

    ''' <summary>
    ''' Links E behind the item currently stored last before adding it. With a Collection of three
    ''' items that is Item(3); with a 0-based list it is Item(2).
    ''' </summary>
    Public Overridable Function Append(ByVal E As clsBasePosition) As clsBasePosition
        E.ParentPositionCollection = Me
        If Items.Count > 0 Then
            If TypeOf (Items) Is Collection Then
                Items.Item(Items.Count).NextPosition = E
                E.PrevPosition = Items.Item(Items.Count)
            Else
                Items.Item(Items.Count - 1).NextPosition = E
                E.PrevPosition = Items.Item(Items.Count - 1)
            End If
        End If
        BeforePositionAppend(E)
        Items.Add(E)
        AfterPositionAppend(E)
        Return E
    End Function

    ''' <summary>
    ''' Insert treats a list holding no more than this many items as empty and appends instead of
    ''' inserting before EinfügenVor.
    ''' </summary>
    Public Overridable ReadOnly Property AnzahlDummyZeilen As Integer
        Get
            Return 0
        End Get
    End Property

    ''' <summary>
    ''' Each element goes directly in front of EinfügenVor. Because EinfügenVor's PrevPosition then
    ''' points to that element, the next element lands after it and the array order is kept:
    ''' inserting X, Y before C in A, B, C gives A, B, X, Y, C.
    ''' </summary>
    Public Sub Insert(ByVal E() As clsBasePosition, ByVal EinfügenVor As clsBasePosition)
        Dim Pos, PrevPos As clsBasePosition, NextPos As clsBasePosition
        Dim t1 As Date = Now
        Debug.Print(">>Insert ")
        If EinfügenVor Is Nothing OrElse Items.Count <= AnzahlDummyZeilen Then
            'es wird ans Ende angehängt
            Debug.Print("Append aufgetreten")
            BeforePositionenAppend(E)
            For Each Pos In E
                Append(Pos)
            Next
            AfterPositionenAppend(E)
        Else
            BeforePositionenInsert(E, EinfügenVor)
            For Each Pos In E
                PrevPos = EinfügenVor.PrevPosition
                NextPos = EinfügenVor
                Pos.ParentPositionCollection = Me
                If Not PrevPos Is Nothing Then
                    PrevPos.NextPosition = Pos
                    Pos.PrevPosition = PrevPos
                End If
                Pos.NextPosition = NextPos
                If Not NextPos Is Nothing Then
                    NextPos.PrevPosition = Pos
                End If
                BeforePositionInsert(Pos, EinfügenVor)
                ' Uses this class's IndexOf, so the stored slot of EinfügenVor is read again for
                ' each element after the previous insert has moved it.
                Items.Insert(IndexOf(EinfügenVor), Pos)
                AfterPositionInsert(Pos)
                PrevPos = Pos
            Next
            AfterPositionenInsert(E)
        End If
        ' Prints only the millisecond part of the elapsed time.
        Debug.Print("Insert>> " & CStr((Now - t1).Milliseconds))
    End Sub
    ''' <summary>
    ''' Every position is removed from the list and the data table first. Renumbering, the single
    ''' save and the structure refresh from the start ("") then run once for the whole batch,
    ''' followed by the AfterPositionDelete hook.
    ''' </summary>
    Public Overridable Sub Delete(ByVal Pos() As clsBasePosition)
        For Each P As clsBasePosition In Pos
            RemoveItem(P)
            DeleteFromDataTable(P)
        Next
        NeuNummerieren()
        SaveDataTableToDB()
        StrukturdatenAktualisieren("")
        AfterPositionDelete()
    End Sub
    Public Overridable Sub Delete(ByVal E As clsBasePosition)
        Delete(New clsBasePosition() {E})
    End Sub

    ''' <summary>
    ''' An empty collection triggers nothing: no renumbering, no save and no hook.
    ''' </summary>
    Public Overridable Sub Delete(ByVal C As Collection(Of clsBasePosition))
        If C.Count > 0 Then
            Delete(C.ToArray)
        End If
    End Sub
 
    ''' <summary>
    ''' Splices the neighbours together whether or not Pos was in Items, then clears Pos's own links
    ''' so it no longer points into the chain.
    ''' </summary>
    Public Overridable Sub RemoveItem(ByVal Pos As clsBasePosition)
        If Items.Contains(Pos) Then
            Items.Remove(Pos)
        End If
        If Pos.PrevPosition IsNot Nothing Then Pos.PrevPosition.NextPosition = Pos.NextPosition
        If Pos.NextPosition IsNot Nothing Then Pos.NextPosition.PrevPosition = Pos.PrevPosition
        Pos.PrevPosition = Nothing
        Pos.NextPosition = Nothing
    End Sub

    Public Overridable Sub BeforePositionenInsert(ByVal Pos() As clsBasePosition, ByVal EinfügenVor As clsBasePosition)

    End Sub

    Public Overridable Sub AfterPositionenInsert(ByVal Pos() As clsBasePosition)

    End Sub

    ''' <summary>
    ''' CopyPositionen relies on this assignment for inserted copies, so an override should call the
    ''' base or set ParentPositionCollection itself.
    ''' </summary>
    Public Overridable Sub BeforePositionInsert(ByVal Pos As clsBasePosition, ByVal EinfügenVor As clsBasePosition)
        Pos.ParentPositionCollection = Me
    End Sub
    Public Overridable Sub AfterPositionInsert(ByVal Pos As clsBasePosition)

    End Sub

    Public Overridable Sub BeforePositionenAppend(ByVal Pos() As clsBasePosition)

    End Sub

    Public Overridable Sub AfterPositionenAppend(ByVal Pos() As clsBasePosition)

    End Sub

    ''' <summary>
    ''' Append already sets the parent before this runs; this assignment repeats it for overrides
    ''' that call the base.
    ''' </summary>
    Public Overridable Sub BeforePositionAppend(ByVal Pos As clsBasePosition)
        Pos.ParentPositionCollection = Me
    End Sub

    Public Overridable Sub AfterPositionAppend(ByVal Pos As clsBasePosition)

    End Sub

    Public Overridable Sub AfterPositionDelete()

    End Sub

#Region "Positionverwaltung"

    ''' <summary>
    ''' Insertion sort into a new Collection by the numeric value of LfdNummer; the input collection
    ''' stays unchanged. For input 5, 2, 9 the result grows as [5], then [2, 5], then [2, 5, 9].
    ''' Equal numbers keep their input order because only a strictly smaller number is placed in
    ''' front.
    ''' </summary>
    Protected Function SortPosToMoveCol(ByVal PosToMoveCol As Collection) As Collection
        ' Sortieren der zu kopierenden bzw. zu verschiebenden Positionen
        Dim neuePosToMoveCol As New Collection
        Dim neuePos, Pos As clsBasePosition
        For Each Pos In PosToMoveCol
            If neuePosToMoveCol.Count = 0 Then
                neuePosToMoveCol.Add(Pos)
            Else
                For i As Integer = 1 To neuePosToMoveCol.Count
                    neuePos = neuePosToMoveCol.Item(i)
                    Try
                        If Val(Pos.LfdNummer) < Val(neuePos.LfdNummer) Then
                            neuePosToMoveCol.Add(Pos, , i)
                            ' Setting Pos to Nothing marks it as placed, so it is not appended
                            ' again after the loop.
                            Pos = Nothing
                            Exit For
                        End If
                    Catch ex As Exception
                        ' Fallback string comparison; with six-digit zero-padded numbers it gives
                        ' the same order as the numeric one.
                        If Pos.LfdNummer < neuePos.LfdNummer Then
                            neuePosToMoveCol.Add(Pos, , i)
                            Pos = Nothing
                            Exit For
                        End If
                    End Try
                Next
                If Pos IsNot Nothing Then
                    neuePosToMoveCol.Add(Pos)
                End If
            End If
        Next
        Return neuePosToMoveCol
    End Function

    Protected Overridable Sub BeforeMovePositionen(ByVal C As Collection)

    End Sub

    ''' <summary>
    ''' Saves first, then renumbers along the chain and refreshes the structure from the start.
    ''' </summary>
    Public Overridable Sub AfterMovePositionen()
        SaveDataTableToDB()
        RenumberStructureViaNextPosition()
        StrukturdatenAktualisieren("")
    End Sub

    Public Overridable Sub MovePositionen(ByVal PosToMoveCol As Collection, _
                                          ByVal EinfügenVor As IDropablePosition)
        'Die Struktur muss korrekt sein: Die Positionen an der Parent-Collection anhängen
        'Die Lfdummer muß eindeutig sein, die Zeilen werden aus Positions gelöscht und die LFDNNR neu geholt
        'dann wird in Posi
        Dim sourcePos, DestPos As clsBasePosition
        Dim neuePosToMoveCol As New Collection
        ' The source collection is taken from the first item of the 1-based Collection, so all
        ' positions to move are assumed to share one parent.
        Dim SourceCollection As clsBasePositionCollection = PosToMoveCol.Item(1).ParentPositionCollection
        ' Sorting by running number lets the moved positions land in their original relative
        ' order.
        neuePosToMoveCol = SortPosToMoveCol(PosToMoveCol)
        BeforeMovePositionen(neuePosToMoveCol)

        OpenProgressBar()
        ' 1. Positionen kopieren 
        'muss zuerst gelaufen sein  wg. VorheringeExtruderCharge
        SetToPos = Nothing
        ' Positions moved from another collection are only gathered here. They are deleted in one
        ' call after the loop, which also gives a single renumber and save on the source side.
        Dim ToDelete As New Collection(Of clsBasePosition)
        For Each sourcePos In neuePosToMoveCol

            CopyMovePosition(sourcePos)

            ' Within the same collection only the Items order changes, with TempDelete set during
            ' the removal. The chain links are not touched here.
            If sourcePos.ParentPositionCollection.Equals(Me) Then
                'Positionen an gleichem Vorgang umhängen
                sourcePos.TempDelete = True
                Items.Remove(sourcePos)
                If EinfügenVor Is Nothing Then
                    Items.Add(sourcePos)
                Else
                    Items.Insert(Items.IndexOf(EinfügenVor), sourcePos)
                End If
                sourcePos.TempDelete = False

            Else
                ' Positionen einem anderen Vorgang zuordnen 
                DestPos = CreatePosition(True)
                DestPos.CopyFrom(sourcePos)
                If SetToPos Is Nothing Then SetToPos = DestPos
                If EinfügenVor Is Nothing Then
                    Append(DestPos)
                Else
                    Items.Insert(Items.IndexOf(EinfügenVor), DestPos)
                End If
                ToDelete.Add(sourcePos)
            End If
        Next
    
        CloseProgressBar()
        ' When positions came from another collection, both collections run AfterMovePositionen so
        ' each side is renumbered, saved and refreshed.
        If ToDelete.Count > 0 Then
            'lösche in der Collection
            SourceCollection.Delete(ToDelete)
            AfterMovePositionen()
            SourceCollection.AfterMovePositionen()
        Else
            AfterMovePositionen()
        End If

    End Sub

    ''' <summary>
    ''' Unlike MovePositionen, the positions are not sorted, and the sources stay where they are.
    ''' Each step runs in its own Try, so an error is shown in a message box and the loop goes on.
    ''' intCount restarts at 1 per position and names the failing step.
    ''' </summary>
    Public Overridable Sub CopyPositionen(ByVal PosToCopyCol As Collection, _
                                          ByVal EinfügenVor As clsBasePosition)
        Dim sourcePos As clsBasePosition
        Dim DestPos As clsBasePosition = Nothing
        Dim neuePosToCopyCol As Collection
        Dim sBaseProgressBar As IEvrovanProgressBar
        Dim intCount As Integer = 0

        neuePosToCopyCol = PosToCopyCol
        sBaseProgressBar = TryCast(Me, IEvrovanProgressBar)

        BeforeCopyPositionen(neuePosToCopyCol, EinfügenVor)

        CountCopyMovePos = neuePosToCopyCol.Count

        ' TotalRecords and UpdateProgress are used only when the derived class implements
        ' IEvrovanProgressBar.
        If sBaseProgressBar IsNot Nothing Then
            ' UpdateProgress(1) is called once per position, before its copy steps, so progress
            ' reaches this total after the last one.
            sBaseProgressBar.TotalRecords = neuePosToCopyCol.Count
        End If

        OpenProgressBar()
        SetToPos = Nothing
        For Each sourcePos In neuePosToCopyCol
            If sBaseProgressBar IsNot Nothing Then
                sBaseProgressBar.UpdateProgress(1)
            End If
            Try
                intCount = 1
                CopyMovePosition(sourcePos)
            Catch ex As Exception
                MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
            End Try

            Try
                intCount += 1
                DestPos = CreatePosition(True)
            Catch ex As Exception
                MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
            End Try

            ' Positionen einem neuem Vorgang zuordnen 
            Try
                ' The destination is asked first (CanCopyFrom/CopyFrom), then the source
                ' (CanCopyTo/CopyTo). If neither can copy, the thrown message is shown under
                ' "CanCopyCheck".
                If DestPos.CanCopyFrom(sourcePos) Then
                    Try
                        intCount += 1
                        DestPos.CopyFrom(sourcePos)
                    Catch ex As Exception
                        MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
                    End Try
                ElseIf sourcePos.CanCopyTo(DestPos) Then
                    Try

                        intCount += 1
                        sourcePos.CopyTo(DestPos)
                    Catch ex As Exception
                        MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
                    End Try
                Else
                    'Kein kopieren möglich
                    Throw New Exception(sourcePos.GetType.ToString & " kann nicht in " & _
                                        DestPos.GetType.ToString & " kopiert werden")
                End If
            Catch ex As Exception
                MsgBox("Fehler CanCopyCheck:" & ex.Message)
            End Try

            If SetToPos Is Nothing Then SetToPos = DestPos

            If EinfügenVor Is Nothing Then
                Try
                    intCount += 1
                    Append(DestPos)
                    ' Append has already linked DestPos to the previous last item; this sets the
                    ' same link again through the 0-based Item, where Count() - 2 is the item
                    ' stored just before DestPos.
                    If Count() > 1 Then
                        DestPos.PrevPosition = Item(Count() - 2)
                        DestPos.PrevPosition.NextPosition = DestPos
                    End If
                Catch ex As Exception
                    MsgBox("Fehler Schritt " & CStr(intCount) & " (Append): " & ex.Message)
                End Try
            Else
                Try
                    intCount += 1
                    BeforePositionInsert(DestPos, EinfügenVor)
                Catch ex As Exception
                    MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
                End Try
                ' Inserts into the slot of EinfügenVor and splices DestPos into the chain between
                ' EinfügenVor and its former predecessor.
                Try
                    intCount += 1
                    Items.Insert(Items.IndexOf(EinfügenVor), DestPos)
                    If EinfügenVor.PrevPosition IsNot Nothing Then
                        EinfügenVor.PrevPosition.NextPosition = DestPos
                    End If
                    EinfügenVor.PrevPosition = DestPos
                    DestPos.NextPosition = EinfügenVor
                Catch ex As Exception
                    MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
                End Try

            End If

            Try
                intCount += 1
                AfterCopyPosition(sourcePos, DestPos)
            Catch ex As Exception
                MsgBox("Fehler Schritt " & CStr(intCount) & ": " & ex.Message)
            End Try

        Next

        CloseProgressBar()

        ' Receives the caller's collection, the same object that was iterated.
        AfterCopyPositionen(PosToCopyCol, EinfügenVor)

    End Sub

    ''' <summary>
    ''' Nothing in this class assigns this total; derived classes set it to drive progress display.
    ''' </summary>
    Public Overridable Property TotalCopyMovePos As Integer
        'total anzahl aller zu verarbeitender Positionen
        'und auch Kind-Positionen
        Get
            Return intTotalCopyMovePos
        End Get
        Set(value As Integer)
            intTotalCopyMovePos = value
            MyPropertyChanged("TotalCopyMovePos")
        End Set
    End Property

    Public Property CountCopyMovePos As Integer
        'akt. anzahl Positionen mit allen Kinder bereits verarbeitet
        Get
            Return intCountCopyMovePos
        End Get
        Set(value As Integer)
            intCountCopyMovePos = value
            MyPropertyChanged("CountCopyMovePos")
        End Set
    End Property

    ''' <summary>
    ''' Runs once before each position is copied or moved; overrides should call the base to keep
    ''' CountCopyMovePos counting.
    ''' </summary>
    Protected Overridable Sub CopyMovePosition(ByVal P As clsBasePosition)
        CountCopyMovePos += 1
    End Sub

    ''' <summary>
    ''' The three progress hooks are empty in the base; both CopyPositionen and MovePositionen
    ''' bracket their loops with OpenProgressBar and CloseProgressBar.
    ''' </summary>
    Public Overridable Sub OpenProgressBar()
    End Sub

    Public Overridable Sub SetProgressBarInfoText(ByVal T As String)

    End Sub

    Public Overridable Sub CloseProgressBar()

    End Sub

    Protected Overridable Sub BeforeCopyPositionen(ByVal C As Collection, ByVal EinfügenVor As clsBasePosition)
        RaiseEvent BeforeCopyPositionenEvent(C, EinfügenVor)
    End Sub

    ''' <summary>
    ''' Runs once per copied position, after DestPos has been placed in the list and chain.
    ''' </summary>
    Protected Overridable Sub AfterCopyPosition(ByVal OrigPosition As clsBasePosition, ByVal CopyPos As clsBasePosition)

    End Sub

    ''' <summary>
    ''' Renumbering runs before the save, so the stored rows carry the new running numbers.
    ''' </summary>
    Protected Overridable Sub AfterCopyPositionen(ByVal C As Collection, ByVal EinfügenVor As clsBasePosition)
        RenumberStructureViaNextPosition()
        SaveDataTableToDB()
        StrukturdatenAktualisieren("")
        RaiseEvent AfterCopyPositionenEvent(C, EinfügenVor)
    End Sub

    ''' <summary>
    ''' The base always answers True; derived classes decide by the positions handed in.
    ''' </summary>
    Public Overridable Function PositionenAusAnderemVorgangVorhanden(ByVal PosZuÜbernehmen As Collection) As Boolean
        Return True
    End Function

#End Region

    ''' <summary>
    ''' Returns the result of CreatePosition(True) unchanged, which may be Nothing.
    ''' </summary>
    Public Overridable Function CreateNeuePosition() As clsBasePosition
        Dim Pos As clsBasePosition = CreatePosition(True)
        If Pos IsNot Nothing Then

        End If
        Return Pos
    End Function
    ''' <summary>
    ''' Zero-pads to six digits: 7 becomes "000007". Larger numbers keep all their digits, so
    ''' 1234567 stays "1234567".
    ''' </summary>
    Public Overridable Function FormatLfdNummer(ByVal LfdNr As Integer) As String
        Return Format(LfdNr, "000000")
    End Function
    ''' <summary>
    ''' Empty in the base, so the Items, TotalCopyMovePos and CountCopyMovePos setters notify no one
    ''' unless a derived class overrides this.
    ''' </summary>
    Public Overridable Sub MyPropertyChanged(ByVal Name As String)

    End Sub

    Public Sub New()
        SetToPos = Nothing
        AutoAddNewRow = False
        ' Must come last, because InitItemsCollection assigns Items through its setter and thereby
        ' calls the overridable CreateItemsCollection and MyPropertyChanged.
        InitItemsCollection()
    End Sub

End Class
