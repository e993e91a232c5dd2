' Provides a WPF user control for choosing a date range from a list of predefined periods plus
' from and to date pickers. Selecting a list entry sets ZeitraumSelected. Its change callback
' resolves the period through UtilDate.GetEingrenzung, writes both pickers and raises the bubbling
' ZeitraumChanged routed event, so a container can react without holding a reference to the
' control. The control is its own DataContext. Each CLR setter also raises INotifyPropertyChanged,
' but only when code assigns through the wrapper: bindings write with SetValue and skip those
' extra steps.
Imports System.ComponentModel
Imports Quatero.Basis.Datentypen
Imports System.Windows

Public Class EvrovanDatumEingrenzungControl
    Inherits System.Windows.Controls.UserControl

    Implements INotifyPropertyChanged

#Region "Eigenschaften"
#Region "Ereignisse"
    'Outside Code can wire to this event
    Public Shared ReadOnly ZeitraumChangedEvent As RoutedEvent =
        EventManager.RegisterRoutedEvent("ZeitraumChanged",
        RoutingStrategy.Bubble, GetType(RoutedEventHandler),
        GetType(EvrovanDatumEingrenzungControl))

    'Event CLR wrapper
    <Category("Behavior")>
    Public Custom Event ZeitraumChanged As RoutedEventHandler
        AddHandler(ByVal value As RoutedEventHandler)
            Me.AddHandler(ZeitraumChangedEvent, value)
        End AddHandler
        RemoveHandler(ByVal value As RoutedEventHandler)
            Me.RemoveHandler(ZeitraumChangedEvent, value)
        End RemoveHandler
        RaiseEvent(ByVal sender As Object, ByVal e As RoutedEventArgs)
            Me.RaiseEvent(e)
        End RaiseEvent
    End Event
#End Region


#Region "Hilfsdaten für Thematik"
    ''' <summary>
    ''' Pairs an enum value, stored as an Integer, with its description for display. The change
    ''' callback turns Key back into a DatumEingrenzungAuswahl.
    ''' </summary>
    Public Class ZeitraumElement
        Property Key As Integer
        Property Name As String
        Public Sub New(ByVal Key As Integer, ByVal Name As String)
            Me.Key = Key
            Me.Name = Name
        End Sub
    End Class
    Public Function GetDatumsBereicheList() As List(Of ZeitraumElement)

        Dim result As New List(Of ZeitraumElement)
        ' Enum.GetValues returns the values sorted by their underlying number, so the list follows
        ' that order and not the declaration order.
        Dim enumValues = [Enum].GetValues(GetType(UtilDate.DatumEingrenzungAuswahl))
        For Each enumval As UtilDate.DatumEingrenzungAuswahl In enumValues
            result.Add(New ZeitraumElement(enumval, UtilEnum.GetEnumDescription(enumval)))
        Next
        Return result
    End Function

