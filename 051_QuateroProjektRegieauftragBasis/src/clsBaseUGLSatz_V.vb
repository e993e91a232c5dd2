' Wraps a typed Laum_Kopf data row as an import/export record and relays that row's table column
' changes as property-change notifications. Assigning Row moves the ColumnChanged subscription
' from the old row's table to the new one, so notifications come from the current table. The
' record reports an empty KZ.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.DataSets

Public Class clsBaseUGLSatz_V
    Inherits clsBaseImportExportSatz
    Implements INotifyPropertyChanged

    Public Shadows Property Row As tblLaum_Kopf.Laum_KopfRow
        Get
            Return CType(objRow, tblLaum_Kopf.Laum_KopfRow)
        End Get
        Set(value As tblLaum_Kopf.Laum_KopfRow)
            ' Unhooking the old table first keeps a reassigned Row from leaving the handler
            ' attached to a table it no longer shows, which would double or misdirect
            ' notifications.
            If Not (objRow Is Nothing) Then
                RemoveHandler objRow.Table.ColumnChanged, AddressOf ColumnChangedHandler
            End If
            objRow = value
            If Not (objRow Is Nothing) Then
                AddHandler objRow.Table.ColumnChanged, AddressOf ColumnChangedHandler
            End If
            PropertyChanged("Row")
        End Set
    End Property

    Private Event INotifyPropertyChanged_PropertyChanged As PropertyChangedEventHandler _
Implements INotifyPropertyChanged.PropertyChanged

    Public Overrides ReadOnly Property KZ As String
        Get
            Return ""
        End Get
    End Property

    Private Sub ColumnChangedHandler(sender As Object, e As System.Data.DataColumnChangeEventArgs)
        ' The handler listens on the whole table, so a change in any row of it is reported, always
        ' with the current row as sender and the column name as property name.
        RaiseEvent INotifyPropertyChanged_PropertyChanged(objRow, New PropertyChangedEventArgs(e.Column.ColumnName))
    End Sub

    Public Overrides Sub UpdateAuftragPosition()
        Throw New NotImplementedException()
    End Sub

    Public Overrides Sub Write(m_fs As IO.StreamWriter)
        Throw New NotImplementedException()
    End Sub

    Public Overrides Function TryParse(S As String) As Boolean
        Throw New NotImplementedException()
    End Function

    Public Sub New(ParentCol As clsBasePositionCollection, S As String)
        ' The position number is the parent's current count plus one, so a collection holding 3
        ' entries yields 4.
        MyBase.New(ParentCol, ParentCol.Count() + 1, S)
    End Sub

    Public Overrides Function PaketKalkulieren(MittelwerteBerechnen As Boolean, DruckwerteKalkulieren As Boolean) As clsKalkulationDetails
        Return Nothing
    End Function

    Public Overrides Function PositionKalkulieren() As clsKalkulationDetails
        Throw New NotImplementedException()
    End Function
End Class
