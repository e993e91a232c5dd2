' Shows a button, btnDropDown, that opens the popup objPopup when it is clicked or pressed, and
' styles the button as highlighted while that popup is open. On the first open, the items of the
' ContextMenu in DropDownContent are moved into objPopup, so DropDownContent must be set before
' then. ButtonContent and ButtonBackground forward their values to btnDropDown. ButtonCommand and
' ButtonParameter only store their values in dependency properties.
Imports Quatero.Basis
Imports System.Windows
Imports System.Windows.Media
Imports System.Windows.Controls
Imports System.Windows.Controls.Primitives


Public Class EvrovanDropDownButton
    Inherits ContentControl

    '########################################
    '#              Eigenschaften           #
    '########################################

    ''' <summary> Wert des Buttons / Überschreibt Content </summary>
    Private _ButtonContent As Object

    ''' <summary>
    ''' Serves only as a source of menu items; after the first open, its items have been moved into
    ''' objPopup and it is left empty.
    ''' </summary>
    Private _DropDownContent As ContextMenu

    ''' <summary>
    ''' Transparent matches the background that PopUpClosed restores.
    ''' </summary>
    Private _ButtonBackground As Brush = Brushes.Transparent

    Private _IsOpeningContextMenu As Boolean

    ''' <summary>
    ''' The command is registered under the name EvrovanDropDownButtonCommand with a default of
    ''' Nothing; the ButtonCommand wrapper reads and writes it.
    ''' </summary>
    Public Shared ReadOnly EvrovanDropDownButtonCommandProperty As DependencyProperty = _
    DependencyProperty.Register("EvrovanDropDownButtonCommand", GetType(System.Windows.Input.ICommand),
          GetType(EvrovanDropDownButton), New UIPropertyMetadata(Nothing))

    Public Shared ReadOnly EvrovanDropDownButtonParameterProperty As DependencyProperty = _
            DependencyProperty.Register("EvrovanDropDownButtonParameter", GetType(Object),
              GetType(EvrovanDropDownButton), New UIPropertyMetadata(Nothing))

    Public Property ButtonContent As Object
        Get
            Return _ButtonContent
        End Get
        Set(value As Object)
            _ButtonContent = value
            ' Assigning Nothing updates the field but leaves the button's previous content in
            ' place.
            If ButtonContent IsNot Nothing Then btnDropDown.Content = ButtonContent
        End Set
    End Property

    Public Property DropDownContent As ContextMenu
        Get
            Return _DropDownContent
        End Get
        Set(value As ContextMenu)
            _DropDownContent = value
        End Set
    End Property

    Public Property ButtonBackground As Brush
        Get
            Return _ButtonBackground
        End Get
        Set(value As Brush)
            ' Assigning the brush that is already stored skips the write to btnDropDown.
            If Not Object.Equals(_ButtonBackground, value) Then
                _ButtonBackground = value
                btnDropDown.Background = value
            End If
        End Set
    End Property

    Public Property ButtonCommand As System.Windows.Input.ICommand
        Get
            ' If the stored value is not an ICommand, TryCast yields Nothing instead of throwing.
            Return TryCast(Me.GetValue(EvrovanDropDownButtonCommandProperty), System.Windows.Input.ICommand)
        End Get
        Set(value As System.Windows.Input.ICommand)
            Me.SetValue(EvrovanDropDownButtonCommandProperty, value)
        End Set
    End Property

    Public Property ButtonParameter As Object
        Get
            Return Me.GetValue(EvrovanDropDownButtonParameterProperty)
        End Get
        Set(value As Object)
            Me.SetValue(EvrovanDropDownButtonParameterProperty, value)
        End Set
    End Property

    '########################################
    '#              Konstruktor             #
    '########################################

    Public Sub New()
        InitializeComponent()

        ' The handlers are attached after InitializeComponent because objPopup exists only from
        ' that point on.
        AddHandler Me.objPopup.Opened, AddressOf PopUpOpened
        AddHandler Me.objPopup.Closed, AddressOf PopUpClosed
    End Sub

    '########################################
    '#                Methoden              #
    '########################################

