' Edits the list of articles used for the register closing evaluation and writes every change
' straight back to the Kasse_ArtikelFuerAbschluss table. The view model loads all rows once
' through the table adapter into ArtikelAuswertungUIModel objects, looking up each article's
' Matchcode separately, and keeps that DataTable as the copy that all later writes go through. Its
' ItemAdded, ItemDeleted and ItemChanged handlers on the collection turn each list change into an
' immediate adapter update. The Add command lets an article appear at most once as Einnahme and
' once as Ausgabe, and Remove asks for confirmation first. When the view unloads, it commits the
' grid and saves the table once more.
Imports Quatero.Basis.Datenbank
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Forms
Imports Quatero.Basis
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows.Input

Partial Public Class ArtikelAuswertungView
    Inherits VorgabeViewControl
    Dim objLieferant As SqlConnectResult
    Dim objIDLieferant As SqlConnectResult
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

#Region "Overrides"
    ''' <summary>
    ''' Calls the base unload first, then saves. The view model is made the current content again
    ''' only if HandleSaveValues returns False.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)
        'Save New Values to DB -> wenn nicht, Exit loswerden
        If Not HandleSaveValues() Then
            If Me.DataContext IsNot Nothing Then
                Dim objViewModel As ArtikelAuswertungViewModel
                objViewModel = TryCast(Me.DataContext, ArtikelAuswertungViewModel)
                If objViewModel IsNot Nothing Then
                    MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

#End Region

#Region "private Functions"
    ''' <summary>
    ''' Returns the view model's save result. It returns True when saving is switched off, when
    ''' there is no DataContext, or when the DataContext is not an ArtikelAuswertungViewModel.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If VorgabeViewSaveValues AndAlso Me.DataContext IsNot Nothing Then
            Dim objViewModel As ArtikelAuswertungViewModel
            objViewModel = TryCast(Me.DataContext, ArtikelAuswertungViewModel)
            If objViewModel IsNot Nothing Then
                ' The grid is handed over so its open cell edit can be committed before the table
                ' is written.
                Return objViewModel.Unload_VorgabewerteSaveValues(grdArtikelAuswertung)
            End If
        End If
        Return True
    End Function
#End Region

End Class

