' Holds the file-link rows of one order position and wraps each row in a clsPositionDateilink
' item. Assigning ParentPos copies its AuftragStatus and loads the links. When the parent sits in
' a clsPositionCollection, the rows come from that collection's shared DateilinksTable and
' adapter, filtered by the parent's LfdZaehler. Otherwise they are queried from the database into
' this collection's own table. DeleteFromDataTable only marks rows deleted, and SaveDataTableToDB
' sends all pending changes back through Adapter. Option Compare Text makes the string comparisons
' below case-insensitive.
Option Compare Text
Imports System.Collections.ObjectModel
Imports Quatero.ProjektRegieauftrag.Basis

Public Class clsPositionDateilinksCollection
    Inherits clsBasePositionCollection

    ''' <summary>
    ''' Own table, used only while the parent has no parent collection; otherwise the getter returns
    ''' the shared table and this field is ignored.
    ''' </summary>
    Private objDateilinksDataTable As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable
    Private objParentPos As clsAuftragPosition

    ''' <summary>
    ''' Kopieroptionen and OZNeuBerechnen are not used; only the positions and the insertion point
    ''' reach the base copy.
    ''' </summary>
    Public Overrides Sub CopyPositionen(PosToCopyCol As Collection, EinfügenVor As ProjektRegieauftrag.Basis.clsBaseProjektRegiePosition, Kopieroptionen As ProjektRegieauftrag.Basis.ProjektRegieGlobals.TypPositionKopieroptionen, OZNeuBerechnen As Boolean)
        MyBase.CopyPositionen(PosToCopyCol, EinfügenVor)
    End Sub

    ''' <summary>
    ''' Searches the order's VAT rates for the current AuftragStatus and SonstKey one by one. An ID
    ''' with no match, for example 3 when only 1 and 2 exist, yields 0 rather than an error.
    ''' </summary>
    Public Overrides Function GetMWSTSatz(AMWSTID As Byte) As Double
        Dim objAuftrag As clsProjektauftrag = Me.Projektauftrag
        For Each objMWSt As clsProjektMWSTSatz In objAuftrag.GetMWSTSaetze(AuftragStatus, SonstKey)
            If objMWSt.ID = AMWSTID Then
                Return objMWSt.MWSTSatzDezimal
            End If
        Next
        Return 0
    End Function

    ''' <summary>
    ''' The shared table of the parent's collection wins over the value stored by the setter, so
    ''' setting this property has no visible effect while such a collection exists.
    ''' </summary>
    Public Property DateilinksDataTable() As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable
        Get
            Try
                If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                    Return DirectCast(ParentPos.ParentPositionCollection, clsPositionCollection).DateilinksTable
                Else
                    ' Reaching the fallback breaks into an attached debugger but still returns the
                    ' own table.
                    If Debugger.IsAttached Then Debugger.Break()
                    Return objDateilinksDataTable
                End If
            Catch ex As Exception
                ' A failing cast or access is shown as a message only with a debugger attached;
                ' the caller then receives Nothing.
                If Debugger.IsAttached Then
                    MsgBox(ex.Message)
                End If
            End Try
            Return Nothing
        End Get
        Set(value As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksDataTable)
            objDateilinksDataTable = value
        End Set
    End Property

    ''' <summary>
    ''' Assigning a non-Nothing parent has side effects: it overwrites AuftragStatus and immediately
    ''' runs DateilinksLaden. Assigning Nothing only clears the reference.
    ''' </summary>
    Public Property ParentPos() As clsAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(value As clsAuftragPosition)
            objParentPos = value
            If objParentPos IsNot Nothing Then
                AuftragStatus = objParentPos.AuftragStatus
                DateilinksLaden()
            End If
        End Set
    End Property

    ''' <summary>
    ''' Prefers the adapter of the parent's collection and falls back to the own field when there is
    ''' no such collection or it has no AdapterDateilinks.
    ''' </summary>
    Public Property Adapter As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
        Get
            If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
                Dim objCollection As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                If objCollection IsNot Nothing AndAlso objCollection.AdapterDateilinks IsNot Nothing Then
                    Return objCollection.AdapterDateilinks
                End If
            End If
            Return objAdapter
        End Get
        Set(value As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter)
            objAdapter = value
        End Set
    End Property
    Private objAdapter As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter

    ''' <summary>
    ''' ParentPos must not be Nothing, because its AuftragStatus is read first. Going through the
    ''' property setter means a new collection is already loaded when the constructor returns.
    ''' </summary>
    Sub New(ParentPos As clsAuftragPosition)
        Me.AuftragStatus = ParentPos.AuftragStatus
        Me.ParentPos = ParentPos
    End Sub

    Public Overrides Function CreateCollection() As ProjektRegieauftrag.Basis.clsBasePositionCollection
        ' The new collection shares the same parent and therefore loads the same links straight
        ' away.
        Return New clsPositionDateilinksCollection(ParentPos)
    End Function

    Public Overrides Function CreateItemsCollection() As Object
        Return New System.Collections.ObjectModel.ObservableCollection(Of clsPositionDateilink)
    End Function

    Public Overrides Function CreatePosition() As Basis.Datentypen.clsBasePosition
        Return New clsPositionDateilink(Me, False)
    End Function

    Public Overrides Function CreatePosition(objRow As System.Data.DataRow) As Basis.Datentypen.clsBasePosition
        Return New clsPositionDateilink(Me, objRow)
    End Function

    Public Overrides Function CreatePosition(CreateNewDataRow As Boolean) As Basis.Datentypen.clsBasePosition
        Dim NewPos As New clsPositionDateilink(Me, CreateNewDataRow)
        Return NewPos
    End Function

    ''' <summary>
    ''' DataRow.Delete only marks the row; the database row is removed when SaveDataTableToDB runs
    ''' Adapter.Update. Positions of another type, or without a row, are ignored.
    ''' </summary>
    Public Overrides Sub DeleteFromDataTable(Pos As Basis.Datentypen.clsBasePosition)
        Dim objPos As clsPositionDateilink = TryCast(Pos, clsPositionDateilink)
        If objPos IsNot Nothing AndAlso objPos.objRow IsNot Nothing Then
            objPos.objRow.Delete()
        End If
    End Sub

    Public Overridable Sub DateilinksLaden()
        If ParentPos IsNot Nothing AndAlso ParentPos.ParentPositionCollection IsNot Nothing Then
            ' An empty or missing AuftragNr loads nothing, yet the method still exits without
            ' querying the database.
            If ParentPos.ParentPositionCollection.AuftragNr IsNot Nothing AndAlso ParentPos.ParentPositionCollection.AuftragNr <> "" Then
                With DirectCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                    ' Gives the shared collection a status only if it has none yet, so an already
                    ' fixed status is kept.
                    If .AuftragStatus = evrovanProjektauftrag.TypAuftragStatus.StatusNichtFestgelegt Then
                        .AuftragStatus = AuftragStatus
                    End If
                End With
                ' Picks the shared-table rows whose LfdZaehler equals the parent's, so each
                ' position sees only its own links.
                Dim DRows = From data In DirectCast(ParentPos.ParentPositionCollection, clsPositionCollection).DateilinksTable _
                                        Where (data.LfdZaehler = ParentPos.LfdZaehler)


                For Each DRow In DRows.ToList
                    Dim NewPos As clsPositionDateilink = CreateDateilink(DRow)
                    NewPos.ParentPos = ParentPos
                    Add(NewPos)
                Next
            End If
            ' The shared-table branch ends here and never reads from the database.
            Exit Sub
        Else
            Dim bolDisposeAdapter As Boolean
            Dim objAdapter As tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
            If Adapter Is Nothing Then
                bolDisposeAdapter = True
                objAdapter = New tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
                If Me.objAdapter Is Nothing Then
                    Me.objAdapter = objAdapter
                End If
            Else
                objAdapter = Adapter
                Try
                    Dim tmpAdapter As New tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
                    ' Queries by AuftragNr, the status mapped through GetStatusFürUnterpos,
                    ' SonstKey and LfdZaehler using a separate adapter. If that fails, the catch
                    ' block retries with a newly created adapter.
                    DateilinksDataTable = tmpAdapter.GetDataByAuftragNr_Status_SonstKey_LfdZaehler(ParentPos.AuftragNr, evrovanProjektauftrag.GetStatusFürUnterpos(ParentPos.AuftragStatus), ParentPos.SonstKey, ParentPos.LfdZaehler)
                    tmpAdapter = Nothing
                Catch ex As Exception
                    objAdapter = New tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
                    DateilinksDataTable = objAdapter.GetDataByAuftragNr_Status_SonstKey_LfdZaehler(ParentPos.AuftragNr, evrovanProjektauftrag.GetStatusFürUnterpos(ParentPos.AuftragStatus), ParentPos.SonstKey, ParentPos.LfdZaehler)
                End Try
            End If
            ' Empties the items before refilling, so a reload replaces the list instead of
            ' appending to it.
            Clear()
            For Each DR As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow In DateilinksDataTable.Rows
                Dim NewPos As clsPositionDateilink = CreateDateilink(DR)
                NewPos.ParentPos = ParentPos
                Add(NewPos)
            Next
            If bolDisposeAdapter Then
                objAdapter = Nothing
            End If
        End If
    End Sub

    ''' <summary>
    ''' CheckTempFelder runs on every item before the update. Update errors only reach debug output
    ''' and are swallowed, so callers get no sign of failure.
    ''' </summary>
    Public Overrides Sub SaveDataTableToDB()
        For Each objPos As clsPositionDateilink In Items
            objPos.CheckTempFelder()
        Next
        Try
            Adapter.Update(DateilinksDataTable)
        Catch ex As Exception
            Debug.Print("Fehler " & ex.Message & " Dateilinks SaveDataTableToDB")
        End Try
    End Sub

    ''' <summary>
    ''' Writes only when exactly one article has the number; zero or two matches write nothing.
    ''' </summary>
    Public Sub SaveToArtikel(Nummer As Integer)
        Dim objArtikelAdapter As New ProjektRegieauftrag.Basis.tblArtikelTableAdapters.ArtikelTableAdapter
        Dim Artikel As ProjektRegieauftrag.Basis.tblArtikel.ArtikelDataTable
        Artikel = objArtikelAdapter.GetDataByNummer(Nummer)
        If Artikel.Rows.Count = 1 Then
            SaveToArtikel(CType(Artikel.Rows(0), ProjektRegieauftrag.Basis.tblArtikel.ArtikelRow))
        End If
    End Sub

    Public Sub SaveToArtikel(ArtikelRow As ProjektRegieauftrag.Basis.tblArtikel.ArtikelRow)
        ' Both HKZ and BestellNr must be non-empty. Existing image rows for that key are loaded
        ' first, new rows are appended for links whose DateitypID is 1, and Update inserts them.
        If ArtikelRow.HKZ <> "" AndAlso ArtikelRow.BestellNr <> "" Then
            Dim objArtikelbilderAdapter As New ProjektRegieauftrag.Basis.tblArtikel_BilderTableAdapters.Artikel_BilderTableAdapter
            Dim objArtikelbilderTable As ProjektRegieauftrag.Basis.tblArtikel_Bilder.Artikel_BilderDataTable
            objArtikelbilderTable = objArtikelbilderAdapter.GetDataByHKZ_BestellNr(ArtikelRow.HKZ.ToString, ArtikelRow.BestellNr.ToString)
            For Each Pos As clsPositionDateilink In Items
                If Pos.DateitypID = 1 Then
                    objArtikelbilderTable.AddArtikel_BilderRow(ArtikelRow.HKZ, ArtikelRow.BestellNr, 1, Pos.Dateiname)
                End If
            Next
            objArtikelbilderAdapter.Update(objArtikelbilderTable)
        End If

    End Sub

    ''' <summary>
    ''' Adds the new item to this collection before returning it, so the caller receives an item
    ''' that is already a member.
    ''' </summary>
    Public Overridable Function CreateDateilink(Row As tblAuftrag_Positionen_Dateilinks.Auftrag_Positionen_DateiLinksRow) As clsPositionDateilink
        Dim DateilinkPos As New clsPositionDateilink(Me, Row)
        Add(DateilinkPos)
        Return DateilinkPos
    End Function

    ''' <summary>
    ''' Sorts LfdNummer, then inserts one placeholder row per entry using the parent's keys. For
    ''' example, two entries give two inserts, two refills and two returned positions.
    ''' </summary>
    Public Overrides Function InsertPositionInDB(LfdNummer() As String, Zeilentyp As Integer) As Collection(Of Basis.Datentypen.clsBasePosition)
        Dim UnterLfdNR As Integer = ParentPos.LfdZaehler
        Dim Path As String
        Dim Command As New SqlClient.SqlCommand
        Dim NewPosCol As New Collection(Of Basis.Datentypen.clsBasePosition)
        Array.Sort(LfdNummer)

        Dim objInsertAdapter As New tblAuftrag_Positionen_DateilinksTableAdapters.Auftrag_Positionen_DateiLinksTableAdapter
        For Each Path In LfdNummer
            objInsertAdapter.Insert(ParentPos.AuftragNr, evrovanProjektauftrag.GetStatusFürUnterpos(ParentPos.AuftragStatus), ParentPos.SonstKey, UnterLfdNR, 0, 0, 0, "", False)
            ' ClearBeforeFill is switched off so the refill keeps the rows already in the table,
            ' and it is restored afterwards so later fills replace the table again.
            Adapter.ClearBeforeFill = False
            Adapter.FillByAuftragNr_Status_SonstKey_LfdZaehler(DateilinksDataTable, ParentPos.AuftragNr, evrovanProjektauftrag.GetStatusFürUnterpos(ParentPos.AuftragStatus), ParentPos.SonstKey, ParentPos.LfdZaehler)
            Adapter.ClearBeforeFill = True
            ' The new position is built from the last row of PosDataTable.
            NewPosCol.Add(CreatePosition(PosDataTable.Rows(PosDataTable.Rows.Count - 1)))
        Next
        Return NewPosCol
    End Function

    ''' <summary>
    ''' Overridden with an empty body, so calling it on this collection does nothing.
    ''' </summary>
    Public Overrides Sub NeuNummerieren()

    End Sub

    ''' <summary>
    ''' Any position is treated as matching any row.
    ''' </summary>
    Public Overrides Function PosEqualsDataRow(Pos As Basis.Datentypen.clsBasePosition, Row As System.Data.DataRow) As Boolean
        Return True
    End Function

    ''' <summary>
    ''' Overridden with an empty body, so structure updates do nothing here.
    ''' </summary>
    Public Overrides Sub StrukturdatenAktualisieren(StartPos As String)

    End Sub
End Class
