' Settings page that lists dialog messages the user has suppressed and lets them be switched back
' on. A message can be suppressed in the MeldungNichtMehrZeigen column of System_Dialog_Antworten
' or locally through an entry in the FensterAnzeigen registry section. The view model first reads
' the registry entries into a keyed collection, then loads the table and builds one UI model for
' each row suppressed either way. Re-enabling an entry clears both flags and removes it from the
' list, while deleting a list item marks the matching table row deleted. Table changes reach the
' database only when the view unloads and its save path calls the adapter's Update.
Imports System.Collections.ObjectModel
Imports System.Windows.Controls
Imports Quatero.Basis.Datentypen
Imports Quatero.Basis.Registry
Imports Quatero.Basis.WPF
Imports Belletra.Programmeinstellungen.Schnittstellen

Public Class MideviaMsgBoxView
    Inherits Belletra.Programmeinstellungen.Schnittstellen.VorgabeViewControl

    Private objFensteranzeigen As Quatero.Basis.Datenbank.SqlConnectResult

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Runs after the base unload logic. If a save is required and reports failure, the view is
    ''' made the current content again, so the user stays on this page.
    ''' </summary>
    Protected Overrides Sub UnloadControl(sender As Object, e As EventArgs)
        MyBase.UnloadControl(sender, e)

        If Not HandleSaveValues() Then
            If Me.DataContext IsNot Nothing Then
                Dim currentViewModel As MideviaMsgBoxViewModel = TryCast(Me.DataContext, MideviaMsgBoxViewModel)
                If currentViewModel IsNot Nothing Then
                    Me.MainWindowModel.CurrentContentView = Me
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True when nothing is saved: saving is switched off, there is no data context, or the
    ''' context is another type. Otherwise it returns the view model's save result for grid
    ''' grdFensterAktiv.
    ''' </summary>
    Private Function HandleSaveValues() As Boolean

        If Me.VorgabeViewSaveValues AndAlso Me.DataContext IsNot Nothing Then
            Dim currentViewModel As MideviaMsgBoxViewModel = TryCast(Me.DataContext, MideviaMsgBoxViewModel)
            If currentViewModel IsNot Nothing Then
                Return currentViewModel.Unload_VorgabewerteSaveValues(grdFensterAktiv)
            End If
        End If

        Return True
    End Function

End Class

Public Class MideviaMsgBoxViewModel
    Inherits Quatero.Basis.WPF.ViewModelNotifyPropertyChanged

    ''' <summary>
    ''' The adapter and table are held for the view model's lifetime, so the rows changed or deleted
    ''' here are the same ones Update writes back on unload.
    ''' </summary>
    Private objMideviaMsgBoxAdapter As Belletra.Basis.tblSystem_Dialog_AntwortenTableAdapters.System_Dialog_AntwortenTableAdapter
    Private dtMideviaMsgBoxTable As Belletra.Basis.tblSystem_Dialog_Antworten.System_Dialog_AntwortenDataTable

    Public Sub New()

        ' Must run before the row loop, because MeldungLokalNichtMehrZeigen looks up keys in
        ' LocalMeldungList.
        LoadRegCollection()

        If objMideviaMsgBoxAdapter Is Nothing Then
            objMideviaMsgBoxAdapter = New Belletra.Basis.tblSystem_Dialog_AntwortenTableAdapters.System_Dialog_AntwortenTableAdapter
        End If

        dtMideviaMsgBoxTable = objMideviaMsgBoxAdapter.GetData

        Dim tempModelList As New Belletra.Programmeinstellungen.MideviaMsgBoxUIModelCollection
        For Each tempRow As Belletra.Basis.tblSystem_Dialog_Antworten.System_Dialog_AntwortenRow In dtMideviaMsgBoxTable.Rows
            Dim bAllePlätze As Boolean = tempRow.MeldungNichtMehrZeigen
            Dim bLokal As Boolean = MeldungLokalNichtMehrZeigen(tempRow.ParentForm, tempRow.FormTag)
            ' A row is listed when it is suppressed in the table or its registry value is above 0.
            ' Rows suppressed in neither place do not appear.
            If bAllePlätze = True OrElse bLokal = True Then
                Dim tempUIModel As New Belletra.Programmeinstellungen.MideviaMsgBoxUIModel With {
                    .EvrovanUIModelList = tempModelList,
                    .ID = tempRow.ID,
                    .Formular = tempRow.ParentForm,
                    .Bereich = tempRow.FormTag,
                    .Meldung = tempRow.Meldungstext,
                    .FürAllePlätze = bAllePlätze,
                    .Lokal = bLokal}
                tempModelList.Add(tempUIModel)
            End If
        Next

        ' Deleting an item from the list marks the table row with the same ID as deleted, so the
        ' next Update removes it from the database. An ID no longer in the table is ignored.
        AddHandler tempModelList.ItemDeleted, New EvrovanUIModelBaseObservableCollection(Of MideviaMsgBoxUIModel).ItemDeletedEventHandler(Sub(deletedItem As MideviaMsgBoxUIModel)
                                                                                                                                            Dim row As Belletra.Basis.tblSystem_Dialog_Antworten.System_Dialog_AntwortenRow = dtMideviaMsgBoxTable.FindByID(deletedItem.ID)
                                                                                                                                            If row IsNot Nothing Then
                                                                                                                                                row.Delete()
                                                                                                                                            End If
                                                                                                                                        End Sub)
        ' Assigned only after the handler is attached, so every deletion made through the bound
        ' list reaches the table.
        MideviaMsgBoxList = tempModelList

    End Sub

    Private Sub LoadRegCollection()

        ' Each registry entry is one row of the array: column 0 holds the key (for example
        ' "KfrmA;X") and column 1 its value. NZ turns missing values into usable defaults.
        Dim regMng As String(,) = GetAllSettings(RegistryStr.RegistryFirma, RegistrySection.FensterAnzeigen.ToString())

        ' When the section has no entries, LocalMeldungList stays Nothing and every local check
        ' returns False.
        If regMng Is Nothing Then Exit Sub
        Dim tempLocalMeldungCollection As New Belletra.Programmeinstellungen.LocalMeldungCollection

        For i = 0 To UBound(regMng)
            Dim tempMeldung = New Belletra.Programmeinstellungen.LocalMeldungModel With {.Name = Quatero.Basis.Datentypen.UtilString.NZ(regMng(i, 0)), .Wert = Quatero.Basis.Datentypen.UtilInt.NZ(regMng(i, 1))}
            ' The keyed collection throws when a name already exists. The exception is swallowed,
            ' so the first entry wins, even when two registry names only collide after the Name
            ' setter truncates them.
            Try
                tempLocalMeldungCollection.Add(tempMeldung)
            Catch ex As Exception
            End Try
        Next

        LocalMeldungList = tempLocalMeldungCollection

    End Sub

    ''' <summary>
    ''' Builds the registry key the same way CmdEinschalten_Execute does. For example, ParentForm
    ''' "frmA" and FormTag "X" give "KfrmA;X", which counts as suppressed only when its stored value
    ''' is above 0.
    ''' </summary>
    Private Function MeldungLokalNichtMehrZeigen(ByVal ParentForm As String, ByVal FormTag As String) As Boolean

        Dim SearchKey As String = "K" & ParentForm & ";" & FormTag

        If ParentForm = "clsUI_Positionseingabe" Then
            Stop
        End If

        ' Contains is checked first, because Item throws for a key that is not in the collection.
        If LocalMeldungList IsNot Nothing AndAlso LocalMeldungList.Contains(SearchKey) = True Then
            If LocalMeldungList.Item(SearchKey).Wert > 0 Then
                Return True
            End If
        End If

        Return False

    End Function


