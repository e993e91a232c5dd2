' Base collection of order positions kept both in Items and as a doubly linked chain through
' PrevPosition and NextPosition. It rebuilds parent links below a changed row, shifts running
' numbers for an insert, wraps the database insert that creates positions and removes a row by its
' running number while mending the chain around it. Insert validation, selection filtering and the
' check for positions from another process accept everything here; derived collections narrow them
' by overriding.
Option Compare Text
Imports Quatero.Basis
Imports system.ServiceModel
Imports System.Data
Imports Quatero.ArtikelDaten

Public MustInherit Class clsBasePositionCollection
    Inherits quatero.ProjektRegieAuftrag.Basis.clsBasePositionCollection

#Region "Member"

    Public NoRenumber As Boolean = False
#End Region

#Region "Initalisierung/Freigabe"

    Protected Overrides Function ValidForInsert(ByVal P As ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition) As Boolean
        Return True
    End Function

    Protected Overrides Function ValidForSelected1(ByVal P As ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Each read clears and refills the same cached collection, so a result obtained earlier
    ''' changes on the next read; the setter replaces that cache.
    ''' </summary>
    Public Overrides Property ItemsSelected1() As ProjektRegieAuftrag.Basis.clsBasePositionCollection
        Get
            If objItemsSelected1 Is Nothing Then
                objItemsSelected1 = CreateCollection()
            Else
                objItemsSelected1.Clear()
            End If

            Dim P As ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition
            For Each P In Items
                If P.Selected1 AndAlso ValidForSelected1(P) Then
                    objItemsSelected1.Add(P)
                End If

            Next
            Return objItemsSelected1
        End Get
        Set(ByVal Value As ProjektRegieAuftrag.Basis.clsBasePositionCollection)
            objItemsSelected1 = Value
        End Set
    End Property


#End Region

#Region "Positionen löschen/einfügen/verschieben"

    'Updated die ParentPos-Verlinkung der Positionen ab der Position StartPos bis VOR die nächste Hierarchie
    Private Sub UpdateParentVerlinkung(ByVal StartPos As clsBaseAuftragPosition)
        ' Stack of the stages open at the current point; StartPos goes in first when it is a stage
        ' so the rows after it can attach to it.
        Dim Hierarchiestufen As New Stack(Of clsBaseAuftragPosition)
        If StartPos.IsHierarchiestufe Then
            Hierarchiestufen.Push(StartPos)
        End If
        Dim AktPos As clsBaseAuftragPosition

        ' Walks back from the previous row up its parent chain until a row ranks above StartPos;
        ' that row becomes StartPos's parent, or Nothing when the chain runs out.
        If StartPos.PrevPosition IsNot Nothing Then
            AktPos = StartPos.PrevPosition
            Do While AktPos IsNot Nothing AndAlso CBool(AktPos.HierarchieKleinerGleich(StartPos))
                AktPos = AktPos.ParentPos
            Loop

            StartPos.ParentPos = AktPos
            If AktPos IsNot Nothing Then
                Hierarchiestufen.Push(AktPos)
            End If
        Else
            StartPos.ParentPos = Nothing
        End If

        ' Only following rows for which HierarchieKleiner reports them below StartPos are
        ' relinked; the first other row ends the pass.
        AktPos = StartPos.NextPosition
        Do While AktPos IsNot Nothing AndAlso CBool(AktPos.HierarchieKleiner(StartPos))
            If AktPos.IsHierarchiestufe Then
                Dim i As Integer = Hierarchiestufen.Count
                Do While Hierarchiestufen.Count > 0 AndAlso CBool(AktPos.HierarchieHöherGleich(Hierarchiestufen.ElementAt(i - 1)))
                    Hierarchiestufen.Pop()
                    i = i - 1
                Loop
                If Hierarchiestufen.Count > 0 Then
                    AktPos.ParentPos = Hierarchiestufen.ElementAt(Hierarchiestufen.Count - 1)
                Else
                    AktPos.ParentPos = Nothing
                End If
                Hierarchiestufen.Push(AktPos)
            Else
                ' A plain row with no open stage keeps its current ParentPos.
                If Hierarchiestufen.Count > 0 Then
                    AktPos.ParentPos = Hierarchiestufen.ElementAt(Hierarchiestufen.Count - 1)
                End If
            End If
            AktPos = AktPos.NextPosition
        Loop

    End Sub

    '(Re-)Numbering für single Inserts
    Friend Overridable Sub VorPositionEingefügt(ByVal Pos As quatero.ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)

    End Sub

    '(Re-)Numbering für single Inserts
    Friend Overridable Sub NachPositionEingefügt(ByVal Pos As quatero.ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition, ByVal ErsteEinfügung As Boolean, ByVal LetzteEinfügung As Boolean)

    End Sub

#Region "RenumberDB"
    ''' <summary>
    ''' Walks backward from the last item, adding AddValue to every LfdNummer at or above
    ''' RenumberBis and stopping at the first lower one. Example: 10, 20, 30 with RenumberBis 20 and
    ''' AddValue 10 become 10, 30, 40; going from the end means 30 is moved before 20 takes its
    ''' place.
    ''' </summary>
    Overrides Sub RenumberStructureForInsert(ByVal RenumberBis As Integer, ByVal AddValue As Integer)
        Dim P As clsAuftragPosition

        P = Me.Items(Count - 1)


        ' CDbl and CInt convert the text number, so a non-numeric LfdNummer raises
        ' InvalidCastException.
        Do While P IsNot Nothing AndAlso CDbl(P.LfdNummer) >= RenumberBis
            P.LfdNummer = FormatLfdNummer(CInt(P.LfdNummer) + AddValue)
            P = CType(P.PrevPosition, clsAuftragPosition)
        Loop

    End Sub

    Overrides Sub RenumberDB()

    End Sub

#End Region
#End Region

#Region "InsertPosition"
    ''' <summary>
    ''' Converts the enum to its integer value and hands off to the array overload.
    ''' </summary>
    Public Overloads Function InsertPositionInDB(ByVal LfdNummer() As String, ByVal Zeilentyp As quatero.basis.evrovanProjektauftrag.AuftragPositionsarten) As System.Collections.ObjectModel.Collection(Of quatero.Basis.datentypen.clsBasePosition)
        Return Me.InsertPositionInDB(LfdNummer, CInt(Zeilentyp))
    End Function

    Public Overloads Function InsertPositionInDB(ByVal LfdNummer As String, ByVal Zeilentyp As Integer) As quatero.Basis.datentypen.clsBasePosition
        ' Wraps the single number in an array and returns the first created position; First throws
        ' InvalidOperationException when none comes back.
        Return Me.InsertPositionInDB(New String() {LfdNummer}, Zeilentyp).First
    End Function

#End Region

#Region "Remove/DeleteItems"

    Overloads Sub Insert(ByVal LfdNummer As String, ByVal ZeilenTyp As quatero.basis.evrovanProjektauftrag.AuftragPositionsarten)
        Dim LfdPos As clsBaseAuftragPosition
        Dim P As clsBaseAuftragPosition

        ' The anchor is looked up before the new row is created, so it is the row that held
        ' LfdNummer beforehand; the new position is then inserted at that anchor.
        LfdPos = Item_LfdNummer(LfdNummer)
        P = InsertPositionInDB(LfdNummer, CInt(ZeilenTyp))

        MyBase.Insert(New datentypen.clsBasePosition() {P}, LfdPos)
    End Sub

    'vor allem für Paketunterpositionen!!
    Public Overridable Shadows Function RemoveItem_LfdNummer(ByVal ALfdNummer As String) As clsBaseAuftragPosition
        Dim i As Integer
        Dim AktPos As clsBaseAuftragPosition

        ' Rows whose DataRow is marked deleted are skipped, so a live row wins over a deleted one
        ' with the same number; rows without a DataRow can still match.
        For i = 0 To Items.Count - 1
            AktPos = Items(i)
            If Not CBool(AktPos.objRow Is Nothing) Then
                If AktPos.objRow.RowState = DataRowState.Deleted Then
                    Continue For
                End If
            End If

            ' Option Compare Text makes this match ignore case.
            If AktPos.LfdNummer = ALfdNummer Then

                ' Neighbours are joined before removal and the removed row's own links are cleared
                ' so it no longer reaches into the chain; Nothing is returned when no live row
                ' matches.
                If AktPos.PrevPosition IsNot Nothing Then
                    AktPos.PrevPosition.NextPosition = AktPos.NextPosition
                End If
                If AktPos.NextPosition IsNot Nothing Then
                    AktPos.NextPosition.PrevPosition = AktPos.PrevPosition
                End If

                Items.RemoveAt(i)
                AktPos.NextPosition = Nothing
                AktPos.PrevPosition = Nothing

                Return AktPos
            End If
        Next
        Return Nothing
    End Function

#End Region

#Region "Suchen/ItemIndex/Bearbeitung"
    Friend Sub DebugPrintAktCol()
        Dim ss As String = ""
        Dim c As clsBaseAuftragPosition


    End Sub

    Friend Function GetItemIndex(ByVal LfdNummer As quatero.ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition) As Integer
        Dim intVal As Integer

        Try
            ' Any exception from IndexOf becomes -1, the value IndexOf itself returns for an
            ' absent item.
            intVal = MyBase.IndexOf(LfdNummer)
        Catch ex As Exception
            intVal = -1
        End Try

        Return intVal
    End Function

    Public Overrides Function PositionenAusAnderemVorgangVorhanden(ByVal PosZuÜbernehmen As Microsoft.VisualBasic.Collection) As Boolean
        'überschreiben, wenn Check notwendig

        Return True
    End Function

    Public Overrides Function CreateNeuePosition() As quatero.Basis.datentypen.clsBasePosition
        Dim P As quatero.ProjektRegieAuftrag.Basis.clsBaseProjektRegiePosition
        P = CreatePosition(True)

        Return P
    End Function

    ''' <summary>
    ''' Uses the shared formatter so renumbered values match numbers formatted elsewhere.
    ''' </summary>
    Public Overrides Function FormatLfdNummer(ByVal LfdNr As Integer) As String
        Return evrovanProjektauftrag.FormatLfdNummer(LfdNr)
    End Function

#End Region
End Class
