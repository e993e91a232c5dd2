' Hosts the settings window's view model, which lets the user choose a settings area from a
' navigator tree, search settings and close the window with or without saving. Search hits from
' the search dialog are grouped by their four-level name path. Each hit group is mapped onto a
' lazily built NavigatorItemCollection that mirrors the TreeView through its header texts, so
' matching nodes are shown, expanded and given a hit count. On closing, a VorgabeViewControl
' content view is told the save decision, forced to save, and global variables are re-initialised
' and reloaded. After that, ClosedCallback learns whether the window closed with saving.
' CurrentNavigatorTree has to be assigned before anything reads NavigatorHierarchy, because the
' hierarchy is built from the tree's items on first access.
Imports System.Drawing
Imports System.ComponentModel

Imports System.Windows
Imports System.Windows.Controls
Imports System.Windows.Input

Imports Belletra.Programmeinstellungen.Schnittstellen
Imports Quatero.Basis.WPF

Imports Quatero.Basis.Vorgaben
Imports Quatero.Basis.Datentypen

Partial Public Class MainWindowModel
	Inherits ViewModelNotifyPropertyChanged

    Implements IContentController
    Implements IMainWindowModel

    ''' <summary>
    ''' Notified as the very last step of MainWindow_Closing with the save flag. If it is Nothing,
    ''' nobody is notified.
    ''' </summary>
    Public Property ClosedCallback As IProgramOptionsServiceCallback

    ''' <summary>
    ''' CurrentNavigatorTree is not set here, so NavigatorHierarchy and the navigator methods that
    ''' use it fail until the tree has been assigned.
    ''' </summary>
    Public Sub New()
        CurrentNavigatorControl = New NavigatorControlBelleTra
        CurrentContentView = New DefaultView

        InfoLabelText = ""
    End Sub

#Region "Commands"

    ''' <summary>
    ''' Created on first access and reused afterwards. The command parameter is handed on as the
    ''' window to close, so the binding must supply the MainWindow.
    ''' </summary>
    Private _CmdSpeichern As UiDelegateCommand
    Public ReadOnly Property CmdSpeichern() As System.Windows.Input.ICommand
        Get
            If _CmdSpeichern Is Nothing Then _CmdSpeichern = New UiDelegateCommand(Sub(MainWindow) CmdSpeichernExecute_ManageStatus(MainWindow))
            Return _CmdSpeichern
        End Get
    End Property

    Private _CmdAbbrechen As UiDelegateCommand
    Public ReadOnly Property CmdAbbrechen() As System.Windows.Input.ICommand
        Get
            If _CmdAbbrechen Is Nothing Then _CmdAbbrechen = New UiDelegateCommand(Sub(MainWindow) CmdAbbrechenExecute_ManageStatus(MainWindow))
            Return _CmdAbbrechen
        End Get
    End Property

    Private _CmdSuchen As UiDelegateCommand
    Public ReadOnly Property CmdSuchen() As System.Windows.Input.ICommand
        Get
            ' Inside the XAML designer no command is created, so the binding stays empty and no
            ' search can run at design time.
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject()) Then Return Nothing
            If _CmdSuchen Is Nothing Then _CmdSuchen = New UiDelegateCommand(Sub() CmdSuchenExecute_ManageStatus())
            Return _CmdSuchen
        End Get
    End Property

    Private _CmdSuchenDialog As UiDelegateCommand
    Public ReadOnly Property CmdSuchenDialog() As System.Windows.Input.ICommand
        Get
            If System.ComponentModel.DesignerProperties.GetIsInDesignMode(New System.Windows.DependencyObject()) Then Return Nothing
            If _CmdSuchenDialog Is Nothing Then _CmdSuchenDialog = New UiDelegateCommand(Sub() CmdSuchenDialogExecute_ManageStatus())
            Return _CmdSuchenDialog
        End Get
    End Property