#Region "Properties"

    Public Property LocalMeldungList As LocalMeldungCollection
        Get
            Return _LocalMeldungList
        End Get
        Set(value As LocalMeldungCollection)
            If _LocalMeldungList Is value Then
                Return
            End If
            SetAndNotify(_LocalMeldungList, value, Function() LocalMeldungList)
        End Set
    End Property
    Dim _LocalMeldungList As LocalMeldungCollection

    Public Property MideviaMsgBoxList As Belletra.Programmeinstellungen.MideviaMsgBoxUIModelCollection
        Get
            Return _MideviaMsgBoxList
        End Get
        Set(value As Belletra.Programmeinstellungen.MideviaMsgBoxUIModelCollection)
            If _MideviaMsgBoxList Is value Then
                Return
            End If
            SetAndNotify(_MideviaMsgBoxList, value, Function() MideviaMsgBoxList)
        End Set
    End Property
    Dim _MideviaMsgBoxList As Belletra.Programmeinstellungen.MideviaMsgBoxUIModelCollection


    ''' <summary>
    ''' Nothing is ignored, so clearing the grid selection (for example after an item is removed)
    ''' keeps the last selected item.
    ''' </summary>
    Public Property SelectedItem As Belletra.Programmeinstellungen.MideviaMsgBoxUIModel
        Get
            Return _SelectedItem
        End Get
        Set(value As Belletra.Programmeinstellungen.MideviaMsgBoxUIModel)
            If value Is Nothing Then Return
            SetAndNotify(_SelectedItem, value, Function() SelectedItem)
        End Set
    End Property
    Dim _SelectedItem As Belletra.Programmeinstellungen.MideviaMsgBoxUIModel

