' Loads every row of the ELS directory table through its table adapter into an observable
' collection of UI models, and publishes that collection and the three-entry WareneingangList for
' binding. Handlers on the collection's added, deleted and changed events copy each later change
' into the same DataTable, where rows are found by the Pfad/Filter key pair. The add and remove
' commands change only the collection, and the database is written only when
' Unload_VorgabewerteSaveValues sends the whole table through the adapter's Update. Each UI model
' declares its column mapping and validation rules in attributes on its properties.
Imports System.Windows.Controls
Imports System.Windows.Data
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports System.Windows.Input
Imports System.Data

Imports Quatero.Basis.Forms

Imports Belletra.Programmeinstellungen.BelletraUIModelProgEinstellungIndexContainerBase

Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class ELSVerzeichnisseViewModel
    Inherits ViewModelNotifyPropertyChanged

#Region "Declarations"
    ''' <summary>
    ''' Adapter and table live as long as the view model: the event handlers edit this DataTable,
    ''' and Unload_VorgabewerteSaveValues writes it back through the same adapter.
    ''' </summary>
    Dim objArtikelELSVerzeichnisseTableAdapter As tblArtikel_ELS_VerzeichnisseTableAdapters.Artikel_ELS_VerzeichnisseTableAdapter
    Dim dtArtikelELSVerzeichnisseTable As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseDataTable
#End Region

