' Reads only the export default rows whose FormatAktiv is True and wraps each ZielFormat in a
' LieferantenauswahlModel. These go into the list the selection dialog binds to. The table is only
' read here, never updated. Any change the collection reports on an item makes that item the
' selected one, and LieferantenauswahlView reads the selection when confirmed.
Imports Quatero.Basis.WPF

Public Class LieferantenauswahlViewModel
    Inherits ViewModelNotifyPropertyChanged


    Private objLieferantenAdapter As Basis.tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter

    Private dtLieferantenTable As Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportDataTable

    Sub New()

        If objLieferantenAdapter Is Nothing Then
            objLieferantenAdapter = New Basis.tblVorgabewerteBestellExportTableAdapters.VorgabewerteBestellExportTableAdapter
        End If

        ' Passing True limits the rows to active formats.
        dtLieferantenTable = objLieferantenAdapter.GetDataByFormatAktiv(True)

        Dim mLieferantenList As New LieferantenauswahlUIModelCollection
        Dim newLieferant As LieferantenauswahlModel
        For Each mLieferant As Basis.tblVorgabewerteBestellExport.VorgabewerteBestellExportRow In dtLieferantenTable.Rows
            ' Only ZielFormat is copied; FormatAktiv and IsSelected keep their default False.
            newLieferant = New LieferantenauswahlModel With {.ZielFormat = mLieferant.ZielFormat}
            mLieferantenList.Add(newLieferant)
        Next

        'Behandle Änderungen eines Lieferanten


        AddHandler mLieferantenList.ItemChanged, Sub(itemChanged As LieferantenauswahlModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)

                                                     ' Whatever field changed, the changed item becomes
                                                     ' the selection; exceptions are caught and
                                                     ' discarded.
                                                     Try

                                                         ListSelectedItem = itemChanged

                                                     Catch ex As Exception

                                                     End Try
                                                 End Sub


        ' Assigned after the handler is attached, so changes are routed from the start; the setter
        ' notifies the binding.
        Me.LieferantenList = mLieferantenList
    End Sub
    Private _ListSelectedItem As LieferantenauswahlModel
    Public Property ListSelectedItem As LieferantenauswahlModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As LieferantenauswahlModel)
            SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)

        End Set
    End Property


    Private _LieferantenList As LieferantenauswahlUIModelCollection
    Public Property LieferantenList As LieferantenauswahlUIModelCollection
        Get
            Return _LieferantenList
        End Get
        Set(value As LieferantenauswahlUIModelCollection)
            SetAndNotify(_LieferantenList, value, Function() Me.LieferantenList)
        End Set
    End Property


End Class