#End Region


#Region "Commands"

    Public ReadOnly Property CmdEinschalten As System.Windows.Input.ICommand
        Get

            ' In the designer no command is created, so the bound control does not execute real
            ' code at design time.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject()) Then
                Return Nothing
            End If

            ' Created lazily on first access and reused afterwards.
            If _CmdEinschalten Is Nothing Then
                _CmdEinschalten = New UiDelegateCommand(AddressOf CmdEinschalten_Execute)
            End If
            Return _CmdEinschalten
        End Get
    End Property
    Private _CmdEinschalten As UiDelegateCommand


    ''' <summary>
    ''' The parameter is the row ID as a string and must match a row of the loaded table.
    ''' </summary>
    Private Sub CmdEinschalten_Execute(ByVal parameter As String)

        Dim FensterNichtMehrZeigenRow As Belletra.Basis.tblSystem_Dialog_Antworten.System_Dialog_AntwortenRow = dtMideviaMsgBoxTable.FindByID(CInt(parameter))

        ' Writing "0" ends the local suppression, because only values above 0 count as suppressed.
        RegistryStr.SaveSetting(RegistrySection.FensterAnzeigen, "K" & FensterNichtMehrZeigenRow.ParentForm & ";" & FensterNichtMehrZeigenRow.FormTag, "0")
        ' The table flag and the stored default answer change only in the DataTable and reach the
        ' database when the view unloads.
        FensterNichtMehrZeigenRow.MeldungNichtMehrZeigen = False
        FensterNichtMehrZeigenRow.DefaultAuswahl = 0
        ' The entry removed is SelectedItem, not looked up by the parameter, so the clicked row
        ' has to be the selected one.
        MideviaMsgBoxList.Remove(SelectedItem)

    End Sub

#End Region


    ''' <summary>
    ''' Commits the grid's pending cell edit first, then writes the table's changed and deleted rows
    ''' through the adapter. Without an adapter nothing is written.
    ''' </summary>
    Public Function Unload_VorgabewerteSaveValues(ByVal currentDataGrid As DataGrid) As Boolean

        If objMideviaMsgBoxAdapter IsNot Nothing Then
            currentDataGrid.CommitEdit()
            objMideviaMsgBoxAdapter.Update(dtMideviaMsgBoxTable)
        End If

        Return True
    End Function

End Class

''' <summary>
''' Collection für die Midevia MsgBox
''' </summary>
Public Class MideviaMsgBoxUIModelCollection
    Inherits EvrovanUIModelBaseObservableCollection(Of MideviaMsgBoxUIModel)
End Class

