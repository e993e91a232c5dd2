' Lets the user maintain the list of processing notes for customer reservations in a data grid and
' saves them to the database through a typed table adapter. The view model loads all rows into a
' DataTable and mirrors them as a collection of UI models. It wires that collection's add, delete
' and change events back to the table. Adding a note inserts and saves an empty row at once, while
' deletes and edits wait in the DataTable until the next adapter Update, such as the one run when
' the view unloads. The view code only forwards that unload save to its view model, passing the
' grid along.
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis.WPF
Public Class ReservierungVerarbeitungBearbeiten
    Inherits Schnittstellen.VorgabeViewControl

#Region " Variablen und Damit verbundene "

    'Verbindung zur Datenbank
    Private objBemerkung As Quatero.Basis.Datenbank.SqlConnectResult

#End Region

#Region " Funktionen "

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Runs the base unload first and then the save; if the save reports False while this view
    ''' model is attached, the view is made the current content again so it stays on screen.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        'Speichervorgang im ViewModel durchführen
        If Not HandleSaveValues() Then
            If Me.DataContext IsNot Nothing Then
                Dim objTmp As ReservierungVerarbeitungViewModel
                objTmp = TryCast(Me.DataContext, ReservierungVerarbeitungViewModel)
                If objTmp IsNot Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If

            End If

        End If

    End Sub

    ''' <summary>
    ''' Delegates only when the base class asks for values to be saved and the DataContext is this
    ''' view's model; in every other case there is nothing to save here, and True lets the unload go
    ''' on.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean
        If MyBase.VorgabeViewSaveValues = True AndAlso Me.DataContext IsNot Nothing Then
            Dim objTmp As ReservierungVerarbeitungViewModel
            objTmp = TryCast(Me.DataContext, ReservierungVerarbeitungViewModel)
            If objTmp IsNot Nothing Then
                ' The grid is passed so that an open cell edit can be committed before the table
                ' is written.
                Return objTmp.Unload_VorgabewerteSaveValues(Me.grdReservierungVerarbeitung)
            End If
        End If
        Return True
    End Function

#End Region

End Class

#Region " Datenansicht ViewModel "

''' <summary>
''' Verwaltet die Verarbeitungshinweise für Kundenreservierungen
''' </summary>
Public Class ReservierungVerarbeitungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Adapter and table are set in Datenlesen; the event handlers and
    ''' Unload_VorgabewerteSaveValues all work on whichever table instance the last Datenlesen call
    ''' stored here.
    ''' </summary>
    Private objReservierungVerarbeitungsHinweisAdapter As Basis.tblAdressen_Kundenreservierung_VerarbeitungshinweisTableAdapters.Adressen_Kundenreservierung_VerarbeitungshinweisTableAdapter
    Private dtReservierungVerarbeitungHinweisTable As Basis.tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisDataTable

#Region " Funktionen "

    Private Sub Speichern()

    End Sub

    ''' <summary>
    '''Datenlesen
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Datenlesen()

        ' The adapter is created once and reused on every reload.
        If objReservierungVerarbeitungsHinweisAdapter Is Nothing Then
            objReservierungVerarbeitungsHinweisAdapter = New Basis.tblAdressen_Kundenreservierung_VerarbeitungshinweisTableAdapters.Adressen_Kundenreservierung_VerarbeitungshinweisTableAdapter
        End If


        ' Each call replaces the table with a fresh copy from the database, so changes not yet
        ' written from the previous table instance are not carried over.
        dtReservierungVerarbeitungHinweisTable = objReservierungVerarbeitungsHinweisAdapter.GetData


        ' A new collection is built on each load instead of clearing the old one; the property set
        ' at the end swaps it in and notifies the bound grid.
        Dim ReservierungVerarbeitungsListe As New ReservierungVerarbeitungsUIModelCollection

        For Each r As Basis.tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisRow In dtReservierungVerarbeitungHinweisTable.Rows

            Dim RverarbeitungUIModel As New ReservierungVerarbeitungsUIModel

            ' Each item keeps a reference to the collection it belongs to.
            RverarbeitungUIModel.EvrovanUIModelList = ReservierungVerarbeitungsListe
            RverarbeitungUIModel.Text = r.Text
            RverarbeitungUIModel.ID = r.ID
            ReservierungVerarbeitungsListe.Add(RverarbeitungUIModel)

        Next

        'das Event in den Items definieren
        AddHandler ReservierungVerarbeitungsListe.ItemAdded, Sub(newItem)
                                                                 ' The handlers are attached only after the loading
                                                                 ' loop, so events raised while the rows were added
                                                                 ' find no handler and insert nothing. A new item
                                                                 ' becomes a row with empty Text that is added and
                                                                 ' saved at once; Update writes the whole table, so
                                                                 ' any pending deletes and edits go out with it.
                                                                 Try

                                                                     Dim objCurRow As Basis.tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisRow
                                                                     objCurRow = dtReservierungVerarbeitungHinweisTable.NewRow()
                                                                     ' Text starts empty; the user fills it in later
                                                                     ' through the grid.
                                                                     objCurRow.Text = ""

                                                                     dtReservierungVerarbeitungHinweisTable.AddAdressen_Kundenreservierung_VerarbeitungshinweisRow(objCurRow)

                                                                     objReservierungVerarbeitungsHinweisAdapter.Update(dtReservierungVerarbeitungHinweisTable)
                                                                 Catch ex As Exception
                                                                 End Try
                                                             End Sub

        'Deleted
        AddHandler ReservierungVerarbeitungsListe.ItemDeleted, Sub(deletedItem)
                                                                   Dim objCurRow As Basis.tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisRow
                                                                   ' Looks the row up by the item's ID, and an item
                                                                   ' without a matching row is ignored. Delete only
                                                                   ' changes the row in the DataTable; the database row
                                                                   ' goes at the next adapter Update.
                                                                   objCurRow = dtReservierungVerarbeitungHinweisTable.FindByID(deletedItem.ID)
                                                                   If objCurRow IsNot Nothing Then
                                                                       objCurRow.Delete()
                                                                   End If
                                                               End Sub

        'Changed
        AddHandler ReservierungVerarbeitungsListe.ItemChanged, Sub(itemChanged, keys, dataField, value)
                                                                   Try
                                                                       Dim objCurRow As Basis.tblAdressen_Kundenreservierung_Verarbeitungshinweis.Adressen_Kundenreservierung_VerarbeitungshinweisRow
                                                                       ' keys holds the item's primary-key values by field
                                                                       ' name, and the column named by dataField gets the
                                                                       ' new value, e.g. dataField "Text" with value
                                                                       ' "Abholung" sets that row's Text. The change stays
                                                                       ' in the DataTable until the next Update; if no row
                                                                       ' has that ID, the catch block ends the handler
                                                                       ' without a change.
                                                                       objCurRow = dtReservierungVerarbeitungHinweisTable.FindByID(keys("ID").PropertyValue)
                                                                       objCurRow.BeginEdit()
                                                                       objCurRow.Item(dataField) = value
                                                                       objCurRow.EndEdit()
                                                                   Catch ex As Exception

                                                                   End Try

                                                               End Sub


        ' Assigned last, so the UI receives a collection that is fully loaded and already wired.
        Me.ReservierungVerarbeitungHinweisListe = ReservierungVerarbeitungsListe

    End Sub

    Public Sub New()

        ' Loading in the constructor gives the bindings a filled list and a ready adapter from the
        ' start.
        Datenlesen()

    End Sub
#End Region


#Region " Commands "


    ''' <summary>
    ''' Command hinzufügen neuer Eintrag
    ''' </summary>

    Private _CmdAdd As UiDelegateCommand

    ''' <summary>
    ''' Returns Nothing in the designer so that no database access happens at design time; otherwise
    ''' the command is created once and cached.
    ''' </summary>
    Public ReadOnly Property CmdAdd As ICommand
        Get
            'Eigenschaft zum Testen ob
            If System.ComponentModel.DesignerProperties _
                    .GetIsInDesignMode(New System.Windows.DependencyObject) Then Return Nothing

            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(Sub()
                                                    Dim NewVerarbeitung As New ReservierungVerarbeitungsUIModel
                                                    NewVerarbeitung.Text = ""

                                                    ' The item goes into the current collection, the one
                                                    ' whose ItemAdded handler was wired in Datenlesen.
                                                    ReservierungVerarbeitungHinweisListe.Add(NewVerarbeitung)
                                                    'löst ein Aktualisieren aus
                                                    Datenlesen()
                                                    ' Set after the reload, since Datenlesen has swapped
                                                    ' the whole collection.
                                                    Me.ListSelectedItem = NewVerarbeitung

                                                End Sub)
            End If
            Return _CmdAdd
        End Get

    End Property


    ''' <summary>
    ''' Allen Verarbeitungshinweise derReservierungsartikelliste löschen
    ''' </summary>

    Private _CmdRemoveAll As UiDelegateCommand

    Public ReadOnly Property CmdRemoveAll As ICommand
        Get
            If _CmdRemoveAll Is Nothing Then
                ' After confirmation every note is deleted directly in the database, bypassing the
                ' DataTable. Datenlesen then reloads so that table and list match the database
                ' again, which also drops edits not yet written from the old table.
                _CmdRemoveAll = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                          If Quatero.Basis.Forms.EvrovanMsgBox.Show("Sollen alle Verarbeitungshinweise in der Liste gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", _
                                                          "Nicht löschen", "ProgEinstellungen", "AlleHinweiseLöschen", "Hinweise löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                                                              Quatero.Basis.Datenbank.SQLConnect.RunSql("DELETE From Adressen_Kundenreservierung_Verarbeitungshinweis", True, True, 30)

                                                              Datenlesen()

                                                          End If

                                                      End Sub)
            End If
            Return _CmdRemoveAll
        End Get

    End Property

    ''' <summary>
    ''' Verarbeitungshinweise von der Liste entfernen
    ''' </summary>

    Private _CmdRemove As UiDelegateCommand

    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)

                                                       ' A selection is required; without one the user is
                                                       ' told and nothing is removed.
                                                       If ListSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                           Exit Sub
                                                       End If

                                                       ' The prompt shows the note's trimmed text, so the
                                                       ' user sees which note will be deleted.
                                                       If Quatero.Basis.Forms.EvrovanMsgBox.Show("Soll der Hinweis '" & Trim(Quatero.Basis.Datentypen.UtilString.NZ(ListSelectedItem.Text)) & "' gelöscht werden?", Quatero.Basis.Forms.EvrovanMsgBoxStyle.ButtonYesNo, "Löschen", _
                                                      "Nicht löschen", "ProgEinstellungen", "HinweisLöschen", "Hinweis löschen Frage") = Quatero.Basis.Forms.EvrovanMsgBoxResult.EvrovanYes Then
                                                           ' The ItemDeleted handler wired in Datenlesen marks
                                                           ' the matching table row; the database delete
                                                           ' follows at the next Update.
                                                           ReservierungVerarbeitungHinweisListe.Remove(ListSelectedItem)

                                                           If currentDataGrid IsNot Nothing Then 'auf Nothing prüfen, weil leere datagrid nicht gestartet werden
                                                               currentDataGrid.CommitAndRefresh()
                                                           End If


                                                       End If

                                                   End Sub)
            End If
            Return _CmdRemove
        End Get

    End Property

    ''' <summary>
    ''' Speichert die Einstellungen im Unload Event der View
    ''' </summary>
    ''' <remarks></remarks>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        ' The adapter exists once Datenlesen has run. CommitEdit first pushes an open cell or row
        ' edit into the bound item, so that it can reach the table before Update writes all
        ' pending inserts, edits and deletes.
        If objReservierungVerarbeitungsHinweisAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()

            objReservierungVerarbeitungsHinweisAdapter.Update(dtReservierungVerarbeitungHinweisTable)

        End If

        Return True

    End Function

