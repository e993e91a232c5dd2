' Extends the WPF DataGrid with dependency properties for column filtering, input schemas, lists
' of editable or hidden columns, commands, allowed drop types and an attached auto-scroll
' behaviour. Changes to the registry key and to the column-name lists rebuild the layout through
' LoadOptions(False, True), and a schema change goes to SetEingabeschema. Auto-scroll keeps a
' shared table of per-grid handlers, so it can detach the same delegate it attached, and it
' re-attaches on Loaded and detaches on Unloaded. When auto-edit mode is on, a current-cell change
' finds the cell by its header text, ends editing on the previous cell, then focuses the new cell,
' begins editing and sets the text selection. Option Compare Text makes every "=" string
' comparison here case-insensitive, including header matching and Tag checks.
Option Compare Text

Imports Quatero.Basis
Imports Quatero.Basis.Registry
Imports System.Collections.Specialized
Imports System.Collections.ObjectModel
Imports System.IO.IsolatedStorage
Imports Microsoft.VisualBasic.FileIO
Imports System.ComponentModel
Imports System.Windows.Data
Imports System.Windows.Media
Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives
Imports System.Windows.Input
Imports System.Windows.Media.Media3D

Partial Public Class EvrovanDataGrid
    Inherits DataGrid
    Dim objLastDragPos As IDragablePosition

#Region "Lokale Properties ----------------------------------------------------------------"

    Public Property EvrovanResetConfiglisteOnUnload As Boolean = True
    Public Property ForceCopy As Boolean
    Public Property EvrovanDefaultSortBindingPath As String = ""
    Public Property EvrovanUseDynamischeScrollgeschwindigkeit As Boolean = False
    Public Property evrovanRegistrySection As RegistrySection
    Public Property evrovanDefaultVisibility As String = ""
    Public Property evrovanScrollToSelectedItem As Boolean = True

#End Region

#Region "Binding properties ----------------------------------------------------------------"