''' <summary>
''' One list entry. The EvrovanUIModel attributes map each property to a table column, with ID as
''' the unique primary key.
''' </summary>
Public Class MideviaMsgBoxUIModel
    Inherits EvrovanUIModelBase

    <EvrovanUIModel(DataField:="ID", PrimaryKey:=True, NullAllowed:=False, UniqueField:=True)>
    Public Property ID As Integer
        Get
            Return _ID
        End Get
        Set(value As Integer)
            ' An equal value returns early, so no change notification is raised. The other setters
            ' follow the same pattern.
            If System.Object.Equals(_ID, value) Then Return
            Me.SetAndNotify(_ID, value, Function() ID)
        End Set
    End Property
    Dim _ID As Integer

    <EvrovanUIModel(DataField:="ParentForm")>
    Public Property Formular As String
        Get
            Return _Formular
        End Get
        Set(value As String)
            If System.Object.Equals(_Formular, value) Then Return
            Me.SetAndNotify(_Formular, value, Function() Formular)
        End Set
    End Property
    Dim _Formular As String

    <EvrovanUIModel(DataField:="FormTag")>
    Public Property Bereich As String
        Get
            Return _Bereich
        End Get
        Set(value As String)
            If System.Object.Equals(_Bereich, value) Then Return
            Me.SetAndNotify(_Bereich, value, Function() Bereich)
        End Set
    End Property
    Dim _Bereich As String

    <EvrovanUIModel(DataField:="Meldungstext")>
    Public Property Meldung As String
        Get
            Return _Meldung
        End Get
        Set(value As String)
            If System.Object.Equals(_Meldung, value) Then Return
            Me.SetAndNotify(_Meldung, value, Function() Meldung)
        End Set
    End Property
    Dim _Meldung As String

    <EvrovanUIModel(DataField:="MeldungNichtMehrZeigen")>
    Public Property FürAllePlätze As Boolean
        Get
            Return _FürAllePlätze
        End Get
        Set(value As Boolean)
            If System.Object.Equals(_FürAllePlätze, value) Then Return
            Me.SetAndNotify(_FürAllePlätze, value, Function() FürAllePlätze)
        End Set
    End Property
    Dim _FürAllePlätze As Boolean

    ''' <summary>
    ''' Has no column attribute. Its value comes from the registry check in the view model, not from
    ''' the table.
    ''' </summary>
    Public Property Lokal As Boolean
        Get
            Return _Lokal
        End Get
        Set(value As Boolean)
            If System.Object.Equals(_Lokal, value) Then Return
            Me.SetAndNotify(_Lokal, value, Function() Lokal)
        End Set
    End Property
    Dim _Lokal As Boolean

End Class

''' <summary>
''' Items are keyed by their Name, so lookups must use the same possibly truncated form that the
''' Name setter stores.
''' </summary>
Public Class LocalMeldungCollection
    Inherits KeyedCollection(Of String, Belletra.Programmeinstellungen.LocalMeldungModel)

    Protected Overrides Function GetKeyForItem(item As Belletra.Programmeinstellungen.LocalMeldungModel) As String
        Return item.Name
    End Function

End Class

Public Class LocalMeldungModel
    Inherits EvrovanUIModelBase

#Region "Primitive Properties"

    Public Property Name As String
        Get
            Return _Name
        End Get
        Set(value As String)

            ' Only a name with exactly one ";" is shortened: the part after it is cut to the
            ' FormTag column length. With a length of 10, "KfrmA;ABCDEFGHIJKL" becomes
            ' "KfrmA;ABCDEFGHIJ".
            Dim tempName As String() = value.Split(";"c)

            If tempName.Count = 2 Then
                If tempName(1).Length > Me.FormTagLength Then
                    tempName(1) = tempName(1).Substring(0, CInt(Me.FormTagLength))
                    value = tempName(0) & ";" & tempName(1)
                End If
            End If

            If Object.Equals(_Name, value) Then Return
            Me.SetAndNotify(_Name, value, Function() Name)
        End Set
    End Property
    Dim _Name As String

    Public Property Wert As Integer
        Get
            Return _Wert
        End Get
        Set(value As Integer)
            If Object.Equals(_Wert, value) Then Return
            Me.SetAndNotify(_Wert, value, Function() Wert)
        End Set
    End Property
    Dim _Wert As Integer

#End Region


    ''' <summary>
    ''' Declared before FormTagLength, because field initializers run in order and FormTagLength
    ''' reads this table's FormTag column.
    ''' </summary>
    Private _dtSystem_DialogAntworten As New Belletra.Basis.tblSystem_Dialog_Antworten.System_Dialog_AntwortenDataTable
    Private FormTagLength As Double = Me._dtSystem_DialogAntworten.Columns("FormTag").MaxLength


End Class