#End Region

#Region "Properties"

    Private _ReservierungVerarbeitungHinweisListe As ReservierungVerarbeitungsUIModelCollection
    Public Property ReservierungVerarbeitungHinweisListe As ReservierungVerarbeitungsUIModelCollection
        Get
            Return _ReservierungVerarbeitungHinweisListe
        End Get
        Set(ByVal value As ReservierungVerarbeitungsUIModelCollection)
            ' Reference comparison skips the notification when the same collection is set again.
            If _ReservierungVerarbeitungHinweisListe Is value Then Return
            SetAndNotify(_ReservierungVerarbeitungHinweisListe, value, Function() Me.ReservierungVerarbeitungHinweisListe)
        End Set
    End Property

#End Region

#Region "Selected Items"

    'Ausgewählter Verarbeitungshinweis in der Liste
    Private _ListSelectedItem As ReservierungVerarbeitungsUIModel

    Public Property ListSelectedItem As ReservierungVerarbeitungsUIModel

        Get
            Return _ListSelectedItem
        End Get
        Set(ByVal value As ReservierungVerarbeitungsUIModel)
            ' Setting the same item again raises no change notification.
            If _ListSelectedItem Is value Then Return
            SetAndNotify(_ListSelectedItem, value, Function() Me.ListSelectedItem)
        End Set

    End Property

