' Manages the list of preferred suppliers. When it is built, the view model loads the stored
' preferred-supplier rows and the supplier addresses and wraps each row in a UI model. Handlers on
' the observable collection keep the DataTable in step: an add creates a table row and a delete
' marks the row deleted. Picking an entry from the selection list adds it to the preferred list.
' The remove command deletes the selected grid row after the user confirms. Nothing reaches the
' database until the view unloads with saving enabled; then the grid's pending edit is committed
' and the adapter's Update writes the table.
Imports Quatero.Basis
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Forms
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input

Public Class bevorzugterLieferantView
	Inherits Schnittstellen.VorgabeViewControl

#Region " Member Variabeln "

	Dim objLieferant As SqlConnectResult

	Dim objIDLieferant As SqlConnectResult

#End Region

#Region " Constructor "

	Public Sub New()

		' Dieser Aufruf ist für den Designer erforderlich.
		InitializeComponent()

		' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

	End Sub

#End Region

#Region " Eigene Methoden und Funktionen "

	''' <summary>
	''' Runs the base unload first, then saves. If saving reports failure and the DataContext is the
	''' expected view model, this view becomes the current content again, so the user stays on the
	''' page.
	''' </summary>
	Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)

		MyBase.UnloadControl(sender, e)

		If (Me.HandleSaveValues() = False) Then

			If (Me.DataContext IsNot Nothing) Then

				Dim oViewModel As BevorzugterLieferantViewModel = TryCast(Me.DataContext, BevorzugterLieferantViewModel)

				If (oViewModel IsNot Nothing) Then

					Me.MainWindowModel.CurrentContentView = Me

				End If

			End If

		End If

	End Sub

#End Region

#Region " IVorgabepage Helper "

	''' <summary>
	''' Returns True when saving is switched off or there is no matching view model, so unloading
	''' goes on. Otherwise it returns the view model's save result and passes the grid so that any
	''' open cell edit is committed first.
	''' </summary>
	Private Function HandleSaveValues() As Boolean

		If (Me.VorgabeViewSaveValues = True AndAlso Me.DataContext IsNot Nothing) Then

			Dim oViewModel As BevorzugterLieferantViewModel = TryCast(Me.DataContext, BevorzugterLieferantViewModel)

			If (oViewModel IsNot Nothing) Then

				Return oViewModel.Unload_VorgabewerteSaveValues(Me.grdFavLiefer)

			End If

		End If

		Return True

	End Function

#End Region

End Class

#Region " View Model "

Public Class BevorzugterLieferantViewModel
	Inherits ViewModelNotifyPropertyChanged


	''' <summary>
	''' Typed collection, so that the ItemAdded and ItemDeleted events carry
	''' BevorzugterLieferantUIModel items.
	''' </summary>
	Public Class BevorzugterLieferantUIModelCollection
		Inherits EvrovanUIModelBaseObservableCollection(Of BevorzugterLieferantUIModel)
	End Class

	Public Class BevorzugterLieferantAuswahlUIModelCollection
		Inherits EvrovanUIModelBaseObservableCollection(Of BevorzugterLieferantAuswahlObjekt)
	End Class


#Region " Member Variabeln "

	Dim _CmdRemove As UiDelegateCommand

	Dim objFavLieferantenAdapter As tblFavLieferantTableAdapters.AdrFavLieferantTableAdapter
	Dim dtFavLieferantenTable As tblFavLieferant.AdrFavLieferantDataTable

	Dim objAdressenAdapter As tblAdressenTableAdapters.AdressenTableAdapter
	Dim dtAdressenTable As tblAdressen.AdressenDataTable
#End Region

