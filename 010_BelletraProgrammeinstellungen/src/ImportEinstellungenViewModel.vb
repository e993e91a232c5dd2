' Backs the import-defaults settings screen. The constructor loads the product-group and
' import-defaults tables through their table adapters and turns the rows into observable UI-model
' collections. It also builds fixed choice lists and attaches handlers that copy adds, deletes and
' field edits of the defaults collection into the in-memory table. Unload_VorgabewerteSaveValues
' later writes that table back with the adapter's Update. The selected row's ZuschlagAufMWSTArt
' byte is a bit mask shown as three check boxes: selecting a row unpacks it under the BeimLaden
' flag, and toggling a box adds or subtracts that box's bit weight.
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input
Imports Quatero.Basis
Imports Quatero.Basis.Forms
Imports Belletra.Basis.Variables.GlobalVar
Imports Quatero.Basis.WPF

Public Class ImportEinstellungenViewModel
    Inherits ViewModelNotifyPropertyChanged

    Dim objWarengruppenAdapter As LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters.WarengruppenTableAdapter
    Dim dtWarengruppenTable As LiBraS.Artikel.Datenzugriff.tblWarengruppen.WarengruppenDataTable
    ''' <summary>
    ''' The adapter and its table live as long as the view model. The collection handlers edit
    ''' dtVorgabewerteImportTable, and Unload_VorgabewerteSaveValues later sends those same row
    ''' changes through this adapter.
    ''' </summary>
    Dim objVorgabewerteImportAdapter As tblVorgabewerteImportTableAdapters.VorgabewerteImportTableAdapter
    Dim dtVorgabewerteImportTable As tblVorgabewerteImport.VorgabewerteImportDataTable

    Public Sub New()
        If objWarengruppenAdapter Is Nothing Then
            objWarengruppenAdapter = New LiBraS.Artikel.Datenzugriff.tblWarengruppenTableAdapters.WarengruppenTableAdapter
        End If
        If objVorgabewerteImportAdapter Is Nothing Then
            objVorgabewerteImportAdapter = New tblVorgabewerteImportTableAdapters.VorgabewerteImportTableAdapter
        End If

        ' Both tables are filled once here, so the product-group list built below is a snapshot
        ' taken at construction.
        dtWarengruppenTable = objWarengruppenAdapter.GetData
        dtVorgabewerteImportTable = objVorgabewerteImportAdapter.GetData

        Dim objTemp As New WarengruppenCollection

        For Each dt As LiBraS.Artikel.Datenzugriff.tblWarengruppen.WarengruppenRow In dtWarengruppenTable.Rows
            Dim objTempItem As New WarengruppenObjekt
            objTempItem.Warengruppe = dt.Warengruppe
            objTempItem.Bezeichnung = dt.Bezeichnung
            objTemp.Add(objTempItem)
        Next
        WarengruppenList = objTemp

        Dim oLieferantAuswahl As New Schnittstellen.clsLieferantenAuswahl
        ' Supplier choices come from GetAdressenByGruppe with group 3 and are kept as a plain
        ' IEnumerable.
        LieferantAuswahlImport = oLieferantAuswahl.GetAdressenByGruppe(3)

        ' Fixed list of import formats for AufrufFunktionNr, with IDs running 1 to 11 and no 5. ID
        ' 4 is the value that makes FaktorVisible show the factor field.
        Dim tmpCollection As New AufrufFunktionNrCollection
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "Bratavan Format", .ID = "1"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "KNO Format", .ID = "2"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "VLB Format", .ID = "3"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "ital.", .ID = "4"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "PHONONET", .ID = "6"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "Bratavan XML", .ID = "7"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "GALRIVIK XML", .ID = "8"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "BWA Format", .ID = "9"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "Bratavan ONIX", .ID = "10"})
        tmpCollection.Add(New AufrufFunktionNrObjekt With {.Bezeichnung = "Quimus ONIX", .ID = "11"})
        AufrufFunktionNrList = tmpCollection


        ' Tax-rate choices: entries 1 and 2 show GetMWSTFaktor(n) times 100, so a factor of 0.19
        ' would read as 19, and entry 3 is zero. MwstObjekt holds a String Bezeichnung and an
        ' Integer ID, so the number becomes text and the text IDs become integers by implicit
        ' conversion.
        Dim MwstTemp As New MwstCollection
        MwstTemp.Add(New MwstObjekt With {.Bezeichnung = GetMWSTFaktor(1) * 100, .ID = "1"})
        MwstTemp.Add(New MwstObjekt With {.Bezeichnung = GetMWSTFaktor(2) * 100, .ID = "2"})
        MwstTemp.Add(New MwstObjekt With {.Bezeichnung = "0", .ID = "3"})

        MwstList = MwstTemp

        Dim ImportTemp As New VorgabewerteImportCollection
        For Each dt As tblVorgabewerteImport.VorgabewerteImportRow In dtVorgabewerteImportTable.Rows

            ' Each model points back at its collection through EvrovanUIModelList. Assigning
            ' VKImportProzZuschlag goes through its setter, which turns a table fraction below 1
            ' into a percentage: 0.05 from the table shows as 5.
            Dim TempItem As New VorgabewerteImportUIModel With
            {
                .EvrovanUIModelList = ImportTemp,
                .Key = dt.Key,
                .Lieferant = dt.Lieferant,
                .ImportDatei = dt.ImportDatei,
                .AufrufFunktionNr = dt.AufrufFunktionNr,
                .VKImportProzZuschlag = dt.VKImportProzZuschlag,
                .ZuschlagAufMWSTArt = dt.ZuschlagAufMWSTArt
            }
            ImportTemp.Add(TempItem)
        Next

        ' The handlers are attached only after the loading loop, so the rows just read are never
        ' added to the table a second time. A new row takes the model's Key so that the delete and
        ' change handlers can find it later with FindByKey. If adding the row fails, for example
        ' on a duplicate key, the exception is swallowed and the model has no row behind it.
        AddHandler ImportTemp.ItemAdded, Sub(newItem)
                                             Try
                                                 Dim objNewRow As tblVorgabewerteImport.VorgabewerteImportRow
                                                 objNewRow = dtVorgabewerteImportTable.NewRow
                                                 objNewRow.Lieferant = Nothing
                                                 objNewRow.ImportDatei = 0
                                                 objNewRow.AufrufFunktionNr = Nothing
                                                 objNewRow.Key = newItem.Key

                                                 dtVorgabewerteImportTable.AddVorgabewerteImportRow(objNewRow)
                                             Catch ex As Exception

                                             End Try
                                         End Sub

        ' On a row read from the database, Delete only marks it deleted, so the adapter's Update
        ' later removes it from the database. A row added since loading is dropped from the table
        ' at once. A model with no matching row is ignored.
        AddHandler ImportTemp.ItemDeleted, Sub(deletedItem)
                                               Dim SearchRow = dtVorgabewerteImportTable.FindByKey(deletedItem.Key)
                                               If SearchRow IsNot Nothing Then
                                                   SearchRow.Delete()
                                               End If
                                           End Sub

        ' Writes one edited field into the row found by the model's primary key, using dataField
        ' as the column name. The percentage shown in the grid is divided back into a fraction,
        ' the reverse of the model setter's scaling: an entered 7 is stored as 0.07. If no row has
        ' that key, the call on the missing row throws, and the catch leaves the table unchanged.
        AddHandler ImportTemp.ItemChanged, Sub(ItemChanged, keys, dataField, value)
                                               Try
                                                   Dim objTempSearch As tblVorgabewerteImport.VorgabewerteImportRow = dtVorgabewerteImportTable.FindByKey(keys("Key").PropertyValue)
                                                   objTempSearch.BeginEdit()
                                                   If dataField = "VKImportProzZuschlag" Then
                                                       objTempSearch(dataField) = value / 100
                                                   Else
                                                       objTempSearch(dataField) = value

                                                   End If
                                                   objTempSearch.EndEdit()

                                               Catch ex As Exception

                                               End Try
                                           End Sub

        ' Assigned last, after the handlers are attached, so the bound grid only receives a
        ' collection that is already wired to the table.
        VorgabewerteImportList = ImportTemp
    End Sub

#Region "Commands"

    ''' <summary>
    ''' Created on first read and reused after that. A new model starts with zeros and is selected
    ''' at once, which unpacks its mask through the ListSelectedItem setter. The Key that the
    ''' ItemAdded handler copies into the new row is whatever the model holds at that point; this
    ''' code leaves it unset.
    ''' </summary>
    Public ReadOnly Property CmdAdd As ICommand
        Get
            If _CmdAdd Is Nothing Then
                _CmdAdd = New UiDelegateCommand(Sub()
                                                    Dim objNewItem As New VorgabewerteImportUIModel With
                                                    {
                                                        .EvrovanUIModelList = VorgabewerteImportList,
                                                        .Lieferant = 0,
                                                        .ImportDatei = 0,
                                                        .AufrufFunktionNr = 0
                                                    }
                                                    VorgabewerteImportList.Add(objNewItem)
                                                    ListSelectedItem = objNewItem
                                                End Sub)
            End If
            Return _CmdAdd
        End Get
    End Property

    Private _CmdAdd As UiDelegateCommand

    ''' <summary>
    ''' Takes the grid as the command parameter. With nothing selected it only shows a hint.
    ''' Otherwise it asks for confirmation, with No as the default button.
    ''' </summary>
    Public ReadOnly Property CmdRemove As ICommand
        Get
            If _CmdRemove Is Nothing Then
                _CmdRemove = New UiDelegateCommand(Sub(currentDataGrid As EvrovanDataGrid)
                                                       If ListSelectedItem Is Nothing Then
                                                           MsgBox("Sie müssen einen Datensatz auswählen!", vbInformation, "Belletra Programmeinstellungen - Hinweis")
                                                           Exit Sub
                                                       End If

                                                       Dim Ergebnis As EvrovanMsgBoxResult
                                                       Ergebnis = EvrovanMsgBox.Show("Soll der Datensatz wirklich gelöscht werden?" _
                                                       , EvrovanMsgBoxStyle.ButtonYesNo Or EvrovanMsgBoxStyle.PictureExclamation _
                                                       Or EvrovanMsgBoxStyle.DefaultButtonNo, "Löschen", "Nicht löschen", "ProgEinstellungen", "ImportSettingsView", "Datensatz löschen Frage")

                                                       If Ergebnis = EvrovanMsgBoxResult.EvrovanYes Then
                                                           ' Removing the model from the collection is what the
                                                           ' ItemDeleted handler acts on. CommitAndRefresh runs
                                                           ' only when a grid was passed in.
                                                           VorgabewerteImportList.Remove(ListSelectedItem)
                                                           If currentDataGrid IsNot Nothing Then
                                                               currentDataGrid.CommitAndRefresh()
                                                           End If
                                                       End If

                                                   End Sub)
            End If
            Return _CmdRemove
        End Get
    End Property

    Private _CmdRemove As UiDelegateCommand

#End Region


#Region "Boolean"


    ''' <summary>
    ''' Import option flags; like the other properties here, each setter raises change notification
    ''' only when the value actually differs.
    ''' </summary>
    Public Property ArtikelImport_AuflagePrüfen As Boolean
        Get
            Return _ArtikelImport_AuflagePrüfen
        End Get
        Set
            If Not Equals(_ArtikelImport_AuflagePrüfen, Value) Then
                SetAndNotify(_ArtikelImport_AuflagePrüfen, Value, Function() ArtikelImport_AuflagePrüfen)
            End If
        End Set
    End Property

    Private _ArtikelImport_AuflagePrüfen As Boolean

    Public Property ArtikelImport_ErstePrimär As Boolean
        Get
            Return _ArtikelImport_ErstePrimär
        End Get
        Set
            If Not Equals(_ArtikelImport_ErstePrimär, Value) Then
                SetAndNotify(_ArtikelImport_ErstePrimär, Value, Function() ArtikelImport_ErstePrimär)
            End If
        End Set
    End Property

    Private _ArtikelImport_ErstePrimär As Boolean

    Public Property ArtikelImport_AutomatischVerknüpfen As Boolean
        Get
            Return _ArtikelImport_AutomatischVerknüpfen
        End Get
        Set
            If Not Equals(_ArtikelImport_AutomatischVerknüpfen, Value) Then
                SetAndNotify(_ArtikelImport_AutomatischVerknüpfen, Value, Function() ArtikelImport_AutomatischVerknüpfen)
            End If
        End Set
    End Property

    Private _ArtikelImport_AutomatischVerknüpfen As Boolean

    Public Property ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen As Boolean
        Get
            Return _ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen
        End Get
        Set
            If Not Equals(_ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen, Value) Then
                SetAndNotify(_ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen, Value, Function() ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen)
            End If
        End Set
    End Property

    Private _ArtikelImport_AlleMöglichenISBNBeiImportiertenLassen As Boolean

    Public Property ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen As Boolean
        Get
            Return _ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen
        End Get
        Set
            If Not Equals(_ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen, Value) Then
                SetAndNotify(_ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen, Value, Function() ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen)
            End If
        End Set
    End Property

    Private _ArtikelImport_NurNochNichtVerwendeteISBNBeiImportiertenLassen As Boolean


#End Region

    Public Property WarengruppenList As WarengruppenCollection
        Get
            Return _WarengruppenList
        End Get
        Set
            If Not Equals(_WarengruppenList, Value) Then
                SetAndNotify(_WarengruppenList, Value, Function() WarengruppenList)
            End If
        End Set
    End Property

    Private _WarengruppenList As WarengruppenCollection

    Public Property MwstList As MwstCollection
        Get
            Return _MwstList
        End Get
        Set
            If Not Equals(_MwstList, Value) Then
                SetAndNotify(_MwstList, Value, Function() MwstList)
            End If
        End Set
    End Property

    Private _MwstList As MwstCollection

    Public Property LieferantAuswahlImport As IEnumerable
        Get
            Return _LieferantAuswahlImport
        End Get
        Set
            If Not Equals(_LieferantAuswahlImport, Value) Then
                SetAndNotify(_LieferantAuswahlImport, Value, Function() LieferantAuswahlImport)
            End If
        End Set
    End Property

    Private _LieferantAuswahlImport As IEnumerable

    Public Property VorgabewerteImportList As VorgabewerteImportCollection
        Get
            Return _VorgabewerteImportList
        End Get
        Set
            ' Compares by reference, so assigning the same collection instance raises no
            ' notification, while a different instance with equal contents does.
            If _VorgabewerteImportList IsNot Value Then
                Dim MwstV As String = Format(Mwst_Voll, "0%")
                Dim MwstH As String = Format(Mwst_Halb, "0%")

                SetAndNotify(_VorgabewerteImportList, Value, Function() VorgabewerteImportList)
            End If
        End Set
    End Property

    Private _VorgabewerteImportList As VorgabewerteImportCollection

    Public Property ListSelectedItem As VorgabewerteImportUIModel
        Get
            Return _ListSelectedItem
        End Get
        Set
            If Not Equals(_ListSelectedItem, Value) Then
                SetAndNotify(_ListSelectedItem, Value, Function() ListSelectedItem)

                ' After the new selection is stored, its mask is unpacked into the three check
                ' boxes and FaktorVisible is announced again. A mask of 255 is first reset to 0,
                ' so all boxes start cleared. Clearing the selection leaves the boxes as they
                ' were.
                If Value IsNot Nothing Then
                    If Value.ZuschlagAufMWSTArt = 255 Then Value.ZuschlagAufMWSTArt = 0
                    Call SetMWSTArtValues(Value.ZuschlagAufMWSTArt)
                    Call ToggleFaktorVisibility()
                End If

            End If
        End Set
    End Property

    ''' <summary>
    ''' FaktorVisible has no setter and is computed from the selection, so its change has to be
    ''' raised by hand here.
    ''' </summary>
    Private Sub ToggleFaktorVisibility()
        Notify(Function() FaktorVisible)
    End Sub

    Private _ListSelectedItem As VorgabewerteImportUIModel

    ''' <summary>
    ''' True only while SetMWSTArtValues runs. The MWST setters read it to tell a programmatic load
    ''' apart from a user's click.
    ''' </summary>
    Public BeimLaden As Boolean
    ''' <summary>
    ''' Unpacks the mask bit by bit, with weight 1 for MWST0, 2 for MWST1 and 4 for MWST2. For
    ''' example, 5 = 1 + 4 checks MWST0 and MWST2. BeimLaden is raised around the assignments so the
    ''' setters don't add or subtract the weights again while the stored mask is being displayed.
    ''' Values above 7 match no branch and leave the boxes unchanged.
    ''' </summary>
    Public Sub SetMWSTArtValues(value As Byte)
        BeimLaden = True
        If value = 0 Then
            MWST0 = False
            MWST1 = False
            MWST2 = False
        ElseIf value = 1 Then
            MWST0 = True
            MWST1 = False
            MWST2 = False
        ElseIf value = 2 Then
            MWST0 = False
            MWST1 = True
            MWST2 = False
        ElseIf value = 3 Then
            MWST0 = True
            MWST1 = True
            MWST2 = False
        ElseIf value = 4 Then
            MWST0 = False
            MWST1 = False
            MWST2 = True
        ElseIf value = 5 Then
            MWST0 = True
            MWST1 = False
            MWST2 = True
        ElseIf value = 6 Then
            MWST0 = False
            MWST1 = True
            MWST2 = True
        ElseIf value = 7 Then
            MWST0 = True
            MWST1 = True
            MWST2 = True
        End If
        BeimLaden = False
    End Sub

    ''' <summary>
    ''' Visible only for a selected row whose AufrufFunktionNr is 4, the entry listed as "ital.".
    ''' Hidden rather than Collapsed keeps the control's layout space. The value is re-read when
    ''' ListSelectedItem changes, through ToggleFaktorVisibility.
    ''' </summary>
    Public ReadOnly Property FaktorVisible As Visibility
        Get
            If ListSelectedItem IsNot Nothing Then
                If ListSelectedItem.AufrufFunktionNr = 4 Then
                    Return Visibility.Visible
                Else
                    Return Visibility.Hidden
                End If
            Else
                Return Visibility.Hidden
            End If
        End Get
    End Property

    Public Property AufrufFunktionNrList As AufrufFunktionNrCollection
        Get
            Return _AufrufFunktionNrList
        End Get
        Set
            If Not Equals(_AufrufFunktionNrList, Value) Then
                SetAndNotify(_AufrufFunktionNrList, Value, Function() AufrufFunktionNrList)
            End If
        End Set
    End Property

    Private _AufrufFunktionNrList As AufrufFunktionNrCollection

    ''' <summary>
    ''' Commits the grid's pending cell edit first, so the last value typed reaches the model, and
    ''' from there the table, before Update sends the added, changed and deleted rows to the
    ''' database. currentDataGrid must not be Nothing. The function returns True in every case.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(currentDataGrid As DataGrid) As Boolean
        If objVorgabewerteImportAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objVorgabewerteImportAdapter.Update(dtVorgabewerteImportTable)
        End If
        Return True
    End Function

    ''' <summary>
    ''' The "0%" format multiplies by 100 and rounds to a whole number, so a rate of 0.19 reads as
    ''' 19% and 0.07 reads as 7%.
    ''' </summary>
    Public ReadOnly Property LMWST1 As String
        Get
            Return Format(Mwst_Voll, "0%")
        End Get
    End Property

    Public ReadOnly Property LMWST2 As String
        Get
            Return Format(Mwst_Halb, "0%")
        End Get
    End Property

    Public Property MWST0 As Boolean
        Get
            Return _MWST0
        End Get
        Set
            ' The Equals guard means a repeated set with the same value can't add the weight
            ' twice. Outside loading, checking the box adds 1 to the selected row's mask and
            ' unchecking it subtracts 1, so 6 becomes 7. This relies on a selected row and on
            ' boxes that match the mask, which SetMWSTArtValues establishes when a row is
            ' selected.
            If Not Equals(_MWST0, Value) Then
                SetAndNotify(_MWST0, Value, Function() MWST0)
                If Not BeimLaden Then
                    If Value = True Then
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt + 1
                    Else
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt - 1
                    End If
                End If
            End If
        End Set
    End Property

    Public Property MWST1 As Boolean
        Get
            Return _MWST1
        End Get
        Set
            If Not Equals(_MWST1, Value) Then
                SetAndNotify(_MWST1, Value, Function() MWST1)

                ' Same scheme with weight 2: unchecking this box on mask 3 leaves 1.
                If Not BeimLaden Then
                    If Value = True Then
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt + 2
                    Else
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt - 2
                    End If
                End If
            End If
        End Set
    End Property

    Public Property MWST2 As Boolean
        Get
            Return _MWST2
        End Get
        Set
            If Not Equals(_MWST2, Value) Then
                SetAndNotify(_MWST2, Value, Function() MWST2)
                ' Same scheme with weight 4: checking this box on mask 1 gives 5.
                If Not BeimLaden Then
                    If Value = True Then
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt + 4
                    Else
                        ListSelectedItem.ZuschlagAufMWSTArt = ListSelectedItem.ZuschlagAufMWSTArt - 4
                    End If
                End If
            End If
        End Set
    End Property

    Public _MWST0 As Boolean
    Public _MWST1 As Boolean
    Public _MWST2 As Boolean
    Public _ZugschlagAufMWSTArt As Integer

    ''' <summary>
    ''' This view-model value is separate from the selected row's ZuschlagAufMWSTArt. The check-box
    ''' setters change the row's mask, not this property.
    ''' </summary>
    Public Property ZuschlagAufMWSTArt As Integer
        Get
            Return _ZugschlagAufMWSTArt
        End Get
        Set
            If Not Equals(_ZugschlagAufMWSTArt, Value) Then
                SetAndNotify(_ZugschlagAufMWSTArt, Value, Function() ZuschlagAufMWSTArt)
            End If
        End Set
    End Property


