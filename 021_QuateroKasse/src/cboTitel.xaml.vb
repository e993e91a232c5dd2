' Lets the user choose a title. The control is its own DataContext, so its XAML binds to colTitel,
' which is filled once at construction from the global defaults and announced through
' PropertyChanged. The Titel dependency property carries the chosen value for outside bindings.
' FocusSetzen lets a bound view model move keyboard focus into the inner combo box by switching it
' to True.
Imports System.ComponentModel
Imports System.Windows.Controls
Imports System.Windows
Imports Quatero.Kasse.Daten
Imports Quatero.Basis
Imports Quatero.Basis.WPF


Public Class TitelAuswahl
    Inherits UserControl
    Implements INotifyPropertyChanged

    Private m_colTitel As Collection

    Public Shared ReadOnly TitelProperty As DependencyProperty =
        DependencyProperty.Register("Titel", GetType(String), GetType(TitelAuswahl),
            New PropertyMetadata(String.Empty, AddressOf TitelChanged))

    ''' <summary>
    ''' Only writes a debug line. The value itself is stored by the dependency property system.
    ''' </summary>
    Private Shared Sub TitelChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("TitelChanged Property ausgelöst")
    End Sub

    Public Property Titel() As String
        Get
            Return GetValue(TitelAuswahl.TitelProperty)
        End Get
        Set(ByVal value As String)
            SetValue(TitelAuswahl.TitelProperty, value)
        End Set
    End Property

    Public Shared ReadOnly FocusSetzenProperty As DependencyProperty =
        DependencyProperty.Register("FocusSetzen", GetType(Boolean), GetType(TitelAuswahl),
            New PropertyMetadata(False, AddressOf FocusChanged))

    ''' <summary>
    ''' WPF calls this only when the value really changes, so focus is set on each change from False
    ''' to True. Setting True again while it is already True does nothing, and setting it to False
    ''' leaves focus where it is.
    ''' </summary>
    Private Shared Sub FocusChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)

        Debug.Print("FocusChanged ausgelöst")

        Debug.Print(e.NewValue)

        Dim auswahl As TitelAuswahl = TryCast(d, TitelAuswahl)

        If e.NewValue = True Then

            auswahl.cboTitel.Focus()

        End If

    End Sub

    Public Property FocusSetzen() As Boolean
        Get
            Return GetValue(TitelAuswahl.FocusSetzenProperty)
        End Get
        Set(ByVal value As Boolean)
            SetValue(TitelAuswahl.FocusSetzenProperty, value)
        End Set
    End Property

    Public Property colTitel() As Collection
        Get
            Return m_colTitel
        End Get
        Set(ByVal value As Collection)
            m_colTitel = value
            PropertyChanged("colTitel")
        End Set
    End Property

    Private Sub Init()

        Me.colTitel = VorgabenVerwalten.globalVorgaben().GetTitelCollection()

    End Sub

    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

        DataContext = Me

        Init()

    End Sub

    ''' <summary>
    ''' Declared under another name so that the Friend method below can be called PropertyChanged.
    ''' Raising it tells bindings on this control that a property changed.
    ''' </summary>
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub

End Class
