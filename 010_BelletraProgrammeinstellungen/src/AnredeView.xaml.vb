' Lets the user maintain the list of salutations. AnredeViewModel loads the rows through a table
' adapter into AnredeUIModel items. Handlers on the item collection copy each add, delete and cell
' change into the in-memory data table. AnredeView binds to that view model. When the control
' unloads and saving is requested, the view commits the grid and the adapter writes the table
' back. New items take the next free ID from AnredeUIModelCollection, so IDs stay unique within
' the loaded list.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports BelleTra.Adressen.Allgemein
Imports Quatero.Basis.Datentypen
Imports Belletra.Adressen
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Public Class AnredeView
    Inherits VorgabeViewControl


    Dim objAnrede As Datenbank.SqlConnectResult

    Public Sub New()



        InitializeComponent()

    End Sub


    ''' <summary>
    ''' After the base unload runs, a failed save makes this view the main window's current content
    ''' again, but only when the bound view model is an AnredeViewModel.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If MyBase.DataContext IsNot Nothing Then
                Dim CurrentViewModel = TryCast(MyBase.DataContext, AnredeViewModel)
                If CurrentViewModel IsNot Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when saving is not requested or no AnredeViewModel is bound; otherwise the view
    ''' model's save result decides.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues Then
            If MyBase.DataContext IsNot Nothing Then
                Dim CurrentViewModel = TryCast(MyBase.DataContext, AnredeViewModel)
                If CurrentViewModel IsNot Nothing Then
                    Return CurrentViewModel.Unload_VorgabewerteSaveValues(grdAnrede)
                End If
            End If
        End If

        Return True
    End Function
End Class