#Region " Constructor "

	Public Sub New()


		If (objFavLieferantenAdapter Is Nothing) Then
			objFavLieferantenAdapter = New tblFavLieferantTableAdapters.AdrFavLieferantTableAdapter
		End If

		If (objAdressenAdapter Is Nothing) Then
			objAdressenAdapter = New tblAdressenTableAdapters.AdressenTableAdapter
		End If

		' The preferred-supplier table stays alive for the view model's lifetime and collects
		' every add and delete until Unload_VorgabewerteSaveValues writes it back.
		dtFavLieferantenTable = objFavLieferantenAdapter.GetDataByJoinGruppe
		dtAdressenTable = objAdressenAdapter.GetDataLieferanten

		Dim newList As New BevorzugterLieferantUIModelCollection

		For Each Liefer As tblFavLieferant.AdrFavLieferantRow In Me.dtFavLieferantenTable.Rows

			Dim newFavLieferant As New BevorzugterLieferantUIModel

			newFavLieferant.EvrovanUIModelList = newList
			newFavLieferant.ID = Liefer.ID
			newFavLieferant.LieferantNr = Liefer.LieferantNr
			' These columns are read by position, so they depend on the column order of the
			' GetDataByJoinGruppe query. A DBNull in column 3 becomes an empty Name1.
			newFavLieferant.SuchName = Liefer.ItemArray(2)
			newFavLieferant.Name1 = IIf(IsDBNull(Liefer.ItemArray(3)), "", Liefer.ItemArray(3))

			newList.Add(newFavLieferant)

		Next

		Dim AuswahlList As New List(Of BevorzugterLieferantAuswahlObjekt)

		For Each Adresse As tblAdressen.AdressenRow In Me.dtAdressenTable.Rows

			' Only addresses with Gruppe 3 are offered for selection. A row with Gruppe 1, for
			' example, is skipped.
			If (Adresse.Gruppe = 3) Then

				Dim newLiefer As New BevorzugterLieferantAuswahlObjekt

				newLiefer.Nummer = Adresse.Nummer
				newLiefer.SuchName = Adresse.SuchName
				newLiefer.Name1 = IIf(IsDBNull(Adresse.Name1), "", Adresse.Name1.Trim)

				AuswahlList.Add(newLiefer)

			End If

		Next

		FavLieferantAuswahlList = AuswahlList

		' Each item added to the collection after this point gets a matching table row with the
		' item's ID and LieferantNr. Errors while creating the row are caught and ignored, so the
		' collection item can exist without a row.
		AddHandler newList.ItemAdded, Sub(newItem As BevorzugterLieferantUIModel)

										  Try
											  ' Items coming from InsertNewLieferant never have ID
											  ' set, so here ID is the Integer default of 0.
											  Dim newRow As tblFavLieferant.AdrFavLieferantRow = CType(Me.dtFavLieferantenTable.NewRow, tblFavLieferant.AdrFavLieferantRow)
											  newRow.ID = newItem.ID
											  newRow.LieferantNr = newItem.LieferantNr

											  Me.dtFavLieferantenTable.AddAdrFavLieferantRow(newRow)
										  Catch ex As Exception

										  End Try

									  End Sub

		' DataRow.Delete only marks a loaded row as deleted, so the adapter's Update later issues
		' the delete. An item without a matching row by ID is ignored.
		AddHandler newList.ItemDeleted, Sub(deletedItem As BevorzugterLieferantUIModel)

											Dim data As tblFavLieferant.AdrFavLieferantRow = Me.dtFavLieferantenTable.FindByID(deletedItem.ID)

											If (data IsNot Nothing) Then

												data.Delete()

											End If

										End Sub

		' The handlers were attached after the loading loop filled newList, so the loaded rows do
		' not raise ItemAdded and are not added to the table a second time.
		FavLieferantListe = newList

	End Sub

#End Region

#Region " Properties "

	Dim _FavLieferantListe As BevorzugterLieferantUIModelCollection
	Public Property FavLieferantListe As BevorzugterLieferantUIModelCollection
		Get
			Return Me._FavLieferantListe
		End Get
		Set(value As BevorzugterLieferantUIModelCollection)

			If (Not (Me._FavLieferantListe Is value)) Then

				Me.SetAndNotify(Of BevorzugterLieferantUIModelCollection)(Me._FavLieferantListe, value, Function() Me.FavLieferantListe)

			End If

		End Set
	End Property

	Dim _FavLieferantSelectedItem As BevorzugterLieferantUIModel
	Public Property FavLieferantSelectedItem As BevorzugterLieferantUIModel
		Get
			Return Me._FavLieferantSelectedItem
		End Get
		Set(value As BevorzugterLieferantUIModel)

			If (Not (Me._FavLieferantSelectedItem Is value)) Then

				Me.SetAndNotify(Of BevorzugterLieferantUIModel)(Me._FavLieferantSelectedItem, value, Function() Me.FavLieferantSelectedItem)

			End If

		End Set
	End Property

	Dim _FavLieferantAuswahlList As List(Of BevorzugterLieferantAuswahlObjekt)
	Public Property FavLieferantAuswahlList As List(Of BevorzugterLieferantAuswahlObjekt)
		Get
			Return Me._FavLieferantAuswahlList
		End Get
		Set(value As List(Of BevorzugterLieferantAuswahlObjekt))

			If (Not (Me._FavLieferantAuswahlList Is value)) Then

				Me.SetAndNotify(Of List(Of BevorzugterLieferantAuswahlObjekt))(Me._FavLieferantAuswahlList, value, Function() Me.FavLieferantAuswahlList)

			End If

		End Set
	End Property

	Dim _LieferantAuswahltSelectedItem As BevorzugterLieferantAuswahlObjekt
	Public Property LieferantAuswahltSelectedItem As BevorzugterLieferantAuswahlObjekt
		Get
			Return Me._LieferantAuswahltSelectedItem
		End Get
		Set(value As BevorzugterLieferantAuswahlObjekt)

			' Choosing a value adds that supplier right away. InsertNewLieferant then sets this
			' property back to Nothing. That nested set notifies but inserts nothing, and it
			' clears the selection so the same supplier can be picked again.
			If (Not Object.Equals(Me._LieferantAuswahltSelectedItem, value)) Then

				Me.SetAndNotify(Of BevorzugterLieferantAuswahlObjekt)(Me._LieferantAuswahltSelectedItem, value, Function() Me.LieferantAuswahltSelectedItem)

				If (value IsNot Nothing) Then

					Me.InsertNewLieferant(value.Nummer, value.SuchName, value.Name1)

				End If

			End If

		End Set
	End Property


	''' <summary>
	''' Adding to FavLieferantListe raises ItemAdded, which creates the table row. The new item is
	''' then selected so that it shows in the grid.
	''' </summary>
	Private Sub InsertNewLieferant(LieferantNr As Integer, SuchName As String, Name1 As String)

		Dim newFavLieferant As New BevorzugterLieferantUIModel

		newFavLieferant.EvrovanUIModelList = Me.FavLieferantListe
		newFavLieferant.LieferantNr = LieferantNr
		newFavLieferant.SuchName = SuchName
		newFavLieferant.Name1 = Name1

		Me.FavLieferantListe.Add(newFavLieferant)

		Me.FavLieferantSelectedItem = newFavLieferant
		Me.LieferantAuswahltSelectedItem = Nothing

	End Sub

