' Lets the user maintain the letter salutations stored in the Brief Anreden table.
' BriefanredeViewModel fills a data table through a table adapter and wraps each row in a
' BriefanredeUIModel. Handlers on the collection replay later adds, deletes and cell edits onto
' that table. When BriefanredeView unloads with saving requested, it commits the grid and the
' adapter writes all pending row changes in one Update. IDs for new entries come from the
' collection as one above the largest ID present.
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
Public Class BriefanredeView
    Inherits VorgabeViewControl

    Dim objBriefanrede As Datenbank.SqlConnectResult

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Reads the AnredeID and Anrede columns of the Brief Anreden table through the connection
        ' helper; the view model loads its rows separately through its own table adapter.
        objBriefanrede = Quatero.Basis.Datenbank.SQLConnect.GetDataEdit("SELECT AnredeID, Anrede FROM [Brief Anreden]")

    End Sub

    ''' <summary>
    ''' A save that reports failure puts this view back as the main window's current content,
    ''' provided a BriefanredeViewModel is bound.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If MyBase.DataContext IsNot Nothing Then
                Dim CurrentViewModel = TryCast(MyBase.DataContext, BriefanredeViewModel)
                If CurrentViewModel IsNot Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Saving is skipped, and True returned, when it is not requested or the DataContext is not a
    ''' BriefanredeViewModel.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues Then
            If MyBase.DataContext IsNot Nothing Then
                Dim CurrentViewModel = TryCast(MyBase.DataContext, BriefanredeViewModel)
                If CurrentViewModel IsNot Nothing Then
                    Return CurrentViewModel.Unload_VorgabewerteSaveValues(grdBriefanreden)
                End If
            End If
        End If

        Return True
    End Function
End Class