End Class

#Region "CollectionClasses"

''' <summary>
''' Typed observable collections over the shared base class. They add no members but give the
''' bindings and handlers concrete element types.
''' </summary>
Public Class WarengruppenCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of WarengruppenObjekt)

End Class

Public Class LieferantAuswahlImportCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of LieferantenAuswahlObjekt)

End Class

Public Class VorgabewerteImportCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of VorgabewerteImportUIModel)

End Class

Public Class AufrufFunktionNrCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of AufrufFunktionNrObjekt)

End Class

Public Class MwstCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of MwstObjekt)

End Class

#End Region

#Region "UIModelClasses"

''' <summary>
''' One product group, filled from a Warengruppen row in the constructor.
''' </summary>
Public Class WarengruppenObjekt
    Inherits EvrovanUIModelBase

    Public Property Warengruppe As String
    Public Property Bezeichnung As String
End Class

''' <summary>
''' One tax-rate choice. The constructor supplies ID as text, which is converted to Integer
''' implicitly.
''' </summary>
Public Class MwstObjekt
    Inherits EvrovanUIModelBase

    Public Property ID As Integer
    Public Property Bezeichnung As String
End Class

''' <summary>
''' One import-defaults row. The BelletraUIModel attributes tie each property to a column of the
''' same name, and Key is the primary key that the ItemChanged handler receives in its keys
''' argument.
''' </summary>
Public Class VorgabewerteImportUIModel
    Inherits EvrovanUIModelBase

    <EvrovanUIModel(DataField:="Key", PrimaryKey:=True, NullAllowed:=False, EmptyStringAllowed:=False)>
    Public Property Key As Integer
        Get
            Return _Key
        End Get
        Set
            If Not Equals(_Key, Value) Then
                SetAndNotify(_Key, Value, Function() Key)
            End If
        End Set
    End Property

    Private _Key As Integer

    <EvrovanUIModel(DataField:="Lieferant")>
    Public Property Lieferant As Integer
        Get
            Return _Lieferant
        End Get
        Set
            If Not Equals(_Lieferant, Value) Then
                SetAndNotify(_Lieferant, Value, Function() Lieferant)
            End If
        End Set
    End Property

    Private _Lieferant As Integer

    <EvrovanUIModel(DataField:="ImportDatei", MaxStringLength:=100)>
    Public Property ImportDatei As String
        Get
            Return _ImportDatei
        End Get
        Set
            If Not Equals(_ImportDatei, Value) Then
                SetAndNotify(_ImportDatei, Value, Function() ImportDatei)
            End If
        End Set
    End Property

    Private _ImportDatei As String

    <EvrovanUIModel(DataField:="AufrufFunktionNr")>
    Public Property AufrufFunktionNr As Integer
        Get
            Return _AufrufFunktionNr
        End Get
        Set
            If Not Equals(_AufrufFunktionNr, Value) Then
                SetAndNotify(_AufrufFunktionNr, Value, Function() AufrufFunktionNr)
            End If
        End Set
    End Property

    Private _AufrufFunktionNr As Integer

    <EvrovanUIModel(DataField:="VKImportProzZuschlag")>
    Public Property VKImportProzZuschlag As Double
        Get
            Return _VKImportProzZuschlag
        End Get
        Set
            ' A value below 1 is taken as a fraction from the table and stored as a percentage, so
            ' 0.05 becomes 5 and 0.5 becomes 50. Values of 1 or more, such as an entered 7, are
            ' stored as given. The ItemChanged handler divides by 100 on the way back to the
            ' table.
            If Not Equals(_VKImportProzZuschlag, Value) Then
                If Value < 1 Then
                    SetAndNotify(_VKImportProzZuschlag, Value * 100, Function() VKImportProzZuschlag)
                Else
                    SetAndNotify(_VKImportProzZuschlag, Value, Function() VKImportProzZuschlag)
                End If

            End If
        End Set
    End Property

    Private _VKImportProzZuschlag As Double

    <EvrovanUIModel(DataField:="ZuschlagAufMWSTArt")>
    Public Property ZuschlagAufMWSTArt As Byte
        Get
            Return _ZuschlagAufMWSTArt
        End Get
        Set
            If Not Equals(_ZuschlagAufMWSTArt, Value) Then
                SetAndNotify(_ZuschlagAufMWSTArt, Value, Function() ZuschlagAufMWSTArt)
            End If
        End Set
    End Property

    Dim _ZuschlagAufMWSTArt As Byte

End Class


#End Region