#End Region

#Region " IVorgabepage Page "

	''' <summary>
	''' Commits the grid's open edit before Update so that the edit is in the table when it is
	''' written. Update sends the added, changed and deleted rows. The result is always True.
	''' </summary>
	Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean

		If (Me.objFavLieferantenAdapter IsNot Nothing) Then

			currentDataGrid.CommitEdit()

			Me.objFavLieferantenAdapter.Update(Me.dtFavLieferantenTable)

		End If

		Return True

	End Function

#End Region

#Region " CmdRemove "

	''' <summary>
	''' The command is created on first access and reused after that.
	''' </summary>
	Public ReadOnly Property CmdRemove As ICommand
		Get
			If (Me._CmdRemove Is Nothing) Then
				Me._CmdRemove = New UiDelegateCommand(AddressOf RemoveClicked)
			End If

			Return Me._CmdRemove
		End Get
	End Property

	''' <summary>
	''' Receives the grid as the command parameter. SelectedIndex is used as the position in
	''' FavLieferantListe, so the grid's row order must match the collection order.
	''' </summary>
	Private Sub RemoveClicked(currentDataGrid As EvrovanDataGrid)

		If (Me.FavLieferantListe Is Nothing OrElse Me.FavLieferantListe.Count = 0) OrElse
			currentDataGrid.SelectedIndex < 0 Then

			MsgBox("Sie müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")

		Else

			Dim Ergebnis As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Soll der bevorzute Lieferant gelöscht werden?",
															 EvrovanMsgBoxStyle.FourDesign, "Löschen",
															 "Nicht löschen", "ProgEinstellungen", "Löschen",
															 "Bevorzugter Lieferant löschen Frage")

			If (Ergebnis = EvrovanMsgBoxResult.EvrovanYes) Then

				' Removing the item raises ItemDeleted, which marks the table row deleted. The
				' database changes only when the view unloads and saves.
				Me.FavLieferantListe.Remove(Me.FavLieferantListe.Item(currentDataGrid.SelectedIndex))

				If (currentDataGrid IsNot Nothing) Then

					currentDataGrid.CommitAndRefresh()

				End If

			End If

		End If

	End Sub

#End Region

End Class

Public Class BevorzugterLieferantAuswahlObjekt
	Inherits EvrovanUIModelBase

	Public Property Nummer As Integer
	Public Property SuchName As String
	Public Property Name1 As String

End Class

''' <summary>
''' The attributes link each property to its DataField. ID is the primary key, and SuchName and
''' Name1 are limited to 40 characters.
''' </summary>
Public Class BevorzugterLieferantUIModel
	Inherits EvrovanUIModelBase

	Private _ID As Integer
	<EvrovanUIModelAttribute(DataField:="ID", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
	Public Property ID As Integer
		Get
			Return Me._ID
		End Get
		Set(value As Integer)

			If (Not Object.Equals(Me._ID, value)) Then

				Me.SetAndNotify(Of Integer)(Me._ID, value, Function() Me.ID)

			End If

		End Set
	End Property

	Private _LieferantNr As Integer
	<EvrovanUIModelAttribute(DataField:="LieferantNr", NullAllowed:=False)>
	Public Property LieferantNr As Integer
		Get
			Return Me._LieferantNr
		End Get
		Set(value As Integer)

			If (Not Object.Equals(Me._LieferantNr, value)) Then

				Me.SetAndNotify(Of Integer)(Me._LieferantNr, value, Function() Me.LieferantNr)

			End If

		End Set
	End Property

	Private _SuchName As String
	<EvrovanUIModelAttribute(DataField:="SuchName", MaxStringLength:=40)>
	Public Property SuchName As String
		Get
			Return Me._SuchName
		End Get
		Set(value As String)

			If (Not Object.Equals(Me._SuchName, value)) Then

				Me.SetAndNotify(Of String)(Me._SuchName, value, Function() Me.SuchName)

			End If

		End Set
	End Property

	Private _Name1 As String
	<EvrovanUIModelAttribute(DataField:="Name1", MaxStringLength:=40)>
	Public Property Name1 As String
		Get
			Return Me._Name1
		End Get
		Set(value As String)

			If (Not Object.Equals(Me._Name1, value)) Then

				Me.SetAndNotify(Of String)(Me._Name1, value, Function() Me.Name1)

			End If

		End Set
	End Property

End Class
#End Region