Public Class ArtikelAuswertungViewModel
    Inherits ViewModelNotifyPropertyChanged


    ''' <summary>
    ''' Pairs a numeric type value with its label for the Typ selection list. Both fields are
    ''' private, so only the instance itself reads them.
    ''' </summary>
    Public Class ArtikeltypModel
        Private ID As Integer
        Private Bezeichnung As String

        Public Sub New(ByVal ID As String, ByVal Bezeichnung As String)
            Me.ID = ID
            Me.Bezeichnung = Bezeichnung
        End Sub
    End Class

    Private objArtikelAuswertungAdapter As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschlussTableAdapters.Kasse_ArtikelFuerAbschlussTableAdapter
    ''' <summary>
    ''' This is the single in-memory table that the load, the change handlers and SaveValues all
    ''' work on. FindByID and the adapter updates depend on the rows staying in it.
    ''' </summary>
    Private dtArtikelAuswertungTable As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussDataTable
    Private _CmdRemove As UiDelegateCommand
    Private _CmdAdd As UiDelegateCommand
    Private _ArtikelAuswertungListe As ArtikelAuswertungUIModelCollection
    Private _ArtikelAuswertungSelectedItem As ArtikelAuswertungUIModel
    ''' <summary>
    ''' Created at declaration so the constructor can add the two type entries before anything binds
    ''' to TypList.
    ''' </summary>
    Private _TypList As New List(Of ArtikeltypModel)
    Private _LieferantAuswahltSelectedItem As ArtikelAuswertungAuswahlObjekt


    Public Sub New()


        If objArtikelAuswertungAdapter Is Nothing Then
            objArtikelAuswertungAdapter = New Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschlussTableAdapters.Kasse_ArtikelFuerAbschlussTableAdapter
        End If

        ' Fixed choice list for the Typ column: 0 is Einnahme and 1 is Ausgabe.
        TypList.Add(New ArtikeltypModel(0, "Einnahme"))
        TypList.Add(New ArtikeltypModel(1, "Ausgabe"))

        ' Reads all rows once. Later edits work on these row objects, not on fresh queries.
        dtArtikelAuswertungTable = objArtikelAuswertungAdapter.GetData

        Dim objArtikelAuswertungListe As New ArtikelAuswertungUIModelCollection


        For Each objArtikelAuswertungRow As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow In dtArtikelAuswertungTable.Rows
            Dim objUiModel As New ArtikelAuswertungUIModel
            With objUiModel
                ' Each model gets a reference to the list it belongs to.
                .EvrovanUIModelList = objArtikelAuswertungListe
                .ID = objArtikelAuswertungRow.ID
                .ArtikelID = objArtikelAuswertungRow.ArtikelID
                .isGutschein = objArtikelAuswertungRow.Gutschein
                .KontoNummer = objArtikelAuswertungRow.KontoNummer
                .Typ = objArtikelAuswertungRow.Typ
                .GutscheinAnbieter = objArtikelAuswertungRow.GutscheinAnbieter
                .AufladenMöglich = objArtikelAuswertungRow.AufladenMöglich
                .VollständigEinlösen = objArtikelAuswertungRow.VollständigEinlösen
                .Automatik_Konto = objArtikelAuswertungRow.Automatik_Konto
                ' Matchcode is not a column of this table, so it is read from Artikel by
                ' Artikelident, with one query per row. NZ turns a missing value into an empty
                ' string.
                .Matchcode = UtilString.NZ(SQLConnect.DLookUp("Matchcode", "Artikel", "Artikelident=" & objUiModel.ArtikelID), "")
            End With
            objArtikelAuswertungListe.Add(objUiModel)
        Next

        ' The handlers are attached only after the loop, so the rows added while loading never
        ' reach OnNewItemInert and are not inserted a second time.
        AddHandler objArtikelAuswertungListe.ItemAdded, AddressOf Me.OnNewItemInert
        AddHandler objArtikelAuswertungListe.ItemDeleted, AddressOf Me.OnItemDeleted
        AddHandler objArtikelAuswertungListe.ItemChanged, AddressOf Me.OnItemChanged

        ' Assigned through the property so that bound controls are notified of the new list.
        Me.ArtikelAuswertungListe = objArtikelAuswertungListe
    End Sub

#Region "Properties"
    Public Property ArtikelAuswertungListe() As ArtikelAuswertungUIModelCollection
        Get
            Return _ArtikelAuswertungListe
        End Get
        Set(ByVal value As ArtikelAuswertungUIModelCollection)
            ' The reference comparison skips the notification when the same instance is assigned
            ' again.
            If Not _ArtikelAuswertungListe Is value Then
                SetAndNotify(Of ArtikelAuswertungUIModelCollection)(_ArtikelAuswertungListe, value, Function() Me.ArtikelAuswertungListe)
            End If
        End Set
    End Property


    Public Property ArtikelAuswertungSelectedItem() As ArtikelAuswertungUIModel
        Get
            Return _ArtikelAuswertungSelectedItem
        End Get
        Set(ByVal value As ArtikelAuswertungUIModel)
            If Not _ArtikelAuswertungSelectedItem Is value Then
                SetAndNotify(Of ArtikelAuswertungUIModel)(_ArtikelAuswertungSelectedItem, value, Function() Me.ArtikelAuswertungSelectedItem)
            End If
        End Set
    End Property

    Public Property TypList() As List(Of ArtikeltypModel)
        Get
            Return _TypList
        End Get
        Set(ByVal value As List(Of ArtikeltypModel))
            If Not _TypList Is value Then
                SetAndNotify(Of List(Of ArtikeltypModel))(_TypList, value, Function() Me.TypList)
            End If
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Adds a model that carries only the ArtikelID. Adding it raises ItemAdded, which writes the
    ''' row. The new model is then selected and the choice is cleared.
    ''' </summary>
    Private Sub InsertNewArtikel(ByVal Artikelident As Int64)
        Dim objNewArtikelAuswertungUIModel As New ArtikelAuswertungUIModel
        With objNewArtikelAuswertungUIModel
            .EvrovanUIModelList = ArtikelAuswertungListe
            .ArtikelID = Artikelident
        End With

        ArtikelAuswertungListe.Add(objNewArtikelAuswertungUIModel)

        ArtikelAuswertungSelectedItem = objNewArtikelAuswertungUIModel

        ' Clearing goes through the setter, which notifies but does not insert for Nothing.
        ' Choosing the same article again then counts as a change.
        LieferantAuswahltSelectedItem = Nothing
    End Sub


