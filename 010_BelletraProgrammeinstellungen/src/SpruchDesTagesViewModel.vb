' Edits the table of daily sayings through a DataTable that buffers changes until the view
' unloads. The constructor loads all rows, wraps each one in a UI model inside an observable
' collection, and only then hooks the collection's add, delete and change events, so those events
' mirror user edits into the DataTable. Commands add a saying with the next free ID or remove the
' selected one after confirmation. Nothing reaches the database until
' Unload_VorgabewerteSaveValues commits the grid edit and calls the adapter's Update with the
' accumulated row states.
Imports System.ComponentModel
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.Windows.Controls
Imports System.Xml.Linq
Imports System.Windows.Input


Public Class SpruchDesTagesViewModel
    Inherits ViewModelNotifyPropertyChanged

    Private objAdapter As Belletra.Basis.tbl_SpruchDesTagesTableAdapters.SpruchDesTagesTableAdapter
    Private dtTable As Belletra.Basis.tbl_SpruchDesTages.SpruchDesTagesDataTable
    Sub New()
        If objAdapter Is Nothing Then objAdapter = New Belletra.Basis.tbl_SpruchDesTagesTableAdapters.SpruchDesTagesTableAdapter
        dtTable = objAdapter.GetData

        Dim lSprüche As New SpruchDesTagesUIModelCollection
        For Each rowSpruch As Belletra.Basis.tbl_SpruchDesTages.SpruchDesTagesRow In dtTable.Rows
            Dim objModel As New SpruchDesTagesUIModel With {
                .EvrovanUIModelList = lSprüche,
                .Spruch = rowSpruch.Spruch,
                .ID = rowSpruch.ID
            }
            lSprüche.Add(objModel)
        Next

        ' Mirrors a newly added item as a new row. Any failure is swallowed, and the item then
        ' exists only in the collection.
        AddHandler lSprüche.ItemAdded, Sub(newItem As SpruchDesTagesUIModel)
                                           Try
                                               Dim objNewRow As tbl_SpruchDesTages.SpruchDesTagesRow = dtTable.NewRow
                                               objNewRow.Spruch = newItem.Spruch
                                               objNewRow.ID = newItem.ID
                                               dtTable.AddSpruchDesTagesRow(objNewRow)
                                           Catch ex As Exception
                                           End Try
                                       End Sub

        AddHandler lSprüche.ItemDeleted, Sub(deletedItem As SpruchDesTagesUIModel)
                                             ' Delete only marks the row, so the later Update
                                             ' issues the delete. An ID with no matching row is
                                             ' ignored.
                                             Dim drBestellpos As Belletra.Basis.tbl_SpruchDesTages.SpruchDesTagesRow = dtTable.FindByID(deletedItem.ID)
                                             If drBestellpos IsNot Nothing Then drBestellpos.Delete()
                                         End Sub

        AddHandler lSprüche.ItemChanged, Sub(itemChanged As SpruchDesTagesUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                             Try
                                                 ' Finds the row by the item's "ID" key value and
                                                 ' writes the column named by dataField. For example,
                                                 ' editing Spruch on item 3 sets column "Spruch" of
                                                 ' row 3. If no row is found, the exception is caught
                                                 ' and the change is dropped.
                                                 Dim drWarengruppe As Belletra.Basis.tbl_SpruchDesTages.SpruchDesTagesRow = dtTable.FindByID(CInt(keys("ID").PropertyValue))
                                                 drWarengruppe.BeginEdit()
                                                 drWarengruppe.Item(dataField) = value
                                                 drWarengruppe.EndEdit()
                                             Catch ex As Exception

                                             End Try
                                         End Sub

        SpruchDesTagesListe = lSprüche
    End Sub

    ' Enthält die Methoden und Funktionen zum Hinzufügen eines neuen Spruches vom SpruchDesTages in die Tabelle   
    Public ReadOnly Property CmdAdd As ICommand
        Get
            ' Created on first access and cached afterwards.
            If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(AddressOf Adden)
            Return _CmdAdd
        End Get
    End Property

    ' Enthält die Methoden und Funktionen zum Löschen des ausgewählten Spruches vom SpruchDesTages in der Tabelle
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(AddressOf Loeschen)
            Return _CmdRemove
        End Get
    End Property

    ''' <summary>
    ''' CommitEdit runs first so that an unfinished cell edit reaches the model, and through
    ''' ItemChanged the DataTable, before Update sends the changes. Always returns True.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If Me.objAdapter IsNot Nothing Then
            Call currentDataGrid.CommitEdit()
            Call objAdapter.Update(dtTable)
        End If
        Return True
    End Function

    Public Property SpruchDesTagesListe As SpruchDesTagesUIModelCollection
        Get
            Return _SpruchDesTagesListe
        End Get
        Set(value As SpruchDesTagesUIModelCollection)
            SetAndNotify(_SpruchDesTagesListe, value, Function() SpruchDesTagesListe)
        End Set
    End Property

    Public Property ListSelectedItem As SpruchDesTagesUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As SpruchDesTagesUIModel)
            SetAndNotify(_ListSelectedItem, value, Function() ListSelectedItem)
        End Set
    End Property

    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand
    Private _SpruchDesTagesListe As SpruchDesTagesUIModelCollection
    Private _ListSelectedItem As SpruchDesTagesUIModel

    ''' <summary>
    ''' Adding the item raises ItemAdded, which creates the matching DataTable row. Selecting the
    ''' item then moves the grid to it.
    ''' </summary>
    Private Sub Adden()
        Dim newSpruch As New SpruchDesTagesUIModel With {
            .Spruch = "",
            .ID = SpruchDesTagesListe.GetNewID
        }

        SpruchDesTagesListe.Add(newSpruch)

        ListSelectedItem = newSpruch
    End Sub

    Private Sub Loeschen(ByVal currentDataGrid As WPF.EvrovanDataGrid)
        ' With nothing selected, shows a hint and removes nothing.
        If ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen einen Spruch eintragen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Return
        End If
        If Forms.EvrovanMsgBox.Show("Soll dieser Spruch wirklich gelöscht werden?", Forms.EvrovanMsgBoxStyle.PictureInformation, "Löschen", "Nicht löschen", "ProgEinstellungen", "SpruchDesTagesLöschen", "Spruch löschen Frage") = Forms.EvrovanMsgBoxResult.EvrovanYes Then
            ' Removal raises ItemDeleted, which marks the DataTable row as deleted.
            SpruchDesTagesListe.Remove(ListSelectedItem)

            If currentDataGrid IsNot Nothing Then Call currentDataGrid.CommitAndRefresh()
        End If
    End Sub
End Class

Public Class SpruchDesTagesUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of SpruchDesTagesUIModel)

    ''' <summary>
    ''' Returns the highest existing ID plus one, skipping Nothing entries. IDs 2, 7 and 5 give 8,
    ''' and an empty list gives 1.
    ''' </summary>
    Public Function GetNewID() As Integer
        Dim lngNextID As Integer = 0
        For Each SpruchDesTagesBelletraModel In MyBase.Items
            If SpruchDesTagesBelletraModel IsNot Nothing Then
                Dim lngID As Integer = Datentypen.UtilString.Num1(SpruchDesTagesBelletraModel.ID)
                If lngID > lngNextID Then
                    lngNextID = lngID
                End If
            End If
        Next

        lngNextID += 1
        Return lngNextID
    End Function
End Class

Public Class SpruchDesTagesUIModel
    Inherits EvrovanUIModelBase

    <EvrovanUIModel(Datafield:="Spruch")>
    Public Property Spruch As String
        Get
            Return _Spruch
        End Get
        Set(value As String)
            If Not Object.Equals(_Spruch, value) Then SetAndNotify(_Spruch, value, Function() Spruch)
        End Set
    End Property
    Private _Spruch As String

    ''' <summary>
    ''' Marked as the primary key; the ItemChanged handler looks up this "ID" entry in its keys to
    ''' find the row.
    ''' </summary>
    <EvrovanUIModel(Datafield:="ID", Primarykey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            If Not Object.Equals(_ID, value) Then SetAndNotify(_ID, value, Function() ID)
        End Set
    End Property
    Private _ID As Integer
End Class
