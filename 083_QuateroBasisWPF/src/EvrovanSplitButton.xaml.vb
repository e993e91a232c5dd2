Imports System.Collections.ObjectModel
Imports System.Windows
Imports System.Windows.Media

''' <summary>
''' Interaction logic for EvrovanSplitButton.xaml
''' </summary>
Public Class EvrovanSplitButton

    Private _ButtonContent As Object
    Private _DropDownContent As New Collection(Of UIElement)
    ''' <summary>
    ''' Same colour as the two buttons in the XAML, so the getter matches what is shown until the
    ''' setter is used.
    ''' </summary>
    Private _ButtonBackground As Brush = TryCast(New BrushConverter().ConvertFrom("#FFDDDDDD"), Brush)

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Renders the content for the visible part of the button.
    ''' </summary>
    Public Property ButtonContent() As Object
        Get
            Return _ButtonContent
        End Get
        Set(ByVal value As Object)
            _ButtonContent = value
            ' Assigning Nothing keeps the previous content on screen, even though the getter then
            ' returns Nothing.
            If ButtonContent IsNot Nothing Then
                btnContent.Content = ButtonContent
            End If
        End Set
    End Property

    ''' <summary>
    ''' Renders the content for the dropdown.
    ''' </summary>
    Public Property DropDownContent() As Collection(Of UIElement)
        Get
            Return _DropDownContent
        End Get
        Set(ByVal value As Collection(Of UIElement))
            ' Has no effect on the menu once it has been filled, because items are only copied
            ' while the menu is empty.
            _DropDownContent = value
        End Set
    End Property

    Public Property ButtonBackground() As Brush
        Get
            Return _ButtonBackground
        End Get
        Set(ByVal value As Brush)
            _ButtonBackground = value
            btnContent.Background = value
            btnDropDown.Background = value
        End Set
    End Property

    ''' <summary>
    ''' Handles the Click event for the dropdown.
    ''' </summary>
    Private Sub btnDropDown_Click(ByVal sender As Object, ByVal e As RoutedEventArgs) Handles btnDropDown.Click

        ' Items are copied only on the first open. Elements added to DropDownContent afterwards do
        ' not appear in the menu.
        If objPopup.Items.Count <= 0 Then
            For Each Child As UIElement In DropDownContent
                objPopup.Items.Add(Child)
            Next
        End If

        ' Makes the menu at least as wide as the whole split button and places it below the
        ' content part.
        objPopup.MinWidth = root.ActualWidth
        objPopup.PlacementTarget = btnContent
        objPopup.Placement = System.Windows.Controls.Primitives.PlacementMode.Bottom
        objPopup.IsOpen = True
    End Sub


#Region "für SplitButton mit Command"
    ''' <summary>
    ''' The Id of the Command Dependency Property.
    ''' </summary>
    Public Shared ReadOnly ButtonCommandProperty As DependencyProperty = DependencyProperty.Register("ButtonCommand", GetType(System.Windows.Input.ICommand), GetType(EvrovanSplitButton), New UIPropertyMetadata(Nothing))

    ''' <summary>
    ''' Provides access to the Command that should be fired when
    ''' the visible portion of the button is clicked.
    ''' </summary>
    Public Property ButtonCommand() As System.Windows.Input.ICommand
        Get
            Return TryCast(GetValue(ButtonCommandProperty), System.Windows.Input.ICommand)
        End Get
        Set(ByVal value As System.Windows.Input.ICommand)
            SetValue(ButtonCommandProperty, value)
        End Set
    End Property

    ''' <summary>
    ''' The Id of the Parameter Dependency Property.
    ''' </summary>
    Public Shared ReadOnly ButtonParameterProperty As DependencyProperty = DependencyProperty.Register("ButtonParameter", GetType(Object), GetType(EvrovanSplitButton), New UIPropertyMetadata(Nothing))

    ''' <summary>
    ''' Provides access to the value that will be passed to the
    ''' Command when it is fired.
    ''' </summary>
    Public Property ButtonParameter() As Object
        Get
            Return GetValue(ButtonParameterProperty)
        End Get
        Set(ByVal value As Object)
            SetValue(ButtonParameterProperty, value)
        End Set
    End Property
#End Region

    Private Sub EvrovanSplitButton_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LostFocus

    End Sub
End Class