#End Region

    ''' <summary>
    ''' The custom period clears both pickers so the user enters the dates. Every other choice fills
    ''' them from the computed range. ZeitraumChanged is raised in both cases, even when the dates
    ''' end up unchanged.
    ''' </summary>
    Public Sub ZeitraumGeändert(ByVal ZeitraumAuswahl As UtilDate.DatumEingrenzungAuswahl)


        If ZeitraumAuswahl = UtilDate.DatumEingrenzungAuswahl.BenutzerdefinerterZeitraum Then
            tbxVonDatum.SelectedDate = Nothing
            tbxBisDatum.SelectedDate = Nothing
        Else
            Dim rng As DateRange = UtilDate.GetEingrenzung(ZeitraumAuswahl)
            tbxVonDatum.SelectedDate = rng.Von
            tbxBisDatum.SelectedDate = rng.Bis
        End If
        Me.RaiseZeitraumChangedEvent()
    End Sub
    ''' <summary>
    ''' Sets this control as the event source. Raising through MyBase hands the event straight to
    ''' the routed event system, which bubbles it to the ancestors.
    ''' </summary>
    Protected Friend Sub RaiseZeitraumChangedEvent()
        'Instantiate the event's data
        Dim newEventArgs As New RoutedEventArgs(EvrovanDatumEingrenzungControl.ZeitraumChangedEvent, Me)
        'Raise the event
        MyBase.RaiseEvent(newEventArgs)
    End Sub


    Public Sub New()

        Me.InitializeComponent()
        ' XAML bindings inside the control then resolve against the control's own properties.
        DataContext = Me

        ' ZeitraumList defaults to Nothing, so every new control builds its own list here.
        If Me.ZeitraumList Is Nothing Then Me.ZeitraumList = GetDatumsBereicheList()

    End Sub

    Public Property ZeitraumSelected As ZeitraumElement
        Get
            Return TryCast(GetValue(ZeitraumSelectedProperty), ZeitraumElement)
        End Get
        Set(value As ZeitraumElement)
            SetValue(ZeitraumSelectedProperty, value)
            PropertyChanged("ZeitraumSelected")
        End Set
    End Property
    ''' <summary>
    ''' The default value is a single ZeitraumElement created once, when the type initialises. Every
    ''' instance shares it, and it is a separate object from the items in ZeitraumList. Because it
    ''' is a default and not a change, it does not trigger ZeitraumSelectedChanged, so a new control
    ''' starts with its pickers unfilled.
    ''' </summary>
    Public Shared ReadOnly ZeitraumSelectedProperty As DependencyProperty =
        DependencyProperty.Register(
            "ZeitraumSelected",
            GetType(ZeitraumElement),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(New ZeitraumElement(0, UtilEnum.GetEnumDescription(UtilDate.DatumEingrenzungAuswahl.BenutzerdefinerterZeitraum)), AddressOf ZeitraumSelectedChanged))

    ''' <summary>
    ''' Runs on every effective value change, including ones made by bindings that bypass the CLR
    ''' setter. A Nothing value is ignored, so clearing the selection leaves the pickers as they
    ''' are. The Integer Key is converted implicitly to the enum.
    ''' </summary>
    Private Shared Sub ZeitraumSelectedChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Dim EvrovanDiff As EvrovanDatumEingrenzungControl = TryCast(d, EvrovanDatumEingrenzungControl)
        Dim ZeitraumAuswahl As ZeitraumElement = TryCast(e.NewValue, ZeitraumElement)
        If Not EvrovanDiff Is Nothing AndAlso Not ZeitraumAuswahl Is Nothing Then
            EvrovanDiff.ZeitraumGeändert(ZeitraumAuswahl.Key)
        End If
    End Sub
    ''' <summary>
    ''' ZeitraumChanged is raised here only when code assigns the property; a binding that writes
    ''' VonDatumProperty changes the value without raising it.
    ''' </summary>
    Public Property VonDatum As Nullable(Of DateTime)
        Get
            Return GetValue(VonDatumProperty)
        End Get
        Set(value As Nullable(Of DateTime))
            SetValue(VonDatumProperty, value)
            Me.RaiseZeitraumChangedEvent()
            Me.PropertyChanged("VonDatum")
        End Set
    End Property
    ''' <summary>
    ''' Today is read once, when the shared fields initialise, so later controls still default to
    ''' that day.
    ''' </summary>
    Public Shared ReadOnly VonDatumProperty As DependencyProperty =
        DependencyProperty.Register(
            "VonDatum",
            GetType(Nullable(Of DateTime)),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(Today))

    Public Property VonDatum_SichtBar As Boolean
        Get
            Return GetValue(VonDatum_SichtbarProperty)
        End Get
        Set(value As Boolean)
            SetValue(VonDatum_SichtbarProperty, value)
            Me.PropertyChanged("VonDatum_SichtBar")
        End Set
    End Property
    Public Shared ReadOnly VonDatum_SichtbarProperty As DependencyProperty =
        DependencyProperty.Register(
            "VonDatum_SichtBar",
            GetType(Boolean),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(True))
    Public Property BisDatum As Nullable(Of DateTime)
        Get
            Return GetValue(BisDatumProperty)
        End Get
        Set(value As Nullable(Of DateTime))
            SetValue(BisDatumProperty, value)
            Me.RaiseZeitraumChangedEvent()
            Me.PropertyChanged("BisDatum")
        End Set
    End Property
    Public Shared ReadOnly BisDatumProperty As DependencyProperty =
        DependencyProperty.Register(
            "BisDatum",
            GetType(Nullable(Of DateTime)),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(Today))

    Public Property BisDatum_SichtBar As Boolean
        Get
            Return GetValue(BisDatum_SichtbarProperty)
        End Get
        Set(value As Boolean)
            SetValue(BisDatum_SichtbarProperty, value)
            Me.PropertyChanged("BisDatum_SichtBar")
        End Set
    End Property
    Public Shared ReadOnly BisDatum_SichtbarProperty As DependencyProperty =
        DependencyProperty.Register(
            "BisDatum_SichtBar",
            GetType(Boolean),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(True))

    ''' <summary>
    ''' The constructor fills this from GetDatumsBereicheList. Assigning another list replaces it
    ''' and notifies listeners.
    ''' </summary>
    Public Property ZeitraumList As List(Of ZeitraumElement)
        Get
            Return TryCast(GetValue(ZeitraumListProperty), List(Of ZeitraumElement))
        End Get
        Set(value As List(Of ZeitraumElement))
            SetValue(ZeitraumListProperty, value)
            PropertyChanged("ZeitraumList")
        End Set
    End Property

    Public Shared ReadOnly ZeitraumListProperty As DependencyProperty =
        DependencyProperty.Register(
            "ZeitraumList",
            GetType(List(Of ZeitraumElement)),
            GetType(EvrovanDatumEingrenzungControl),
            New PropertyMetadata(Nothing))

#End Region
#Region "IPropertyHandler"
    ''' <summary>
    ''' The interface event is named CallPropertyChanged, which leaves the name PropertyChanged free
    ''' for the Friend helper that raises it.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

#End Region
End Class
