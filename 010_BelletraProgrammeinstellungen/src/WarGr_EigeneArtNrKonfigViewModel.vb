' Loads the WarGr start article numbers through a typed table adapter and mirrors each row into an
' observable collection of UI models for a grid. Collection events from grid edits (add, delete,
' field change) are turned into matching DataTable row operations, so the DataTable, not the UI
' models, is what Update writes back when the view unloads. Commands add and remove entries. One
' command inserts start numbers for article groups straight into the database with SQL and then
' rebuilds every list by calling LoadData again. Product-group rows are loaded as well and exposed
' as a view.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Documents
Imports System.Windows.Markup
Imports Quatero.Basis
Imports Quatero.Basis.WPF
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms

Public Class WarGr_EigeneArtNrKonfigViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Data is loaded in the constructor, so the bound lists are already filled when the view first
    ''' reads them.
    ''' </summary>
    Sub New()
        Call LoadData()
    End Sub

    Private objArtikel_WarGr_EigeneArtNrAdapter As Basis.tblArtikel_WarGr_EigeneArtNrTableAdapters.Artikel_WarGr_EigeneArtNrTableAdapter

    ''' <summary>
    ''' The event handlers set up in LoadData and Unload_VorgabewerteSaveValues both use this field,
    ''' so they always work on the table from the latest LoadData call.
    ''' </summary>
    Private dtArtikel_WarGr_EigeneArtNrTable As Global.Belletra.Basis.tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrDataTable
    Private objWarengruppeAdapter As LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters.WarengruppenTableAdapter
    Private dtWarengruppeTable As LiBraS.Artikel.Datenzugriff.tblWarengruppen.WarengruppenDataTable

    ''' <summary>
    ''' Can run more than once (CmdErmitteln calls it again). The adapters are created only once,
    ''' but the table and the collection are replaced each time. Table changes not yet written by
    ''' Update are then left out of what a later save writes.
    ''' </summary>
    Private Sub LoadData()
        If objArtikel_WarGr_EigeneArtNrAdapter Is Nothing Then objArtikel_WarGr_EigeneArtNrAdapter = New Basis.tblArtikel_WarGr_EigeneArtNrTableAdapters.Artikel_WarGr_EigeneArtNrTableAdapter()
        dtArtikel_WarGr_EigeneArtNrTable = objArtikel_WarGr_EigeneArtNrAdapter.GetData()

        Dim neueArtikel_WarGr_EigeneArtNrCollection As New ArtikelWarGrEigeneArtNrCollection
        ' Each loaded row becomes one UI model that carries its WarGr key and start number and a
        ' reference to the collection that owns it.
        For Each drArtikel_WarGr_EigeneArtNr As Global.Belletra.Basis.tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrRow In dtArtikel_WarGr_EigeneArtNrTable.Rows
            Dim newArtikel_WarGr_EigeneArtNr As New ArtikelWarGrEigeneArtNrUIModel() With {.EvrovanUIModelList = neueArtikel_WarGr_EigeneArtNrCollection, _
            .WarGr = drArtikel_WarGr_EigeneArtNr.WarGr,
            .AnfangEigeneArtikelNummer = drArtikel_WarGr_EigeneArtNr.AnfangEigeneArtikelNummer}
            neueArtikel_WarGr_EigeneArtNrCollection.Add(newArtikel_WarGr_EigeneArtNr)
        Next
        ' The handlers are attached only after the loop, so the Add calls for rows that came from
        ' the database raise nothing here and do not create second table rows.
        AddHandler neueArtikel_WarGr_EigeneArtNrCollection.ItemAdded, Sub(newItem As ArtikelWarGrEigeneArtNrUIModel)
                                                                          Try
                                                                              ' The new row gets only the key 0; its start number
                                                                              ' is filled later through ItemChanged. If a row
                                                                              ' keyed 0 already exists, the add throws on the key,
                                                                              ' the catch swallows it, and no second row is
                                                                              ' created.
                                                                              Dim newdrArtikel_WarGr_EigeneArtNrRow As Global.Belletra.Basis.tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrRow = dtArtikel_WarGr_EigeneArtNrTable.NewRow
                                                                              newdrArtikel_WarGr_EigeneArtNrRow.WarGr = 0
                                                                              dtArtikel_WarGr_EigeneArtNrTable.AddArtikel_WarGr_EigeneArtNrRow(newdrArtikel_WarGr_EigeneArtNrRow)
                                                                          Catch ex As Exception

                                                                          End Try
                                                                      End Sub

        AddHandler neueArtikel_WarGr_EigeneArtNrCollection.ItemDeleted, Sub(deletedItem As ArtikelWarGrEigeneArtNrUIModel)
                                                                            ' FindByWarGr looks up the row by primary key.
                                                                            ' Delete drops a row added since loading and marks a
                                                                            ' loaded row so that Update removes it from the
                                                                            ' database.
                                                                            Dim drArtikel_WarGr_EigeneArtNrRow As tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrRow = dtArtikel_WarGr_EigeneArtNrTable.FindByWarGr(deletedItem.WarGr)
                                                                            If drArtikel_WarGr_EigeneArtNrRow IsNot Nothing Then drArtikel_WarGr_EigeneArtNrRow.Delete()
                                                                        End Sub
        AddHandler neueArtikel_WarGr_EigeneArtNrCollection.ItemChanged, Sub(itemChanged As ArtikelWarGrEigeneArtNrUIModel, keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, dataField As String, value As Object)
                                                                            Try
                                                                                ' The row is found through the key value passed with
                                                                                ' the event, and the value is written into the
                                                                                ' column named by dataField. If no row matches, the
                                                                                ' null row throws and the catch drops the change, so
                                                                                ' the table keeps its old value.
                                                                                Dim drCurrentArtikel_WarGr_EigeneArtNrRow As tblArtikel_WarGr_EigeneArtNr.Artikel_WarGr_EigeneArtNrRow = dtArtikel_WarGr_EigeneArtNrTable.FindByWarGr(keys("WarGr").PropertyValue)

                                                                                drCurrentArtikel_WarGr_EigeneArtNrRow.BeginEdit()
                                                                                drCurrentArtikel_WarGr_EigeneArtNrRow(dataField) = value
                                                                                drCurrentArtikel_WarGr_EigeneArtNrRow.EndEdit()

                                                                            Catch ex As Exception

                                                                            End Try
                                                                        End Sub
        ' Setting the property raises change notification, so a grid bound to it switches to the
        ' new collection after every reload.
        Me.Artikel_WarGr_EigeneArtNrList = neueArtikel_WarGr_EigeneArtNrCollection

        ' Six fixed entries, "1" to "6", offered as selectable values.
        Dim neueArtikelnummerLaengeList As New List(Of ArtikelnummerLaengeObject)
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "1"
                                          })
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "2"
                                 })
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "3"
                                 })
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "4"
                                 })
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "5"
                                 })
        neueArtikelnummerLaengeList.Add(New ArtikelnummerLaengeObject() With {
                                          .Bezeichnung = "6"
                                 })
        Me.ArtikelnummerLaengeList = neueArtikelnummerLaengeList

        If objWarengruppeAdapter Is Nothing Then objWarengruppeAdapter = New LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters.WarengruppenTableAdapter()
        dtWarengruppeTable = objWarengruppeAdapter.GetData()
        ' The DefaultView of the freshly filled product-group table is exposed for binding.
        Me.WarengruppenList = dtWarengruppeTable.DefaultView
    End Sub

    Private _CmdAdd As UiDelegateCommand
    Public ReadOnly Property CmdAdd() As System.Windows.Input.ICommand
        Get
            If _CmdAdd Is Nothing Then _CmdAdd = New UiDelegateCommand(Sub(para)
                                                                           ' The key "0" matches the key 0 that the ItemAdded
                                                                           ' handler gives the new table row, so later field
                                                                           ' changes can find that row by its key.
                                                                           Dim newArtikel_WarGr_EigeneArtNr As New ArtikelWarGrEigeneArtNrUIModel() With {.WarGr = "0", .AnfangEigeneArtikelNummer = ""}
                                                                           Artikel_WarGr_EigeneArtNrList.Add(newArtikel_WarGr_EigeneArtNr)
                                                                           ' Selecting the new item lets CmdRemove act on it
                                                                           ' right away.
                                                                           ListSelectedValue = newArtikel_WarGr_EigeneArtNr
                                                                       End Sub)
            Return _CmdAdd
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove() As System.Windows.Input.ICommand
        Get
            ' In the designer no command object is created.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing

            If _CmdRemove Is Nothing Then _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                                                 ' The parameter is the grid passed with the command.
                                                                                 ' Removal always uses ListSelectedValue, so without
                                                                                 ' a selection only a notice is shown.
                                                                                 If Me.ListSelectedValue Is Nothing Then
                                                                                     MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                                                     Exit Sub

                                                                                 End If
                                                                                 ' The dialog defaults to No. Nothing changes unless
                                                                                 ' the user picks the yes button, and the prompt
                                                                                 ' shows the trimmed start number.
                                                                                 If EvrovanMsgBox.Show("Soll die Artikelnummer '" & Trim(NZ(ListSelectedValue.AnfangEigeneArtikelNummer)) & "' gelöscht werden?", _
                                                                                                     EvrovanMsgBoxStyle.PictureInformation Or EvrovanMsgBoxStyle.DefaultButtonNo _
                                                                                                   Or EvrovanMsgBoxStyle.ButtonYesNo, _
                                                                                          "Löschen", "Nicht löschen", "ProgEinstellungen", "TextLöschen", "Text löschen Frage") = EvrovanMsgBoxResult.EvrovanYes Then
                                                                                     Dim objDeletedAnwender As ArtikelWarGrEigeneArtNrUIModel = Me.ListSelectedValue

                                                                                     ' Removing the item from the collection is what
                                                                                     ' drives the ItemDeleted handler that marks the
                                                                                     ' table row for deletion.
                                                                                     Me.Artikel_WarGr_EigeneArtNrList.Remove(objDeletedAnwender)

                                                                                     ' The grid may be Nothing, in which case the
                                                                                     ' collection change is not followed by a commit and
                                                                                     ' refresh of the grid.
                                                                                     If currentDataGrid IsNot Nothing Then currentDataGrid.CommitAndRefresh()
                                                                                 End If
                                                                             End Sub)
            Return _CmdRemove
        End Get
    End Property

    Private _CmdErmitteln As UiDelegateCommand
    Public ReadOnly Property CmdErmitteln() As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing

            If _CmdErmitteln Is Nothing Then _CmdErmitteln = New UiDelegateCommand(Sub()
                                                                                       ' With a length of 0 or less, the command does
                                                                                       ' nothing.
                                                                                       If Me.EigeneArtikelNr_WarGrLänge > 0 Then
                                                                                           ' One row is inserted per distinct non-empty
                                                                                           ' Warengruppe of articles that have neither an ISBN
                                                                                           ' nor an own article number. The start value is n
                                                                                           ' "X" characters, then 9−n zeros, then "1". For n =
                                                                                           ' 3 that is "XXX" + "000000" + "1" = "XXX0000001",
                                                                                           ' always 10 characters, the limit of
                                                                                           ' AnfangEigeneArtikelNummer. For n above 9, the
                                                                                           ' StrDup count is negative and StrDup throws.
                                                                                           SQLConnect.RunSql("INSERT INTO Artikel_WarGr_EigeneArtNr(WarGr,AnfangEigeneArtikelnummer) SELECT Warengruppe, '" & StrDup(Me.EigeneArtikelNr_WarGrLänge, "X") & StrDup(9 - Me.EigeneArtikelNr_WarGrLänge, "0") & "1' AS AnfangEigeneArtikelnummer FROM Artikel WHERE Isnull(Warengruppe,'')<>'' AND isnull(ISBN,'')='' AND isnull(EigeneArtikelnummer,'')='' GROUP BY Warengruppe", True, True, 30)
                                                                                           ' The insert bypasses the DataTable, so the data is
                                                                                           ' reloaded to show the new rows.
                                                                                           LoadData()
                                                                                       End If

                                                                                   End Sub)
            Return _CmdErmitteln
        End Get
    End Property

    Private _EigeneArtikelNr_WarGrLänge As Integer
    ''' <summary>
    ''' Unlike the other properties, this setter raises no change notification.
    ''' </summary>
    Public Property EigeneArtikelNr_WarGrLänge() As Integer
        Get
            Return _EigeneArtikelNr_WarGrLänge
        End Get
        Set(ByVal value As Integer)
            _EigeneArtikelNr_WarGrLänge = value
        End Set
    End Property

    Private _Artikel_WarGr_EigeneArtNrList As ArtikelWarGrEigeneArtNrCollection
    Public Property Artikel_WarGr_EigeneArtNrList() As ArtikelWarGrEigeneArtNrCollection
        Get
            Return _Artikel_WarGr_EigeneArtNrList
        End Get
        Set(ByVal value As ArtikelWarGrEigeneArtNrCollection)
            ' The same instance is ignored, so re-assigning the current collection raises no
            ' notification.
            If (_Artikel_WarGr_EigeneArtNrList Is value) = False Then SetAndNotify(Of ArtikelWarGrEigeneArtNrCollection)(_Artikel_WarGr_EigeneArtNrList, value, Function() Artikel_WarGr_EigeneArtNrList)
        End Set
    End Property

    Public Class ArtikelnummerLaengeObject
        Public Property Bezeichnung As String
    End Class
    Private _ArtikelnummerLaengeList As List(Of ArtikelnummerLaengeObject)
    Public Property ArtikelnummerLaengeList() As List(Of ArtikelnummerLaengeObject)
        Get
            Return _ArtikelnummerLaengeList
        End Get
        Set(ByVal value As List(Of ArtikelnummerLaengeObject))
            If (_ArtikelnummerLaengeList Is value) = False Then SetAndNotify(Of List(Of ArtikelnummerLaengeObject))(_ArtikelnummerLaengeList, value, Function() ArtikelnummerLaengeList)
        End Set
    End Property

    Private _WarengruppenList As System.Collections.IEnumerable
    Public Property WarengruppenList() As System.Collections.IEnumerable
        Get
            Return _WarengruppenList
        End Get
        Set(ByVal value As System.Collections.IEnumerable)
            If (WarengruppenList Is value) = False Then SetAndNotify(Of System.Collections.IEnumerable)(_WarengruppenList, value, Function() WarengruppenList)
        End Set
    End Property

    Private _ListSelectedValue As ArtikelWarGrEigeneArtNrUIModel
    Public Property ListSelectedValue() As ArtikelWarGrEigeneArtNrUIModel
        Get
            Return _ListSelectedValue
        End Get
        Set(ByVal value As ArtikelWarGrEigeneArtNrUIModel)
            If (ListSelectedValue Is value) = False Then SetAndNotify(Of ArtikelWarGrEigeneArtNrUIModel)(_ListSelectedValue, value, Function() ListSelectedValue)
        End Set
    End Property

    ''' <summary>
    ''' All pending row additions, changes and deletions in the table are written to the database in
    ''' one Update call. An exception from Update is passed to the caller. When the adapter exists
    ''' and Update returns, True is returned as Object.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As System.Windows.Controls.DataGrid) As Object
        If Me.objArtikel_WarGr_EigeneArtNrAdapter IsNot Nothing Then
            objArtikel_WarGr_EigeneArtNrAdapter.Update(dtArtikel_WarGr_EigeneArtNrTable)
        End If

        Return True
    End Function
