' Loads the number-range table through a table adapter, wraps the row with the lowest Mandant in a
' NummernkreisUIModel and exposes it as Nummernkreis for binding. Edits to that model reach the
' data table through the collection's ItemChanged handler, which writes the changed column into
' the matching row. Unload_VorgabewerteSaveValues later validates the model and pushes the table
' back through the same adapter. The constructor must run fully before saving does anything, since
' the adapter and table otherwise stay Nothing.
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Windows
Public Class NummernkreiseViewModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Declarations"
    Private _Nummernkreis As NummernkreisUIModel
    Private _NummernkreisList As NummernkreisUIModelCollection
    Private _NummernkreisTable As Quatero.Basis.DataSets.tblNummernkreise.NummernkreiseDataTable
    Private _NummernkreisAdapter As Quatero.Basis.DataSets.tblNummernkreiseTableAdapters.NummernkreiseTableAdapter

#End Region

#Region "Constructors"
    Public Sub New()
        ' In the designer the constructor stops here, leaving adapter, table and list Nothing;
        ' Unload_VorgabewerteSaveValues then returns True without touching data.
        If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
            Return
        End If

        _NummernkreisAdapter = New Quatero.Basis.DataSets.tblNummernkreiseTableAdapters.NummernkreiseTableAdapter

        _NummernkreisTable = _NummernkreisAdapter.GetData()
        _NummernkreisList = New NummernkreisUIModelCollection
        ' Only one row is edited: with Mandant values 3 and 1 the row for 1 is taken. First throws
        ' InvalidOperationException when the table has no rows, so construction fails on an empty
        ' table.
        Dim nummernkreisRow As tblNummernkreise.NummernkreiseRow = _NummernkreisTable.OrderBy(Function(row) row.Mandant).First
        ' All fields are copied before the ItemChanged handler is attached below, so this initial
        ' filling writes nothing back to the table.
        _NummernkreisList.Add(New NummernkreisUIModel With {.EvrovanUIModelList = _NummernkreisList,
                                                              .Mandant = nummernkreisRow.Mandant,
                                                              .Angebotsnummer = nummernkreisRow.AngebotsNummer,
                                                              .Rechnungsnummer = nummernkreisRow.RechnungsNummer,
                                                              .Gutschriftsnummer = nummernkreisRow.GutschriftsNummer,
                                                              .Projektauftragsnummer = nummernkreisRow.ProjektauftragsNummer,
                                                              .Regievorgangsnummer = nummernkreisRow.VorgangsNummer,
                                                              .Bestellvorgangsnummer = nummernkreisRow.BestellVorgangsNummer,
                                                              .Auftragsnummer = nummernkreisRow.AuftragsNummer,
                                                              .Lieferscheinnummer = nummernkreisRow.LieferscheinNummer,
                                                              .Arbeitsauftragsnummer = nummernkreisRow.ArbeitsAuftragsNummer,
                                                              .Wartungsauftragsnummer = nummernkreisRow.WartungsAuftragsNummer,
                                                              .Preisspiegelnummer = nummernkreisRow.PreisSpiegelNummer,
                                                              .Kreditorenbelegnummer = nummernkreisRow.KreditorenBelegNummer,
                                                              .Kassenbelegnummer = nummernkreisRow.KassenBeleg})

        ' keys carries the primary-key properties of the changed item and dataField the column to
        ' update; value is written unchanged into that column.
        AddHandler _NummernkreisList.ItemChanged, Sub(itemChanged As NummernkreisUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                      Try
                                                          ' Finds the row by the first key value, Mandant; if
                                                          ' no row matches, the With block dereferences
                                                          ' Nothing and the exception lands in the empty
                                                          ' Catch, so that edit never reaches the table.
                                                          With _NummernkreisTable.FindByMandant(keys.Item(0).PropertyValue)
                                                              ' BeginEdit and EndEdit bracket the assignment so
                                                              ' the row takes the new value as one edit and is
                                                              ' marked modified for the later adapter Update.
                                                              .BeginEdit()
                                                              .Item(dataField) = value
                                                              .EndEdit()
                                                          End With

                                                      Catch ex As Exception

                                                      End Try

                                                  End Sub

        ' The single list item becomes the bound Nummernkreis, the object
        ' Unload_VorgabewerteSaveValues validates.
        Nummernkreis = _NummernkreisList(0)
    End Sub

#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Returns False only when RunValidateModel rejects the current model, so the caller can keep
    ''' the view open; in every other case, including design mode or no Nummernkreis, it returns
    ''' True, writing through the adapter only after successful validation.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues() As Boolean
        If _NummernkreisAdapter IsNot Nothing Then
            If Nummernkreis IsNot Nothing Then
                If Nummernkreis.RunValidateModel() Then
                    _NummernkreisAdapter.Update(_NummernkreisTable)
                Else
                    Return False
                End If
            End If
        End If
        Return True
    End Function
#End Region

#Region "Public Properties"
    Public Property Nummernkreis As NummernkreisUIModel
        Get
            Return _Nummernkreis
        End Get
        Set(ByVal value As NummernkreisUIModel)
            ' Reference comparison: assigning the same model instance again skips SetAndNotify.
            If _Nummernkreis IsNot value Then
                SetAndNotify(Of NummernkreisUIModel)(_Nummernkreis, value, Function() Nummernkreis)
            End If
        End Set
    End Property

#End Region

End Class