#End Region

    ''' <summary>
    ''' Steps for a VorgabeViewControl run in a fixed order: set the save flag, let the view react
    ''' to closing, force the save, re-initialise globals externally, then reload them. Any other
    ''' content view skips all of this, but the callback below still fires.
    ''' </summary>
    Public Sub MainWindow_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

        Dim VorgabeViewModel As VorgabeViewControl = TryCast(Me.CurrentContentView, VorgabeViewControl)

        If VorgabeViewModel IsNot Nothing Then
            ' The flag is cleared before the view's closing handler and ForceSave run, so both see
            ' the cancel decision. When saving, the view's own flag is left as it is.
            If Not _SaveOnClosing Then VorgabeViewModel.VorgabeViewSaveValues = False

            VorgabeViewModel.RaiseEvent_MainWindowClosing(sender, e)
            VorgabeViewModel.ForceSave()

            ' The external function is called with a fixed argument list. GlobalVar.LoadVariables
            ' runs only after it, so it reads the state that call leaves behind.
            Dim clsAufrufe As New EvrovanWpfAccessAufruf

            clsAufrufe.RunFunctionWithArgs("COM_ReInitGlobalVar",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚",
                                            "╚")

            Global.Belletra.Basis.Variables.GlobalVar.LoadVariables()
        End If

        ' Runs whatever the content view type is, passing True unless CmdAbbrechen set the flag.
        If ClosedCallback IsNot Nothing Then ClosedCallback.ProgramOptionsClosed(_SaveOnClosing)

    End Sub

    ''' <summary>
    ''' Starts as True, so closing the window without either command counts as saving. Only the two
    ''' commands below change the flag.
    ''' </summary>
    Private _SaveOnClosing As Boolean = True

    ''' <summary>
    ''' The flag must be set before Close, because the closing path reads it to decide about saving.
    ''' </summary>
    Private Sub CmdSpeichernExecute_ManageStatus(ByVal MainWindow As MainWindow)
        _SaveOnClosing = True
        MainWindow.Close()
    End Sub

    ''' <summary>
    ''' Same order as saving: clear the flag first, then close, so MainWindow_Closing sees False.
    ''' </summary>
    Private Sub CmdAbbrechenExecute_ManageStatus(ByVal MainWindow As MainWindow)
        _SaveOnClosing = False
        MainWindow.Close()
    End Sub

    Private Sub CmdSuchenExecute_ManageStatus()
        ' The busy state is set before Suchen is called, so it is already active while the search
        ' runs.
        EvrovanUIWaitService.SetBusyState()

        Suchen()
    End Sub

    Private Sub CmdSuchenDialogExecute_ManageStatus()

        ' The dialog opens with the current SuchBegriff as its starting text.
        Dim suchenWindow As New SuchenWindow(SuchBegriff)

        ' ShowDialog returns a nullable Boolean. GetValueOrDefault turns Nothing into False, so
        ' only an explicit True goes on to read the result.
        Dim rv As Boolean? = suchenWindow.ShowDialog()

        If Not rv.GetValueOrDefault() OrElse suchenWindow.DataContext Is Nothing Then Exit Sub

        Dim vm As SuchenWindowModel = TryCast(suchenWindow.DataContext, SuchenWindowModel)

        ' A DataContext that is not a SuchenWindowModel, or one without a selection, shows a
        ' notice instead of changing the navigator.
        If vm Is Nothing OrElse vm.SelectedVorgabeDefinitionen Is Nothing Then
            MsgBox("Rückgabewert der Einstellungen Suche konnte nicht verarbeitet werden!", MsgBoxStyle.Exclamation, "Belletra Einstellungen - Hinweis")
            Exit Sub
        End If

        SuchErgebnisseAnzeigen(vm.SelectedVorgabeDefinitionen)

    End Sub

    ''' <summary>
    ''' Stores the hits for CurrentVorgabeDefinitionen and reduces them to one entry per distinct
    ''' name path. Anonymous-type Key fields compare by value, so equal paths fall into one group.
    ''' Example: two hits A/B/-/- and one hit A/B/C/- give the entries (A,B,,) with count 2 and
    ''' (A,B,C,) with count 1.
    ''' </summary>
    Private Sub SuchErgebnisseAnzeigen(ByVal VorgabeDefinitionen As VorgabeDefinitionCollection)

        _CurrentVorgabeDefinitionen = VorgabeDefinitionen

        Dim VorgabeDefinitionenBaumListe = (From VorgDef As VorgabeDefinition In VorgabeDefinitionen
                                           Group VorgDef
                                                 By Key = New With {Key VorgDef.ParentElementName,
                                                                    Key VorgDef.ElementName,
                                                                    Key VorgDef.SubElementName,
                                                                    Key VorgDef.SubSubElementName}
            Into Group
                                           Select New VorgabeDefinitionBaumBase With {.ParentElementName = Key.ParentElementName,
                                                                                      .ElementName = Key.ElementName,
                                                                                      .SubElementName = Key.SubElementName,
                                                                                      .SubSubElementName = Key.SubSubElementName,
                                                                                      .ElementeCount = Group.Count}).ToList()

        BaumStrukturAnzeigen(VorgabeDefinitionenBaumListe)

    End Sub

    ''' <summary>
    ''' With an empty list only the top-level items are hidden; deeper state is left untouched.
    ''' Otherwise every node is first collapsed and its count cleared. Then each entry walks down
    ''' the hierarchy as far as its names match, writes its count on the deepest matched node, and
    ''' makes every node on that path visible. Nodes on the path are also expanded, except a matched
    ''' fourth-level node, which is only made visible.
    ''' </summary>
    Private Sub BaumStrukturAnzeigen(ByVal BaumStrukturElemente As List(Of VorgabeDefinitionBaumBase))

        If BaumStrukturElemente.Count <= 0 Then
            NavigatorParentElemsSetVisibility(System.Windows.Visibility.Hidden)
            Exit Sub
        End If

        NavigatorElemsSetState(System.Windows.Visibility.Collapsed,
                               False)

        For Each BaumElem As VorgabeDefinitionBaumBase In BaumStrukturElemente

            ' An entry whose parent name is empty or not in the hierarchy is skipped entirely and
            ' leaves nothing visible.
            If UtilString.IsStringLeer(BaumElem.ParentElementName) OrElse Not NavigatorHierarchy.Contains(BaumElem.ParentElementName) Then Continue For

            Dim NavItem_Parent As NavigatorItem = NavigatorHierarchy(BaumElem.ParentElementName)

            If UtilString.IsStringLeer(BaumElem.ElementName) OrElse Not NavItem_Parent.NavigatorSubItems.Contains(BaumElem.ElementName) Then
                ' An unknown or empty element name stops at the parent, so the count lands there.
                ' If several entries stop at the same node, the last one written wins. Example:
                ' (A,X,,) count 3 with X missing under A shows 3 on A, and A becomes visible and
                ' expanded.
                NavItem_Parent.ReferedTextBlockSearchCount.Text = BaumElem.ElementeCount
            Else

                Dim NavItem_Element As NavigatorItem = NavItem_Parent.NavigatorSubItems(BaumElem.ElementName)

                If UtilString.IsStringLeer(BaumElem.SubElementName) OrElse Not NavItem_Element.NavigatorSubItems.Contains(BaumElem.SubElementName) Then
                    NavItem_Element.ReferedTextBlockSearchCount.Text = BaumElem.ElementeCount
                Else

                    Dim NavItem_Sub1Element As NavigatorItem = NavItem_Element.NavigatorSubItems(BaumElem.SubElementName)

                    If UtilString.IsStringLeer(BaumElem.SubSubElementName) OrElse Not NavItem_Sub1Element.NavigatorSubItems.Contains(BaumElem.SubSubElementName) Then
                        NavItem_Sub1Element.ReferedTextBlockSearchCount.Text = BaumElem.ElementeCount
                    Else

                        Dim NavItem_Sub2Element As NavigatorItem = NavItem_Sub1Element.NavigatorSubItems(BaumElem.SubSubElementName)


                        NavItem_Sub2Element.ReferedTreeViewItem.Visibility = Visibility.Visible
                        NavItem_Sub2Element.ReferedTextBlockSearchCount.Text = BaumElem.ElementeCount

                    End If

                    NavItem_Sub1Element.ReferedTreeViewItem.Visibility = Visibility.Visible
                    NavItem_Sub1Element.ReferedTreeViewItem.IsExpanded = True

                End If

                NavItem_Element.ReferedTreeViewItem.Visibility = Visibility.Visible
                NavItem_Element.ReferedTreeViewItem.IsExpanded = True

            End If

            NavItem_Parent.ReferedTreeViewItem.Visibility = Visibility.Visible
            NavItem_Parent.ReferedTreeViewItem.IsExpanded = True

        Next

    End Sub

    ''' <summary>
    ''' Resets every node to visible, collapsed and without count, which undoes a search filter. It
    ''' then walks down through the matching names, expanding each matched node up to the third
    ''' level. The deepest matched node is selected.
    ''' </summary>
    Public Sub SelectNavigatorElement(ByVal BaumElement As VorgabeDefinitionBaumBase)

        NavigatorElemsSetState(System.Windows.Visibility.Visible, False)

        Dim TreeViewItemToSelect As TreeViewItem = Nothing

        If Not UtilString.IsStringLeer(BaumElement.ParentElementName) AndAlso NavigatorHierarchy.Contains(BaumElement.ParentElementName) Then

            Dim NavItem_Parent As NavigatorItem = NavigatorHierarchy(BaumElement.ParentElementName)

            If Not UtilString.IsStringLeer(BaumElement.ElementName) AndAlso NavItem_Parent.NavigatorSubItems.Contains(BaumElement.ElementName) Then

                Dim NavItem_Element As NavigatorItem = NavItem_Parent.NavigatorSubItems(BaumElement.ElementName)

                If Not UtilString.IsStringLeer(BaumElement.SubElementName) AndAlso NavItem_Element.NavigatorSubItems.Contains(BaumElement.SubElementName) Then

                    Dim NavItem_Sub1Element As NavigatorItem = NavItem_Element.NavigatorSubItems(BaumElement.SubElementName)

                    If Not UtilString.IsStringLeer(BaumElement.SubSubElementName) AndAlso NavItem_Sub1Element.NavigatorSubItems.Contains(BaumElement.SubSubElementName) Then

                        Dim NavItem_Sub2Element As NavigatorItem = NavItem_Sub1Element.NavigatorSubItems(BaumElement.SubSubElementName)
                        TreeViewItemToSelect = NavItem_Sub2Element.ReferedTreeViewItem

                    End If
                    ' Inner levels run first, so each outer level only fills TreeViewItemToSelect
                    ' when nothing deeper matched. Example: A/B/C/Z with Z unknown selects C and
                    ' expands A, B and C.
                    If TreeViewItemToSelect Is Nothing Then TreeViewItemToSelect = NavItem_Sub1Element.ReferedTreeViewItem
                    NavItem_Sub1Element.ReferedTreeViewItem.IsExpanded = True
                End If
                If TreeViewItemToSelect Is Nothing Then TreeViewItemToSelect = NavItem_Element.ReferedTreeViewItem
                NavItem_Element.ReferedTreeViewItem.IsExpanded = True

            End If
            If TreeViewItemToSelect Is Nothing Then TreeViewItemToSelect = NavItem_Parent.ReferedTreeViewItem
            NavItem_Parent.ReferedTreeViewItem.IsExpanded = True

        End If

        ' If the parent name does not match, nothing is selected, but the reset above has already
        ' been applied.
        If Not TreeViewItemToSelect Is Nothing Then
            CurrentNavigatorTree.EvrovanSelectedItem = TreeViewItemToSelect
            TreeViewItemToSelect.IsSelected = True
        End If

    End Sub

    ''' <summary>
    ''' Assigning the same instance returns early without calling SetAndNotify.
    ''' </summary>
    Private _CurrentNavigatorControl As NavigatorControlBase
    Public Property CurrentNavigatorControl() As NavigatorControlBase
        Get
            Return Me._CurrentNavigatorControl
        End Get
        Set
            If Me._CurrentNavigatorControl Is Value Then Return
            Me.SetAndNotify(_CurrentNavigatorControl, Value, Function() Me.CurrentNavigatorControl)
        End Set
    End Property

    ''' <summary>
    ''' Source of NavigatorHierarchy. That cache is built only once, so assigning another tree later
    ''' does not rebuild it.
    ''' </summary>
    Private _CurrentNavigatorTree As EvrovanTreeView
    Public Property CurrentNavigatorTree As EvrovanTreeView
        Get
            Return _CurrentNavigatorTree
        End Get
        Set(ByVal value As EvrovanTreeView)
            If Me._CurrentNavigatorTree Is value Then Return
            Me.SetAndNotify(Me._CurrentNavigatorTree, value, Function() Me.CurrentNavigatorTree)
        End Set
    End Property

    ''' <summary>
    ''' Object.Equals compares through the value's Equals override, so an equal but different object
    ''' is not stored again.
    ''' </summary>
    Private _CurrentContentView As Object
    Public Property CurrentContentView() As Object Implements IContentController.CurrentContentView, IMainWindowModel.CurrentContentView
        Get
            Return _CurrentContentView
        End Get
        Set(ByVal value As Object)
            If Object.Equals(_CurrentContentView, value) Then
                Return
            End If
            Me.SetAndNotify(_CurrentContentView, value, Function() Me.CurrentContentView)
        End Set
    End Property

    ''' <summary>
    ''' Text des Navigatorelementes
    ''' </summary>
    Private _InfoLabelText As String
    Public Property InfoLabelText As String Implements IMainWindowModel.InfoLabelText
        Get
            Return _InfoLabelText
        End Get
        Set(ByVal value As String)
            If Object.Equals(_InfoLabelText, value) Then
                Return
            End If
            Me.SetAndNotify(_InfoLabelText, value, Function() Me.InfoLabelText)
        End Set
    End Property


    ''' <summary>
    ''' Passed to the search dialog as its starting term.
    ''' </summary>
    Private _SuchBegriff As String
    Public Property SuchBegriff As String Implements IMainWindowModel.SuchBegriff
        Get
            Return _SuchBegriff
        End Get
        Set(ByVal value As String)
            If Object.Equals(_SuchBegriff, value) Then
                Return
            End If
            Me.SetAndNotify(_SuchBegriff, value, Function() Me.SuchBegriff)
        End Set
    End Property

    ''' <summary>
    ''' Built once on first access from CurrentNavigatorTree.Items and then cached. Items are keyed
    ''' by header text, so two siblings with the same text make KeyedCollection.Add throw during the
    ''' build.
    ''' </summary>
    Private _NavigatorHierarchy As NavigatorItemCollection
    Public ReadOnly Property NavigatorHierarchy() As NavigatorItemCollection
        Get
            If _NavigatorHierarchy Is Nothing Then

                _NavigatorHierarchy = New NavigatorItemCollection
                GenerateNavigatorHierarchyRecursive(_NavigatorHierarchy, CurrentNavigatorTree.Items)

            End If

            Return _NavigatorHierarchy

        End Get
    End Property

    ''' <summary>
    ''' Only set by SuchErgebnisseAnzeigen, so it stays Nothing until search results from the dialog
    ''' have been shown.
    ''' </summary>
    Private _CurrentVorgabeDefinitionen As VorgabeDefinitionCollection
    Public ReadOnly Property CurrentVorgabeDefinitionen As VorgabeDefinitionCollection Implements IMainWindowModel.CurrentVorgabeDefinitionen
        Get
            Return _CurrentVorgabeDefinitionen
        End Get
    End Property

#Region "Navigator Header"

    ''' <summary>
    ''' Only top-level items are changed, and their descendants keep their own Visibility.
    ''' </summary>
    Private Sub NavigatorParentElemsSetVisibility(ByVal Visibility As System.Windows.Visibility)
        For Each NavParent As TreeViewItem In CurrentNavigatorTree.Items
            NavParent.Visibility = Visibility
        Next
    End Sub

    Private Sub NavigatorElemsSetState(ByVal Visibility As System.Windows.Visibility, ByVal IsExpanded As Boolean)
        ItemsSetStateRecursive(NavigatorHierarchy,
                               Visibility,
                               IsExpanded)
    End Sub

    ''' <summary>
    ''' Depth-first, with children handled before their own item. Every item's count text is reset
    ''' to empty along with the new state.
    ''' </summary>
    Private Sub ItemsSetStateRecursive(ByVal NavHierarchy As NavigatorItemCollection, ByVal Visibility As System.Windows.Visibility, ByVal IsExpanded As Boolean)
        For Each NavItem As NavigatorItem In NavHierarchy
            ItemsSetStateRecursive(NavItem.NavigatorSubItems,
                                   Visibility,
                                   IsExpanded)
            NavItem.ReferedTreeViewItem.Visibility = Visibility
            NavItem.ReferedTreeViewItem.IsExpanded = IsExpanded
            NavItem.ReferedTextBlockSearchCount.Text = ""
        Next
    End Sub

    ''' <summary>
    ''' Each TreeViewItem whose header resolves becomes a NavigatorItem, and its children are added
    ''' under it recursively. An item whose header does not resolve is skipped together with its
    ''' whole subtree. The typed For Each casts every element, so a non-TreeViewItem entry in the
    ''' items throws.
    ''' </summary>
    Private Sub GenerateNavigatorHierarchyRecursive(ByVal NavHierarchy As NavigatorItemCollection, ByVal NavigatorItems As ItemCollection)
        For Each NavigatorTreeItem As TreeViewItem In NavigatorItems

            Dim Header As NavigatorHeader = NavigatorTreeItemGetHeader(NavigatorTreeItem)

            If Header IsNot Nothing AndAlso Header.TextBlockHeader IsNot Nothing AndAlso Header.TextBlockSearchCount IsNot Nothing Then

                Dim NavItem As New NavigatorItem(Header.TextBlockHeader.Text)
                Debug.Print("Navitem '" & Header.TextBlockHeader.Text & "'")
                NavItem.ReferedTextBlockSearchCount = Header.TextBlockSearchCount

                NavItem.ReferedTreeViewItem = NavigatorTreeItem

                GenerateNavigatorHierarchyRecursive(NavItem.NavigatorSubItems,
                                                    NavigatorTreeItem.Items)

                NavHierarchy.Add(NavItem)

            End If

        Next
    End Sub

    ''' <summary>
    ''' Links one tree node to its TreeViewItem and count TextBlock. Name is its key in the parent
    ''' collection. Each item owns a sub-collection created at construction, so NavigatorSubItems is
    ''' never Nothing.
    ''' </summary>
    Public Class NavigatorItem

        Public Property Name As String
        Public Property ReferedTreeViewItem As TreeViewItem
        Public Property ReferedTextBlockSearchCount As TextBlock
        Public Property NavigatorSubItems As NavigatorItemCollection = New NavigatorItemCollection

        Public Sub New(ByVal Name As String)
            Me.Name = Name
        End Sub

    End Class

    ''' <summary>
    ''' Lookups by Name go through the string indexer, which throws for a missing key. That is why
    ''' callers check Contains first.
    ''' </summary>
    Public Class NavigatorItemCollection
        Inherits System.Collections.ObjectModel.KeyedCollection(Of String, NavigatorItem)

        Public Sub New()
        End Sub

        Protected Overrides Function GetKeyForItem(ByVal item As NavigatorItem) As String
            Return item.Name
        End Function

    End Class

    ''' <summary>
    ''' Handles two header shapes: a StackPanel, whose text comes from its Tag, and a
    ''' NavigatorHeaderControl, whose TextBlocks come from its logical children. A header is
    ''' returned only when both TextBlock fields are set and the header text is non-empty; every
    ''' other case returns Nothing.
    ''' </summary>
    Public Function NavigatorTreeItemGetHeader(ByVal navItem As TreeViewItem) As NavigatorHeader

        If navItem.HasHeader Then

            Dim NavigatorHeader As New NavigatorHeader

            ' The type is matched by name text, so any header type whose name contains StackPanel
            ' takes this branch.
            If TypeName(navItem.Header).Contains("StackPanel") Then

                Dim Header As StackPanel = TryCast(navItem.Header, StackPanel)

                If Header IsNot Nothing Then

                    Dim TextBlocks As IEnumerable(Of TextBlock) = Nothing

                    TextBlocks = VisualTools.FindLogicalChildren(Of TextBlock)(Header)

                    Dim NavigatorTextBlock As TextBlock = New TextBlock

                    ' The Tag is converted late-bound. A missing or empty Tag leads to rejection
                    ' at the text check below.
                    NavigatorTextBlock.Text = Header.Tag

                    NavigatorHeader.TextBlockHeader = NavigatorTextBlock
                    NavigatorHeader.TextBlockSearchCount = NavigatorTextBlock
                End If

            Else

                Dim Header As NavigatorHeaderControl = TryCast(navItem.Header, NavigatorHeaderControl)

                If Header IsNot Nothing Then

                    Dim TextBlocks As IEnumerable(Of TextBlock) = VisualTools.FindLogicalChildren(Of TextBlock)(Header)

                    ' At least two TextBlocks must be found, otherwise both fields stay Nothing
                    ' and the header is rejected.
                    If TextBlocks IsNot Nothing AndAlso TextBlocks.Count > 1 Then
                        NavigatorHeader.TextBlockHeader = TextBlocks.ElementAtOrDefault(0)
                        NavigatorHeader.TextBlockSearchCount = TextBlocks.ElementAtOrDefault(0)
                    End If

                End If

            End If


            ' The text check also rejects the extra header-less items that, according to the notes
            ' below, the TreeView adds during repeated searches.
            If NavigatorHeader.TextBlockHeader IsNot Nothing AndAlso NavigatorHeader.TextBlockSearchCount IsNot Nothing Then
                If NavigatorHeader.TextBlockHeader.Text IsNot Nothing AndAlso NavigatorHeader.TextBlockHeader.Text.Length > 0 Then

                    Return NavigatorHeader

                Else
                    Debug.Print("Programmeinstellungen.MainWindow.NavigatorTree => Header.Text Property is empty")

                    '' Bug des WPF TreeViews:
                    '' Ist die Suche aktiviert und wird widerholt aufgerufen kommen weitere
                    '' TreeViewItems ohne Header. Text hinzu

                End If

            Else

                '' Bug des WPF TreeViews:
                '' Ist die Suche aktiviert und wird widerholt aufgerufen kommen weitere
                '' TreeViewItems ohne Header. Text hinzu

            End If

        Else

            '' Bug des WPF TreeViews:
            '' Ist die Suche aktiviert und wird widerholt aufgerufen kommen weitere
            '' TreeViewItems ohne Header. Text hinzu

        End If

        ' Reached by every rejected case, including the empty-text case above.
        Debug.Print("Programmeinstellungen.MainWindow.NavigatorTree => Unkown TreeItemStyle")

        Return Nothing

    End Function

    ''' <summary>
    ''' Pairs the TextBlock that names a node with the one that shows its hit count.
    ''' </summary>
    Public Class NavigatorHeader

        Public TextBlockHeader As TextBlock

        Public TextBlockSearchCount As TextBlock

    End Class

