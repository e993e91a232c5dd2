' Keeps a quantity as text in a dependency property and mirrors it into the text box tbxMenge in
' both directions. Setting the property pushes the value into the box through the change callback.
' Leaving the box writes the typed text back into the property. The two helper methods step the
' value down or up by one.
Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.WPF

Public Class MengenEingabe
    Implements INotifyPropertyChanged

    Public Shared ReadOnly PosMenge_TextProperty As _
                           DependencyProperty =
                           DependencyProperty.Register("PosMenge_Text",
                                                       GetType(String),
                                                       GetType(MengenEingabe),
                                                       New PropertyMetadata(String.Empty,
                                                                            New PropertyChangedCallback(AddressOf PosMenge_Text_Changed)))
    ''' <summary>
    ''' WPF runs this only when the stored value really changes, so when tbxMenge_LostFocus writes
    ''' back text the box already shows, the box is not set again.
    ''' </summary>
    Private Shared Sub PosMenge_Text_Changed(inDependencyObject As DependencyObject, inEventArgs As DependencyPropertyChangedEventArgs)
        Dim myControl As MengenEingabe = CType(inDependencyObject, MengenEingabe)
        myControl.tbxMenge.Text = inEventArgs.NewValue
    End Sub
    Public Property PosMenge_Text As String
        Get
            Return GetValue(PosMenge_TextProperty)
        End Get
        Set(value As String)
            SetValue(PosMenge_TextProperty, value)
        End Set
    End Property
    Private Sub doMengeMinus()
        ' CDbl parses the text with the current culture, and the Double result turns back into
        ' text on assignment, so "3" becomes "2". Empty or non-numeric text makes CDbl throw.
        PosMenge_Text = CDbl(PosMenge_Text) - 1
    End Sub
    Private Sub doMengePlus()
        PosMenge_Text = CDbl(PosMenge_Text) + 1
    End Sub

    Private Sub tbxMenge_LostFocus(sender As Object, e As RoutedEventArgs) Handles tbxMenge.LostFocus
        PosMenge_Text = tbxMenge.Text
    End Sub

    Private Sub Init()
    End Sub
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie alle Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    ''' <summary>
    ''' The event is private but still implements INotifyPropertyChanged.PropertyChanged, so
    ''' listeners subscribe through the interface and PropertyChanged raises it for the given name.
    ''' </summary>
    Private Event CallPropertyChanged As System.ComponentModel.PropertyChangedEventHandler Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New System.ComponentModel.PropertyChangedEventArgs(Name))
    End Sub

End Class
