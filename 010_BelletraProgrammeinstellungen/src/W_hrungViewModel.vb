' Loads all currencies through a table adapter into a list of WährungUIModel items ordered by
' WKZID and keeps the data table in step with that list through handlers for added, deleted and
' changed items. The add and remove commands only change the list; the handlers turn those changes
' into new, deleted or edited table rows. Nothing reaches the database until
' Unload_VorgabewerteSaveValues commits the grid, checks it and calls the adapter's Update. In the
' designer construction stops early, leaving the adapter Nothing, so saving does nothing and
' returns True.
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports Quatero.Basis.DataSets
Imports Quatero.Basis.Forms
Imports Quatero.Basis.Datentypen
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Public Class WährungViewModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Declarations"
    Private _WährungenTable As Quatero.Basis.DataSets.tblWährungen.WährungenDataTable
    Private _WährungenAdapter As Quatero.Basis.DataSets.tblWährungenTableAdapters.WährungenTableAdapter

    Private _WährungSelectedItem As WährungUIModel
    Private _WährungenList As WährungUIModelCollection

    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand

    Private _HauswährungBearbeitbar As Boolean
    ''' <summary>
    ''' Format pattern for the text shown beside each currency; the constructor replaces {0} with
    ''' the home currency's WKZ, e.g. "CHF" gives " = 1CHF". Without a home currency the literal " =
    ''' 1{0}" is used as is.
    ''' </summary>
    Private _CurrentInfoHauswährung As String = " = 1{0}"

#End Region

#Region "Constructors"
    Public Sub New()
        If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
            Return
        End If

        ' The home currency starts out as not editable.
        _HauswährungBearbeitbar = False
        Dim CurrentHW As Quatero.Basis.Waehrung = Quatero.Basis.Waehrung.GetHauswaehrung
        If CurrentHW IsNot Nothing Then
            _CurrentInfoHauswährung = String.Format(_CurrentInfoHauswährung, CurrentHW.WKZ)
        End If

        ''Initiales Laden der Controls inkl. Werte
        _WährungenAdapter = New tblWährungenTableAdapters.WährungenTableAdapter
        _WährungenTable = _WährungenAdapter.GetData()

        _WährungenList = New WährungUIModelCollection

        ' Rows are added in ascending WKZID order; each item gets the same InfoInHauswährung text
        ' and a reference back to the list.
        For Each row As tblWährungen.WährungenRow In _WährungenTable.OrderBy(Function(r As tblWährungen.WährungenRow) r.WKZID)
            _WährungenList.Add(New WährungUIModel With {.EvrovanUIModelList = _WährungenList,
                                                        .WKZID = row.WKZID,
                                                        .WKZ = row.WKZ,
                                                        .Umrechnungsfaktor = row.FaktorEUR,
                                                        .DINWKZ = row.DINWKZ,
                                                        .InfoInHauswährung = _CurrentInfoHauswährung})
        Next

        ''Add
        AddHandler _WährungenList.ItemAdded, Sub(newItem As WährungUIModel)
                                                 ' Builds a new table row from the item's four stored
                                                 ' fields; InfoInHauswährung is not part of the row.
                                                 ' Any exception here, for instance from a WKZ
                                                 ' already present in the table, is caught and
                                                 ' discarded, leaving the item in the list without a
                                                 ' table row.
                                                 Try
                                                     Dim neueZeile As tblWährungen.WährungenRow = CType(_WährungenTable.NewRow, tblWährungen.WährungenRow)
                                                     neueZeile.WKZID = newItem.WKZID
                                                     neueZeile.WKZ = newItem.WKZ
                                                     neueZeile.FaktorEUR = newItem.Umrechnungsfaktor
                                                     neueZeile.DINWKZ = newItem.DINWKZ
                                                     _WährungenTable.AddWährungenRow(neueZeile)
                                                 Catch ex As Exception

                                                 End Try
                                             End Sub

        ''Delete
        AddHandler _WährungenList.ItemDeleted, Sub(deletedItem As WährungUIModel)
                                                   ' Looks the row up by WKZ; an item whose row was
                                                   ' never added is skipped.
                                                   Dim paymentRow As tblWährungen.WährungenRow = _WährungenTable.FindByWKZ(deletedItem.WKZ)
                                                   If paymentRow IsNot Nothing Then
                                                       ' Delete marks the row for deletion so the adapter's
                                                       ' Update removes it from the database; a row added
                                                       ' since loading is removed from the table at once.
                                                       paymentRow.Delete()
                                                   End If
                                               End Sub
        ''Change
        AddHandler _WährungenList.ItemChanged, Sub(changedItem As WährungUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                   Try
                                                       ' Same write-back as in the number-range view model:
                                                       ' the first key, WKZ, finds the row and dataField
                                                       ' names the column; a missing row or unknown column
                                                       ' raises an exception that the empty Catch discards.
                                                       With _WährungenTable.FindByWKZ(keys(0).PropertyValue)
                                                           .BeginEdit()
                                                           .Item(dataField) = value
                                                           .EndEdit()
                                                       End With
                                                   Catch ex As Exception

                                                   End Try
                                               End Sub
    End Sub
#End Region

#Region "Public Functions"
    ''' <summary>
    ''' Returns False only when the grid check reports invalid data, so the view can refuse to
    ''' unload or close; it returns True after a successful Update and also when nothing was loaded.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If _WährungenAdapter IsNot Nothing Then
            ' Commits the cell still being edited first, so its value is part of the check and the
            ' save.
            currentDataGrid.CommitEdit()
            If Not EvrovanUIValidationHelper.IsInvalid_ShowValidationMsgBox(currentDataGrid) Then
                _WährungenAdapter.Update(_WährungenTable)
            Else
                Return False
            End If
        End If

        Return True
    End Function
