' View model for the Umbestellung table, which maps pairs of supplier numbers plus an
' InBestellStapel value to grid rows. The constructor loads the table through its table adapter
' and wraps each row in an ELS_UmbestellungUIModel. It then wires the collection's ItemAdded,
' ItemDeleted and ItemChanged events so that edits in the UI list are mirrored into the DataTable.
' Nothing reaches the database until the view calls Unload_VorgabewerteSaveValues, which sends the
' table's changes through the adapter in one Update. CmdAdd and CmdRemove add and delete list
' items. ListSelectedItem and TexteCancelSelectionChanged together stop the grid from leaving a
' row whose supplier numbers are still unset.
Imports System.ComponentModel
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.Forms
Imports System.Windows
Imports Quatero.Basis

Public Class ELS_UmbestellungViewModel
    Inherits ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' Both fields live as long as the view model. The table collects every change until
    ''' Unload_VorgabewerteSaveValues hands it to the adapter.
    ''' </summary>
    Private objELSUmbestellungAdapter As tblArtikel_ELS_UmbestellungTableAdapters.Artikel_ELS_UmbestellungTableAdapter
    Private dtELSUmbestellungTable As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungDataTable
    Sub New()
        ' In a new instance the field is still Nothing here, so a new adapter is created every
        ' time.
        If objELSUmbestellungAdapter Is Nothing Then
            objELSUmbestellungAdapter = New tblArtikel_ELS_UmbestellungTableAdapters.Artikel_ELS_UmbestellungTableAdapter
        End If
        dtELSUmbestellungTable = objELSUmbestellungAdapter.GetData()

        Dim objLieferantenAuswahl As New clsLieferantenAuswahl()
        ' The address list returned for group 3 is stored in LieferantAuswahlList, whose setter
        ' raises a change notification.
        LieferantAuswahlList = objLieferantenAuswahl.GetAdressenByGruppe(3)

        Dim objListe As New ELS_UmbestellungUIModelCollection
        Dim objRow As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungRow
        ' Each loaded row becomes one UI item with the same key pair and InBestellStapel value.
        ' The event handlers are attached only after this loop, so adding the loaded items cannot
        ' reach them.
        For Each objRow In dtELSUmbestellungTable.Rows
            Dim objSub As ELS_UmbestellungUIModel
            ' The caption texts are set on every item. BelletraUIModelList links the item back to
            ' its collection.
            objSub = New ELS_UmbestellungUIModel() With {
                                        .EvrovanUIModelList = objListe,
                                        .VonLieferant = objRow.VonLieferant,
                                        .NachLieferant = objRow.NachLieferant,
                                        .InBestellStapel = objRow.InBestellStapel,
                                        .NichtLieferbarColumn = "nicht lieferbare von", .InColumn = "in"}

            objListe.Add(objSub)

        Next
        ' A new UI item gets a new table row with all three columns set to Nothing. These are the
        ' same empty values that CmdAdd gives the item, so ItemChanged can later find the row by
        ' that key pair. The item then becomes ListSelectedItem. Any exception ends the handler
        ' silently and leaves the selection unchanged.
        AddHandler objListe.ItemAdded, Sub(newItem As ELS_UmbestellungUIModel)
                                           ' neue Datzei in DataTable einfügen
                                           Try
                                               Dim r As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungRow = CType(dtELSUmbestellungTable.NewRow(), tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungRow)
                                               r.VonLieferant = Nothing
                                               r.NachLieferant = Nothing
                                               r.InBestellStapel = Nothing
                                               dtELSUmbestellungTable.AddArtikel_ELS_UmbestellungRow(r)

                                               ListSelectedItem = newItem
                                           Catch ex As Exception
                                           End Try
                                       End Sub
        ' The row is found by the item's current key pair and marked deleted rather than removed,
        ' so the adapter's Update can delete it in the database. If no row matches, nothing
        ' happens.
        AddHandler objListe.ItemDeleted, Sub(deletedItem As ELS_UmbestellungUIModel)
                                             Dim r As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungRow
                                             r = dtELSUmbestellungTable.FindByVonLieferantNachLieferant(deletedItem.VonLieferant, deletedItem.NachLieferant)
                                             If r IsNot Nothing Then r.Delete()
                                         End Sub

        ' The row is found through the key values passed in keys, and the new value is written to
        ' the column named by dataField between BeginEdit and EndEdit. Any exception, for example
        ' when no row matches, is caught, and the value is then not written to the table.
        AddHandler objListe.ItemChanged, Sub(itemChanged As ELS_UmbestellungUIModel,
                                                       keys As EvrovanUIModelBase.PrimaryKeyPropertyCollection,
                                                       dataField As String,
                                                       value As Object)
                                             Try
                                                 Dim r As tblArtikel_ELS_Umbestellung.Artikel_ELS_UmbestellungRow
                                                 r = dtELSUmbestellungTable.FindByVonLieferantNachLieferant(keys("VonLieferant").PropertyValue, keys("NachLieferant").PropertyValue)
                                                 r.BeginEdit()
                                                 r(dataField) = value
                                                 r.EndEdit()
                                             Catch ex As Exception

                                             End Try

                                         End Sub

        ' The list is assigned last, after all handlers are attached, so the change notification
        ' reports a fully wired list.
        ELSUmbestellungList = objListe
    End Sub

    Public ReadOnly Property CmdAdd As System.Windows.Input.ICommand
        Get
            ' In design mode the property returns Nothing, so no command is built and no view
            ' model code runs there.
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            ' The command is created on first access and cached in _CmdAdd, so every later access
            ' returns the same instance.
            Dim objCommand = _CmdAdd
            If objCommand Is Nothing Then
                objCommand = New UiDelegateCommand(Sub(a)
                                                       ' The new item starts with both supplier numbers and
                                                       ' InBestellStapel set to Nothing, which for these
                                                       ' Integer and Byte properties means 0.
                                                       Dim objItem As New ELS_UmbestellungUIModel()
                                                       objItem.EvrovanUIModelList = ELSUmbestellungList
                                                       objItem.VonLieferant = Nothing
                                                       objItem.NachLieferant = Nothing
                                                       objItem.InBestellStapel = Nothing
                                                       ELSUmbestellungList.Add(objItem)
                                                   End Sub)
                _CmdAdd = objCommand
            End If
            Return objCommand
        End Get
    End Property

    Private _CmdAdd As UiDelegateCommand
    Private _CmdRemove As UiDelegateCommand
    Public ReadOnly Property CmdRemove As System.Windows.Input.ICommand
        Get
            If DesignerProperties.GetIsInDesignMode(New DependencyObject()) Then Return Nothing
            Dim objCommand = _CmdRemove
            If objCommand Is Nothing Then
                ' The command parameter is expected to be an EvrovanDataGrid. DirectCast throws
                ' for any other non-Nothing object, and Nothing leaves objDataGrid Nothing, which
                ' skips the refresh.
                objCommand = New UiDelegateCommand(Sub(o)
                                                       ' Prüfen ob er Remove will
                                                       Dim objDataGrid As EvrovanDataGrid = DirectCast(o, EvrovanDataGrid)
                                                       ' Without a selected item, only a hint is shown and
                                                       ' nothing is removed.
                                                       If ListSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen einen Datensatz auswählen!", MsgBoxStyle.Information, "Belletra Programmeinstellungen - Hinweis")
                                                           Exit Sub
                                                       End If
                                                       Dim eErgebnis As EvrovanMsgBoxResult
                                                       ' The default button is No, so deleting needs an
                                                       ' explicit choice of Löschen. Any result other than
                                                       ' EvrovanYes keeps the record.
                                                       eErgebnis = EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?", EvrovanMsgBoxStyle.ButtonYesNo + EvrovanMsgBoxStyle.DefaultButtonNo + EvrovanMsgBoxStyle.PictureExclamation, "Löschen", "Nicht löschen", "ProgEinstellungen",
                                                                           "ELS_Umbestellung", "Datensatz löschen Frage")

                                                       Select Case eErgebnis
                                                           Case EvrovanMsgBoxResult.EvrovanYes
                                                               ' After the selected item is removed from the list,
                                                               ' CommitAndRefresh is called on the grid passed as
                                                               ' the parameter.
                                                               ELSUmbestellungList.Remove(ListSelectedItem)
                                                               If objDataGrid IsNot Nothing Then
                                                                   objDataGrid.CommitAndRefresh()
                                                               End If
                                                       End Select

                                                   End Sub)
                _CmdRemove = objCommand
            End If
            Return objCommand
        End Get
    End Property

    Private _LieferantAuswahlList As System.Collections.IEnumerable
    Public Property LieferantAuswahlList() As System.Collections.IEnumerable
        Get
            Return Me._LieferantAuswahlList
        End Get
        Set(ByVal value As System.Collections.IEnumerable)

            ' A notification is raised only when a different object is assigned, not when the same
            ' reference is set again.
            If Not Me._LieferantAuswahlList Is value Then
                Me._LieferantAuswahlList = value
                Me.Notify(Function() Me.LieferantAuswahlList)
            End If
        End Set
    End Property

    Private _ELSUmbestellungList As ELS_UmbestellungUIModelCollection
    Public Property ELSUmbestellungList() As ELS_UmbestellungUIModelCollection
        Get
            If _ELSUmbestellungList Is Nothing Then Return Nothing
            Return Me._ELSUmbestellungList
        End Get
        Set(ByVal value As ELS_UmbestellungUIModelCollection)

            If Not Me._ELSUmbestellungList Is value Then
                Me._ELSUmbestellungList = value
                Me.Notify(Function() Me.ELSUmbestellungList)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Set by ListSelectedItem to ask the view to cancel the next grid selection change. The view
    ''' clears it again after cancelling.
    ''' </summary>
    Property TexteCancelSelectionChanged As Boolean


