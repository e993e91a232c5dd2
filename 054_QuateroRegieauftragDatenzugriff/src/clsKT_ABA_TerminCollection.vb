' Keeps an observable list of Termin entities in step with a typed data table that holds the rows
' of one Regieauftrag's AuftragNr. The constructor loads the table and wraps each row in an
' entity. Only then does it subscribe to CollectionChanged, so the initial load is not written
' back. After that, a single-item add gives the entity a row, the order number and the next
' running number, and puts the row into the table. A removal deletes the row and saves at once.
Option Compare Text

Imports System.Collections.ObjectModel
Imports System.Collections.Specialized

Public Class clsKT_ABA_TerminCollection
    Inherits ObservableCollection(Of clsKT_ABA_TerminEntity)

    Public Property Regieauftrag As clsRegieauftrag

    Private blnInitialLadung As Boolean

    Public ReadOnly Property MaxLfdNr As String
        Get
            ' An empty list gives 0, returned as the string "0". Otherwise this is the LfdNr of
            ' the last item, which is the highest only while the items stay in ascending order.
            If Count > 0 Then
                Return Me.Last.LfdNr
            Else
                Return 0
            End If
        End Get
    End Property

    Public Function AddTermin() As clsKT_ABA_TerminEntity
        Dim P As clsKT_ABA_TerminEntity

        P = New clsKT_ABA_TerminEntity(Me, Table.NewKT_ABA_TerminRow)
        P.Nummer = Me.Regieauftrag.AuftragNr
        P.LfdNr = NeueLfdNr()
        Add(P)
        Return P
    End Function

    ''' <summary>
    ''' Under Option Compare Text the maximum is found by text comparison. That is only numeric
    ''' because every value is formatted to two digits. For example "01","03","02" gives "03", then
    ''' Val 3 + 1 = 4, returned as "04".
    ''' </summary>
    Private Function NeueLfdNr() As String
        Dim Max As String

        If Me.Count > 0 Then
            Max = ""
            For Each D As clsKT_ABA_TerminEntity In Me
                If D.LfdNr > Max Then
                    Max = D.LfdNr
                End If
            Next

            Return Format(Val(Max) + 1, "00")
        Else
            Return "01"
        End If
    End Function

    Private Sub ItemsCollectionChanged(ByVal sender As Object,
            ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        Dim P As clsKT_ABA_TerminEntity

        If blnInitialLadung Then
            Exit Sub
        End If

        ' Only single-item changes are handled, and the add branch is tested first. Reset or
        ' multi-item changes do nothing.
        If e.NewItems IsNot Nothing AndAlso e.NewItems.Count = 1 Then
            P = TryCast(e.NewItems.Item(0), clsKT_ABA_TerminEntity)
            If P IsNot Nothing Then
                If P.Row Is Nothing Then
                    P.Row = Table.NewKT_ABA_TerminRow
                    P.CopyFromTemp(P)
                    P.Nummer = Me.Regieauftrag.AuftragNr
                    P.LfdNr = NeueLfdNr()
                End If

                P.ParentCollection = Me
                ' An add only puts the row into the table and nothing is saved until SaveChanges
                ' runs. A removal saves at once.
                Table.AddKT_ABA_TerminRow(P.Row)
            End If
        ElseIf e.OldItems IsNot Nothing AndAlso e.OldItems.Count = 1 Then
            P = TryCast(e.OldItems.Item(0), clsKT_ABA_TerminEntity)
            ' The Deleted check keeps the same row from being deleted twice.
            If P IsNot Nothing AndAlso P.Row IsNot Nothing AndAlso
                    P.Row.RowState <> Data.DataRowState.Deleted Then
                P.Row.Delete()
                SaveChanges()
            End If
            OnPropertyChanged(New System.ComponentModel.PropertyChangedEventArgs("MaxLfdNr"))
        End If
    End Sub

    Private objTable As tblKT_ABA_Termin.KT_ABA_TerminDataTable

    Public ReadOnly Property Table As tblKT_ABA_Termin.KT_ABA_TerminDataTable
        Get
            Return objTable
        End Get
    End Property

    Public Sub SaveChanges()
        Dim AdaptMulti As New tblKT_ABA_TerminTableAdapters.KT_ABA_TerminTableAdapter
        Try
            AdaptMulti.Update(objTable)
        Catch EX As System.Data.DBConcurrencyException
            ' On a concurrency conflict the table is refilled for this AuftragNr without being
            ' cleared first. Any other exception is caught and ignored, so callers cannot tell
            ' whether the save succeeded.
            AdaptMulti.ClearBeforeFill = False
            AdaptMulti.FillByNummer(objTable, Me.Regieauftrag.AuftragNr)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TableToCol()
        For Each R As tblKT_ABA_Termin.KT_ABA_TerminRow In objTable.Rows
            Add(New clsKT_ABA_TerminEntity(Me, R))
        Next
    End Sub

    Sub New(AParentPos As clsRegieauftrag)
        Dim AdaptMulti As New tblKT_ABA_TerminTableAdapters.KT_ABA_TerminTableAdapter

        Me.Regieauftrag = AParentPos
        objTable = AdaptMulti.GetDataByNummer(Me.Regieauftrag.AuftragNr)

        TableToCol()
        ' Subscribing after TableToCol keeps the Adds of the initial load from putting their rows
        ' into the table a second time.
        AddHandler CollectionChanged, AddressOf ItemsCollectionChanged
    End Sub

End Class