#End Region

#Region "Public Properties"
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            End If

            ' Created once on first access and reused afterwards.
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(Sub()
                                                    ' A new entry gets an ID from GetNeueID, an empty
                                                    ' WKZ and DINWKZ and a factor of 1; the ItemAdded
                                                    ' handler in the constructor builds its table row.
                                                    Dim newItem As New WährungUIModel With {.EvrovanUIModelList = WährungenList,
                                                                                            .WKZID = WährungenList.GetNeueID(),
                                                                                            .WKZ = "",
                                                                                            .Umrechnungsfaktor = 1,
                                                                                            .DINWKZ = "",
                                                                                            .InfoInHauswährung = _CurrentInfoHauswährung}
                                                    WährungenList.Add(newItem)
                                                End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Public ReadOnly Property CmdRemove As ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then
                Return Nothing
            End If

            If _CmdRemove Is Nothing Then
                ' The command parameter is the grid, refreshed after a removal when it is
                ' supplied.
                _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                       If WährungSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Quatero Programmeinstellungen - Hinweis")
                                                       Else
                                                           ' The entry with WKZID 1 is protected from deletion,
                                                           ' whatever its WKZ.
                                                           If WährungSelectedItem.WKZID = 1 Then
                                                               MsgBox("Die Programm Standard Währung kann nicht gelöscht werden!", MsgBoxStyle.Exclamation, "Quatero Programmeinstellungen - Hinweis")
                                                           Else
                                                               ' Asks for confirmation with No as the default; only
                                                               ' the Yes result leads to logging and removal.
                                                               If EvrovanMsgBox.Show("Soll die Währung '" & UtilString.NZ(WährungSelectedItem.WKZ) & "' wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "AdrWährungLöschen", "Währung löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
                                                                   ' Logged before the removal, while
                                                                   ' WährungSelectedItem still refers to the entry
                                                                   ' being deleted.
                                                                   ProgLog.Anlegen(ProgLog.EvrovanModul.Allgemein, String.Format("Währung '{0}' wurde vom Benutzer gelöscht", UtilString.NZ(WährungSelectedItem.WKZ)), ProgLog.Wichtigkeit.unkritisch)
                                                                   ' Removes from the list only; the ItemDeleted
                                                                   ' handler marks the table row, and the database
                                                                   ' changes at the next save.
                                                                   _WährungenList.Remove(WährungSelectedItem)


                                                                   If currentDataGrid IsNot Nothing Then
                                                                       currentDataGrid.CommitAndRefresh()
                                                                   End If
                                                               End If
                                                           End If
                                                       End If
                                                   End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property

    Public Property WährungSelectedItem As WährungUIModel
        Get
            Return _WährungSelectedItem
        End Get
        Set(ByVal value As WährungUIModel)
            ' Reference comparison; selecting the same item again raises no notification.
            If _WährungSelectedItem IsNot value Then
                SetAndNotify(Of WährungUIModel)(_WährungSelectedItem, value, Function() WährungSelectedItem)
            End If
        End Set
    End Property

    Public Property WährungenList As WährungUIModelCollection
        Get
            Return _WährungenList
        End Get
        Set(ByVal value As WährungUIModelCollection)
            If _WährungenList IsNot value Then
                SetAndNotify(Of WährungUIModelCollection)(_WährungenList, value, Function() WährungenList)
            End If
        End Set
    End Property


    Public Property HauswährungBearbeitbar As Boolean
        Get
            Return _HauswährungBearbeitbar
        End Get
        Set(ByVal value As Boolean)
            If Not Object.Equals(_HauswährungBearbeitbar, value) Then
                SetAndNotify(Of Boolean)(_HauswährungBearbeitbar, value, Function() HauswährungBearbeitbar)
            End If
        End Set
    End Property
#End Region

End Class
