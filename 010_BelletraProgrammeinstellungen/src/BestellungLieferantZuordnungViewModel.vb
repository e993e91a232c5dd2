' Keeps an editable supplier-assignment list in step with a typed DataTable loaded through a table
' adapter. The constructor copies each table row into a BestellungLieferantUIModel in an
' observable collection. It then subscribes to the collection's add, delete and change events so
' that UI edits are mirrored into the DataTable. The add and remove commands touch only the
' collection and rely on those handlers. Nothing reaches the database until
' Unload_VorgabewerteSaveValues commits the grid and calls the adapter's Update.
Imports System.ComponentModel
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports LiBraS.Artikel.Datenzugriff.tblArtikel_BestellungLieferantZuordnenTableAdapters
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class BestellungLieferantZuordnungViewModel
    Inherits ViewModelNotifyPropertyChanged

    Dim objLieferantZuordnenAdapter As Artikel_BestellungLieferantZuordnenTableAdapter
    ''' <summary>
    ''' Working copy of the table that every collection handler edits. The adapter's Update later
    ''' sends its added, changed and deleted rows.
    ''' </summary>
    Dim dtLieferantZuordnenTable As LiBraS.Artikel.Datenzugriff.tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenDataTable

    Sub New()

        If objLieferantZuordnenAdapter Is Nothing Then objLieferantZuordnenAdapter = New Artikel_BestellungLieferantZuordnenTableAdapter()
        dtLieferantZuordnenTable = objLieferantZuordnenAdapter.GetData()

        Dim objAdressenAuswahl As New clsLieferantenAuswahl()
        ' Fills the lookup source for the supplier choices with the addresses of group 3.
        LieferantAuswahlList = objAdressenAuswahl.GetAdressenByGruppe(3)


        Dim newObservableCollection As New BestellungLieferantZuordnungCollection()
        ' The handlers are attached only after this loop, so wrapping the existing rows cannot
        ' trigger the add handler and create extra table rows.
        For Each dtRow As LiBraS.Artikel.Datenzugriff.tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenRow In dtLieferantZuordnenTable.Rows
            ' Each item gets a reference to its owning collection, which is the same object that
            ' CmdAdd later adds to.
            Dim objNewSeite As New BestellungLieferantUIModel With {
                .EvrovanUIModelList = newObservableCollection,
                .LieferantNr = dtRow.LieferantNr,
                .BestBeiLieferant = dtRow.BestBeiLieferant
                }
            newObservableCollection.Add(objNewSeite)
        Next

        ' A new item gets a new table row with LieferantNr 0 and BestBeiLieferant 0, matching the
        ' values CmdAdd gives it. If a row keyed 0 already exists, adding throws and the catch
        ' drops the row and skips the selection.
        AddHandler newObservableCollection.ItemAdded, Sub(newItem As BestellungLieferantUIModel)
                                                          Try
                                                              Dim objNewRow As LiBraS.Artikel.Datenzugriff.tblArtikel_BestellungLieferantZuordnen.Artikel_BestellungLieferantZuordnenRow = dtLieferantZuordnenTable.NewRow()
                                                              objNewRow.LieferantNr = 0
                                                              objNewRow.BestBeiLieferant = 0
                                                              dtLieferantZuordnenTable.AddArtikel_BestellungLieferantZuordnenRow(objNewRow)
                                                              ListSelectedItem = newItem
                                                          Catch ex As Exception
                                                          End Try
                                                      End Sub

        AddHandler newObservableCollection.ItemDeleted, Sub(deletedItem As BestellungLieferantUIModel)
                                                            ' Looks up the row by the item's current
                                                            ' LieferantNr. Delete marks it for removal on the
                                                            ' next Update, or drops it at once if it was added
                                                            ' since the last load. If no row matches, nothing
                                                            ' happens.
                                                            Dim objDelRow = dtLieferantZuordnenTable.FindByLieferantNr(deletedItem.LieferantNr)
                                                            If Not objDelRow Is Nothing Then objDelRow.Delete()
                                                        End Sub

        ' dataField is the column name from the property's BelletraUIModel attribute, so it must
        ' match a DataTable column. If the row is not found or the value does not fit, the change
        ' is dropped silently.
        AddHandler newObservableCollection.ItemChanged, Sub(itemChanged As BestellungLieferantUIModel, keys As BestellungLieferantUIModel.PrimaryKeyPropertyCollection, dataField As String, value As Object)

                                                            Try
                                                                Dim objDelRow = dtLieferantZuordnenTable.FindByLieferantNr(keys("LieferantNr").PropertyValue)

                                                                ' The single column write is applied as one edit
                                                                ' between BeginEdit and EndEdit.
                                                                objDelRow.BeginEdit()
                                                                objDelRow(dataField) = value
                                                                objDelRow.EndEdit()
                                                            Catch ex As Exception
                                                            End Try
                                                        End Sub

        ' Assigned last, so the bound list is published only once it is fully loaded and wired.
        BestellungLieferantList = newObservableCollection


    End Sub
    ''' <summary>
    ''' Created on the first read of CmdAdd and reused afterwards.
    ''' </summary>
    Private _CmdAdd As UiDelegateCommand

    Public ReadOnly Property CmdAdd As ICommand
        Get
            ' In the designer no command is returned, so design mode never builds the delegate.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            Else
                If _CmdAdd Is Nothing Then
                    _CmdAdd = New UiDelegateCommand(Sub()
                                                        ' Adds a blank item with key 0. The ItemAdded
                                                        ' handler then creates its table row and selects it.
                                                        Dim objseite As New BestellungLieferantUIModel With {
                                                           .EvrovanUIModelList = BestellungLieferantList,
                                                           .LieferantNr = 0,
                                                           .BestBeiLieferant = 0
                                                           }

                                                        BestellungLieferantList.Add(objseite)

                                                    End Sub)
                End If
                Return _CmdAdd
            End If
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject) Then
                Return Nothing
            Else
                If _CmdRemove Is Nothing Then
                    ' Takes the grid as the command parameter. A Nothing grid skips only the
                    ' refresh.
                    _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)

                                                           ' Without a selection it shows a notice and stops,
                                                           ' so Remove is never called with Nothing.
                                                           If ListSelectedItem Is Nothing Then
                                                               MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                               Return
                                                           End If

                                                           Dim result As EvrovanMsgBoxResult = EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DialogLoeschen, "Löschen", "Nicht löschen", "ProgEinstellungen", "Löschen", "Datensatz löschen Frage")

                                                           ' Only an explicit Yes removes the item. The
                                                           ' collection's ItemDeleted handler then deletes the
                                                           ' matching table row.
                                                           If result = EvrovanMsgBoxResult.EvrovanYes Then

                                                               _BestellungLieferantList.Remove(ListSelectedItem)

                                                               ' Commits pending grid edits and refreshes the grid
                                                               ' so it reflects the shortened list.
                                                               If Not currentDataGrid Is Nothing Then currentDataGrid.CommitAndRefresh()
                                                           End If

                                                       End Sub)
                End If
                Return _CmdRemove
            End If
        End Get
    End Property

    Private _LieferantAuswahlList As System.Collections.IEnumerable
    Public Property LieferantAuswahlList As System.Collections.IEnumerable
        Get
            Return _LieferantAuswahlList
        End Get
        Set(value As System.Collections.IEnumerable)
            ' Reassigning the same collection raises no change notification.
            If _LieferantAuswahlList IsNot value Then SetAndNotify(_LieferantAuswahlList, value, Function() LieferantAuswahlList)
        End Set
    End Property

    Private _BestellungLieferantList As BestellungLieferantZuordnungCollection
    Public Property BestellungLieferantList As BestellungLieferantZuordnungCollection
        Get
            Return Me._BestellungLieferantList
        End Get
        Set(value As BestellungLieferantZuordnungCollection)
            If Me._BestellungLieferantList IsNot value Then
                SetAndNotify(Me._BestellungLieferantList, value, Function() Me.BestellungLieferantList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set by the add handler to the newly added item and read by CmdRemove as the item to delete.
    ''' </summary>
    Private _ListSelectedItem As BestellungLieferantUIModel
    Public Property ListSelectedItem As BestellungLieferantUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set(value As BestellungLieferantUIModel)
            If Not _ListSelectedItem Is value Then SetAndNotify(_ListSelectedItem, value, Function() ListSelectedItem)
        End Set
    End Property

    ''' <summary>
    ''' Runs from the view's unload when saving defaults is enabled. The view stays open if this
    ''' returns False.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean

        'nochmal checken ob alles OK ist und in daten speichern
        If Not objLieferantZuordnenAdapter Is Nothing Then

            ' Ends a pending cell or row edit first, so the last typed value reaches the item and,
            ' through ItemChanged, the table before Update runs.
            currentDataGrid.CommitEdit()


            ' Writes every added, changed and deleted row of the table in one call. An exception
            ' thrown here propagates to the view's unload.
            objLieferantZuordnenAdapter.Update(dtLieferantZuordnenTable)

        End If

        Return True
    End Function
End Class

Public Class LieferantAuswahlCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of LieferantenAuswahlObjekt)
End Class

Public Class BestellungLieferantZuordnungCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of BestellungLieferantUIModel)
End Class

''' <summary>
''' Stands for one grid row. Each attribute's DataField names the DataTable column that the
''' ItemChanged handler writes when the property changes.
''' </summary>
Public Class BestellungLieferantUIModel
    Inherits EvrovanUIModelBase

    Private _LieferantNr As Integer
    ''' <summary>
    ''' LieferantNr is marked as the primary key, which matches the FindByLieferantNr lookups the
    ''' handlers use to find the row.
    ''' </summary>
    <EvrovanUIModel(DataField:="LieferantNr", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property LieferantNr As Integer
        Get
            Return _LieferantNr
        End Get
        Set(value As Integer)
            ' Equal values are ignored, so setting the current number again raises no ItemChanged
            ' and no table write.
            If Not Equals(_LieferantNr, value) Then SetAndNotify(_LieferantNr, value, Function() LieferantNr)
        End Set
    End Property

    Private _BestBeiLieferant As Integer?
    ''' <summary>
    ''' Nullable, and unlike LieferantNr it has no NullAllowed:=False, so the grid may leave it
    ''' empty.
    ''' </summary>
    <EvrovanUIModel(DataField:="BestBeiLieferant")>
    Public Property BestBeiLieferant As Integer?
        Get
            Return _BestBeiLieferant
        End Get
        Set(value As Integer?)
            If Not Equals(_BestBeiLieferant, value) Then SetAndNotify(_BestBeiLieferant, value, Function() BestBeiLieferant)
        End Set
    End Property
End Class