Public Class BriefanredeViewModel
	Inherits ViewModelNotifyPropertyChanged

	''' <summary>
	''' Filled in the constructor and kept for the whole lifetime of the view model, because the
	''' collection handlers edit this table and Unload_VorgabewerteSaveValues writes it back.
	''' </summary>
	Private objBriefanredenAdapter As tblBriefanredenTableAdapters.Brief_AnredenTableAdapter
	Private dtBriefanredenTable As tblBriefanreden.Brief_AnredenDataTable

	Public Sub New()

		If objBriefanredenAdapter Is Nothing Then
			objBriefanredenAdapter = New tblBriefanredenTableAdapters.Brief_AnredenTableAdapter
		End If

		dtBriefanredenTable = objBriefanredenAdapter.GetData()


		Dim dstTemp As New BriefanredeUIModelCollection
		Dim dr As tblBriefanreden.Brief_AnredenRow
		For Each dr In dtBriefanredenTable.Rows

			Dim objBriefanrede As New BriefanredeUIModel
			objBriefanrede.EvrovanUIModelList = dstTemp
			objBriefanrede.Anrede = dr.Anrede
			objBriefanrede.AnredeID = dr.AnredeID

			Dim objBriefanredeItem As BriefanredeUIModel = objBriefanrede
			dstTemp.Add(objBriefanredeItem)

		Next

		' The handlers are registered after the loaded rows are in the collection, so the initial
		' fill does not produce second copies of those rows in the table.
		AddHandler dstTemp.ItemAdded, Sub(newItem As BriefanredeUIModel)
            Try

                Dim drBriefanrede As tblBriefanreden.Brief_AnredenRow = dtBriefanredenTable.NewRow()
                drBriefanrede.Anrede = newItem.Anrede
                drBriefanrede.AnredeID = newItem.AnredeID

                dtBriefanredenTable.AddBrief_AnredenRow(drBriefanrede)
            Catch ex As Exception

            End Try
        End Sub

		' Rows are found by key. A loaded row is only marked deleted until Update, and a row added
		' in this session is removed outright.
		AddHandler dstTemp.ItemDeleted, Sub(deletedItem As BriefanredeUIModel)
											Dim drBriefanrede As tblBriefanreden.Brief_AnredenRow = dtBriefanredenTable.FindByAnredeID(deletedItem.AnredeID)
											If drBriefanrede IsNot Nothing Then
												drBriefanrede.Delete()
											End If
										End Sub

		' The AnredeID entry in keys locates the row, and dataField is the column name, so the
		' cell value is written straight into that column between BeginEdit and EndEdit.
		AddHandler dstTemp.ItemChanged, Sub(itemChanged, keys, dataField, value)
											Try

												Dim drBriefanrede As tblBriefanreden.Brief_AnredenRow = dtBriefanredenTable.FindByAnredeID(CInt(keys("AnredeID").PropertyValue))
												drBriefanrede.BeginEdit()
												drBriefanrede(dataField) = value
												drBriefanrede.EndEdit()
											Catch ex As Exception

											End Try
										End Sub

		BriefanredeListe = dstTemp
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
	''' The grid's open edit is committed first. Otherwise a value still being typed would not reach
	''' the table before Update sends the table's changes to the database.
	''' </summary>
	Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean
		'Änderungen speichern
		If objBriefanredenAdapter IsNot Nothing Then
			currentDataGrid.CommitEdit()
			objBriefanredenAdapter.Update(dtBriefanredenTable)
		End If

		Return True
	End Function

	Private _BriefanredeListe As BriefanredeUIModelCollection
	Public Property BriefanredeListe As BriefanredeUIModelCollection
		Get
			Return _BriefanredeListe
		End Get
		Set(value As BriefanredeUIModelCollection)
			If Not _BriefanredeListe Is value Then
				SetAndNotify(_BriefanredeListe, value, Function() Me.BriefanredeListe)
			End If
		End Set
	End Property

	Private _ListSelectedItem As BriefanredeUIModel
	Public Property ListSelectedItem As BriefanredeUIModel
		Get
			Return _ListSelectedItem
		End Get
		Set(value As BriefanredeUIModel)
			If Not _ListSelectedItem Is value Then
				SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
			End If
		End Set
	End Property

	Private Sub DoAdd()
		' The new letter salutation gets empty text and the next ID, and it is selected right away
		' so the user's next action applies to it.
		Dim newItem As New BriefanredeUIModel With {.Anrede = "", .AnredeID = BriefanredeListe.GetNewAnredeID()}
		BriefanredeListe.Add(newItem)
		ListSelectedItem = newItem
	End Sub

	''' <summary>
	''' Without a selection, only a notice is shown. Removal also needs a confirming Yes, with No as
	''' the default. Afterwards the grid from the command parameter is committed and refreshed.
	''' </summary>
	Private Sub DoRemove(ByVal currentDataGrid As EvrovanDataGrid)
		If ListSelectedItem Is Nothing Then
			MsgBox("Sie müssen eine Briefanrede auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
			Exit Sub
		End If

		If EvrovanMsgBox.Show("Soll die Briefanrede wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "BriefanredeLöschen", "Briefanrede löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
			BriefanredeListe.Remove(ListSelectedItem)

			If currentDataGrid IsNot Nothing Then
				currentDataGrid.CommitAndRefresh()
			End If
		End If
	End Sub

End Class

Public Class BriefanredeUIModelCollection
	Inherits EvrovanUIModelBaseObservableCollection(Of BriefanredeUIModel)

	Public Sub New()
		MyBase.New()
	End Sub

	''' <summary>
	''' Scans all non-Nothing items for the largest AnredeID and adds one. For example, IDs 2 and 7
	''' give 8, and an empty list gives 1.
	''' </summary>
	Public Function GetNewAnredeID() As Integer
		Dim MaxID As Integer = 0

		For Each oldModelItem As BriefanredeUIModel In Me.Items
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

Public Class BriefanredeUIModel
	Inherits EvrovanUIModelBase

	Public Sub New()
		MyBase.New()
	End Sub


	Private _Anrede As String
	''' <summary>
	''' Letter salutations may hold up to 40 characters.
	''' </summary>
	<EvrovanUIModel(DataField:="Anrede", MaxStringLength:=40)>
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
	''' <summary>
	''' AnredeID is the key column, is unique and must not be null or empty.
	''' </summary>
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