#Region "Methoden um Daten in den QHD_Daten Tabellen zu erfassen"

    ''' <summary>
    ''' Returns True whatever the save does, so the caller cannot tell a successful save from a
    ''' failed one.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean

        SaveValues(currentDataGrid)

        Return True

    End Function

    Private Sub SaveValues(currentDataGrid As DataGrid)
        If Not objArtikelAuswertungAdapter Is Nothing Then
            ' Commits the cell being edited to its bound item before Update writes all added,
            ' changed and deleted rows of the table.
            currentDataGrid.CommitEdit()
            objArtikelAuswertungAdapter.Update(dtArtikelAuswertungTable)
        End If
    End Sub

    ''' <summary>
    ''' Builds a new table row from the model's ID and ArtikelID only, adds it and writes the whole
    ''' table at once. Any exception is caught here and not passed on.
    ''' </summary>
    Private Sub OnNewItemInert(ByVal newItem As ArtikelAuswertungUIModel)
        Try
            Dim objNewSchublade As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow = dtArtikelAuswertungTable.NewRow
            objNewSchublade.ID = newItem.ID
            objNewSchublade.ArtikelID = newItem.ArtikelID
            dtArtikelAuswertungTable.AddKasse_ArtikelFuerAbschlussRow(objNewSchublade)

            objArtikelAuswertungAdapter.Update(dtArtikelAuswertungTable)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Finds the row by the model's ID. If it is found, it is marked deleted and only that row is
    ''' sent. If no row has that ID, nothing is written.
    ''' </summary>
    Private Sub OnItemDeleted(ByVal deletedItem As ArtikelAuswertungUIModel)

        Dim objDeletedAuswertung As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow = dtArtikelAuswertungTable.FindByID(deletedItem.ID)

        If Not objDeletedAuswertung Is Nothing Then
            objDeletedAuswertung.Delete()
            objArtikelAuswertungAdapter.Update(objDeletedAuswertung)
        End If
    End Sub

    ''' <summary>
    ''' Copies one changed property into the column named by dataField. For example, dataField
    ''' "KontoNummer" with value "1200" sets that column of the matching row and writes only that
    ''' row. A missing row or a failing write is ignored.
    ''' </summary>
    Private Sub OnItemChanged(ByVal itemChanged As ArtikelAuswertungUIModel, ByVal keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection, ByVal dataField As String, ByVal value As Object)
        Try
            Dim objChangedAuswertung As Quatero.Kasse.Daten.Kasse_ArtikelFuerAbschluss.Kasse_ArtikelFuerAbschlussRow = dtArtikelAuswertungTable.FindByID(itemChanged.ID)
            If Not objChangedAuswertung Is Nothing Then
                objChangedAuswertung.BeginEdit()
                objChangedAuswertung.Item(dataField) = value
                objChangedAuswertung.EndEdit()

                objArtikelAuswertungAdapter.Update(objChangedAuswertung)
            End If
        Catch ex As Exception
        End Try


    End Sub
