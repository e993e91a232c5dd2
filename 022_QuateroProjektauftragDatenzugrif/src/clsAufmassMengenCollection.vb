' Manages the measurement quantity positions of one order number and sheet number, each position
' wrapping a row of a typed quantities table that table adapters load lazily with AuftragNr and
' BlattNr as the filter. LoadAufmaßmengen fills the table and turns each row, sorted by
' Position_LfdZaehler, into a position, then builds a key index on LfdZaehler that ItemLfdZaehler
' reads. New rows are added through CreatePosition(True) and written back, together with edits and
' deletions, by SaveDataTableToDB. The Item_ filters return new collections from the overridable
' factory. AuftragNr and BlattNr must be set before either table is first read, because they are
' the load keys.
Option Compare Text
Imports System.Data
Imports System.Collections.ObjectModel

Public Class clsAufmassMengenCollection
    Inherits Global.Quatero.Basis.Datentypen.clsBasePositionCollection

#Region "Properties"
    Public Property AuftragNr As String
    Public Property AuftragStatus As evrovanProjektauftrag.TypAuftragStatus
    Public Property SonstKey As String
    Public Property BlattNr As String
    Public Property ParentAufmassBlatt As clsAufmassBlatt

    Private objParentPosition As clsAuftragPosition
    Public Property ParentPosition As clsAuftragPosition
        Get
            Return objParentPosition
        End Get
        Set(ByVal value As clsAuftragPosition)
            objParentPosition = value
            MyPropertyChanged("ParentPosition")
        End Set
    End Property
    ''' <summary>
    ''' Loaded on first read with the AuftragNr and BlattNr current at that moment; later changes to
    ''' those keys do not reload it unless the table is first set back to Nothing.
    ''' </summary>
    Private objTableAufmassMengen As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
    Public Property TableAufmassMengen As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable
        Get
            If (objTableAufmassMengen Is Nothing) Then
                Dim DA As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
                objTableAufmassMengen = DA.GetDataByAuftragNrBlattNr(AuftragNr, BlattNr)
                DA = Nothing
            End If
            Return objTableAufmassMengen
        End Get
        Set(ByVal value As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenDataTable)
            objTableAufmassMengen = value
        End Set
    End Property

    Private objDAMengenDetails As tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
    Private objDSMengenDetails As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable
    Private objTableAufmassMengenDetails As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable
    ''' <summary>
    ''' Same lazy loading as TableAufmassMengen, but assigning a table also raises a change
    ''' notification for this property.
    ''' </summary>
    Public Property TableAufmassMengenDetails As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable
        Get
            If (objTableAufmassMengenDetails Is Nothing) Then
                Dim DA As New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
                objTableAufmassMengenDetails = DA.GetDataByAuftragNrBlattNr(AuftragNr, BlattNr)
                DA = Nothing
            End If
            Return objTableAufmassMengenDetails
        End Get
        Set(ByVal value As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable)
            objTableAufmassMengenDetails = value
            MyPropertyChanged("TableAufmassMengenDetails")
        End Set
    End Property

    Public ReadOnly Property AufmassMengenDetails As tblAuftrag_Aufmass_Mengen_Details.Auftrag_Aufmass_Mengen_DetailsDataTable
        Get
            If (TableAufmassMengenDetails Is Nothing) AndAlso AuftragNr <> "" AndAlso BlattNr <> "" Then
                Dim DA As New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
                TableAufmassMengenDetails = DA.GetDataByAuftragNrBlattNr(AuftragNr, BlattNr)
            End If
            Return TableAufmassMengenDetails
        End Get
    End Property
#End Region

#Region "CellProperties"
#End Region