#Region "Handlers"

    Private Sub PopUpOpened(sender As Object, e As RoutedEventArgs)
        Debug.Print("EvrovanDropDownButton.PopUpOpened")
        ' A new BrushConverter parses the hex colour strings on every open.
        Me.btnDropDown.Background = TryCast(New System.Windows.Media.BrushConverter().ConvertFrom("#FFBEE6FD"), Brush)
        Me.btnDropDown.BorderBrush = TryCast(New System.Windows.Media.BrushConverter().ConvertFrom("#FF3C7FB1"), Brush)
        Me.btnDropDown.BorderThickness = New Thickness(1)
        ' The negative horizontal margin of 1 offsets the 1-pixel border on the left and right, so
        ' the button keeps its width while it is highlighted.
        Me.btnDropDown.Margin = New Thickness(-1, 0, -1, 0)
    End Sub
    Private Sub PopUpClosed(sender As Object, e As RoutedEventArgs)
        Debug.Print("EvrovanDropDownButton.PopUpClosed")
        ' Reverses each of the four changes made in PopUpOpened.
        Me.btnDropDown.Background = Brushes.Transparent
        Me.btnDropDown.BorderBrush = Brushes.Transparent
        Me.btnDropDown.BorderThickness = New Thickness(0)
        Me.btnDropDown.Margin = New Thickness(0)
    End Sub

    Private Sub btnDropDown_Click(sender As Object, e As RoutedEventArgs) Handles btnDropDown.Click
        Debug.Print("btnDropDown_Click")
        OpenContextMenu()
    End Sub

    Private Sub btnDropDown_MouseDown(sender As Object, e As Input.MouseButtonEventArgs) Handles btnDropDown.MouseDown
        Debug.Print("btnDropDown_MouseDown")
        ' If Click also fires for the same press, the IsOpen check in OpenContextMenu makes the
        ' second call do nothing.
        OpenContextMenu()
        ' Marking the event handled stops it from routing further up the tree.
        e.Handled = True
    End Sub

    Private Sub btnDropDown_ContextMenuOpening(sender As Object, e As ContextMenuEventArgs) Handles btnDropDown.ContextMenuOpening
    End Sub
#End Region

#Region "Hilfsfunktionen"

    Private Sub OpenContextMenu()
        ' The move and positioning run only while the popup is closed, so repeated clicks do not
        ' reposition an open menu.
        If Not objPopup.IsOpen Then
            Me._IsOpeningContextMenu = True
            Debug.Print("EvrovanDropDownButton.OpenContextMenu IsOpen:" & objPopup.IsOpen)

            '' ContextMenms in Popup umfüllen
            If objPopup.Items.Count <= 0 Then
                ' Zwischenspeicher für die Itmes des PopupMenu... Dadurch das Elemente einer Liste immer nur an einer Stelle 
                ' Hirachisch sein können
                Dim Items = New System.Collections.ObjectModel.Collection(Of UIElement)()

                'MenuItems die im PopUp Enthalten sind dem anderen ContextMenu zuweisen
                For Each Item As UIElement In DropDownContent.Items
                    ' The items are first copied into a separate list, because removing items from
                    ' a collection while enumerating it throws.
                    Items.Add(Item)
                Next
                ' Each item is removed from DropDownContent before it is added to objPopup,
                ' because an element can have only one parent.
                For Each Item As UIElement In Items
                    DropDownContent.Items.Remove(Item)
                    objPopup.Items.Add(Item)
                Next
            End If

            ''Platzierung des Popupmenu festlegen
            objPopup.MinWidth = Me.ctlEvrovanDropDownButton.ActualWidth
            ' Positions are measured relative to the enclosing Window, which is found by walking
            ' up from btnDropDown.
            objPopup.PlacementTarget = Me.FindParent(Of Window)(Me.btnDropDown)
            objPopup.Placement = System.Windows.Controls.Primitives.PlacementMode.Relative
            ' For example, if the button's top-left is at (120, 40) in the window and its
            ' ActualHeight is 22, the offsets become 120 and 62, which places the menu directly
            ' under the button.
            Dim position As Windows.Point = btnDropDown.TransformToAncestor(Me.objPopup.PlacementTarget).Transform(New Point(0, 0))
            objPopup.HorizontalOffset = position.X
            objPopup.VerticalOffset = position.Y + Me.btnDropDown.ActualHeight

            ' Opening raises Opened, which runs PopUpOpened and applies the highlight.
            objPopup.IsOpen = True
            Debug.Print("EvrovanDropDownButton.OpenContextMenu IsOpen:" & objPopup.IsOpen)
            Me._IsOpeningContextMenu = False
        End If
    End Sub

    ''' <summary>
    ''' Starts at the parent of child and recurses upward. An ancestor of type T must exist, because
    ''' the search has no stop at the root of the tree.
    ''' </summary>
    Private Function FindParent(Of T As DependencyObject)(child As DependencyObject) As T
        Dim parentObject = VisualTreeHelper.GetParent(child)

        Dim parent As T = TryCast(parentObject, T)
        If parent IsNot Nothing Then
            Return parent
        End If

        Return FindParent(Of T)(parentObject)
    End Function


#End Region

End Class