#End Region

#Region "Property für Artikel"
#Region "Recordnavigation Artikel hinzufügen"
    ''' <summary>
    ''' A non-Nothing selection inserts a new model for its Artikelident. Object.Equals keeps an
    ''' equal selection from inserting twice. InsertNewArtikel then sets this property back to
    ''' Nothing, which enters the setter once more without inserting.
    ''' </summary>
    Public Property LieferantAuswahltSelectedItem() As ArtikelAuswertungAuswahlObjekt
        Get
            Return _LieferantAuswahltSelectedItem
        End Get
        Set(ByVal value As ArtikelAuswertungAuswahlObjekt)
            If Not Object.Equals(_LieferantAuswahltSelectedItem, value) Then
                SetAndNotify(Of ArtikelAuswertungAuswahlObjekt)(_LieferantAuswahltSelectedItem, value, Function() Me.LieferantAuswahltSelectedItem)

                If Not value Is Nothing Then
                    InsertNewArtikel(value.Artikelident)
                End If
            End If
        End Set
    End Property
#End Region


#End Region


#Region "ICommand Implementation"
    ''' <summary>
    ''' Created on first access and reused afterwards.
    ''' </summary>
    Public ReadOnly Property CmdRemove() As ICommand
        Get
            If (_CmdRemove Is Nothing) Then
                ' The command parameter must be the BelletraDataGrid, because Remove reads its
                ' SelectedIndex.
                _CmdRemove = New UiDelegateCommand(Sub(parameter) Remove(parameter))
            End If

            Return _CmdRemove
        End Get
    End Property

    ''' <summary>
    ''' Removes the model at the grid's SelectedIndex, so it relies on the grid rows being in list
    ''' order. For example, index 2 removes the third model. Removing it raises ItemDeleted, and
    ''' OnItemDeleted then deletes the database row.
    ''' </summary>
    Private Sub Remove(currentDataGrid As EvrovanDataGrid)
        ' Shows a hint instead of deleting when the list is empty or no row is selected
        ' (SelectedIndex below 0).
        If Me.ArtikelAuswertungListe Is Nothing OrElse Me.ArtikelAuswertungListe.Count = 0 Or currentDataGrid.SelectedIndex < 0 Then
            MsgBox("Sie müssen ein Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
        Else
            Dim RemoveAuswertung As EvrovanMsgBoxResult
            ' The dialog's default button is No, so accidental confirmation is less likely.
            RemoveAuswertung = EvrovanMsgBox.Show("Soll der Artikel aus der Liste gelöscht werden?",
                                  EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.PictureInformation + EvrovanMsgBoxStyle.DefaultButtonNo,
                                  "Löschen",
                                  "Nicht löschen",
                                  "ProgEinstellungen",
                                  "Löschen",
                                  "Artikel Auswertung löschen Frage")

            ' Only the Yes button removes the entry. Any other answer leaves the list unchanged.
            If RemoveAuswertung = EvrovanMsgBoxResult.EvrovanYes Then
                Me.ArtikelAuswertungListe.Remove(Me.ArtikelAuswertungListe(currentDataGrid.SelectedIndex))
                If currentDataGrid IsNot Nothing Then
                    currentDataGrid.CommitAndRefresh()
                End If
            End If
        End If
    End Sub

    Public ReadOnly Property CmdAdd() As ICommand
        Get
            If (_CmdAdd Is Nothing) Then
                ' Created on first access. The command parameter is passed on as the grid.
                _CmdAdd = New UiDelegateCommand(Sub(parameter) AddLieferant(parameter))
            End If

            Return _CmdAdd
        End Get
    End Property

    ''' <summary>
    ''' Opens the article search and adds the chosen article with a type it does not yet have. If
    ''' the article is absent or only an Ausgabe, the new entry is Einnahme. If it is only an
    ''' Einnahme, the new entry is Ausgabe. If it is both, a message is shown and nothing is added.
    ''' </summary>
    Private Sub AddLieferant(ByVal currentDataGrid As EvrovanDataGrid)

        ' Ensures a list exists before the duplicate scan and the Add below.
        If Me.ArtikelAuswertungListe Is Nothing Then Me.ArtikelAuswertungListe = New ArtikelAuswertungUIModelCollection

        Dim objNewArtikelAuswertung As New ArtikelAuswertungUIModel

        Dim selArtikel As BelleTra.Artikel.Allgemein.ArtikelBase
        selArtikel = BelleTra.Artikel.Allgemein.ArtikelBase.Suchen("", BelleTra.Artikel.Allgemein.EingrenzungSuche.Keine, True, False, True, False)

        Dim isEinnahme As Boolean = False
        Dim isAusgabe As Boolean = False

        With objNewArtikelAuswertung
            .EvrovanUIModelList = ArtikelAuswertungListe


            ' Nothing is added when the search gives Nothing or an ArtikelIdent of 0 or less.
            If Not selArtikel Is Nothing AndAlso selArtikel.ArtikelIdent > 0 Then

                'Hier muss geschaut werden ob in der Liste schon ein Eintrag mit der gleichen Artikelident vorhanden ist, wenn ja, muss der Typ untersucht sein
                'Es darf aber nicht zweimal ein gleichlautender Eintrag mit Einnahme/Ausgabe vorhanden sein
                For Each AuswertungItem In ArtikelAuswertungListe

                    ' Collects which types the same article already has in the list.
                    If AuswertungItem.ArtikelID = selArtikel.ArtikelIdent Then
                        If AuswertungItem.Typ = CInt(Kasse_Aussischt_Datentypen.Einnahme) Then isEinnahme = True
                        If AuswertungItem.Typ = CInt(Kasse_Aussischt_Datentypen.Ausgabe) Then isAusgabe = True
                    End If
                Next

                ' Einnahme is the default. It is overridden below only when just Einnahme exists.
                .Typ = Kasse_Aussischt_Datentypen.Einnahme

                If isEinnahme = True AndAlso isAusgabe = True Then
                    'Beide vorhanden
                    'Nicht Hinzufügen
                    EvrovanWpfMsgBox.ShowSimple("Sie können den gleichen Artikel nicht nochmal anlegen, da dieser bereits als Einnahme und Ausgabe verwendet wird.", "", "OK")
                    ' Leaves before the grid refresh, since nothing changed.
                    Return
                Else
                    If isEinnahme = False AndAlso isAusgabe = True Then .Typ = Kasse_Aussischt_Datentypen.Einnahme
                    If isEinnahme = True AndAlso isAusgabe = False Then .Typ = Kasse_Aussischt_Datentypen.Ausgabe
                End If

                .ArtikelID = selArtikel.ArtikelIdent

                ' The new entry starts as a non-voucher with an empty account number and all
                ' options off. Matchcode comes from the search result rather than from a database
                ' lookup.
                .isGutschein = False
                .KontoNummer = ""
                .Matchcode = selArtikel.Matchcode
                .GutscheinAnbieter = 0
                .VollständigEinlösen = False
                .AufladenMöglich = False
                .Automatik_Konto = False
                ' Adding raises ItemAdded, so OnNewItemInert writes the new row at once.
                ArtikelAuswertungListe.Add(objNewArtikelAuswertung)
            End If

        End With
        ' The grid is refreshed even when the search gave no article.
        If currentDataGrid IsNot Nothing Then
            currentDataGrid.CommitAndRefresh()
        End If
    End Sub
#End Region


End Class

''' <summary>
''' Gives the observable base collection a concrete type for this list. All add, delete and change
''' events come from the base class.
''' </summary>
Public Class ArtikelAuswertungUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ArtikelAuswertungUIModel)

    Public Sub New()
        MyBase.New()
    End Sub

End Class