#Region "Constructor"

    ''' <summary>
    ''' The steps run in a fixed order: fill the table, build and add a model for each row, attach
    ''' the handlers, and only then publish the collection. Because the handlers are attached after
    ''' the loop, the Adds made while loading reach none of them and create no extra table rows.
    ''' </summary>
    Public Sub New()
        If objArtikelELSVerzeichnisseTableAdapter Is Nothing Then
            objArtikelELSVerzeichnisseTableAdapter = New tblArtikel_ELS_VerzeichnisseTableAdapters.Artikel_ELS_VerzeichnisseTableAdapter
        End If
        dtArtikelELSVerzeichnisseTable = objArtikelELSVerzeichnisseTableAdapter.GetData

        ' One collection instance serves as the bound list and as the parent list of every model.
        Dim ELSVerzeichnisseUIModelCollection As New ELSVerzeichnisseUIModelCollection
        For Each row As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseRow In dtArtikelELSVerzeichnisseTable


                Dim NeuesObjekt = New ELSVerzeichnisseUIModel
                ' Each model gets its parent collection before it is added to it.
                NeuesObjekt.EvrovanUIModelList = ELSVerzeichnisseUIModelCollection
                NeuesObjekt.Pfad = row.Pfad
                NeuesObjekt.Filter = row.Filter
                NeuesObjekt.ELSTyp = row.ELSTyp
                NeuesObjekt.NichtZusammenfassen = row.NichtZusammenfassen
                NeuesObjekt.NachRefNrGruppieren = row.NachRefNrGruppieren
                NeuesObjekt.BeiStdELSVerarbeitungIgnorieren = row.BeiStdELSVerarbeitungIgnorieren

                ELSVerzeichnisseUIModelCollection.Add(NeuesObjekt)


        Next
        ' The IDs are written as strings and converted to the Integer ID property. -1 pairs with
        ' an empty Bezeichnung as the blank choice, and 0 and 1 are the two booking options.
        Dim ListENUM As New List(Of WareneingangListObjekt)
        ListENUM.Add(New WareneingangListObjekt With {.ID = "-1", .Bezeichnung = ""})
        ListENUM.Add(New WareneingangListObjekt With {.ID = "0", .Bezeichnung = "sofort buchen"})
        ListENUM.Add(New WareneingangListObjekt With {.ID = "1", .Bezeichnung = "am nächsten Werktag buchen"})

        Me.WareneingangList = ListENUM

        ' Runs for each model added after loading. It appends a DataTable row with empty Pfad and
        ' Filter and all three flags False, sets the model's ELSTyp to -1 to match the blank
        ' WareneingangList entry, and makes the model the selection. Any exception in these steps
        ' is caught by the empty Catch and not reported.
        AddHandler ELSVerzeichnisseUIModelCollection.ItemAdded, Sub(newItem)

                                                                    Try
                                                                        Dim r As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseRow = dtArtikelELSVerzeichnisseTable.NewRow


                                                                        r.Pfad = ""
                                                                        r.Filter = ""
                                                                        r.NichtZusammenfassen = False
                                                                        r.NachRefNrGruppieren = False
                                                                        r.BeiStdELSVerarbeitungIgnorieren = False

                                                                        newItem.ELSTyp = -1

                                                                        dtArtikelELSVerzeichnisseTable.AddArtikel_ELS_VerzeichnisseRow(r)
                                                                        Me.ListSelectedItem = newItem
                                                                    Catch ex As Exception

                                                                    End Try


                                                                End Sub

        ' Finds the row by the key pair of the removed model. Delete marks a loaded row for
        ' removal on the next Update. If no row matches, nothing happens.
        AddHandler ELSVerzeichnisseUIModelCollection.ItemDeleted, Sub(deletedItem)

                                                                      Dim r = dtArtikelELSVerzeichnisseTable.FindByPfadFilter(deletedItem.Pfad, deletedItem.Filter)

                                                                      If r IsNot Nothing Then
                                                                          r.Delete()
                                                                      End If


                                                                  End Sub

        ' A property change is written to the row found by the key values carried in keys. The
        ' column named by dataField receives value between BeginEdit and EndEdit. If no row
        ' matches, r is Nothing and the resulting exception ends in the empty Catch, so the change
        ' stays only in the model.
        AddHandler ELSVerzeichnisseUIModelCollection.ItemChanged, Sub(itemChanged As ELSVerzeichnisseUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)

                                                                      Try

                                                                          Dim r As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseRow = dtArtikelELSVerzeichnisseTable.FindByPfadFilter(keys.Item("Pfad").PropertyValue, keys.Item("Filter").PropertyValue)
                                                                          r.BeginEdit()
                                                                          r.Item(dataField) = value
                                                                          r.EndEdit()

                                                                      Catch ex As Exception

                                                                      End Try

                                                                  End Sub
        ' Assigned last, so the view gets the collection only after its handlers are attached.
        Me.ArtikelELSVerzeichnisseList = ELSVerzeichnisseUIModelCollection

    End Sub
#End Region

#Region "Binding"

#Region "Commands"
    ''' <summary>
    ''' Built on the first get and cached, so the view always binds the same command instance.
    ''' </summary>
    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(Sub()
                                                    ' The new entry starts with empty Pfad and Filter,
                                                    ' which its EmptyStringAllowed:=False attributes
                                                    ' reject. Selecting it at once lets the user fill
                                                    ' these in.
                                                    Dim r = New ELSVerzeichnisseUIModel With {.Pfad = "", .Filter = ""}
                                                    ArtikelELSVerzeichnisseList.Add(r)
                                                    Me.ListSelectedItem = r
                                                End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                ' The command parameter is the grid that shows the list. With no selection, the
                ' user is asked to pick a record and nothing is removed.
                _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                       If ListSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen ein Datensatz auswählen!", vbInformation, "Belletra Programmeinstellungen - Hinweis")
                                                           Exit Sub
                                                       End If
                                                       Dim Frage = EvrovanMsgBox.Show("Soll das ELS Verzeichnis gelöscht werden?", 21114, "Löschen", "Nicht löschen", "ProgEinstellungen", "Löschen", "ELS Verzeichnis löschen Frage")

                                                       If Frage = EvrovanMsgBoxResult.EvrovanYes Then
                                                           ' After confirmation, the selected model leaves the
                                                           ' collection. The grid, when passed, then commits
                                                           ' and refreshes so it stops showing the entry.
                                                           ArtikelELSVerzeichnisseList.Remove(Me.ListSelectedItem)
                                                           If currentDataGrid IsNot Nothing Then
                                                               currentDataGrid.CommitAndRefresh()
                                                           End If
                                                       End If
                                                   End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property
#End Region


#Region "Properties"

    Private _ArtikelELSVerzeichnisseList As ELSVerzeichnisseUIModelCollection
    Public Property ArtikelELSVerzeichnisseList As ELSVerzeichnisseUIModelCollection
        Get
            Return _ArtikelELSVerzeichnisseList
        End Get
        Set(value As ELSVerzeichnisseUIModelCollection)
            If _ArtikelELSVerzeichnisseList Is value Then
                Return
            End If
            ' The identity check above skips SetAndNotify, so reassigning the same instance raises
            ' no change notification.
            SetAndNotify(_ArtikelELSVerzeichnisseList, value, Function() Me.ArtikelELSVerzeichnisseList)
        End Set
    End Property

    ''' <summary>
    ''' Set to True by the ListSelectedItem setter when the previous selection fails validation.
    ''' </summary>
    Property TexteCancelSelectedChanged As Boolean

    Private _ListSelectedItem As ELSVerzeichnisseUIModel
    Public Property ListSelectedItem As ELSVerzeichnisseUIModel
        Get
            Return _ListSelectedItem
        End Get

        Set(value As ELSVerzeichnisseUIModel)


            ' When the selection moves from one model to a different one and the current model's
            ' RunValidateModel returns False, the flag is set. The new value is stored below
            ' regardless. Example: the current entry still has an empty Pfad and the user clicks
            ' another row, so the flag becomes True and the selection moves.
            If value IsNot Nothing Then
                If Me.ListSelectedItem IsNot Nothing AndAlso (Me.ListSelectedItem IsNot value) AndAlso Me.ListSelectedItem.RunValidateModel = False Then
                    TexteCancelSelectedChanged = True
                End If
            End If

            If _ListSelectedItem Is value Then
                Return
            End If
            SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
        End Set
    End Property

    Private _WareneingangList As List(Of WareneingangListObjekt)
    Public Property WareneingangList As List(Of WareneingangListObjekt)
        Get
            Return _WareneingangList
        End Get
        Set(value As List(Of WareneingangListObjekt))
            If _WareneingangList Is value Then
                Return
            End If
            SetAndNotify(_WareneingangList, value, Function() Me.WareneingangList)
        End Set
    End Property

#End Region

#End Region

#Region "Methods COMMON"

    ''' <summary>
    ''' Commits the grid's pending edit first, so the value still being edited is included before
    ''' Update writes the added, changed and deleted rows of the table. currentDataGrid must not be
    ''' Nothing while the adapter exists. Returns True in every case.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If objArtikelELSVerzeichnisseTableAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objArtikelELSVerzeichnisseTableAdapter.Update(dtArtikelELSVerzeichnisseTable)
        End If
        Return True
    End Function


#End Region

End Class

''' <summary>
''' Pairs an Integer ID with its display text Bezeichnung. The ViewModel constructor builds the
''' three instances that make up WareneingangList.
''' </summary>
Public Class WareneingangListObjekt
    Property ID As Integer
    Property Bezeichnung As String
End Class

#Region "BelletraUIModelBase-Implementations for this viewmodel"
''' <summary>
''' Concrete closed type of the generic base collection, so the view model and the models' parent
''' reference can name it.
''' </summary>
Public Class ELSVerzeichnisseUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ELSVerzeichnisseUIModel)

End Class

''' <summary>
''' One model per table row. Each property's attribute names its DataField column and its checks,
''' and Pfad and Filter together are the key that FindByPfadFilter uses.
''' </summary>
Public Class ELSVerzeichnisseUIModel
    Inherits EvrovanUIModelBase

    Public Property Row As tblArtikel_ELS_Verzeichnisse.Artikel_ELS_VerzeichnisseRow

    Public Sub New()
        MyBase.New()
    End Sub

#Region "Properties"

    Private _Pfad As String
    ''' <summary>
    ''' Pfad is required and limited to 200 characters, and Filter to 50. Neither is unique alone,
    ''' since only the pair forms the key.
    ''' </summary>
    <EvrovanUIModel(DataField:="Pfad", EmptyStringAllowed:=False, MaxStringLength:=200, NullAllowed:=False, UniqueField:=False, PrimaryKey:=True)>
    Public Property Pfad As String
        Get
            Return _Pfad
        End Get
        Set(value As String)
            If Equals(_Pfad, value) Then
                Return
            End If
            SetAndNotify(_Pfad, value, Function() Me.Pfad)
        End Set
    End Property

    Private _Filter As String
    <EvrovanUIModel(DataField:="Filter", EmptyStringAllowed:=False, MaxStringLength:=50, NullAllowed:=False, UniqueField:=False, PrimaryKey:=True)>
    Public Property Filter As String
        Get
            Return _Filter
        End Get
        Set(value As String)
            If Equals(_Filter, value) Then
                Return
            End If
            SetAndNotify(_Filter, value, Function() Me.Filter)
        End Set
    End Property

    Private _ELSTyp As Integer
    ''' <summary>
    ''' The attribute allows null, while the Integer property holds -1 for the blank
    ''' WareneingangList choice.
    ''' </summary>
    <EvrovanUIModel(DataField:="ELSTyp", NullAllowed:=True)>
    Public Property ELSTyp As Integer
        Get
            Return _ELSTyp
        End Get
        Set(value As Integer)
            If Equals(_ELSTyp, value) Then
                Return
            End If
            SetAndNotify(_ELSTyp, value, Function() Me.ELSTyp)
        End Set
    End Property

    Private _NichtZusammenfassen As Boolean
    ''' <summary>
    ''' The three flags share one pattern: not nullable, and set to False in the table row created
    ''' for a newly added model.
    ''' </summary>
    <EvrovanUIModel(DataField:="NichtZusammenfassen", NullAllowed:=False)>
    Public Property NichtZusammenfassen As Boolean
        Get
            Return _NichtZusammenfassen
        End Get
        Set(value As Boolean)
            If Equals(_NichtZusammenfassen, value) Then
                Return
            End If
            SetAndNotify(_NichtZusammenfassen, value, Function() Me.NichtZusammenfassen)
        End Set
    End Property

    Private _NachRefNrGruppieren As Boolean
    <EvrovanUIModel(DataField:="NachRefNrGruppieren", NullAllowed:=False)>
    Public Property NachRefNrGruppieren As Boolean
        Get
            Return _NachRefNrGruppieren
        End Get
        Set(value As Boolean)
            If Equals(_NachRefNrGruppieren, value) Then
                Return
            End If
            SetAndNotify(_NachRefNrGruppieren, value, Function() Me.NachRefNrGruppieren)
        End Set
    End Property

    Private _BeiStdELSVerarbeitungIgnorieren As Boolean
    <EvrovanUIModel(DataField:="BeiStdELSVerarbeitungIgnorieren", NullAllowed:=False)>
    Public Property BeiStdELSVerarbeitungIgnorieren As Boolean
        Get
            Return _BeiStdELSVerarbeitungIgnorieren
        End Get
        Set(value As Boolean)
            If Equals(_BeiStdELSVerarbeitungIgnorieren, value) Then
                Return
            End If
            SetAndNotify(_BeiStdELSVerarbeitungIgnorieren, value, Function() Me.BeiStdELSVerarbeitungIgnorieren)
        End Set
    End Property

#End Region

End Class

#End Region