#Region "DataGrid Methoden"

    Private _ListSelectedItem As ELS_UmbestellungUIModel
    Public Property ListSelectedItem() As ELS_UmbestellungUIModel
        Get
            Return Me._ListSelectedItem
        End Get
        Set(ByVal value As ELS_UmbestellungUIModel)
            ' When another item is chosen while the current one still has VonLieferant or
            ' NachLieferant equal to 0, TexteCancelSelectionChanged is set so the view cancels the
            ' grid's selection change. Comparing an Integer with Nothing means comparing with 0.
            ' Example: after CmdAdd both numbers are 0, so clicking another row sets the flag.
            If value IsNot Nothing Then
                If ListSelectedItem IsNot Nothing Then
                    If Not ListSelectedItem Is value Then
                        'Abfrage, ob neuer Datensatz leer bleibt. Dann soll der Fokus bleiben
                        If ListSelectedItem.VonLieferant = Nothing Or ListSelectedItem.NachLieferant = Nothing Then
                            Me.SetAndNotify(Me._ListSelectedItem, ListSelectedItem, Function() Me.ListSelectedItem)
                            TexteCancelSelectionChanged = True
                        End If
                    End If
                End If
            End If

            If Not Me._ListSelectedItem Is value Then
                Me.SetAndNotify(Me._ListSelectedItem, value, Function() Me.ListSelectedItem)
            End If
        End Set
    End Property

    ''' <summary>
    ''' Commits the grid's pending edit first, so a cell still in edit mode is written back before
    ''' Update sends the table's added, changed and deleted rows. The result is always True, so the
    ''' view's unload never takes its stay-on-view branch.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As System.Windows.Controls.DataGrid) As Boolean
        If objELSUmbestellungAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objELSUmbestellungAdapter.Update(dtELSUmbestellungTable)
        End If
        Return True
    End Function