End Class

''' <summary>
''' Typed collection whose ItemAdded, ItemDeleted and ItemChanged events are the ones LoadData
''' subscribes to.
''' </summary>
Public Class ArtikelWarGrEigeneArtNrCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ArtikelWarGrEigeneArtNrUIModel)



End Class

Public Class ArtikelWarGrEigeneArtNrUIModel
    Inherits EvrovanUIModelBase

    Private _WarGr As String
    ''' <summary>
    ''' WarGr is the primary key of the mapped column "WarGr": it may be neither empty nor null and
    ''' holds at most 6 characters.
    ''' </summary>
    <EvrovanUIModel(DataField:="WarGr", PrimaryKey:=True, EmptyStringAllowed:=False, NullAllowed:=False, MaxStringLength:=6)>
    Public Property WarGr() As String
        Get
            Return _WarGr
        End Get
        Set(ByVal value As String)
            ' Equals compares string values, so setting the same text again raises no
            ' notification.
            If Equals(_WarGr, value) = False Then SetAndNotify(Of String)(_WarGr, value, Function() WarGr)
        End Set
    End Property


    Private _AnfangEigeneArtikelNummer As String
    ''' <summary>
    ''' Maps to the column "AnfangEigeneArtikelnummer" with at most 10 characters, the length of the
    ''' start values built in CmdErmitteln.
    ''' </summary>
    <EvrovanUIModel(DataField:="AnfangEigeneArtikelnummer", MaxStringLength:=10)>
    Public Property AnfangEigeneArtikelNummer() As String
        Get
            Return _AnfangEigeneArtikelNummer
        End Get
        Set(ByVal value As String)
            If Equals(_AnfangEigeneArtikelNummer, value) = False Then SetAndNotify(Of String)(_AnfangEigeneArtikelNummer, value, Function() AnfangEigeneArtikelNummer)
        End Set
    End Property

End Class
