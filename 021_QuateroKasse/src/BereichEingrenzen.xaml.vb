' A WPF control for narrowing a range: the user picks a field to filter by, a comparison operator,
' a from value and, for a between comparison, a to value. Each value is held in a dependency
' property whose CLR wrapper also raises PropertyChanged. The operator setter also decides whether
' the to value is shown. Init makes the control its own data context and loads the field and
' operator lists from the global defaults, so the XAML binds straight to these members.
Imports System.ComponentModel
Imports System.Windows
Imports Quatero.Basis.Datentypen
Imports Quatero.Kasse.Daten

''' <summary>
''' Interaktionslogik für BereichEingrenzen.xaml
''' </summary>
Public Class BereichEingrenzen
    Implements INotifyPropertyChanged


    Private Property m_BeimLaden As Boolean = True
    ''' <summary>
    ''' Defaults to an empty string. The change callback only writes a debug message, so every
    ''' reaction to a change lives in the wrapper setters.
    ''' </summary>
    Public Shared ReadOnly VonProperty As DependencyProperty = _
        DependencyProperty.Register("Von", _
                                    GetType(String), GetType(BereichEingrenzen), _
                                    New PropertyMetadata("", New PropertyChangedCallback(AddressOf VonChanged)))
    Private Shared Sub VonChanged(ByVal d As DependencyObject, _
                                        ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("Von ausgelöst")
    End Sub
    ''' <summary>
    ''' Setting through this wrapper stores the value and raises PropertyChanged. A binding writes
    ''' the dependency property directly and skips the wrapper, so in that case this extra
    ''' notification is not sent.
    ''' </summary>
    Public Property Von As String
        Get
            Return GetValue(VonProperty)
        End Get
        Set(ByVal value As String)
            SetValue(VonProperty, value)
            PropertyChanged("Von")
        End Set
    End Property

    Public Shared ReadOnly BisProperty As DependencyProperty = DependencyProperty.Register("Bis", _
                                        GetType(String), GetType(BereichEingrenzen), _
                                        New PropertyMetadata("", New PropertyChangedCallback(AddressOf BisChanged)))
    Private Shared Sub BisChanged(ByVal d As DependencyObject, _
                                    ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("Bis ausgelöst")
    End Sub
    Public Property Bis As String
        Get
            Return GetValue(BisProperty)
        End Get
        Set(ByVal value As String)
            SetValue(BisProperty, value)
            PropertyChanged("Bis")
        End Set
    End Property

    Public Shared ReadOnly VergleichsOperatorProperty As DependencyProperty = DependencyProperty.Register("VergleichsOperator", _
                                        GetType(Vorgabewerte.eVergleichsOperatoren), GetType(BereichEingrenzen), _
                                        New PropertyMetadata(Vorgabewerte.eVergleichsOperatoren.eVO_Enthält, _
                                                            New PropertyChangedCallback(AddressOf VergleichsOperatorChanged)))
    Private Shared Sub VergleichsOperatorChanged(ByVal d As DependencyObject, _
                                        ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("VergleichsOperatorChanged ausgelöst")
    End Sub

    ''' <summary>
    ''' Starts Hidden, which matches the registered default operator eVO_Enthält. Only the
    ''' VergleichsOperator setter switches it.
    ''' </summary>
    Public Property BisSichtbar As Windows.Visibility
        Get
            Return m_BisSichtbar
        End Get
        Set(ByVal value As Windows.Visibility)
            m_BisSichtbar = value
            PropertyChanged("BisSichtbar")
        End Set
    End Property
    Private m_BisSichtbar As Windows.Visibility = Windows.Visibility.Hidden

    ''' <summary>
    ''' The default is eVO_Enthält. The notification is raised for VergleichsOperator_Int so that a
    ''' selector bound to the integer form stays in step. For example, choosing eVO_Zwischen shows
    ''' the to field, and switching back to any other operator hides it and clears Bis to an empty
    ''' string, so no old upper bound is left behind.
    ''' </summary>
    Public Property VergleichsOperator As Vorgabewerte.eVergleichsOperatoren
        Get
            Return GetValue(VergleichsOperatorProperty)
        End Get
        Set(ByVal value As Vorgabewerte.eVergleichsOperatoren)
            SetValue(VergleichsOperatorProperty, value)
            PropertyChanged("VergleichsOperator_Int")
            If value = Vorgabewerte.eVergleichsOperatoren.eVO_Zwischen Then
                BisSichtbar = Windows.Visibility.Visible
            Else
                BisSichtbar = Windows.Visibility.Hidden
                Bis = ""
            End If
        End Set
    End Property
    ''' <summary>
    ''' Integer view of the operator for bindings to numeric list values. The getter converts the
    ''' enum implicitly. The setter converts back and goes through the VergleichsOperator setter, so
    ''' the visibility rule and the clearing of Bis still apply.
    ''' </summary>
    Public Property VergleichsOperator_Int As Integer
        Get
            Return VergleichsOperator
        End Get
        Set(ByVal value As Integer)
            VergleichsOperator = value
            PropertyChanged("VergleichsOperator_Int")
        End Set
    End Property

    Public Shared ReadOnly EingrenzenNachProperty As DependencyProperty = _
        DependencyProperty.Register("EingrenzenNach", _
                                    GetType(String), GetType(BereichEingrenzen), _
                                    New PropertyMetadata("", New PropertyChangedCallback(AddressOf EingrenzenNachChanged)))
    Private Shared Sub EingrenzenNachChanged(ByVal d As DependencyObject, ByVal e As DependencyPropertyChangedEventArgs)
        Debug.Print("EingrenzenNach ausgelöst")
    End Sub

    Public Property EingrenzenNach As String
        Get
            Return GetValue(EingrenzenNachProperty)
        End Get
        Set(value As String)
            SetValue(EingrenzenNachProperty, value)
            PropertyChanged("EingrenzenNach")
        End Set
    End Property

    Public Property colEingrenzenNach As Collection
        Get
            Return m_colEingrenzenNach
        End Get
        Set(ByVal value As Collection)
            m_colEingrenzenNach = value
            PropertyChanged("colEingrenzenNach")
        End Set
    End Property
    Private m_colEingrenzenNach As Collection
    Public Property colVergleichOperator As Collection
        Get
            Return m_colVergleichOperator
        End Get
        Set(ByVal value As Collection)
            m_colVergleichOperator = value
            PropertyChanged("colVergleichOperator")
        End Set
    End Property
    Private m_colVergleichOperator As Collection

    ''' <summary>
    ''' The DataContext is set to the control itself so its XAML bindings resolve against these
    ''' properties. The two lists are then fetched from the shared global defaults, and their
    ''' setters notify the bound selectors.
    ''' </summary>
    Private Sub Init()
        Me.DataContext = Me
        m_BeimLaden = False

        colVergleichOperator = Daten.VorgabenVerwalten.globalVorgaben.GetVergleichOperatorCollection
        colEingrenzenNach = Daten.VorgabenVerwalten.globalVorgaben.GetAbschlussFelderCollection
    End Sub

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        Init()
    End Sub

    ' Implements System.ComponentModel.INotifyPropertyChanged.PropertyChanged
    Private Event CallPropertyChanged As PropertyChangedEventHandler Implements INotifyPropertyChanged.PropertyChanged
    ''' <summary>
    ''' Raises the interface event, which is declared under another name because this helper uses
    ''' the name PropertyChanged. Every wrapper setter calls it with its own property name.
    ''' </summary>
    Friend Sub PropertyChanged(ByVal Name As String)
        RaiseEvent CallPropertyChanged(Me, New PropertyChangedEventArgs(Name))
    End Sub
End Class
