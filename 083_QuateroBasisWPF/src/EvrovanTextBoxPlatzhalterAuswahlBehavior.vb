' Adds a placeholder picker to an Xceed RichTextBox. Pressing F4 opens a frmPlatzhalterWahl window
' whose tree is filled from PlatzhalterListe. Double-clicking or pressing Enter on a leaf node
' inserts that node's text at the end of the current selection. The window is kept in objPHTree:
' it is created on the first F4, reused while open, and dropped when it closes or the editor
' unloads. The editor's focus events show it at the caret or hide it, and the mouse handlers only
' record pointer positions and button states in fields.
Option Compare Text

Imports System.Windows.Controls
Imports System.Windows.Media.Animation
Imports System.Windows
Imports System.Windows.Interactivity
Imports System.Windows.Media
Imports System.Windows.Input
Imports System.Windows.Documents
Imports Xceed.Wpf.Toolkit

Public Class EvrovanTextBoxPlatzhalterAuswahlBehavior
    Inherits Behavior(Of Xceed.Wpf.Toolkit.RichTextBox)

    Private typStartPunkt As Point
    Private typMouseStartPunkt As Point
    Private objMouseDownCounter As Stopwatch
    Private objTransform As New TranslateTransform
    Private blnRechteMaustaste As Boolean
    Private blnLinkeMaustaste As Boolean
    Private blnContextMenuGeöffnet As Boolean = False
    ''' <summary>
    ''' Holds the open picker window, or Nothing. Closed and Unloaded reset it to Nothing, so the
    ''' next F4 builds a fresh window.
    ''' </summary>
    Private objPHTree As frmPlatzhalterWahl

    Protected Overrides Sub OnAttached()

        MyBase.OnAttached()
        ' Left and right buttons share one handler for down and one for up, and both overwrite the
        ' same position and button fields.
        AddHandler AssociatedObject.MouseLeftButtonDown, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonDown)
        AddHandler AssociatedObject.MouseRightButtonDown, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonDown)
        AddHandler AssociatedObject.MouseLeftButtonUp, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonUp)
        AddHandler AssociatedObject.MouseRightButtonUp, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonUp)
        AddHandler AssociatedObject.ContextMenuOpening, New ContextMenuEventHandler(AddressOf ContextMenuOpening)
        AddHandler AssociatedObject.ContextMenuClosing, New ContextMenuEventHandler(AddressOf ContextMenuClosing)
        AddHandler AssociatedObject.MouseEnter, New MouseEventHandler(AddressOf MouseEnter)
        AddHandler AssociatedObject.PreviewKeyDown, New KeyEventHandler(AddressOf PreviewKeyDown)
        AddHandler AssociatedObject.LostFocus, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_LostFocus)
        AddHandler AssociatedObject.GotFocus, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_GotFocus)
        AddHandler AssociatedObject.Unloaded, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_Unloaded)

    End Sub

    ''' <summary>
    ''' Only F4 acts here; other keys pass to the editor unhandled. Without a picker, a window is
    ''' created, its tree receives PlatzhalterListe as ItemsSource once, and its handlers are wired,
    ''' so changing PlatzhalterListe later does not refresh an open tree. Either way the window is
    ''' brought to front, focused and placed under the caret.
    ''' </summary>
    Private Sub PreviewKeyDown(sender As Object, e As KeyEventArgs)
        If e.Key = Key.F4 Then
            If objPHTree Is Nothing Then
                objPHTree = New frmPlatzhalterWahl
                objPHTree.AuswahlTree.ItemsSource = PlatzhalterListe
                objPHTree.Show()
                AddHandler objPHTree.AuswahlTree.MouseDoubleClick, New MouseButtonEventHandler(AddressOf PlatzhalterAuswahlTree_MouseDoubleClick)
                AddHandler objPHTree.Closed, New EventHandler(AddressOf PlatzhalterAuswahlTree_Closed)
                AddHandler objPHTree.AuswahlTree.PreviewKeyDown, New KeyEventHandler(AddressOf PlatzhalterAuswahlTree_PreviewKeyDown)
            End If
            objPHTree.Activate()
            objPHTree.Topmost = True ' must be true for working
            objPHTree.Topmost = False ' must be false to cancel other 
            objPHTree.AuswahlTree.Focus()
            objPHTree.Focus()
            'Jetzt noch ein mal für die geöffnete Form den Focus auf den Baum stellen. Wenn nur auf die Form der Focus gestellt wird
            'kann nicht mit dem Pfeil nach unten zum ersten Listeneintrag gesprungen werden (erster Pfeil nach unten hat keine Wirkung)
            objPHTree.AuswahlTree.Focus()

            SetPHFormPos()

        End If

    End Sub

    ''' <summary>
    ''' RemoveHandler with a fresh AddressOf delegate still detaches the one added in OnAttached,
    ''' because delegates compare equal when target and method match. An open picker window is not
    ''' closed here, only on Unloaded.
    ''' </summary>
    Protected Overrides Sub OnDetaching()

        MyBase.OnDetaching()
        RemoveHandler AssociatedObject.MouseLeftButtonDown, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonDown)
        RemoveHandler AssociatedObject.MouseRightButtonDown, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonDown)
        RemoveHandler AssociatedObject.MouseLeftButtonUp, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonUp)
        RemoveHandler AssociatedObject.MouseRightButtonUp, New MouseButtonEventHandler(AddressOf MouseLeftOrRightButtonUp)
        RemoveHandler AssociatedObject.ContextMenuOpening, New ContextMenuEventHandler(AddressOf ContextMenuOpening)
        RemoveHandler AssociatedObject.ContextMenuClosing, New ContextMenuEventHandler(AddressOf ContextMenuClosing)
        RemoveHandler AssociatedObject.MouseEnter, New MouseEventHandler(AddressOf MouseEnter)
        RemoveHandler AssociatedObject.PreviewKeyDown, New KeyEventHandler(AddressOf PreviewKeyDown)
        RemoveHandler AssociatedObject.LostFocus, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_LostFocus)
        RemoveHandler AssociatedObject.GotFocus, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_GotFocus)
        RemoveHandler AssociatedObject.Unloaded, New RoutedEventHandler(AddressOf EvrovanPlatzhalterTextBox_Unloaded)

    End Sub

    Private Sub GiveFeedback(ByVal sender As Object, ByVal e As GiveFeedbackEventArgs)
        If e.Effects = DragDropEffects.Move Then
            Mouse.SetCursor(Cursors.Hand)
            e.UseDefaultCursors = False
        Else
            e.UseDefaultCursors = True
        End If
        e.Handled = True

    End Sub

    Private Sub ContextMenuOpening(ByVal sender As Object, ByVal e As ContextMenuEventArgs)

    End Sub

    Private Sub ContextMenuClosing(ByVal sender As Object, ByVal e As ContextMenuEventArgs)
        blnContextMenuGeöffnet = False
    End Sub

    ''' <summary>
    ''' Mirrors the down handler, so after a release the fields hold the release position and the
    ''' buttons still held.
    ''' </summary>
    Private Sub MouseLeftOrRightButtonUp(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        Dim Form As Window = Application.Current.MainWindow
        typStartPunkt = e.GetPosition(AssociatedObject)
        typMouseStartPunkt = e.GetPosition(Form)
        blnRechteMaustaste = e.RightButton = Windows.Input.MouseButtonState.Pressed
        blnLinkeMaustaste = e.LeftButton = Windows.Input.MouseButtonState.Pressed
    End Sub

    Private Sub MouseLeftOrRightButtonDown(ByVal sender As Object, ByVal e As MouseButtonEventArgs)
        Dim Form As Window = Application.Current.MainWindow
        typStartPunkt = e.GetPosition(AssociatedObject)
        typMouseStartPunkt = e.GetPosition(Form)
        blnRechteMaustaste = e.RightButton = Windows.Input.MouseButtonState.Pressed
        blnLinkeMaustaste = e.LeftButton = Windows.Input.MouseButtonState.Pressed
    End Sub

    Private Sub MouseEnter(ByVal sender As Object, ByVal e As MouseEventArgs)
        typStartPunkt = e.GetPosition(AssociatedObject)
    End Sub

    ''' <summary>
    ''' Item source for the picker tree. It is typed Object so any collection can be bound, and it
    ''' is registered without metadata, so its default is Nothing.
    ''' </summary>
    Public Property PlatzhalterListe() As Object
        Get
            Return GetValue(PlatzhalterListeProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(PlatzhalterListeProperty, value)
        End Set
    End Property

    Public Shared ReadOnly PlatzhalterListeProperty As DependencyProperty = _
        DependencyProperty.Register("PlatzhalterListe", GetType(Object), GetType(EvrovanTextBoxPlatzhalterAuswahlBehavior))


    Private Sub PlatzhalterAuswahlTree_SelectedItemChanged(sender As Object, e As RoutedPropertyChangedEventArgs(Of Object))


    End Sub

    ''' <summary>
    ''' Acts only when the selected item is a clsVariableChildrenNode with no children, so branch
    ''' nodes insert nothing. With an empty PlatzhalterFuerText, the node's Value is read late-bound
    ''' and inserted in square brackets. Otherwise PlatzhalterFuerText is inserted as given.
    ''' Example: a Value of Name inserts "[Name]".
    ''' </summary>
    Private Sub PlatzhalterAuswahlTree_MouseDoubleClick(sender As Object, e As MouseButtonEventArgs)

        Dim PHNode As clsVariableChildrenNode = CType(CType(sender, Controls.TreeView).SelectedItem, clsVariableChildrenNode)

        If Not PHNode Is Nothing Then
            If PHNode.Children.Count = 0 Then
                ' VB string equality treats Nothing as "", so a Nothing PlatzhalterFuerText also
                ' takes the bracketed branch.
                If PHNode.PlatzhalterFuerText = "" Then
                    InsertPlatzhalter(CType(sender, Controls.TreeView).SelectedItem.Value, True)
                Else
                    InsertPlatzhalter(PHNode.PlatzhalterFuerText, False)
                End If

            End If
        End If

    End Sub

    Private Sub PlatzhalterAuswahlTree_Closed(sender As Object, e As EventArgs)

        objPHTree = Nothing

    End Sub

    ''' <summary>
    ''' Same insertion rules as the double-click, triggered by Enter. Enter is marked handled even
    ''' on a branch node or an empty selection, so it is not routed further.
    ''' </summary>
    Private Sub PlatzhalterAuswahlTree_PreviewKeyDown(sender As Object, e As KeyEventArgs)

        If e.Key = Key.Enter Then
            Dim PHNode As clsVariableChildrenNode = CType(CType(sender, Controls.TreeView).SelectedItem, clsVariableChildrenNode)

            If Not PHNode Is Nothing AndAlso PHNode.Children.Count = 0 Then
                If PHNode.PlatzhalterFuerText = "" Then
                    InsertPlatzhalter(CType(sender, Controls.TreeView).SelectedItem.Value, True)
                Else
                    InsertPlatzhalter(PHNode.PlatzhalterFuerText, False)
                End If
            End If
            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' When the editor regains focus while a picker exists, the picker is moved to the current
    ''' caret and shown again, undoing the hiding done in LostFocus.
    ''' </summary>
    Private Sub EvrovanPlatzhalterTextBox_GotFocus(sender As System.Object, e As System.Windows.RoutedEventArgs)

        If Not objPHTree Is Nothing Then
            SetPHFormPos()

            objPHTree.Visibility = Windows.Visibility.Visible

        End If

    End Sub


    ''' <summary>
    ''' Puts the picker just below the editor's bottom edge, horizontally at the selection end.
    ''' GetCharacterRect returns the caret box in editor coordinates. Only its Left is used, with Y
    ''' fixed at 0, and the screen Y then gets ActualHeight added. Example: editor at screen (100,
    ''' 200), height 30, caret Left 40 gives Left 140, Top 230. Both callers ensure objPHTree is
    ''' set.
    ''' </summary>
    Private Sub SetPHFormPos()
        Dim Position As TextPointer = AssociatedObject.Selection.End
        If Not Position Is Nothing Then
            Dim R As Rect = Position.GetCharacterRect(LogicalDirection.Forward)
            Dim P As Point = AssociatedObject.PointToScreen(New Point(R.Left, 0))
            objPHTree.Top = P.Y + AssociatedObject.ActualHeight
            objPHTree.Left = P.X
            objPHTree.Visibility = Windows.Visibility.Visible
        End If

    End Sub

    ''' <summary>
    ''' Inserts at the end of the selection without removing any selected text. AddKlammern wraps
    ''' the value as "[" &amp; PH &amp; "]".
    ''' </summary>
    Private Sub InsertPlatzhalter(PH As String, AddKlammern As Boolean)
        Dim Position As TextPointer = AssociatedObject.Selection.End


        If Not Position Is Nothing Then
            If AddKlammern Then
                Position.InsertTextInRun("[" & PH & "]")
            Else
                Position.InsertTextInRun(PH)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hides rather than closes, so the same window and its tree state return on the next focus. It
    ''' stays visible while the picker window itself has focus.
    ''' </summary>
    Private Sub EvrovanPlatzhalterTextBox_LostFocus(sender As System.Object, e As System.Windows.RoutedEventArgs)

        If Not objPHTree Is Nothing Then
            If Not objPHTree.IsFocused Then
                objPHTree.Visibility = Windows.Visibility.Hidden
            End If
        End If


    End Sub

    ''' <summary>
    ''' The handlers are removed before Close, so PlatzhalterAuswahlTree_Closed does not run and the
    ''' field is cleared here instead. Any exception from Close is ignored, and the field is cleared
    ''' regardless.
    ''' </summary>
    Private Sub EvrovanPlatzhalterTextBox_Unloaded(sender As System.Object, e As System.Windows.RoutedEventArgs)

        If Not objPHTree Is Nothing Then

            RemoveHandler objPHTree.AuswahlTree.MouseDoubleClick, New MouseButtonEventHandler(AddressOf PlatzhalterAuswahlTree_MouseDoubleClick)
            RemoveHandler objPHTree.Closed, New EventHandler(AddressOf PlatzhalterAuswahlTree_Closed)
            RemoveHandler objPHTree.AuswahlTree.PreviewKeyDown, New KeyEventHandler(AddressOf PlatzhalterAuswahlTree_PreviewKeyDown)
            Try
                objPHTree.Close()
            Catch ex As Exception

            End Try
            objPHTree = Nothing

        End If

    End Sub

End Class