#Region "Basismethoden"
    Public Overrides Function CreateItemsCollection() As Object
        Dim coll As New ObservableCollection(Of clsAufmassPosition)
        Return coll
    End Function

    Public Overrides Function CreatePosition() As Basis.Datentypen.clsBasePosition
        Dim obj As New clsAufmassPosition(Me, Me.ParentPosition, Nothing)
        obj.AuftragNr = Me.AuftragNr
        obj.BlattNr = Me.BlattNr
        obj.ParentCollection = Me
        Return obj
    End Function

    ''' <summary>
    ''' Writes this collection's order and sheet keys into the row, overwriting whatever it held, so
    ''' any row wrapped here belongs to this order and sheet.
    ''' </summary>
    Public Overrides Function CreatePosition(objRow As DataRow) As Basis.Datentypen.clsBasePosition
        Dim obj As New clsAufmassPosition(Me, Me.ParentPosition, objRow)
        objRow("Aufmaß_Mengen_AuftragNr") = Me.AuftragNr
        objRow("Auftrag_Position_AuftragNr") = Me.AuftragNr
        objRow("BlattNr") = Me.BlattNr
        obj.ParentCollection = Me
        Return obj
    End Function

    ''' <summary>
    ''' With True, a new row is appended to TableAufmassMengen, loading it first if needed, so it is
    ''' saved as an insert on the next SaveDataTableToDB; with False the position has no row at all.
    ''' </summary>
    Public Overrides Function CreatePosition(ByVal CreateNewDataRow As Boolean) As Basis.Datentypen.clsBasePosition
        If CreateNewDataRow Then
            Dim DA As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
            Dim NewTableRow As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow
            NewTableRow = TableAufmassMengen.NewRow
            TableAufmassMengen.Rows.Add(NewTableRow)
            Return Me.CreatePosition(NewTableRow)
        Else
            Return Me.CreatePosition()
        End If
    End Function

    Public Overrides Sub SaveDataTableToDB()
        Dim DA As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
        ' Update sends each row according to its RowState: added rows are inserted, modified rows
        ' updated, deleted rows removed.
        DA.Update(Me.TableAufmassMengen)
    End Sub

    Public Overrides Sub StrukturdatenAktualisieren(ByVal StartPos As String)
    End Sub

    Public Overrides Sub NeuNummerieren()
    End Sub

    ''' <summary>One new quantity row a number; the rows go to the database with SaveDataTableToDB.</summary>
    Public Overrides Function InsertPositionInDB(LfdNummer() As String, Zeilentyp As Integer) As Collection(Of Basis.Datentypen.clsBasePosition)
        Dim NewPosCol As New Collection(Of Basis.Datentypen.clsBasePosition)
        ' An empty array gives an empty collection and adds no rows.
        For Each Nr As String In LfdNummer
            NewPosCol.Add(CreatePosition(True))
        Next
        Return NewPosCol
    End Function

    Public Overrides Sub DeleteFromDataTable(Pos As Basis.Datentypen.clsBasePosition)
        Dim objPos As clsAufmassPosition = TryCast(Pos, clsAufmassPosition)
        ' Delete throws on a row that is already deleted, hence the RowState check; an added row
        ' that was never saved disappears from the table at once, while others are removed from
        ' the database by SaveDataTableToDB.
        If objPos IsNot Nothing AndAlso objPos.Row IsNot Nothing AndAlso objPos.Row.RowState <> DataRowState.Deleted Then objPos.Row.Delete()
    End Sub

    Public Overrides Function PosEqualsDataRow(Pos As Basis.Datentypen.clsBasePosition, Row As DataRow) As Boolean
        Dim objPos As clsAufmassPosition = TryCast(Pos, clsAufmassPosition)
        ' Compares by reference, so an equal copy of the row does not match.
        Return objPos IsNot Nothing AndAlso objPos.Row Is Row
    End Function

#End Region


#Region "Zusaetzliche Methoden"
    Public Overridable Function Clone() As clsAufmassMengenCollection
        Return Nothing
    End Function
    ''' <summary>
    ''' Unlike CreatePosition(), this leaves AuftragNr, BlattNr and ParentCollection unset; callers
    ''' such as Item_LfdZaehler set them.
    ''' </summary>
    Public Overridable Function CreateAufmassPosition() As clsAufmassPosition
        Dim obj As New clsAufmassPosition(Me, Me.ParentPosition, Nothing)
        Return obj
    End Function

    ''' <summary>
    ''' Keys are "K" plus LfdZaehler, so counter 7 is stored as "K7". It stays Nothing until
    ''' LoadAufmaßmengen or UpdateLfdZaehlerIndex has run, so ItemLfdZaehler needs one of them
    ''' first.
    ''' </summary>
    Private objIndexLfdZaehler As Collection
    Public Function ItemLfdZaehler(ByVal LfdZaehler As Integer) As clsAufmassPosition
        If objIndexLfdZaehler.Contains("K" & LfdZaehler) Then
            Return objIndexLfdZaehler("K" & LfdZaehler)
        End If
        Return Nothing
    End Function


    Public Function LoadAufmaßmengen() As Integer

        ' Runs only while the table has not been loaded, so a second call does nothing; reading
        ' TableAufmassMengen in the query below is what triggers the load. The result is always 0.
        If Me.objTableAufmassMengen Is Nothing Then
            Dim DA As New tblAuftrag_Aufmass_MengenTableAdapters.Auftrag_Aufmaß_MengenTableAdapter
            Dim qMengen = From s In TableAufmassMengen
                        Select s Order By s.Position_LfdZaehler

            If Items Is Nothing Then
                Items = Me.CreateItemsCollection
            Else
                Me.Clear()
            End If
            Dim AufmassMengenPos As clsAufmassPosition
            Dim MengenRow As tblAuftrag_Aufmass_Mengen.Auftrag_Aufmaß_MengenRow

            objDAMengenDetails = New tblAuftrag_Aufmass_Mengen_DetailsTableAdapters.Auftrag_Aufmass_Mengen_DetailsTableAdapter
            ' The detail table is reloaded here through the field, so no change notification is
            ' raised.
            objTableAufmassMengenDetails = objDAMengenDetails.GetDataByAuftragNrBlattNr(AuftragNr, BlattNr)

            objIndexLfdZaehler = New Collection
            For Each MengenRow In qMengen
                AufmassMengenPos = Me.CreatePosition(MengenRow)
                AufmassMengenPos.ParentPositionCollection = Me
                Me.Add(AufmassMengenPos)
                ' Collection.Add throws on a duplicate key, so each LfdZaehler must occur at most
                ' once on the sheet.
                objIndexLfdZaehler.Add(AufmassMengenPos, "K" & AufmassMengenPos.LfdZaehler)
            Next

        End If

        Return 0
    End Function

    ''' <summary>
    ''' Needed after counters change or positions are added or removed, since the index is not kept
    ''' up to date otherwise; the same uniqueness rule as in LoadAufmaßmengen applies.
    ''' </summary>
    Public Sub UpdateLfdZaehlerIndex()
        objIndexLfdZaehler = New Collection
        Dim Pos As clsAufmassPosition
        For Each Pos In Me.Items
            objIndexLfdZaehler.Add(Pos, "K" & Pos.LfdZaehler)
        Next
    End Sub

    ''' <summary>
    ''' Overridable factory so that a derived collection returns filter results of its own type.
    ''' </summary>
    Public Overridable Function CreateAufmassMengenCollection() As clsAufmassMengenCollection
        Return New clsAufmassMengenCollection
    End Function

    Public Function Item_BlattNrLfdZaehler(ByVal BlattNr As String,
                                           ByVal LfdZaehler As Integer) As clsAufmassMengenCollection
        Dim Coll As clsAufmassMengenCollection = CreateAufmassMengenCollection(), Pos As clsAufmassPosition
        For Each Pos In Me.Items
            ' Under Option Compare Text the BlattNr comparison ignores case.
            If Pos.BlattNr = BlattNr AndAlso Pos.LfdZaehler = LfdZaehler Then
                Coll.Add(Pos)
            End If
        Next
        Return Coll
    End Function

    Public Function Item_LfdZaehler(ByVal LfdZaehler As Integer) As clsAufmassMengenCollection
        Dim Coll As clsAufmassMengenCollection = CreateAufmassMengenCollection(), Pos As clsAufmassPosition
        Dim IndexNeueKoll As New Collection

        For Each Pos In Me.Items
            ' Without a parent position every item is taken, whatever its LfdZaehler; with one,
            ' only matching items are indexed, keyed by sheet and counter.
            If ParentPosition Is Nothing Then
                Coll.Add(Pos)
            ElseIf Pos.LfdZaehler = LfdZaehler Then
                IndexNeueKoll.Add(Pos, "K" & Pos.BlattNr & ";" & Pos.LfdZaehler)
            End If
        Next

        If Not ParentPosition Is Nothing Then
            ' Returns one position per sheet of the order, in sheet order. Example: sheets 1, 2
            ' and 3, counter 5, and a quantity only on sheet 2 give a new empty position, the
            ' existing one and another new empty position.
            For Each AufmassBlatt As clsAufmassBlatt In ParentPosition.ParentPositionCollection.Projektauftrag.AufmassBlaetter.Items
                ' A failed lookup is treated the same as a missing entry.
                Try
                    If IndexNeueKoll.Contains("K" & AufmassBlatt.BlattNr & ";" & LfdZaehler) Then
                        Pos = IndexNeueKoll("K" & AufmassBlatt.BlattNr & ";" & LfdZaehler)
                    Else
                        Pos = Nothing
                    End If
                Catch ex As Exception
                    Pos = Nothing
                End Try
                If Pos Is Nothing Then
                    Pos = CreateAufmassPosition()
                    Pos.BlattNr = AufmassBlatt.BlattNr
                    Pos.LfdZaehler = LfdZaehler
                    Pos.AuftragNr = AuftragNr
                End If
                Pos.ParentCollection = Me
                Coll.Add(Pos)
            Next
        End If

        Return Coll
    End Function

    Public Function Item_ZuPosition(ByVal Pos As clsAuftragPosition) As clsAufmassMengenCollection
        Dim Coll As clsAufmassMengenCollection = CreateAufmassMengenCollection(), AufmassPos As clsAufmassPosition
        ' Set before filling, so the result is tied to the given order position; positions match
        ' on LfdZaehler alone.
        Coll.ParentPosition = Pos
        For Each AufmassPos In Me.Items
            If AufmassPos.LfdZaehler = Pos.LfdZaehler Then Coll.Add(AufmassPos)
        Next
        Return Coll
    End Function

    Public Function Remove_LfdZaehler(ByVal LfdZaehler As Integer) As Collection
        Dim RemovePos As New Collection
        'Aufmass
        Dim AufmassPos As clsAufmassPosition
        Dim Pos As clsAufmassPosition
        ' Matches are collected first because removing from Items while enumerating it would break
        ' the loop.
        For Each AufmassPos In Me.Items
            If AufmassPos.LfdZaehler = LfdZaehler Then
                RemovePos.Add(AufmassPos)
            End If
        Next
        For Each Pos In RemovePos
            Me.Items.Remove(Pos)
            Pos.Delete()
        Next

        ' Returns the removed positions so the caller can still work with them.
        Return RemovePos
    End Function

    Public Function ExistErfassteMenge() As Boolean
        Dim AufmassMenge As clsAufmassPosition
        For Each AufmassMenge In Me.Items
            ' Placeholder positions, such as those Item_LfdZaehler creates for sheets without a
            ' quantity, have no row, so only row-backed positions count as recorded.
            If Not AufmassMenge.Row Is Nothing Then
                Return True
            End If
        Next
        Return False
    End Function


#End Region


#Region "Konstruktor / Destruktor"
    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' ParentPosition is assigned through the property, so a change notification is raised during
    ''' construction.
    ''' </summary>
    Public Sub New(ByVal ParentAufmassblatt As clsAufmassBlatt, ByVal Parent As clsAuftragPosition)
        Me.ParentPosition = Parent
        Me.ParentAufmassBlatt = ParentAufmassblatt
    End Sub

#End Region


End Class
