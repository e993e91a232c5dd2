' Wraps one STLBBau record of an order position together with its detail records, holding each
' data value either in a private field or in a typed data row. While no row is attached, or
' TempMode is true, each data property reads and writes its field; otherwise it uses the row, and
' AuftragNr, Status and LfdZaehler are also pushed down to every loaded detail. Details is built
' lazily from the detail table of the parent position's collection, and its change handler turns
' adds, single removals and clears into new, deleted or removed rows in that table. The copy
' methods move values between the field side and the row side, and SaveChanges creates the row
' when needed and writes both tables through their table adapters.
Option Compare Text
Option Explicit On
Option Strict On
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_STLBBauTableAdapters
Imports Quatero.Projektauftrag.Datenzugriff.tblAuftrag_STLBBau_DetailsTableAdapters
Imports System.ComponentModel
Public Class clsAuftrag_STLBBauEntity
    Implements INotifyPropertyChanged

    Private objParentPos As clsAuftragPosition
    Public Property ParentPos() As clsAuftragPosition
        Get
            Return objParentPos
        End Get
        Set(value As clsAuftragPosition)
            objParentPos = value
            ' The three parent keys are copied through the property setters, so they land in the
            ' row when one is attached. Assigning AuftragNr first also triggers the lazy load of
            ' Details, which therefore selects detail rows by the LfdZaehler held before the
            ' parent's value is applied.
            If ParentPos IsNot Nothing Then
                AuftragNr = ParentPos.AuftragNr
                Status = CInt(ParentPos.AuftragStatusFürUnterpos)
                LfdZaehler = ParentPos.LfdZaehler
            End If
            PropertyChanged("ParentPos")
        End Set
    End Property

    ''' <summary>
    ''' True once a typed row is attached, either from the constructor or after SaveChanges has
    ''' created one.
    ''' </summary>
    Public ReadOnly Property DatenBelegt As Boolean
        Get
            Return objRow IsNot Nothing
        End Get
    End Property

    Private objSTLBBauDetails As ObjectModel.ObservableCollection(Of clsAuftrag_STLBBau_DetailsEntity)
    Public ReadOnly Property Details() As ObjectModel.ObservableCollection(Of clsAuftrag_STLBBau_DetailsEntity)
        Get
            ' Needs ParentPos to be set, because the first access reads its
            ' ParentPositionCollection. When that collection is not a clsPositionCollection, an
            ' empty list without a change handler is returned and kept.
            If objSTLBBauDetails Is Nothing Then
                Dim colpos As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
                objSTLBBauDetails = New ObjectModel.ObservableCollection(Of clsAuftrag_STLBBau_DetailsEntity)

                If colpos IsNot Nothing Then
                    Dim row As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow
                    For Each row In colpos.STLBBau_DetailsDataTable.Rows
                        ' Deleted and detached rows are skipped; reading the fields of a deleted
                        ' row would throw, and detached rows do not belong to the table's current
                        ' content.
                        If row.RowState <> DataRowState.Deleted AndAlso row.RowState <> DataRowState.Detached Then
                            ' Only details whose LfdZaehler matches this record's are taken, so
                            ' LfdZaehler is the link between the header and its details.
                            If row.LfdZaehler = LfdZaehler Then
                                objSTLBBauDetails.Add(New clsAuftrag_STLBBau_DetailsEntity(Me, row))
                            End If
                        End If
                    Next
                    ' Die verwalteten Datensätze überwachen!
                    AddHandler objSTLBBauDetails.CollectionChanged, AddressOf STLBBauDetailsCollectionChanged
                End If
            End If
            Return objSTLBBauDetails
        End Get
    End Property

    ''' <summary>
    ''' Mirrors edits of Details into the detail table. Only single-item adds and removes are
    ''' handled, plus Reset, which Details.Clear raises with neither NewItems nor OldItems.
    ''' </summary>
    Private Sub STLBBauDetailsCollectionChanged(sender As Object, e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            ' Hinzufügen
            Dim colpos As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
            Dim STLBBauDetails As clsAuftrag_STLBBau_DetailsEntity = TryCast(e.NewItems(0), clsAuftrag_STLBBau_DetailsEntity)
            Dim NewRow As Boolean = False
            Dim MaxLfd As Integer = 0
            If STLBBauDetails IsNot Nothing Then
                ' A detail created without a parent is adopted here, so the following checks can
                ' read Parent.objRow.
                If STLBBauDetails.Parent Is Nothing Then STLBBauDetails.Parent = Me
                ' A row is created only when the detail has none and this header already has its
                ' own row; CopyFromTemp then moves the detail's field values into the new row.
                If STLBBauDetails.Row Is Nothing AndAlso STLBBauDetails.Parent.objRow IsNot Nothing Then
                    Dim row As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow
                    row = CType(colpos.STLBBau_DetailsDataTable.NewRow, tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow)
                    STLBBauDetails.Row = row
                    STLBBauDetails.CopyFromTemp(STLBBauDetails)
                    NewRow = True
                End If
                ' An unnumbered detail gets one more than the highest LfdNummer among the others,
                ' or 1 if there are none. Example: others numbered 2, 5, 3 give 1 to 3, then 6,
                ' and 3 no longer counts, so the result is 6.
                If STLBBauDetails.LfdNummer = 0 Then
                    STLBBauDetails.LfdNummer = 1
                    For Each std In Details
                        If std.LfdNummer >= STLBBauDetails.LfdNummer AndAlso Not std.Equals(STLBBauDetails) Then
                            STLBBauDetails.LfdNummer = std.LfdNummer + 1
                        End If
                    Next
                End If
                STLBBauDetails.Status = CInt(ParentPos.AuftragStatusFürUnterpos)
                STLBBauDetails.AuftragNr = AuftragNr
                ' A zero LfdZaehler means the header has no counter yet, so the detail keeps its
                ' own.
                If LfdZaehler <> 0 Then STLBBauDetails.LfdZaehler = LfdZaehler

                ' The new row is added to the table only with a non-zero counter; otherwise it
                ' stays attached to the detail but outside the table.
                If NewRow AndAlso STLBBauDetails.Row IsNot Nothing AndAlso LfdZaehler <> 0 Then
                    colpos.STLBBau_DetailsDataTable.AddAuftrag_STLBBau_DetailsRow(STLBBauDetails.Row)
                End If
            End If

        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            ' Löschen
            Dim STLBBauDetails As clsAuftrag_STLBBau_DetailsEntity = TryCast(e.OldItems(0), clsAuftrag_STLBBau_DetailsEntity)
            ' Marks the removed detail's row for deletion; the delete is sent on the next adapter
            ' update in SaveChanges.
            STLBBauDetails.Row.Delete()

        ElseIf e.Action = Specialized.NotifyCollectionChangedAction.Reset Then
            ' alles löschen
            Dim colpos As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
            Dim row As tblAuftrag_STLBBau_Details.Auftrag_STLBBau_DetailsRow
            For Each row In colpos.STLBBau_DetailsDataTable.Rows
                ' Clearing removes every table row with this LfdZaehler, so Details.Clear in the
                ' copy methods also discards the stored details before new ones are added.
                If row.LfdZaehler = LfdZaehler Then
                    row.Delete()
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The typed header row; when it is Nothing, every data property falls back to its private
    ''' field.
    ''' </summary>
    Private objRow As tblAuftrag_STLBBau.Auftrag_STLBBauRow
    Public Property Row As tblAuftrag_STLBBau.Auftrag_STLBBauRow
        Get
            Return objRow
        End Get
        Set(value As tblAuftrag_STLBBau.Auftrag_STLBBauRow)
            objRow = value
            PropertyChanged("Row")
        End Set
    End Property

    ''' <summary>
    ''' When true, the data properties use their fields even though a row is attached, so edits can
    ''' be staged without touching the row.
    ''' </summary>
    Public Property TempMode As Boolean

    ''' <summary>
    ''' Takes Src's field values (not its row values) and writes them through the properties, i.e.
    ''' into the row when one is attached and TempMode is off. The parent keys always come from
    ''' ParentPos, not from Src.
    ''' </summary>
    Public Sub CopyFromTemp(ByVal Src As clsAuftrag_STLBBauEntity)
        AuftragNr = ParentPos.AuftragNr
        Status = CInt(ParentPos.AuftragStatusFürUnterpos)
        LfdZaehler = ParentPos.LfdZaehler
        KatName = Src.strKatName
        VersMonat = Src.intVersMonat
        VersJahr = Src.intVersJahr
        LB = Src.strLB
        Gruppe = Src.intGruppe
        Kgr = Src.strKgr
        If Src.Details IsNot Nothing Then
            ' Copying from itself keeps the existing details and lets each one move its own field
            ' values into its row; another source replaces the details with new copies.
            If Src.Equals(Me) Then
                For Each std In Src.Details
                    std.CopyFromTemp(std)
                Next
            Else
                Details.Clear()
                Dim NewDetails As clsAuftrag_STLBBau_DetailsEntity
                For Each std In Src.Details
                    NewDetails = New clsAuftrag_STLBBau_DetailsEntity(Me, Nothing)
                    NewDetails.CopyFromTemp(std)
                    Details.Add(NewDetails)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverse of CopyFromTemp: reads Src's properties and writes straight into this object's
    ''' fields, bypassing the row and the change notifications.
    ''' </summary>
    Public Sub CopyToTemp(ByVal Src As clsAuftrag_STLBBauEntity)

        strAuftragNr = ParentPos.AuftragNr
        intStatus = CInt(ParentPos.AuftragStatusFürUnterpos)
        intLfdZaehler = ParentPos.LfdZaehler
        strKatName = Src.KatName
        intVersMonat = Src.VersMonat
        intVersJahr = Src.VersJahr
        strLB = Src.LB
        intGruppe = Src.Gruppe
        strKgr = Src.Kgr
        ' An empty or missing source detail list leaves the current details untouched instead of
        ' clearing them.
        If Src.Details IsNot Nothing AndAlso Src.Details.Count > 0 Then
            Details.Clear()
            Dim NewDetails As clsAuftrag_STLBBau_DetailsEntity
            For Each std In Src.Details
                NewDetails = New clsAuftrag_STLBBau_DetailsEntity(Me)
                NewDetails.CopyToTemp(std)
                Details.Add(NewDetails)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Property-to-property copy, so values follow each side's row or field choice; the details are
    ''' rebuilt only when Src is another object.
    ''' </summary>
    Public Sub CopyFrom(ByVal Src As clsAuftrag_STLBBauEntity)
        AuftragNr = ParentPos.AuftragNr
        Status = CInt(ParentPos.AuftragStatusFürUnterpos)
        LfdZaehler = ParentPos.LfdZaehler
        KatName = Src.KatName
        VersMonat = Src.VersMonat
        VersJahr = Src.VersJahr
        LB = Src.LB
        Gruppe = Src.Gruppe
        Kgr = Src.Kgr
        If Src.Details IsNot Nothing AndAlso Not Src.Equals(Me) Then
            Dim colpos As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
            Details.Clear()
            Dim NewDetails As clsAuftrag_STLBBau_DetailsEntity
            For Each std In Src.Details
                NewDetails = New clsAuftrag_STLBBau_DetailsEntity(Me, Nothing)
                NewDetails.CopyFrom(std)
                Details.Add(NewDetails)
            Next
        End If
    End Sub

    ''' <summary>
    ''' The interface event is implemented privately under another name, so the public Sub
    ''' PropertyChanged is the only way to raise it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Public Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub


    ''' <summary>
    ''' Unlike the other backing fields, the three key fields are Friend and so can be set directly
    ''' within the assembly.
    ''' </summary>
    Friend strAuftragNr As String
    Public Property AuftragNr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then
                Return strAuftragNr
            Else
                Return objRow.AuftragNr
            End If
        End Get
        Set(ByVal value As String)
            ' Each setter writes to one side only, so a value set while TempMode is on stays out
            ' of the row until CopyFromTemp is called.
            If objRow Is Nothing OrElse TempMode Then
                strAuftragNr = value
            Else
                objRow.AuftragNr = value
            End If
            ' Reading Details here loads the details on first use, so setting a key requires
            ' ParentPos to be set.
            For Each std In Details
                std.AuftragNr = value
            Next
            PropertyChanged("AuftragNr")
        End Set
    End Property

    Friend intStatus As Integer
    Public Property Status() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intStatus Else Return objRow.Status
        End Get
        Set(ByVal Value As Integer)
            ' The row column is Int16, so CShort raises an overflow exception for values outside
            ' -32768 to 32767; VersMonat and VersJahr convert the same way.
            If objRow Is Nothing OrElse TempMode Then intStatus = Value Else objRow.Status = CShort(Value)
            For Each std In Details
                std.Status = Value
            Next
            PropertyChanged("Status")
        End Set
    End Property

    Friend intLfdZaehler As Integer
    Public Property LfdZaehler() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intLfdZaehler Else Return objRow.LfdZaehler
        End Get
        Set(ByVal Value As Integer)
            If objRow Is Nothing OrElse TempMode Then intLfdZaehler = Value Else objRow.LfdZaehler = Value
            For Each std In Details
                std.LfdZaehler = Value
            Next
            PropertyChanged("LfdZaehler")
        End Set
    End Property

    Private strKatName As String
    Public Property KatName() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strKatName Else Return objRow.KatName
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strKatName = value Else objRow.KatName = value
            PropertyChanged("KatName")
        End Set
    End Property

    Private intVersMonat As Integer
    Public Property VersMonat() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intVersMonat Else Return objRow.VersMonat
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intVersMonat = value Else objRow.VersMonat = CShort(value)
            PropertyChanged("VersMonat")
        End Set
    End Property

    Private intVersJahr As Integer
    Public Property VersJahr() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intVersJahr Else Return objRow.VersJahr
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intVersJahr = value Else objRow.VersJahr = CShort(value)
            PropertyChanged("VersJahr")
        End Set
    End Property

    Private strLB As String
    Public Property LB() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strLB Else Return objRow.LB
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strLB = value Else objRow.LB = value
            PropertyChanged("LB")
        End Set
    End Property


    Private intGruppe As Integer
    Public Property Gruppe() As Integer
        Get
            If objRow Is Nothing OrElse TempMode Then Return intGruppe Else Return objRow.Gruppe
        End Get
        Set(ByVal value As Integer)
            If objRow Is Nothing OrElse TempMode Then intGruppe = value Else objRow.Gruppe = value
            PropertyChanged("Gruppe")
        End Set
    End Property

    Private strKgr As String
    Public Property Kgr() As String
        Get
            If objRow Is Nothing OrElse TempMode Then Return strKgr Else Return objRow.Kgr
        End Get
        Set(ByVal value As String)
            If objRow Is Nothing OrElse TempMode Then strKgr = value Else objRow.Kgr = value
            PropertyChanged("Kgr")
        End Set
    End Property


    ''' <summary>
    ''' Saves the header first, then the details, each through its own adapter; both updates submit
    ''' the whole shared table, so pending changes of other positions' rows in that table are
    ''' written too.
    ''' </summary>
    Public Sub SaveChanges()
        Dim colpos As clsPositionCollection = TryCast(ParentPos.ParentPositionCollection, clsPositionCollection)
        Using hdr As New Auftrag_STLBBauTableAdapter
            Try
                If objRow Is Nothing Then
                    ' A row is created only when the header belongs to the parent's order and has
                    ' a KatName; under Option Compare Text both comparisons ignore case.
                    If ParentPos.AuftragNr = AuftragNr AndAlso KatName <> "" Then
                        objRow = colpos.STLBBauDataTable.NewAuftrag_STLBBauRow
                        ' With objRow now set, copying from itself pushes all field values into
                        ' the new row and lets the details do the same.
                        CopyFromTemp(Me)
                        colpos.STLBBauDataTable.AddAuftrag_STLBBauRow(objRow)
                        hdr.Update(colpos.STLBBauDataTable)
                    End If
                Else
                    If objRow.RowState <> DataRowState.Unchanged Then
                        Try
                            hdr.Update(colpos.STLBBauDataTable)
                        Catch exDBC As DBConcurrencyException
                            ' On a concurrency conflict the header table is reloaded from the
                            ' database, replacing its unsaved changes.
                            colpos.ReloadSTLBBauDataTable()
                        Catch ex As Exception
                        End Try
                    End If
                End If

            Catch ex As Exception

            End Try
        End Using
        Using hdrdetail As New Auftrag_STLBBau_DetailsTableAdapter
            Try
                'Details
                For Each row As clsAuftrag_STLBBau_DetailsEntity In Details
                    ' Details still without a row save themselves through the shared detail
                    ' adapter.
                    If row.Row Is Nothing Then
                        row.SaveChanges(hdrdetail)
                    End If
                Next
                ' Writes all pending detail rows, including those deleted through the change
                ' handler.
                hdrdetail.Update(colpos.STLBBau_DetailsDataTable)
            Catch DBException As DBConcurrencyException
                colpos.ReloadSTLBBau_DetailsDataTable()
            Catch ex As Exception

            End Try
        End Using
    End Sub


    ''' <summary>
    ''' Leaves ParentPos unset; ParentPos must be assigned before Details or any key setter is used.
    ''' </summary>
    Public Sub New()
    End Sub

    Public Sub New(ByVal AParentPos As clsAuftragPosition, ByVal R As tblAuftrag_STLBBau.Auftrag_STLBBauRow)
        ' The row is attached before ParentPos so that the parent keys copied in its setter are
        ' written into the row instead of the fields.
        objRow = R
        ParentPos = AParentPos
    End Sub
End Class