#Region "evrovanRegistryKey - deprecated ---------------------------- (vb.1, vb.5)"
    Public Property evrovanRegistryKey As String
        Get
            Return GetValue(evrovanRegistryKeyProperty)
        End Get
        Set(value As String)
            SetValue(evrovanRegistryKeyProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The default is an empty string. WPF calls the change callback only when the value really
    ''' changes, so assigning the same key again does not reload anything.
    ''' </summary>
    Public Shared ReadOnly evrovanRegistryKeyProperty As DependencyProperty _
        = DependencyProperty.Register("evrovanRegistryKey", GetType(String),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata("", AddressOf evrovanRegistryKeyChanged))

    ''' <summary>
    ''' Clears the cached registry setting string and then reloads the options with the new key. If
    ''' the grid has no columns yet, the key is stored and nothing is reloaded.
    ''' </summary>
    Private Shared Sub evrovanRegistryKeyChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        ' The property is registered for EvrovanDataGrid and is not attached, so the sender is
        ' always this type and the cast cannot fail.
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        If objGrid IsNot Nothing AndAlso objGrid.Columns.Count > 0 Then
            objGrid.strRegistrySetting = ""
            objGrid.LoadOptions(False, True)
        End If
    End Sub

#End Region


#End Region

#Region "Filterung --------------------------------------- (vb.1, vb.42)"
    Public Property EvrovanFilterColumns As Collection(Of EvrovanColumnFilterBaseClass)
        Get
            Return CType(GetValue(EvrovanFilterColumnsProperty), Collection(Of EvrovanColumnFilterBaseClass))
        End Get

        Set(value As Collection(Of EvrovanColumnFilterBaseClass))
            SetValue(EvrovanFilterColumnsProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' The default value is one Collection instance created at registration. Every grid that does
    ''' not assign its own collection reads that same instance, so filters added to it are seen by
    ''' all such grids.
    ''' </summary>
    Public Shared ReadOnly EvrovanFilterColumnsProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanFilterColumns", GetType(Collection(Of EvrovanColumnFilterBaseClass)),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(New Collection(Of EvrovanColumnFilterBaseClass)))

    Public Property EvrovanIsFiltered As Boolean
        Get
            Return CType(GetValue(EvrovanIsFilteredProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanIsFilteredProperty, value)
        End Set
    End Property
    Public Shared ReadOnly EvrovanIsFilteredProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanIsFiltered", GetType(Boolean),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(False))

    Public Property EvrovanFilteredText As String
        Get
            Return CType(GetValue(EvrovanFilteredTextProperty), String)
        End Get
        Set(value As String)
            SetValue(EvrovanFilteredTextProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' The long and the short filter captions both default to "Filter:" and are independent values.
    ''' </summary>
    Public Shared ReadOnly EvrovanFilteredTextProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanFilteredText", GetType(String),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata("Filter:"))

    Public Property EvrovanFilteredTextShort As String
        Get
            Return CType(GetValue(EvrovanFilteredTextShortProperty), String)
        End Get
        Set(value As String)
            SetValue(EvrovanFilteredTextShortProperty, value)
        End Set
    End Property
    Public Shared ReadOnly EvrovanFilteredTextShortProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanFilteredTextShort", GetType(String),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata("Filter:"))

    Public Property EvrovanFiltern As Boolean
        Get
            Return CType(GetValue(EvrovanFilternProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanFilternProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Filtering is switched on by default. EvrovanIsFiltered above defaults to False.
    ''' </summary>
    Public Shared ReadOnly EvrovanFilternProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanFiltern", GetType(Boolean),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(True))
    ''' <summary>
    ''' Only the dependency property exists, with no CLR wrapper, so code reads and writes it with
    ''' GetValue and SetValue, and XAML reaches it by binding.
    ''' </summary>
    Public Shared ReadOnly EvrovanFilternTextVorschlagenProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanFilternTextVorschlagen", GetType(Boolean),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(False))
#End Region


#Region "Forms/Bereich/Eingabeschemata --------------------- (vb.1, vb.42)"

    Public Property EvrovanEingabeschemaBez As String
        Get
            Return DirectCast(GetValue(EvrovanEingabeschemaBezProperty), String)
        End Get
        Set(ByVal value As String)
            SetValue(EvrovanEingabeschemaBezProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' BindsTwoWayByDefault makes a binding that sets no Mode write schema changes made in the grid
    ''' back to its source.
    ''' </summary>
    Public Shared ReadOnly EvrovanEingabeschemaBezProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanEingabeschemaBez", GetType(String),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata("", FrameworkPropertyMetadataOptions.BindsTwoWayByDefault,
                                                             AddressOf EvrovanEingabeschemaBezChanged))

    Private Shared Sub EvrovanEingabeschemaBezChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        ' The new value can be Nothing, for example when a binding clears it, and it is passed to
        ' SetEingabeschema unchanged.
        Dim strSchema As String = DirectCast(e.NewValue, String)
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        objGrid.SetEingabeschema(strSchema)
    End Sub

#End Region

#Region "EvrovanRegistryKey ------------------------------------ (vb.1, vb.144)"
    Public Shared ReadOnly EvrovanSelectColumnProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanSelectColumn", GetType(String),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(""))
    Public Property EvrovanSelectColumn As String
        Get
            Return GetValue(EvrovanSelectColumnProperty)
        End Get
        Set(ByVal value As String)
            SetValue(EvrovanSelectColumnProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' There is no change callback, so the grid does not react when this list is swapped. It holds
    ''' whatever IList the binding supplies, and it is Nothing by default.
    ''' </summary>
    Public Shared ReadOnly EvrovanSelectedItemsListProperty As DependencyProperty =
        DependencyProperty.Register("EvrovanSelectedItemsList", GetType(IList), GetType(EvrovanDataGrid), New PropertyMetadata(Nothing))

    Public Property EvrovanSelectedItemsList As IList
        Get
            Return CType(GetValue(EvrovanSelectedItemsListProperty), IList)
        End Get
        Set(ByVal value As IList)
            SetValue(EvrovanSelectedItemsListProperty, value)
        End Set
    End Property

    Public Property EvrovanDatensatzAppendCommand As ICommand
        Get
            Return GetValue(EvrovanDatensatzAppendCommandProperty)
        End Get

        Set(ByVal value As ICommand)
            SetValue(EvrovanDatensatzAppendCommandProperty, value)
        End Set
    End Property
    ''' <summary>
    ''' Registered without metadata, so the command is Nothing until it is bound or set.
    ''' </summary>
    Public Shared ReadOnly EvrovanDatensatzAppendCommandProperty As DependencyProperty = _
        DependencyProperty.Register("EvrovanDatensatzAppendCommand", _
        GetType(System.Windows.Input.ICommand), GetType(EvrovanDataGrid))

    Public Property EvrovanDoubleClickCommand As ICommand
        Get
            Return GetValue(EvrovanDoubleClickCommandProperty)
        End Get

        Set(ByVal value As ICommand)
            SetValue(EvrovanDoubleClickCommandProperty, value)
        End Set
    End Property

    Public Shared ReadOnly EvrovanDoubleClickCommandProperty As DependencyProperty = _
        DependencyProperty.Register("EvrovanDoubleClickCommand", _
        GetType(System.Windows.Input.ICommand), GetType(EvrovanDataGrid))


#End Region

#Region "EvrovanAutoScroll --------------------------------- (vb.1, vb.21)"

    ''' <summary>
    ''' Registered as attached, so XAML can set it on any element. The CLR wrapper EvrovanAutoScroll
    ''' below reads the same property on the grid.
    ''' </summary>
    Public Shared ReadOnly EvrovanAutoScrollProperty As DependencyProperty =
    DependencyProperty.RegisterAttached("EvrovanAutoScroll",
                                        GetType(Boolean),
                                        GetType(EvrovanDataGrid),
                                        New PropertyMetadata(False, AddressOf EvrovanAutoScrollChangedCallback))


    Private Shared Sub EvrovanAutoScrollChangedCallback(ByVal sender As Object, ByVal args As DependencyPropertyChangedEventArgs)
        ' The property is registered as attached, but only EvrovanDataGrid targets react to
        ' it. On other elements the value is stored and ignored.
        If TypeOf sender Is EvrovanDataGrid Then
            With CType(sender, EvrovanDataGrid)
                ' True attaches the collection handler at once and hooks Loaded and Unloaded, so
                ' the subscription follows the grid in and out of the visual tree. False reverses
                ' all three steps.
                If CType(args.NewValue, Boolean) = True Then
                    EvrovanDataGrid.Subscribe(CType(sender, EvrovanDataGrid))
                    AddHandler CType(sender, EvrovanDataGrid).Unloaded, AddressOf DataGridOnUnloaded
                    AddHandler CType(sender, EvrovanDataGrid).Loaded, AddressOf DataGridOnLoaded
                Else
                    EvrovanDataGrid.Unsubscribe(CType(sender, EvrovanDataGrid))
                    RemoveHandler CType(sender, EvrovanDataGrid).Unloaded, AddressOf DataGridOnUnloaded
                    RemoveHandler CType(sender, EvrovanDataGrid).Loaded, AddressOf DataGridOnLoaded
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Stores each grid's lambda so that Unsubscribe can remove the same delegate instance. A new
    ''' lambda built at removal time would not match the attached one. A grid stays referenced here
    ''' until it is unloaded or its property is set to False.
    ''' </summary>
    Private Shared ReadOnly handlersDict As Dictionary(Of EvrovanDataGrid, NotifyCollectionChangedEventHandler) =
        New Dictionary(Of EvrovanDataGrid, NotifyCollectionChangedEventHandler)()
    ''' <summary>
    ''' Subscribes to a data grid's CollectionChanged event
    ''' </summary>
    ''' <param name="dataGrid">the data grid</param>
    Private Shared Sub Subscribe(dataGrid As EvrovanDataGrid)
        ' The lambda captures the grid, so one handler serves exactly one grid.
        Dim handler As NotifyCollectionChangedEventHandler = Sub(sender, e) ScrollToEnd(dataGrid)
        ' Keeps at most one stored handler per grid, so Unsubscribe detaches the most recently
        ' attached one.
        If (handlersDict.ContainsKey(dataGrid)) Then handlersDict.Remove(dataGrid)
        handlersDict.Add(dataGrid, handler)
        ' The cast is needed because the collection-change event of Items is reached through the
        ' INotifyCollectionChanged interface.
        AddHandler CType(dataGrid.Items, INotifyCollectionChanged).CollectionChanged, handler
        ' Scrolls once right away, so rows that are already present end with the last row visible.
        ScrollToEnd(dataGrid)
    End Sub
    ''' <summary>
    ''' Unsubscribes from a data grid's CollectionChanged event
    ''' </summary>
    ''' <param name="dataGrid">the data grid</param>
    Private Shared Sub Unsubscribe(dataGrid As EvrovanDataGrid)
        Dim handler As NotifyCollectionChangedEventHandler = Nothing
        ' If the grid has no entry, TryGetValue leaves the handler as Nothing, so unsubscribing
        ' twice does nothing.
        handlersDict.TryGetValue(dataGrid, handler)
        If handler IsNot Nothing Then
            RemoveHandler CType(dataGrid.Items, INotifyCollectionChanged).CollectionChanged, handler
            handlersDict.Remove(dataGrid)
        End If
    End Sub

    ''' <summary>
    ''' Re-subscribes on every load while the property is True. This pairs with the removal in
    ''' DataGridOnUnloaded, so a grid that is moved between containers keeps one live handler.
    ''' </summary>
    Private Shared Sub DataGridOnLoaded(sender As Object, routedEventArgs As RoutedEventArgs)
        Dim dataGrid As EvrovanDataGrid = TryCast(sender, EvrovanDataGrid)
        If dataGrid IsNot Nothing AndAlso dataGrid.EvrovanAutoScroll Then
            EvrovanDataGrid.Subscribe(dataGrid)
        End If
    End Sub

    Private Shared Sub DataGridOnUnloaded(sender As Object, routedEventArgs As RoutedEventArgs)
        Dim dataGrid As EvrovanDataGrid = TryCast(sender, EvrovanDataGrid)
        If dataGrid IsNot Nothing AndAlso dataGrid.EvrovanAutoScroll Then
            EvrovanDataGrid.Unsubscribe(dataGrid)
        End If
    End Sub
    Private Shared Sub ScrollToEnd(datagrid As EvrovanDataGrid)
        ' Guards against Items(-1) on an empty grid.
        If datagrid.Items.Count = 0 Then Return
        ' For example, with 5 items this scrolls to Items(4). It runs after every add, remove or
        ' reset of the items.
        datagrid.ScrollIntoView(datagrid.Items(datagrid.Items.Count - 1))
    End Sub

    Public Property EvrovanAutoScroll As Boolean
        Get
            Return CType(GetValue(EvrovanAutoScrollProperty), Boolean)
        End Get
        Set(value As Boolean)
            SetValue(EvrovanAutoScrollProperty, value)
        End Set
    End Property
#End Region

#Region "EvrovanTextColumnsToEditAble --------------------------------- (vb.1, vb.69)"
    Public Property Evrovan_CheckBoxColumnsToEditAble As String()
        Get
            Return CType(GetValue(Evrovan_CheckBoxColumnsToEditAbleProperty), String())
        End Get
        Set(value As String())
            SetValue(Evrovan_CheckBoxColumnsToEditAbleProperty, value)
        End Set
    End Property

    Public Property Evrovan_NumberColumnsToEditAble As String()
        Get
            Return CType(GetValue(Evrovan_NumberColumnsToEditAbleProperty), String())
        End Get
        Set(value As String())
            SetValue(Evrovan_NumberColumnsToEditAbleProperty, value)
        End Set
    End Property

    Public Property Evrovan_TextColumnsToEditAble As String()
        Get
            Return CType(GetValue(Evrovan_TextColumnsToEditAbleProperty), String())
        End Get
        Set(value As String())
            SetValue(Evrovan_TextColumnsToEditAbleProperty, value)
        End Set
    End Property

    'Ist für das konfigurieren des EvrovanDatagrids des Explorers dabei, ist aber auch nützlich
    'für allgemeine Verwendung
    Public Shared ReadOnly Evrovan_CheckBoxColumnsToEditAbleProperty As DependencyProperty _
        = DependencyProperty.Register("Evrovan_CheckBoxColumnsToEditAble", GetType(String()),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(Nothing, AddressOf Evrovan_CheckBoxColumnsToEditAbleChanged))

    ''' <summary>
    ''' Same pattern as the check-box list: an array of column names whose changes reload the
    ''' options.
    ''' </summary>
    Public Shared ReadOnly Evrovan_NumberColumnsToEditAbleProperty As DependencyProperty _
        = DependencyProperty.Register("Evrovan_NumberColumnsToEditAble", GetType(String()),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(Nothing, AddressOf Evrovan_NumberColumnsToEditAbleChanged))


    Public Shared ReadOnly Evrovan_TextColumnsToEditAbleProperty As DependencyProperty _
        = DependencyProperty.Register("Evrovan_TextColumnsToEditAble", GetType(String()),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(Nothing, AddressOf Evrovan_TextColumnsToEditAbleChanged))

    Public Shared ReadOnly EvrovanHideColumnsProperty As DependencyProperty _
        = DependencyProperty.Register("EvrovanHideColumns", GetType(String()),
        GetType(EvrovanDataGrid), New FrameworkPropertyMetadata(Nothing, AddressOf EvrovanHideColumnsChanged))

    ''' <summary>
    ''' Column names to hide, applied through the same options reload as the editable-column lists.
    ''' </summary>
    Public Property EvrovanHideColumns As String()
        Get
            Return CType(GetValue(EvrovanHideColumnsProperty), String())
        End Get
        Set(value As String())
            SetValue(EvrovanHideColumnsProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Any change, including setting the array to Nothing, reloads the options with the same
    ''' arguments as a registry-key change. Unlike that callback, it does not check whether columns
    ''' exist.
    ''' </summary>
    Private Shared Sub Evrovan_NumberColumnsToEditAbleChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        Dim strSpalten As String() = CType(e.NewValue, String())
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        objGrid.LoadOptions(False, True)
    End Sub

    Private Shared Sub Evrovan_CheckBoxColumnsToEditAbleChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        Dim strSpalten As String() = CType(e.NewValue, String())
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        objGrid.LoadOptions(False, True)
    End Sub

    Private Shared Sub Evrovan_TextColumnsToEditAbleChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        Dim strSpalten As String() = CType(e.NewValue, String())
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        objGrid.LoadOptions(False, True)
    End Sub

    ''' <summary>
    ''' Hiding columns follows the same path: every change of the name array reloads the options.
    ''' </summary>
    Private Shared Sub EvrovanHideColumnsChanged(ByVal sender As Object, ByVal e As DependencyPropertyChangedEventArgs)
        If sender Is Nothing Then Return
        Dim strSpalten As String() = CType(e.NewValue, String())
        Dim objGrid As EvrovanDataGrid = CType(sender, EvrovanDataGrid)
        objGrid.LoadOptions(False, True)
    End Sub

#End Region


#Region "Drag and Drop ----------------------------------- (vb.1, vb.22)"

    Public Property AllowedDropTypes As Integer()
        Get
            Return CType(GetValue(AllowedDropTypesProperty), Integer())
        End Get

        Set(value As Integer())
            SetValue(AllowedDropTypesProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' Registered without metadata, so the array is Nothing until it is set.
    ''' </summary>
    Public Shared ReadOnly AllowedDropTypesProperty As DependencyProperty _
        = DependencyProperty.Register("AllowedDropTypes", GetType(Integer()),
        GetType(EvrovanDataGrid))

    Private startPoint As Point

#End Region

#Region "Cell edit ---------------------------------"
    ''' <summary>
    ''' Defaults to True. It decides whether EvrovanDataGrid_CurrentCellChanged locates the cell and
    ''' starts editing automatically.
    ''' </summary>
    Public Shared ReadOnly EvrovanCellAutoEditModeProperty As DependencyProperty _
    = DependencyProperty.Register("EvrovanCellAutoEditMode", GetType(Boolean),
    GetType(EvrovanDataGrid), New PropertyMetadata(True))
    Public Property EvrovanCellAutoEditMode As Boolean
        Get
            Return DirectCast(GetValue(EvrovanCellAutoEditModeProperty), Boolean)
        End Get
        Set(ByVal value As Boolean)
            SetValue(EvrovanCellAutoEditModeProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' A plain CLR property, not a dependency property, so it cannot be a binding target. It
    ''' defaults to False.
    ''' </summary>
    Public Property EvrovanAutoCommitAfterCellEdit As Boolean

    ''' <summary>
    ''' Returns True when the point lies in the upper half of the element. For example, with
    ''' ActualHeight 30, Y = 10 gives True and Y = 20 gives False. The point must be relative to the
    ''' element, and the element must be a FrameworkElement for the cast to succeed.
    ''' </summary>
    Friend Shared Function IsPositionAboveElement(ByVal i As UIElement, ByVal relativePosition As Windows.Point) As Boolean
        If (relativePosition.Y < CType(i, FrameworkElement).ActualHeight / 2) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Hit-tests the point relative to the grid and climbs the visual tree to the nearest element
    ''' that is an item container of this grid, normally a row.
    ''' </summary>
    Friend Function GetUIElement(ByVal position As Windows.Point) As UIElement
        Dim element = TryCast(Me.InputHitTest(position), UIElement)

        If element IsNot Nothing Then

            If TypeOf element Is System.Windows.Controls.TextBlock Then
                Dim tObj = CType(element, TextBlock)
                Dim objTag = tObj.Tag

                ' A TextBlock tagged "Abbrechen" stops the lookup and returns Nothing. Any other
                ' TextBlock sets ForceCopy, to True only for the tag "Kopieren".
                If objTag = "Abbrechen" Then
                    Return Nothing
                End If
                ForceCopy = (objTag = "Kopieren")
            End If


            While element IsNot Nothing

                ' ItemFromContainer returns DependencyProperty.UnsetValue for elements that are
                ' not item containers, so the loop moves up to the parent until it reaches one. If
                ' it reaches the tree root, the method returns Nothing.
                Dim item As Object = CType(Me.ItemContainerGenerator.ItemFromContainer(CType(element, DependencyObject)), Object)
                If item.Equals(DependencyProperty.UnsetValue) Then

                Else
                    Return element
                End If

                element = TryCast(VisualTreeHelper.GetParent(element), UIElement)
            End While


        End If

        Return Nothing
    End Function


    ''' <summary>
    ''' Ein wenig Unterteilung der Änderung der aktuellen Zelle, je nach Inhalt.
    ''' Und: Selektion Rowbased, Inhalt der Celle selektieren.
    ''' </summary>
    Private Sub HandleCurrentCellChanged(ByVal objCellInfo As DataGridCellInfo, ByVal objCell As DataGridCell)
        Dim blnAutoSelect As Boolean
        Dim objTextbox As TextBox
        Dim objComboBox As EvrovanComboBox

        ' Marks the individual cell as selected only when the selection unit is not FullRow.
        If SelectionUnit <> DataGridSelectionUnit.FullRow Then
            objCell.IsSelected = True
        End If

        ' Moves the selected row to the new cell's row when a different row was selected. Holding
        ' Left Ctrl keeps the existing selection, so Ctrl-based multi-selection is not reset.
        If SelectedItem IsNot Nothing AndAlso Not SelectedItem.Equals(objCellInfo.Item) AndAlso Not Keyboard.IsKeyDown(Key.LeftCtrl) Then
            SelectedItem = objCellInfo.Item
        End If
        Try
            objCell.Focus()
            ' Editing does not start on the new-item placeholder row or on read-only cells.
            ' Exceptions from Focus or BeginEdit are swallowed, so the selection step below still
            ' runs.
            If Not CurrentCell.Item.Equals(CollectionView.NewItemPlaceholder) AndAlso Not objCell.IsReadOnly Then
                BeginEdit()
            End If
        Catch ex As Exception

        End Try
        ' The lookup happens after focus and BeginEdit, so it sees the cell's content in edit
        ' mode.
        objTextbox = TryCast(VisualTools.FindLastFocusedChild(objCell), TextBox)
        blnAutoSelect = False
        If objTextbox IsNot Nothing Then
            'By Menü konfigurierte Auto-Select-und-Steer-Funktität eines Textboxes
            Try
                'dieGetDatagridOptionen-Property muss die Optionen mindestens als Standard-Optionen vorhalten.
                If GetDataGridDisplayOptionen(GetHeaderText(objCellInfo.Column)).SelectedIndex = 2 Then

                    ' Display option index 2 for the column selects the whole text. Any other
                    ' index puts the caret at the end, for example SelectionStart 4 for the text
                    ' "1234". A missing option raises an exception, which is swallowed here.
                    objTextbox.SelectAll()
                Else
                    objTextbox.SelectionLength = 0
                    objTextbox.SelectionStart = objTextbox.Text.Length
                End If
            Catch ex As Exception

            End Try

        Else
            objComboBox = TryCast(VisualTools.FindLastFocusedChild(objCell), EvrovanComboBox)
            If objComboBox IsNot Nothing Then
                Try
                    ' For a combo box, the text selection is applied to the TextBox inside it,
                    ' with the same index-2 rule as above.
                    objTextbox = VisualTools.FindChild(Of TextBox)(objComboBox)
                    If objTextbox IsNot Nothing Then
                        'By Menü konfigurierte Auto-Select-und-Steer-Funktität eines Textboxes.
                        'Und ja, textbox, auch wenns eine comobox ist.
                        If GetDataGridDisplayOptionen(GetHeaderText(objCellInfo.Column)).SelectedIndex = 2 Then

                            objTextbox.SelectAll()
                        Else
                            objTextbox.SelectionLength = 0
                            objTextbox.SelectionStart = objTextbox.Text.Length
                        End If
                    End If
                Catch ex As Exception

                End Try

            Else
                Dim objChkBox As CheckBox = VisualTools.FindChild(Of CheckBox)(objCell)
                If objChkBox IsNot Nothing Then
                    ' A check-box cell is switched to edit mode and the check box itself gets
                    ' focus.
                    objCell.IsEditing = True
                    objChkBox.Focus()
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' The cell handled last. When the current cell moves, the handler ends editing on this cell
    ''' first.
    ''' </summary>
    Private objLastCell As DataGridCell = Nothing
    Private objLastCellKeyUp As DataGridCell = Nothing
    Private objLastCellInfo As DataGridCellInfo
    Private Sub EvrovanDataGrid_CurrentCellChanged(sender As Object, e As EventArgs) Handles Me.CurrentCellChanged
        Dim objCellInfo As DataGridCellInfo
        Dim objCell As DataGridCell
        Dim objContainer As DataGridRow
        Dim objPresenter As DataGridCellsPresenter

        If EvrovanCellAutoEditMode Then
            objCellInfo = CurrentCell
            objCell = Nothing

            ' When the row has no container, for example because it has not been generated yet,
            ' nothing happens and the last-cell fields keep their old values.
            objContainer = CType(ItemContainerGenerator.ContainerFromItem(objCellInfo.Item), DataGridRow)
            If objContainer IsNot Nothing Then
                objPresenter = VisualTools.FindChild(Of DataGridCellsPresenter)(objContainer)

                Dim i As Integer = 0
                If objPresenter IsNot Nothing Then
                    ' The position of the column in Columns is used as the index into the row's
                    ' cell generator. For example, with headers "Name", "Menge" and "Preis" and a
                    ' current column "menge", the match is at i = 1. If headers repeat, the first
                    ' match wins.
                    For Each objColumn As DataGridColumn In Columns
                        If GetHeaderText(objColumn) = GetHeaderText(objCellInfo.Column) Then
                            objCell = CType(objPresenter.ItemContainerGenerator.ContainerFromIndex(i), DataGridCell)
                            Exit For
                        End If
                        i += 1
                    Next
                End If


                ' Ends editing on the previous cell even when the new cell was not found, before
                ' the new cell is recorded.
                If objLastCell IsNot Nothing AndAlso objLastCell.IsEditing Then
                    objLastCell.IsEditing = False
                End If
                objLastCell = objCell
                objLastCellInfo = objCellInfo
                objLastCellKeyUp = objCell

                If objCell IsNot Nothing Then
                    ' With Up or Down held, the new cell is only recorded and no automatic editing
                    ' or selection is done.
                    If Not Keyboard.IsKeyDown(Key.Down) AndAlso Not Keyboard.IsKeyDown(Key.Up) Then
                        HandleCurrentCellChanged(objCellInfo, objCell)

                    Else
                        'Nur weiterschieben, Autobearbeitung entstcheidet dann selber.
                    End If

                End If

            End If


        End If
    End Sub

#End Region


#Region "Options funktionen --------------------------- (vb.5, vb.13, vb.15, vb.40, vb.47)"

    Private strRegistrySetting As String = ""
    Private strRegistrySortDir As String = ""
    Private strLastRegistrySettingSet As String = ""
    Private strLastRegistrySortDirSet As String = ""
    Private objBindingsCol As New Collection(Of Binding)
    Private objColsHidden As Collection(Of DataGridColumn)
    Public Const cSep As String = "$%"

#End Region

#Region "Spaltenbreite usw. ----------------------------- (vb.17, vb.5, vb.39)"

#End Region

#Region "Spaltenänderungen ------------------------------------------------------ (vb.22, vb.6, vb.14, vb.23, vb.40, vb.60, vb.67)"
    Private strLastSavedString As String = ""
    Private strLastSavedSchema As String = ""
    Private strLastSavedSortDi As String = ""
    ''' <summary>
    ''' A Visual Basic Collection, which is indexed from 1, unlike the generic collections in this
    ''' class.
    ''' </summary>
    Private objSchemas As New Microsoft.VisualBasic.Collection
    Private objSpaltenCol As Microsoft.VisualBasic.Collection
    Private Const cMenuItemTag As String = "sysm"

    Private blnSchemaÜberContextMenuGeladen As Boolean = False

    Private objColSelectAllText As New Microsoft.VisualBasic.Collection
    Private objColSortDirection As New Microsoft.VisualBasic.Collection
#End Region

#Region "Für Tastaturbindung oben ------------------------------------------------(vb.14, 40, vb.155)"
    Private blnContextMenuOpen As Boolean
    Private blnAltAGedrückt As Boolean = False
    Private objKeyDownUhr As Stopwatch
    Private intLastKey As Key
#End Region


#Region "Full-Tech Grid ---------------------------------------------- (vb.105)"

    ''' <summary>
    ''' Macht die Referenz, die es unterscheidbar macht die ganzen
    ''' momentanen Selektionen wieder zu hydrieren
    ''' (im Selection Changed Ereignis)
    ''' </summary>
    Private _isManualEditCommit As Boolean


#Region "Zellselektionsverhalten bei ""Eingabeschema vor SelectCOl einfügen"" ------------------ (vb.109)"


#End Region


#End Region


#Region "Alternierende Reihen ----------------------------------------------- (atl.13)"

#Region "Klasse hier drin ----------------------------------------------------- (atl.71)"

#Region "Neue Version atl.71"

#End Region

#End Region

#End Region


#Region "Klick Option und RowHeader rendern ------------------------------------------------------- (vb.10, vb.42)"
    ''' <summary>
    ''' The field initializer runs during construction, so this captures the RowHeaderWidth in
    ''' effect before XAML assigns any value.
    ''' </summary>
    Private _LastRowHeaderWidth As Double = RowHeaderWidth

#End Region

#Region "Eingabeschema als Gültigkeitsbereich ------------------------ (vb.42)"
    ''' <summary>
    ''' Filter state for a string column: the column, its attribute, the value and the operator,
    ''' which starts as "gleich".
    ''' </summary>
    Private UIModelStringFilteredColumn As EvrovanColumnFilterStringClass
    Private UIModelStringFilteredAttribute As EvrovanUIModelFilterAttribute
    Private UIModelStringFilteredValue As String = ""
    Private UIModelStringFilteredOperator As String = "gleich"

    ''' <summary>
    ''' The numeric filter uses the operator "=" by default and the value 0.
    ''' </summary>
    Private UIModelZahlFilteredColumn As EvrovanColumnFilterZahlClass
    Private UIModelZahlFilteredAttribute As EvrovanUIModelFilterAttribute
    Private UIModelZahlFilteredValue As Double = 0
    Private UIModelZahlFilteredOperator As String = "="

    ''' <summary>
    ''' The check filter has no operator. It starts by matching the value True.
    ''' </summary>
    Private UIModelCheckedFilteredColumn As EvrovanColumnFilterCheckClass
    Private UIModelCheckedFilteredAttribute As EvrovanUIModelFilterAttribute
    Private UIModelCheckedFilteredValue As Boolean = True

    ''' <summary>
    ''' The date filter value starts as the default Date. Its operator starts as "gleich", like the
    ''' string filter.
    ''' </summary>
    Private UIModelDateFilteredColumn As EvrovanColumnFilterDateClass
    Private UIModelDateFilteredAttribute As EvrovanUIModelFilterAttribute
    Private UIModelDateFilteredValue As Date
    Private UIModelDateFilteredOperator As String = "gleich"

    ''' <summary>
    ''' The image filter keeps its value as a byte array, which is Nothing until it is set.
    ''' </summary>
    Private UIModelBildFilteredColumn As EvrovanColumnFilterBildClass
    Private UIModelBildFilteredAttribute As EvrovanUIModelFilterAttribute
    Private UIModelBildFilteredValue As Byte()
    Private UIModelBildFilteredOperator As String = "gleich"

#End Region


End Class