#End Region

End Class

''' <summary>
''' Holds a supplier's number and search name as one selectable entry.
''' </summary>
Public Class LieferantenAuswahlObjekt
    Inherits EvrovanUIModelBase

    Property Nummer As Integer            'für den Lieferanten
    Property SuchName As String            'für den Lieferanten
End Class
Public Class ELS_UmbestellungUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of ELS_UmbestellungUIModel)
End Class
Public Class LieferantenUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of LieferantenAuswahlObjekt)
End Class

''' <summary>
''' One grid row. The EvrovanUIModel attributes map the two supplier numbers as the key and
''' InBestellStapel as a plain data field, while the two Column strings carry the caption texts set
''' on every item.
''' </summary>
Public Class ELS_UmbestellungUIModel
    Inherits EvrovanUIModelBase

    Property NichtLieferbarColumn As String
    Property InColumn As String

    ''' <summary>
    ''' Both supplier numbers are marked as primary key and as neither null nor empty. This matches
    ''' the FindByVonLieferantNachLieferant lookups used by the view model.
    ''' </summary>
    <EvrovanUIModel(DataField:="VonLieferant", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False, UniqueField:=False)> Public Property VonLieferant As Integer
    <EvrovanUIModel(DataField:="NachLieferant", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False, UniqueField:=False)> Public Property NachLieferant As Integer

    <EvrovanUIModel(DataField:="InBestellStapel")> Public Property InBestellStapel As Byte

End Class