#End Region

    ''' <summary>
    ''' Declares no return type, so it returns Object: a NavigatorHeaderInfo, or Nothing when no
    ''' TreeViewItem is selected. Header.Name, Tag and Text are resolved late-bound at run time, so
    ''' a header without the needed member throws.
    ''' </summary>
    Public Function VSZTGetSelectedTreeItemText() Implements IMainWindowModel.VSZTGetSelectedTreeItemText

        If CurrentNavigatorTree Is Nothing OrElse CurrentNavigatorTree.EvrovanSelectedItem Is Nothing Then Return Nothing

        Dim selectedItem As TreeViewItem = TryCast(CurrentNavigatorTree.EvrovanSelectedItem, System.Windows.Controls.TreeViewItem)

        If selectedItem Is Nothing Then Return Nothing

        Dim navheader As New NavigatorHeaderInfo

        navheader.TextBlockName = selectedItem.Header.Name

        If TypeName(selectedItem.Header).Contains("StackPanel") Then
            navheader.TextBlockText = selectedItem.Header.Tag
        Else
            navheader.TextBlockText = selectedItem.Header.Text
        End If

        Return navheader

    End Function


    ''' <summary>
    ''' Uses the same header rules as the hierarchy build. An unresolvable or empty header therefore
    ''' gives Nothing rather than a text.
    ''' </summary>
    Public Function GetSelectedTreeItemText() As String Implements IMainWindowModel.GetSelectedTreeItemText

        If CurrentNavigatorTree Is Nothing OrElse CurrentNavigatorTree.EvrovanSelectedItem Is Nothing Then Return Nothing

        Dim selectedItem As TreeViewItem = TryCast(CurrentNavigatorTree.EvrovanSelectedItem, System.Windows.Controls.TreeViewItem)

        If selectedItem Is Nothing Then Return Nothing

        Dim navTreeItemHeader As NavigatorHeader = NavigatorTreeItemGetHeader(selectedItem)

        If navTreeItemHeader Is Nothing Then Return Nothing

        Return navTreeItemHeader.TextBlockHeader.Text

    End Function

    ''' <summary>
    ''' Plain holder for the name and text of the selected header, filled by
    ''' VSZTGetSelectedTreeItemText.
    ''' </summary>
    Public Class NavigatorHeaderInfo

        Public TextBlockName As String

        Public TextBlockText As String

    End Class

End Class