#End Region

End Class

''' <summary>
''' Proxy Klasse für die UI - Liste der Verarbeitungshinweise für Kundenreservierungen
''' </summary>
Public Class ReservierungVerarbeitungsUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ReservierungVerarbeitungsUIModel)

End Class

''' <summary>
''' Proxy Klasse für die UI - ein Verarbeitungshinweis für Kundenreservierungen
''' </summary>
Public Class ReservierungVerarbeitungsUIModel
    Inherits EvrovanUIModelBase

    ''' <summary>
    ''' DataField gives the name of the table column; the view model's ItemChanged handler writes a
    ''' changed value into the row column named by dataField.
    ''' </summary>
    Private _Text As String
    <EvrovanUIModel(DataField:="Text", PrimaryKey:=False, UniqueField:=False, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(value As String)
            ' The shared Equals compares by value and also handles Nothing on either side.
            If Equals(_Text, value) Then Return
            SetAndNotify(_Text, value, Function() Me.Text)
        End Set
    End Property

    Private _ID As Integer
    ''' <summary>
    ''' Marked as primary key; the view model's ItemChanged handler finds the row through
    ''' keys("ID"), so this field name has to match the table's ID column.
    ''' </summary>
    <EvrovanUIModel(DataField:="ID", PrimaryKey:=True, UniqueField:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            If _ID = value Then Return
            SetAndNotify(_ID, value, Function() Me.ID)
        End Set
    End Property

End Class

#End Region
