' Edits the AdressenSerienbriefe table through an observable list of UI models, and writes the
' changes to the database only when asked. The constructor loads every row into a list and then
' subscribes to the list's add, delete and change events. Those handlers mirror each edit into the
' in-memory DataTable. Unload_VorgabewerteSaveValues later sends the accumulated changes through
' the table adapter. The commands add a blank entry with the next free ID, or remove the selected
' entry after confirmation.
Imports System.Collections.ObjectModel
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.WPF
Imports Belletra.Basis.tblAdressenSerienbriefeTableAdapters
Imports Belletra.Basis.tblAdressenSerienbriefe
Imports Quatero.Basis.Forms
Imports System.Windows.Controls

Public Class SerienbriefeViewModel
    Inherits ViewModelNotifyPropertyChanged

    Public Class SerienbriefeUIModelCollection
        Inherits EvrovanUIModelBaseObservableCollection(Of SerienbriefeUIModel)

        ''' <summary>
        ''' Takes the largest ID in the list and adds one, skipping null items. IDs 1, 4 and 2 give
        ''' 5, and an empty list gives 1.
        ''' </summary>
        Public Function GetNewAnredeID() As Integer
            Dim intMaxID As Integer = 0
            For Each Model As SerienbriefeUIModel In MyBase.Items
                If Not Model Is Nothing Then
                    Dim intCurrentID As Integer = Num1(Model.SerienbriefID)
                    If intCurrentID > intMaxID Then
                        intMaxID = intCurrentID
                    End If
                End If
            Next
            intMaxID = intMaxID + 1
            Return intMaxID
        End Function

    End Class

    ''' <summary>
    ''' The adapter and the table it filled belong together. Update later sends the row states of
    ''' this same table back to the database.
    ''' </summary>
    Private objAdressenSerienbriefAdapter As AdressenSerienbriefeTableAdapter
    Private dtSerienbriefeTable As AdressenSerienbriefeDataTable

    Public Sub New()


        If objAdressenSerienbriefAdapter Is Nothing Then
            objAdressenSerienbriefAdapter = New AdressenSerienbriefeTableAdapter
        End If
        ' Loads all rows. Each row becomes one UI model with the same three fields.
        dtSerienbriefeTable = objAdressenSerienbriefAdapter.GetData
        Dim m_SerienbriefeList As New SerienbriefeUIModelCollection

        For Each DataRow As AdressenSerienbriefeRow In dtSerienbriefeTable.Rows
            Dim UiModel As New SerienbriefeUIModel
            UiModel.EvrovanUIModelList = m_SerienbriefeList
            UiModel.Bezeichnung = DataRow.Bezeichnung
            UiModel.WordVorlage = DataRow.WordVorlage
            UiModel.SerienbriefID = DataRow.SerienbriefID

            ' Items are added before the handlers below are attached, so loading does not add the
            ' existing rows to the table a second time.
            m_SerienbriefeList.Add(UiModel)
        Next

        'Handlers for all Crud-Events per Collection
        AddHandler m_SerienbriefeList.ItemAdded, Sub(newItem As SerienbriefeUIModel)
                                                     Try
                                                         ' Copies the new item's fields into a fresh table
                                                         ' row, which enters the Added state. Any exception
                                                         ' here is caught and dropped, so the list keeps the
                                                         ' item either way.
                                                         Dim newRow As AdressenSerienbriefeRow = dtSerienbriefeTable.NewRow
                                                         newRow.Bezeichnung = newItem.Bezeichnung
                                                         newRow.WordVorlage = newItem.WordVorlage
                                                         newRow.SerienbriefID = newItem.SerienbriefID
                                                         dtSerienbriefeTable.AddAdressenSerienbriefeRow(newRow)
                                                     Catch ex As Exception
                                                     End Try
                                                 End Sub

        AddHandler m_SerienbriefeList.ItemDeleted, Sub(deletedItem As SerienbriefeUIModel)
                                                       ' Looks the row up by primary key. Delete marks a
                                                       ' loaded row as Deleted for the next Update, and
                                                       ' removes a row that was added and never saved. If
                                                       ' no row is found, nothing changes.
                                                       Dim delRow As AdressenSerienbriefeRow = dtSerienbriefeTable.FindBySerienbriefID(deletedItem.SerienbriefID)
                                                       If Not delRow Is Nothing Then
                                                           delRow.Delete()
                                                       End If
                                                   End Sub

        AddHandler m_SerienbriefeList.ItemChanged, Sub(itemChanged As SerienbriefeUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                       Try
                                                           ' The key collection supplies the row's
                                                           ' SerienbriefID. dataField is the column name, so
                                                           ' the new value is written straight into that column
                                                           ' and the row is marked Modified.
                                                           Dim editRow As AdressenSerienbriefeRow = dtSerienbriefeTable.FindBySerienbriefID(keys("SerienbriefID").PropertyValue)
                                                           editRow.BeginEdit()
                                                           editRow.Item(dataField) = value
                                                           editRow.EndEdit()
                                                       Catch ex As Exception
                                                       End Try
                                                   End Sub

        ' Assigned through the property so the view is notified that the list exists.
        Me.SerienbriefeList = m_SerienbriefeList
    End Sub
    ''' <summary>
    ''' Returns False only when no adapter exists.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean

        If Not objAdressenSerienbriefAdapter Is Nothing Then
            ' Committing the grid first pushes a cell that is still being edited into its model.
            ' Through ItemChanged it then reaches the table before Update writes the added,
            ' modified and deleted rows.
            currentDataGrid.CommitEdit()
            objAdressenSerienbriefAdapter.Update(dtSerienbriefeTable)
        Else
            Return False
        End If
        Return True
    End Function

    Private _CmdAdd As UiDelegateCommand
    ReadOnly Property CmdAdd As ICommand
        Get
            ' Each command is created on first access and the same instance is returned
            ' afterwards.
            If Me._CmdAdd Is Nothing Then
                Me._CmdAdd = New UiDelegateCommand(AddressOf cmdAdd_Executed)
            End If
            Return Me._CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    ReadOnly Property CmdRemove As ICommand
        Get
            If Me._CmdRemove Is Nothing Then
                Me._CmdRemove = New UiDelegateCommand(AddressOf cmdRemove_Executed)
            End If
            Return Me._CmdRemove
        End Get
    End Property

    Private _ListSelectedItem As SerienbriefeUIModel
    Property ListSelectedItem As SerienbriefeUIModel
        Get
            Return Me._ListSelectedItem
        End Get
        Set(value As SerienbriefeUIModel)
            ' Compares by reference, so only a different object raises a notification.
            If Me._ListSelectedItem Is value Then Return
            Me.SetAndNotify(Me._ListSelectedItem, value, Function() Me.ListSelectedItem)
        End Set
    End Property

    Private _SerienbriefeList As SerienbriefeUIModelCollection
    Property SerienbriefeList As SerienbriefeUIModelCollection
        Get
            Return Me._SerienbriefeList
        End Get
        Set(value As SerienbriefeUIModelCollection)
            If Me._SerienbriefeList Is value Then Return
            Me.SetAndNotify(Me._SerienbriefeList, value, Function() Me.SerienbriefeList)
        End Set
    End Property


    ''' <summary>
    ''' Adding the item fires ItemAdded, which creates the matching table row. Selecting the item
    ''' afterwards lets the grid move to it.
    ''' </summary>
    Private Sub cmdAdd_Executed()
        Dim newRow As SerienbriefeUIModel = New SerienbriefeUIModel _
        With {
            .Bezeichnung = "",
             .WordVorlage = "",
             .SerienbriefID = Me.SerienbriefeList.GetNewAnredeID
            }
        Me.SerienbriefeList.Add(newRow)
        Me.ListSelectedItem = newRow
    End Sub

    ''' <summary>
    ''' With nothing selected, this only shows a notice. After a yes answer, removal fires
    ''' ItemDeleted, and the row leaves the database at the next save. The grid is refreshed only
    ''' when one is passed in.
    ''' </summary>
    Private Sub cmdRemove_Executed(Optional currentDataGrid As EvrovanDataGrid = Nothing)
        If Me.ListSelectedItem Is Nothing Then
            MsgBox("Sie müssen ein Serienbrief auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
            Return
        End If

        Dim AnredeLöschen As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Soll der Serienbrief wirklich gelöscht werden?", EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "AnredeLöschen", "Anrede löschen Frage")
        If AnredeLöschen = EvrovanMsgBoxResult.EvrovanYes Then
            Me.SerienbriefeList.Remove(Me.ListSelectedItem)
            If Not currentDataGrid Is Nothing Then
                currentDataGrid.CommitAndRefresh()
            End If
        End If
    End Sub

End Class

''' <summary>
''' One serial-letter entry. The attributes map each property to its column, limit the text lengths
''' to 30 and 80, and make SerienbriefID the unique primary key that the change events pass along.
''' </summary>
Public Class SerienbriefeUIModel
    Inherits EvrovanUIModelBase

    Private _Bezeichnung As String
    <EvrovanUIModel(DataField:="Bezeichnung", EmptyStringAllowed:=True, MaxStringLength:=30)>
    Public Property Bezeichnung As String
        Get
            Return Me._Bezeichnung
        End Get
        Set(value As String)
            ' Is compares string references, so equal text held in a different instance still goes
            ' through SetAndNotify.
            If Me._Bezeichnung Is value Then Return
            Me.SetAndNotify(Me._Bezeichnung, value, Function() Me.Bezeichnung)
        End Set
    End Property

    Private _WordVorlage As String
    <EvrovanUIModel(DataField:="WordVorlage", EmptyStringAllowed:=True, MaxStringLength:=80)>
    Public Property WordVorlage As String
        Get
            Return Me._WordVorlage
        End Get
        Set(value As String)
            If Me._WordVorlage Is value Then Return
            Me.SetAndNotify(Me._WordVorlage, value, Function() Me.WordVorlage)
        End Set
    End Property

    Private _SerienbriefID As Integer
    <EvrovanUIModel(DataField:="SerienbriefID", EmptyStringAllowed:=False, PrimaryKey:=True, UniqueField:=True)>
    Public Property SerienbriefID As Integer
        Get
            Return Me._SerienbriefID
        End Get
        Set(value As Integer)
            If Me._SerienbriefID = value Then Return
            Me.SetAndNotify(Me._SerienbriefID, value, Function() Me.SerienbriefID)
        End Set
    End Property


End Class
