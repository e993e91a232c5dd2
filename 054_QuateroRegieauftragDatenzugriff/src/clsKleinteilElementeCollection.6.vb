' Keeps a collection of Kleinteil element entities in position order and handles sorting,
' deleting, renumbering and inserting positions. Delete requests run through ItemsLoeschenFrage,
' which stores the deletable entries in objLastLöschItems and asks for confirmation, while
' ItemAllowDelete blocks rows of type Gesamtkalkulation. NeuNummerieren reads AllowEdit and
' Regieauftrag and writes corrected numbers back inside one database transaction. Insert and
' CreatePosition pass new positions on to CopyPositionen. Option Compare Text makes string
' comparisons in this file case-insensitive.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports System.ComponentModel
Imports System.Windows

Imports Quatero.ProjektRegieauftrag.Basis
Imports Quatero.Basis.evrovanProjektauftrag
Imports Quatero.Basis.Interfaces
Imports Quatero.Basis.WPF
Imports Quatero.GOBD.Interfaces

Partial Public Class clsKleinteilElementeCollection
    Inherits System.Collections.ObjectModel.ObservableCollection(Of clsKleinteilElementeEntity)
    Implements IGOBDDatenquelle, IEvrovanProgressBar, IPosZusammenstellen, IEvrovanDataCollection, IProjektRegiePositionCollection, System.ComponentModel.INotifyPropertyChanged

    ' IPosZusammenstellen
    Public Function SortPosToMoveCol(PosToMoveCol As Microsoft.VisualBasic.Collection) As Microsoft.VisualBasic.Collection

        ' Insertion sort: each incoming position goes before the first stored position with a
        ' larger LfdNummer, and equal numbers keep their arrival order because the test is strict;
        ' for example, 5, 2, 7, 2 builds 5, then 2 5, then 2 5 7, then 2 2 5 7.
        Dim PosColSortiert As New Microsoft.VisualBasic.Collection
        Dim objExist As clsBasePosition
        For Each obj As clsBasePosition In PosToMoveCol
            If PosColSortiert.Count = 0 Then
                PosColSortiert.Add(obj)
            Else
                For indx = 1 To PosColSortiert.Count
                    objExist = CType(PosColSortiert(indx), clsBasePosition)
                    If obj.LfdNummer < objExist.LfdNummer Then
                        ' An diese Stelle einordnen
                        PosColSortiert.Add(obj, , indx)
                        ' Clearing obj marks the position as placed, so the append after the loop
                        ' is skipped.
                        obj = Nothing
                        Exit For
                    End If
                Next
                ' No stored position has a larger number, so this one belongs at the end.
                If obj IsNot Nothing Then
                    PosColSortiert.Add(obj)
                End If
            End If
        Next
        Return PosColSortiert
    End Function

    ''' <summary>
    ''' One collection is reused and cleared on each call, and only entities that are not
    ''' Gesamtkalkulation rows are kept.
    ''' </summary>
    Public Sub SetLastLöschItems(Items As IList)
        If objLastLöschItems Is Nothing Then
            objLastLöschItems = New System.Collections.ObjectModel.Collection(Of clsKleinteilElementeEntity)
        Else
            objLastLöschItems.Clear()
        End If
        For Each obj In Items
            If TypeOf obj Is clsKleinteilElementeEntity Then
                If Not CType(obj, clsKleinteilElementeEntity).Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation Then
                    objLastLöschItems.Add(CType(obj, clsKleinteilElementeEntity))
                End If
            End If
        Next
    End Sub
    Public Function ItemsLoeschenFrage(Items As IList) As Boolean Implements IEvrovanDataCollection.ItemsLoeschenFrage
        ' The items are stored before the dialog, so they reflect the selection even when the user
        ' answers No.
        SetLastLöschItems(Items)
        If Items.Count > 1 Then
            If EvrovanWpfMsgBox.Show("Auftrag", "PosLöschen", _
                                     "Möchten Sie wirklich löschen?", _
                                     CStr(Items.Count) & " Positionen löschen", _
                                     "_Ja, " & CStr(Items.Count) & " Positionen löschen", "Nicht löschen") = MessageBoxResult.Yes Then
                ' NoRenumber is set only when several positions are deleted at once; a single
                ' delete leaves it unchanged.
                NoRenumber = True
                Return True
            Else
                Return False
            End If
        Else
            Return EvrovanWpfMsgBox.Show("Auftrag", "PosLöschen", "Möchten Sie wirklich löschen?", _
                                        "Position löschen", "_Ja, Position löschen", "Nicht löschen") = MessageBoxResult.Yes
        End If
    End Function
    Public Function ItemAllowDelete(Item As Object) As Boolean Implements IEvrovanDataCollection.ItemAllowDelete
        ' Objects of any other type are refused before the cast, which therefore cannot fail.
        If TryCast(Item, clsKleinteilElementeEntity) Is Nothing Then
            Return False
        End If
        ItemAllowDelete = AllowDelete AndAlso Not CType(Item, clsKleinteilElementeEntity).Zeilentyp = Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Gesamtkalkulation
    End Function

    Public Sub AfterDelete() Implements IEvrovanDataCollection.AfterDelete
        If Regieauftrag IsNot Nothing AndAlso Regieauftrag.AbgerechnetMitProjektauftrag Then
        End If
    End Sub

    ''' <summary>
    ''' Die Positionen erhalten eine Neue Lfd Numemer
    ''' </summary>
    Public Sub NeuNummerieren()
        Dim objPos As clsKleinteilElementeEntity
        Dim LfdNummer As Integer = 0
        Dim LfdRenumber As Integer = 0
        ' Without edit rights, positions keep their numbers.
        If Not AllowEdit Then Exit Sub
        Dim rows = (From s In Regieauftrag.PositionenTable Select s Order By s.LaufendeNummer).ToList
        If rows.Count > 0 Then
            LfdRenumber = rows(rows.Count - 1).LaufendeNummer
        End If
        ' Temporary numbers start above both the highest number in the table and the item count; a
        ' table maximum of 12 with 8 items starts at 13, and a maximum of 3 with 8 items starts at
        ' 9.
        LfdRenumber = Math.Max(LfdRenumber + 1, Count + 1)

        Dim NoRenumberRequired As Boolean = True
        ' Each non-Gesamtkalkulation position whose number differs from its rank gets a temporary
        ' number; numbers 1, 3, 4 with a start of 13 become 1, 13, 14.
        For Each objPos In Me
            If Not objPos.IsGesamtkalkulation Then
                LfdNummer = LfdNummer + 1
                If objPos.LaufendeNummer <> LfdNummer Then
                    objPos.LaufendeNummer = LfdRenumber
                    LfdRenumber = LfdRenumber + 1
                    NoRenumberRequired = False
                End If
            End If
        Next
        If Not NoRenumberRequired Then
            Dim objAdapter As New tblKleinteilElementeTableAdapters.KleinteilElementeTableAdapter
            If objAdapter.Connection.State = ConnectionState.Closed Then
                Try
                    objAdapter.Connection.Open()
                Catch ex As Exception
                End Try
            End If
            ' Wichtig, weil positionen neu nummeriert werden könnten
            objAdapter.Transaction = objAdapter.Connection.BeginTransaction("RegieRenumber")

            ' Saving the temporary numbers first means no moved row takes a final number that
            ' another row still holds in the database.
            objAdapter.Update(Regieauftrag.PositionenTable)
            LfdNummer = 0
            ' This second pass gives each position its rank (1, 2, 3 and so on), and the update
            ' that follows saves these final numbers.
            For Each objPos In Me
                If Not objPos.IsGesamtkalkulation Then
                    LfdNummer = LfdNummer + 1
                    If objPos.LaufendeNummer <> LfdNummer Then
                        objPos.LaufendeNummer = LfdNummer
                    End If
                End If
            Next
            objAdapter.Update(Regieauftrag.PositionenTable)

            Try
                ' If the commit fails, a rollback is attempted, and any error from the rollback is
                ' ignored.
                objAdapter.Transaction.Commit()
            Catch ex As Exception
                Try
                    objAdapter.Transaction.Rollback()
                Catch ex2 As Exception
                End Try
            End Try

        End If

    End Sub
    ' ------------------------------------------------------------------------------------------------------------
    Public Sub AuftragKalkulieren()
        ' The whole order is calculated through its first position; an empty collection skips the
        ' calculation.
        If Me.Count > 0 Then
            Me(0).PositionKalkulieren()
        End If
    End Sub
    Public Sub AuftragImHintergrundKalkulieren()
        ' Runs the same call as AuftragKalkulieren, on the first position only.
        If Count > 0 Then
            Me(0).PositionKalkulieren()
        End If
    End Sub


    ' PropertyChanged
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub MyPropertyChanged(Name As String)
        ' The collection itself is the sender, and Name becomes the changed property name.
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub
    Public Function CreatePosition(NewRow As Boolean) As clsBaseProjektRegiePosition Implements IProjektRegiePositionCollection.CreatePosition
        ' Each new position is created as type Z_Pos with this collection as its owner, and NewRow
        ' is passed through.
        Dim objPos As New clsKleinteilElementeEntity(Me, Quatero.Basis.evrovanProjektauftrag.AuftragPositionsarten.Z_Pos, NewRow)
        Return objPos
    End Function
    Public Overloads Sub Insert(E() As clsBaseProjektRegiePosition, EinfügenVor As clsBaseProjektRegiePosition) Implements IProjektRegiePositionCollection.Insert
        ' The array is wrapped in a VB Collection so that CopyPositionen can copy all data of each
        ' position in front of EinfügenVor.
        Dim positions As New Microsoft.VisualBasic.Collection
        For Each objPos In E
            positions.Add(objPos)
        Next

        CopyPositionen(positions, EinfügenVor, ProjektRegieGlobals.TypPositionKopieroptionen.AllesKopieren)
    End Sub

End Class