Public Class AnredeViewModel
	Inherits ViewModelNotifyPropertyChanged

	''' <summary>
	''' Both are created once in the constructor and shared by the collection handlers and the save,
	''' so every edit in the list becomes a pending change in this one table.
	''' </summary>
	Private objAnredenAdapter As tblAnredenTableAdapters.AnredenTableAdapter
	Private dtAnredenTable As tblAnreden.AnredenDataTable

	Public Sub New()

		If objAnredenAdapter Is Nothing Then
			objAnredenAdapter = New tblAnredenTableAdapters.AnredenTableAdapter
		End If

		dtAnredenTable = objAnredenAdapter.GetData()


		Dim dstTemp As New AnredeUIModelCollection
		Dim dr As tblAnreden.AnredenRow
		For Each dr In dtAnredenTable.Rows

			Dim objAnrede As New AnredeUIModel
			objAnrede.EvrovanUIModelList = dstTemp
			objAnrede.Anrede = dr.Anrede
			objAnrede.AnredeID = dr.AnredeID

			Dim objAnredeItem As AnredeUIModel = objAnrede
			dstTemp.Add(objAnredeItem)

		Next

		' The handlers are attached only after the loop, so adding the loaded rows cannot reach
		' them and add rows that already exist in the table.
		AddHandler dstTemp.ItemAdded, Sub(newItem As AnredeUIModel)
			Try

				Dim drAnrede As tblAnreden.AnredenRow = dtAnredenTable.NewRow()
				drAnrede.Anrede = newItem.Anrede
				drAnrede.AnredeID = newItem.AnredeID

				dtAnredenTable.AddAnredenRow(drAnrede)
			Catch ex As Exception

			End Try
		End Sub

		' Delete marks a loaded row for deletion on the next Update, while a row added since
		' loading leaves the table at once; an ID with no matching row is ignored.
		AddHandler dstTemp.ItemDeleted, Sub(deletedItem As AnredeUIModel)
											Dim drAnrede As tblAnreden.AnredenRow = dtAnredenTable.FindByAnredeID(deletedItem.AnredeID)
											If drAnrede IsNot Nothing Then
												drAnrede.Delete()
											End If
										End Sub

		' keys carries the changed item's key values and dataField names the column from the
		' item's DataField attribute, so this one handler covers both properties.
		AddHandler dstTemp.ItemChanged, Sub(itemChanged, keys, dataField, value)
											Try

												Dim drAnrede As tblAnreden.AnredenRow = dtAnredenTable.FindByAnredeID(CInt(keys("AnredeID").PropertyValue))
												drAnrede.BeginEdit()
												drAnrede(dataField) = value
												drAnrede.EndEdit()
											Catch ex As Exception

											End Try
										End Sub

		AnredeListe = dstTemp
	End Sub

	Private _CmdAdd As UiDelegateCommand
	Public ReadOnly Property CmdAdd As ICommand
		Get
			If (_CmdAdd Is Nothing) Then
				_CmdAdd = New UiDelegateCommand(Sub(x) DoAdd())
			End If

			Return _CmdAdd
		End Get
	End Property

	Private _CmdRemove As UiDelegateCommand
	Public ReadOnly Property CmdRemove As ICommand
		Get
			If (_CmdRemove Is Nothing) Then
				_CmdRemove = New UiDelegateCommand(Sub(x) DoRemove(DirectCast(x, EvrovanDataGrid)))
			End If

			Return _CmdRemove
		End Get
	End Property

	''' <summary>
	''' CommitEdit pushes a cell still being edited into its item, so that change reaches the table
	''' before Update writes the added, changed and deleted rows to the database.
	''' </summary>
	Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean
		'Änderungen speichern
		If objAnredenAdapter IsNot Nothing Then
			currentDataGrid.CommitEdit()
			objAnredenAdapter.Update(dtAnredenTable)
		End If

		Return True
	End Function

	Private _AnredeListe As AnredeUIModelCollection
	Public Property AnredeListe As AnredeUIModelCollection
		Get
			Return _AnredeListe
		End Get
		Set(value As AnredeUIModelCollection)
			If Not _AnredeListe Is value Then
				SetAndNotify(_AnredeListe, value, Function() Me.AnredeListe)
			End If
		End Set
	End Property

	Private _ListSelectedItem As AnredeUIModel
	Public Property ListSelectedItem As AnredeUIModel
		Get
			Return _ListSelectedItem
		End Get
		Set(value As AnredeUIModel)
			If Not _ListSelectedItem Is value Then
				SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
			End If
		End Set
	End Property

	Private Sub DoAdd()
		' A new entry starts with empty text and the next ID, and it becomes the selected item, so
		' a following remove acts on it.
		Dim newItem As New AnredeUIModel With {.Anrede = "", .AnredeID = AnredeListe.GetNewAnredeID()}
		AnredeListe.Add(newItem)
		ListSelectedItem = newItem
	End Sub

	''' <summary>
	''' Runs only with a selected entry and a Yes in a dialog whose default is No. The grid arrives
	''' as the command parameter and must be an EvrovanDataGrid or Nothing because of the DirectCast
	''' in CmdRemove.
	''' </summary>
	Private Sub DoRemove(ByVal currentDataGrid As EvrovanDataGrid)
		If ListSelectedItem Is Nothing Then
			MsgBox("Sie müssen eine Anrede auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
			Exit Sub
		End If

		If EvrovanMsgBox.Show("Soll die Anrede wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "AnredeLöschen", "Anrede löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
			AnredeListe.Remove(ListSelectedItem)

			If currentDataGrid IsNot Nothing Then
				currentDataGrid.CommitAndRefresh()
			End If
		End If
	End Sub
End Class

Public Class AnredeUIModelCollection
	Inherits EvrovanUIModelBaseObservableCollection(Of AnredeUIModel)

	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' The next ID is one above the highest existing ID, skipping Nothing items. For example, IDs
	''' 1, 4 and 2 give 5, and an empty list gives 1. Gaps left by deletions are not reused.
	''' </summary>
	Public Function GetNewAnredeID() As Integer
		Dim MaxID As Integer = 0

		For Each oldModelItem As AnredeUIModel In Me.Items
			If oldModelItem IsNot Nothing Then
				Dim tmpKundenID As Integer = CInt(UtilString.Num1(CStr(oldModelItem.AnredeID)))
				If tmpKundenID > MaxID Then
					MaxID = tmpKundenID
				End If
			End If
		Next

		MaxID += 1

		Return MaxID
	End Function
End Class

Public Class AnredeUIModel
	Inherits EvrovanUIModelBase

	Public Sub New()
		MyBase.New()
	End Sub


	Private _Anrede As String
	''' <summary>
	''' Salutation text is limited to 30 characters here, while the letter salutation allows 40.
	''' </summary>
	<EvrovanUIModel(DataField:="Anrede", MaxStringLength:=30)>
	Public Property Anrede As String
		Get
			Return _Anrede
		End Get
		Set(ByVal value As String)
			If Not Equals(_Anrede, value) Then
				SetAndNotify(_Anrede, value, Function() Me.Anrede)
			End If
		End Set
	End Property

	Private _AnredeID As Integer
	<EvrovanUIModel(DataField:="AnredeID", PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
	Public Property AnredeID As Integer
		Get
			Return _AnredeID
		End Get
		Set(ByVal value As Integer)
			If Not Equals(_AnredeID, value) Then
				SetAndNotify(_AnredeID, value, Function() Me.AnredeID)
			End If
		End Set
	End Property

End Class
