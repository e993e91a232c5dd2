' Loads every KleinteilKopf row through a table adapter when constructed and wraps each row in an
' entity, exposing them as an observable collection for binding. The fetched data table is kept,
' and SaveChanges sends that same table back through a fresh adapter, so only changes held in its
' rows reach the database.
Imports Quatero.Regieauftrag.Datenzugriff.tblKleinteilKopf
Imports System.Collections.ObjectModel

Public Class clsKleinteilKopfCollection
    Inherits ObservableCollection(Of clsKleinteilKopfEntity)

#Region " Member"

    Private objTable As tblKleinteilKopf.KleinteilKopfDataTable
#End Region

#Region " Properties"

    Public ReadOnly Property Table() As tblKleinteilKopf.KleinteilKopfDataTable
        Get
            Return objTable
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Adding or removing entities in the collection does not add or delete rows in objTable, so
    ''' those changes are not saved here.
    ''' </summary>
    Public Sub SaveChanges()
        Dim KleinteilKopfTA As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
        KleinteilKopfTA.Update(objTable)
    End Sub

    Protected Overrides Sub OnCollectionChanged(ByVal e As System.Collections.Specialized.NotifyCollectionChangedEventArgs)
        MyBase.OnCollectionChanged(e)

    End Sub

    ''' <summary>
    ''' Clearing first keeps a repeated load from duplicating entries; each entity wraps its row,
    ''' with Nothing as the first argument.
    ''' </summary>
    Private Sub TableInCol()
        Me.Clear()
        For Each objRow As KleinteilKopfRow In objTable.Rows
            Me.Add(New clsKleinteilKopfEntity(Nothing, objRow))
        Next
    End Sub

#Region " Constructors"

    Public Sub New()
        MyBase.New()
        Dim KleinteilKopfTA As New tblKleinteilKopfTableAdapters.KleinteilKopfTableAdapter
        ' The same table instance is kept because SaveChanges updates it.
        objTable = KleinteilKopfTA.GetData()
        TableInCol()
    End Sub

#End Region

End Class
